' Stand-in for the program's updater: it only writes a line saying that it ran into
' Update_Taltalia.log beside it, and exits.
Module Update_Taltalia
    Sub Main()
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        IO.File.AppendAllText(IO.Path.Combine(folder, "Update_Taltalia.log"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " Update_Taltalia ran" & Environment.NewLine)
    End Sub
End Module
