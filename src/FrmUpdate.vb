''' <summary>
''' Shows the running executable's file version beside the version held in FrmMain.system_version.
''' Update starts Update_Taltalia.exe from the Update folder under the startup path, then End stops
''' this whole application at once. Cancel only closes the dialog.
''' </summary>
Public Class FrmUpdate

    Private Sub FrmUpdate_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim MyFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Dim versionNumber As String = MyFileVersionInfo.FileVersion
        ol.Text = "Old Version : " & versionNumber
        nl.Text = "New Version : " & FrmMain.system_version
    End Sub

    Private Sub btnupdate_Click(sender As Object, e As EventArgs) Handles btnupdate.Click
        Dim dir As String
        dir = Application.StartupPath
        Process.Start(dir + "\Update\Update_Taltalia.exe")
        End
    End Sub

    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        Close()
    End Sub
End Class
