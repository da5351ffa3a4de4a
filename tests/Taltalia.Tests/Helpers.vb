Imports System.Configuration
Imports System.Reflection
Imports MySqlConnector

''' <summary>
''' Starts the program as a user does, through FrmMain's default instance, against the MariaDB
''' stand-in; sets up and reads rows; answers the message boxes and dialogs a job shows.
''' </summary>
Module Helpers
    ReadOnly Property Forms As Global.Taltalia.My.MyProject.MyForms
        Get
            Return Global.Taltalia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs SQL on the main database, its ? taking values by position.
    ''' </summary>
    Sub exec(ByVal sql As String, ByVal ParamArray values() As Object)
        query(sql, values)
    End Sub

    ''' <summary>
    ''' The first column of the first row, or Nothing.
    ''' </summary>
    Function scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim table As DataTable = query(sql, values)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function

    Function query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using db As New MySqlConnection(ConfigurationManager.ConnectionStrings("constr").ConnectionString)
            db.Open()
            Dim command As New MySqlCommand(sql, db)
            For Each value In values
                command.Parameters.Add(New MySqlParameter With {.Value = value})
            Next
            Dim table As New DataTable
            table.Load(command.ExecuteReader())
            Return table
        End Using
    End Function

    ReadOnly Property running_version As String
        Get
            Return FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        End Get
    End Property

    ''' <summary>
    ''' Closes every form, then starts FrmMain with version as the newest one in the database (by
    ''' default the running one, so no update is offered).
    ''' </summary>
    Sub start(Optional ByVal version As String = Nothing)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Forms.FrmUpdateStatus = Nothing
        Forms.FrmAddBankBookEntry = Nothing
        Forms.FrmUpdate = Nothing
        exec("UPDATE system_version SET version=?", If(version, running_version))
        Forms.FrmMain.Show()
    End Sub

    Private answering As Timer

    ''' <summary>
    ''' Answers the modal forms the next action shows, in turn: a text clicks the button with that
    ''' text, an Action(Of Form) is handed the form. The returned list gets each message box's
    ''' text, or each other dialog's title. It gives up after ten seconds, or at the next call.
    ''' </summary>
    Function answer(ByVal ParamArray answers() As Object) As List(Of String)
        Dim seen As New List(Of String)
        Dim waiting As New Queue(Of Object)(answers)
        answering?.Stop()
        Dim timer As New Timer With {.Interval = 50}
        answering = timer
        Dim deadline As Date = Now.AddSeconds(10)
        AddHandler timer.Tick,
            Sub()
                If Now > deadline Then
                    timer.Stop()
                End If
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                If dialog Is Nothing OrElse waiting.Count = 0 Then
                    Return
                End If
                Dim button As Button = all_controls(dialog).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = TryCast(waiting.Peek(), String))
                If button Is Nothing And TypeOf waiting.Peek() Is String Then
                    Return
                End If
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                seen.Add(If(text Is Nothing, dialog.Text, text.GetValue(dialog)))
                Dim action As Action(Of Form) = TryCast(waiting.Dequeue(), Action(Of Form))
                If waiting.Count = 0 Then
                    timer.Stop()
                End If
                If action Is Nothing Then
                    button.PerformClick()
                Else
                    ' Outside the tick, whose timer does not tick again until it returns.
                    dialog.BeginInvoke(action, dialog)
                End If
            End Sub
        timer.Start()
        Return seen
    End Function

    Private Function all_controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(all_controls(c)))
    End Function

    ''' <summary>
    ''' Presses Enter in a box, as its KeyDown and KeyPress handlers see it.
    ''' </summary>
    Sub press_enter(ByVal box As Control)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnKeyDown", flags).Invoke(box, {New KeyEventArgs(Keys.Enter)})
        GetType(Control).GetMethod("OnKeyPress", flags).Invoke(box, {New KeyPressEventArgs(Chr(13))})
    End Sub

    ''' <summary>
    ''' Types a date such as 2031-02-01 into a picker as a user does: clicks its first part, types
    ''' the digits, and at each "-" moves to the next part with the Right key.
    ''' </summary>
    Sub type_date(ByVal picker As DateTimePicker, ByVal text As String)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        picker.Refresh()
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(picker, {New MouseEventArgs(MouseButtons.Left, 1, 6, 8, 0)})
        For Each key As Char In text
            If key = "-"c Then
                GetType(Control).GetMethod("OnKeyDown", flags).Invoke(picker, {New KeyEventArgs(Keys.Right)})
            Else
                GetType(Control).GetMethod("OnKeyPress", flags).Invoke(picker, {New KeyPressEventArgs(key)})
            End If
        Next
    End Sub

    ''' <summary>
    ''' The list's rows as their cells' text.
    ''' </summary>
    Function rows(ByVal list As ListView) As List(Of String())
        Return list.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray()).ToList()
    End Function
End Module
