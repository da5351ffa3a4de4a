' Lists bank book entries in lv1, found by entry id, bank reference or note, or filtered by date
' range and combo choices with an opening balance row and a running balance. Every query goes
' through connetdb, which replaces the shared conn, rs and cmd fields, and sql_command, which
' binds values to the ? placeholders in order. list fills lv1 with a fixed column layout.
' btndelete, btnreq and btnedit read that layout back by sub-item index, so the columns and these
' readers must change together. Cancelling and reconciling write straight to the bank_book_ehi
' table and then rerun the search to refresh the list.
Imports ADODB
Public Class FrmBankBook
    ''' <summary>
    ''' conn, rs and cmd are shared by every method, and connetdb replaces all three, so a method
    ''' must finish with them before another method calls connetdb.
    ''' </summary>
    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cmd As Command
    ''' <summary>
    ''' Read once, when the form is created, from the connectionStrings entry named constr in the
    ''' application config.
    ''' </summary>
    Dim cs As String = System.Configuration.ConfigurationManager.ConnectionStrings("constr").ConnectionString
    Dim sql As String
    Dim sort_id As String = 0
    Public city_list As String
    Dim AnswerYes As String
    ''' <summary>
    ''' Opens a new connection on every call and points cmd at it; callers must close rs and conn
    ''' themselves when they are done.
    ''' </summary>
    Public Sub connetdb()
        conn = New Connection
        rs = New Recordset
        cmd = New Command
        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    ''' <summary>
    ''' Builds a fresh command on the shared conn so that queries need not reuse cmd. Each value
    ''' becomes a Unicode string input parameter, appended in order, so the nth value fills the nth
    ''' ? in text. A Nothing value is sent as an empty string, and the size is at least 1 so an
    ''' empty string still has a positive length.
    ''' </summary>
    Private Function sql_command(ByVal text As String, ByVal ParamArray values() As String) As ADODB.Command
        Dim command As New ADODB.Command
        command.ActiveConnection = conn
        command.CommandText = text
        For Each value As String In values
            Dim param_val As String = If(value, "")
            command.Parameters.Append(command.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(param_val.Length, 1), param_val))
        Next
        Return command
    End Function

    Private Sub FrmBankBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each filter keeps its "(All)" row, which btnsearch and get_opaning_bal read as 'all'.
        ClsCommon.bind_list(txtbankname, ClsCommon.dt_account, False)
        ClsCommon.bind_list(txttranfertype, ClsCommon.dt_tranfer_type_ehi, False)
        ClsCommon.bind_list(txtcat, ClsCommon.dt_cash_category_ehi, False)
        ClsCommon.bind_list(txtcashmethord, ClsCommon.dt_cashmethord, False)
        ClsCommon.bind_list(txtstatus, ClsCommon.dt_val, False)
        ClsCommon.bind_list(txtreq, ClsCommon.dt_req, False)
    End Sub

    ''' <summary>
    ''' Rebuilds lv1 from scratch. tab_id picks the WHERE clause: 1 is entry id, 2 is bank
    ''' reference, 3 is note and 4 is the full filter set; any other value adds no WHERE clause.
    ''' Columns by sub-item index are 1 row number, 2 id, 3 date, 4 category, 5 bank and account, 6
    ''' transfer type, 7 bank ref, 8 in, 9 out, 10 running balance, 11 note, 12 Active or Cancel,
    ''' and 13 Done or Pending.
    ''' </summary>
    Sub list(ByVal ref_no As String, ByVal fdate As String, ByVal tdate As String, ByVal bank_id As String, ByVal tranfer_id As String, ByVal cash_methord_id As String, ByVal status_id As String, ByVal tab_id As Integer, ByVal note As String, ByVal cat_id As String, ByVal rval As String)
        ' Removes any custom comparer so that rows are added in query order; the code below relies
        ' on lv1.Items(cnt) being the row just added.
        lv1.ListViewItemSorter = Nothing
        Dim search_val As String = ""
        Dim search_params() As String = {}
        Dim i As Integer
        Dim cnt As Integer = 0
        Dim running_bal, opaning_balance As Decimal
        running_bal = 0
        opaning_balance = 0
        lv1.Items.Clear()
        ' Only the tab 4 search passes a real date, and the single-field searches pass "%" and get
        ' no opening row. The opening row has an empty id in sub-item 2 and an empty sub-item 13,
        ' and that is how btndelete, btnedit and btnreq skip it.
        If fdate <> "%" Then
            ' This call must come before connetdb below, because it opens and closes its own
            ' connection through the same shared fields. It reads the bank from the combo directly
            ' rather than from bank_id.
            opaning_balance = get_opaning_bal(fdate, txtbankname.SelectedValue)
            cnt = 0
            lv1.Items.Add("", 1)
            lv1.Items(cnt).SubItems.Add(cnt + 1)
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add(fdate)
            lv1.Items(cnt).SubItems.Add("Opaning Balance")
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add(opaning_balance)
            lv1.Items(cnt).SubItems.Add("")
            lv1.Items(cnt).SubItems.Add("Active")
            lv1.Items(cnt).SubItems.Add("")
            cnt = cnt + 1
            ' Entries then add to or subtract from this start. For example, an opening of 1000.00,
            ' an active in of 500.00 and an active out of 200.00 show balances of 1500.00 and then
            ' 1300.00.
            running_bal = opaning_balance
        Else
            cnt = 0
        End If

        connetdb()

        If tab_id = 1 Then
            search_val = " WHERE bank_book_ehi.id=? ORDER BY bank_book_ehi.cdate ASC"
            search_params = {txtrefno.Text}
        ElseIf tab_id = 2 Then
            search_val = " WHERE bank_book_ehi.bank_ref=? ORDER BY bank_book_ehi.cdate ASC"
            search_params = {txtbanrefno.Text}
        ElseIf tab_id = 3 Then
            search_val = " WHERE bank_book_ehi.note LIKE ? ORDER BY bank_book_ehi.cdate ASC"
            search_params = {"%" & txtnote.Text & "%"}
        ElseIf tab_id = 4 Then
            ' A filter of "%" matches any value in a LIKE test, and that is how "(All)" reaches
            ' this query. A NULL note counts as empty and a NULL req as Pending (0), as the list
            ' shows them.
            search_val = " WHERE bank_book_ehi.cdate >=? AND bank_book_ehi.cdate <=? AND bank_book_ehi.bank_id LIKE ?
AND bank_book_ehi.tranfer_type_id LIKE ? AND bank_book_ehi.cash_methord LIKE ? AND val LIKE ? AND COALESCE(bank_book_ehi.note, '') LIKE ? AND bank_book_ehi.cat_id Like ? AND COALESCE(bank_book_ehi.req, 0) LIKE ? ORDER BY bank_book_ehi.cdate ASC"
            ' These values follow the order of the ? marks above. With the note left at "%", the
            ' pattern becomes "%%%", which still matches every note, and COALESCE lets NULL notes
            ' match too.
            search_params = {fdate, tdate, bank_id, tranfer_id, cash_methord_id, status_id, "%" & note & "%", cat_id, rval}
        End If

        ' The inner joins drop entries whose transfer type or category has no match, while the
        ' left joins keep entries that have no account, bank or currency row.
        sql = "SELECT
	                bank_book_ehi.*,
	                dbo.cash_category_ehi.name AS cat_name,
	                dbo.Tranfer_type_ehi.name AS tranfer_type_name,
	                acc.account.accnumber AS acc_no,
	                dbo.bank.lname AS bank_name,
	                dbo.currency.alias AS alias 
                FROM
	                dbo.bank_book_ehi
	                INNER JOIN dbo.Tranfer_type_ehi ON bank_book_ehi.tranfer_type_id = Tranfer_type_ehi.id
	                INNER JOIN dbo.cash_category_ehi ON bank_book_ehi.cat_id = cash_category_ehi.id
	                LEFT JOIN acc.account ON dbo.bank_book_ehi.bank_id = acc.account.inc
	                LEFT JOIN dbo.bank ON acc.account.bank = dbo.bank.inc
	                LEFT JOIN dbo.currency ON acc.account.currency = dbo.currency.inc" & search_val
        ' A client-side cursor gives RecordCount a real count, and both the empty check and the
        ' For loop depend on it.
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(sql_command(sql, search_params), , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
        With rs
            ' When no rows match, the opening row, if there is one, stays as the only item.
            If .RecordCount = 0 Then
                rs.Close()
                conn.Close()
                Exit Sub
            End If
            .MoveFirst()
            For i = 0 To .RecordCount - 1
                lv1.Items.Add("", 1)
                ' cnt carries on from the opening row, so when an opening row is present the first
                ' entry is numbered 2.
                lv1.Items(cnt).SubItems.Add(cnt + 1)
                lv1.Items(cnt).SubItems.Add(.Fields("id").Value)
                lv1.Items(cnt).SubItems.Add(Format(.Fields("cdate").Value, "yyy-MM-dd"))
                lv1.Items(cnt).SubItems.Add(.Fields("cat_name").Value)
                lv1.Items(cnt).SubItems.Add(.Fields("bank_name").Value & "-" & .Fields("acc_no").Value & "(" & .Fields("alias").Value & ")")
                lv1.Items(cnt).SubItems.Add(.Fields("tranfer_type_name").Value)
                If IsDBNull(.Fields("bank_ref").Value) = False Then
                    lv1.Items(cnt).SubItems.Add(.Fields("bank_ref").Value)
                Else
                    lv1.Items(cnt).SubItems.Add("")
                End If
                ' A cash_methord of 1 goes to the in column and any other value goes to the out
                ' column. Only active entries (val 1) change the running balance; cancelled ones
                ' are listed but skipped. So with an opening of 1000.00, a cancelled in of 500.00
                ' still shows a balance of 1000.00.
                If .Fields("cash_methord").Value = 1 Then
                    lv1.Items(cnt).SubItems.Add(Format(.Fields("amount").Value, "#,###,###,##0.00"))
                    lv1.Items(cnt).SubItems.Add("")
                    If .Fields("val").Value = 1 Then
                        running_bal = running_bal + .Fields("amount").Value
                    End If
                Else
                    lv1.Items(cnt).SubItems.Add("")
                    lv1.Items(cnt).SubItems.Add(Format(.Fields("amount").Value, "#,###,###,##0.00"))
                    If .Fields("val").Value = 1 Then
                        running_bal = running_bal - .Fields("amount").Value
                    End If
                End If
                lv1.Items(cnt).SubItems.Add(Format(running_bal, "#,###,###,##0.00"))
                If IsDBNull(.Fields("note").Value) = False Then
                    lv1.Items(cnt).SubItems.Add(.Fields("note").Value)
                Else
                    lv1.Items(cnt).SubItems.Add("")
                End If
                ' A val of 0 marks an entry cancelled by btndelete, and its row is tinted so it
                ' stands out.
                If .Fields("val").Value = 0 Then
                    lv1.Items(cnt).SubItems.Add("Cancel")
                    lv1.Items(cnt).BackColor = Color.FromArgb(0, 255, 206, 206)
                Else
                    lv1.Items(cnt).SubItems.Add("Active")
                End If

                ' A req of 1 means reconciled, and NULL or any other value shows as Pending. This
                ' matches the COALESCE to 0 in the tab 4 query.
                If IsDBNull(.Fields("req").Value) = False Then
                    If .Fields("req").Value = 1 Then
                        lv1.Items(cnt).SubItems.Add("Done")
                    Else
                        lv1.Items(cnt).SubItems.Add("Pending")
                    End If
                Else
                    lv1.Items(cnt).SubItems.Add("Pending")
                End If


                .MoveNext()
                cnt = cnt + 1
            Next
            running_bal = 0
        End With

        rs.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Every filter starts as "%", which matches anything through LIKE, and takes the combo value
    ''' only when the (All) value 999999 is not chosen. Dates are sent as yyyy-MM-dd text and
    ''' compared with &gt;= and &lt;=.
    ''' </summary>
    Private Sub btnsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsearch.Click
        Dim req_no As String = "%"
        Dim frmdate As String = "%"
        Dim todate As String = "%"
        Dim bank_id As String = "%"
        Dim type_id As String = "%"
        Dim methord_id As String = "%"
        Dim status_id As String = "%"
        Dim cat_id As String = "%"
        Dim reconciliation_val As String = "%"
        Dim note As String = "%"
        frmdate = Format(fdate1.Value, "yyyy-MM-dd")
        todate = Format(tdate1.Value, "yyyy-MM-dd")

        If Not (txtbankname.SelectedValue = "999999") Then
            bank_id = txtbankname.SelectedValue
        End If
        If Not (txttranfertype.SelectedValue = "999999") Then
            type_id = txttranfertype.SelectedValue
        End If
        If Not (txtcashmethord.SelectedValue = "999999") Then
            methord_id = txtcashmethord.SelectedValue
        End If

        If Not (txtstatus.SelectedValue = "999999") Then
            status_id = txtstatus.SelectedValue
        End If

        If Not (txtcat.SelectedValue = "999999") Then
            cat_id = txtcat.SelectedValue
        End If


        If Not (txtreq.SelectedValue = "999999") Then
            reconciliation_val = txtreq.SelectedValue
        End If

        ' An empty box leaves note at "%"; list wraps it in % again, so it still matches every
        ' note.
        If txtnote.Text <> "" Then
            note = txtnote.Text
        End If

        list(req_no, frmdate, todate, bank_id, type_id, methord_id, status_id, 4, note, cat_id, reconciliation_val)
    End Sub

    Private Sub txtrefno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtrefno.KeyPress
        ' Enter runs the search; an empty box does nothing. list reads the text box itself for this
        ' tab and passes fdate "%", so no opening row is added.
        If e.KeyChar = ControlChars.Cr Then
            If txtrefno.Text <> "" Then
                list(txtrefno.Text, "%", "%", "%", "%", "%", "%", 1, "%", "%", "%")
            End If
        End If
    End Sub
    Private Sub txtbanrefno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtbanrefno.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If txtbanrefno.Text <> "" Then
                list(txtbanrefno.Text, "%", "%", "%", "%", "%", "%", 2, "%", "%", "%")
            End If
        End If
    End Sub
    Private Sub txtnote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtnote.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If txtnote.Text <> "" Then
                list(txtnote.Text, "%", "%", "%", "%", "%", "%", 3, "%", "%", "%")
            End If
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub btnexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexport.Click
        FrmExport.export(lv1)
    End Sub

    ''' <summary>
    ''' The entry form is shown modally, and this method does not refresh the list after it closes.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        FrmAddBankBookEntry.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Cancels entries rather than deleting them. Each checked row that is Active and has an id
    ''' gets val set to 0, which drops it from both running and opening balances. cnt only records
    ''' whether at least one row was changed.
    ''' </summary>
    Private Sub btndelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndelete.Click
        Dim i As Integer
        Dim cnt As Integer
        cnt = 0
        If lv1.Items.Count > 0 Then
            AnswerYes = MsgBox("Do You Want To Cancel entry", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "User Repsonse")
            If AnswerYes = vbYes Then
                connetdb()
                ' The command text is the table name, so the recordset holds the whole
                ' bank_book_ehi table, and Filter then narrows it to one id at a time.
                cmd.CommandText = "bank_book_ehi"
                rs.CursorLocation = CursorLocationEnum.adUseClient
                rs.Open(cmd, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
                With rs
                    For i = 0 To lv1.Items.Count - 1
                        If lv1.Items(i).Checked = True And lv1.Items(i).SubItems(12).Text = "Active" And lv1.Items(i).SubItems(2).Text <> "" Then
                            cnt = 1
                            ' Each pass replaces the previous Filter, and MoveFirst puts the
                            ' cursor on the matching record before the field is changed.
                            .Filter = "id='" & lv1.Items(i).SubItems(2).Text & "'"
                            .MoveFirst()
                            .Fields("val").Value = 0
                            .Update()
                        End If
                    Next
                End With
                rs.Close()
                conn.Close()
                If cnt = 1 Then
                    MsgBox("Successfully Canceled", MsgBoxStyle.Information, "Successful")
                    ' Reruns the tab 4 search with the current combo values to refresh the list,
                    ' whichever search filled it before.
                    btnsearch.PerformClick()
                Else
                    MsgBox("Please Select the Active list item", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' On every tick, keeps the right-hand buttons 125 pixels from the form's right edge and sizes
    ''' lv1 to fit the form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        btnclose.Location = New Point(Me.Width - 125, 15)
        btnsearch.Location = New Point(Me.Width - 125, 50)
        btnclear.Location = New Point(Me.Width - 125, 85)
        lv1.Width = Me.Width - 50
        lv1.Height = Me.Height - 200
    End Sub
    ''' <summary>
    ''' Returns the balance before tdate: the stored opening amounts for book_id 1, plus active ins,
    ''' minus active outs dated earlier than tdate. For example, stored amounts of 1000.00, earlier
    ''' ins of 400.00 and earlier outs of 150.00 return 1250.00. A bank_id of 999999 becomes "%" so
    ''' that every account is totalled.
    ''' </summary>
    Private Function get_opaning_bal(ByVal tdate As Date, ByVal bank_id As String) As Object
        Dim search_val As String
        search_val = "%"
        ' The reconciliation filter follows the text of txtreq, so choosing Pending counts only
        ' pending entries; any other text leaves "%" and counts every entry.
        If txtreq.Text = "All" Then
            search_val = "%"
        ElseIf txtreq.Text = "Pending" Then
            search_val = "0"
        ElseIf txtreq.Text = "Done" Then
            search_val = "1"
        End If
        Dim insert_date As Date = "2024-07-01"
        Dim opaning_bal, running_bal, total_in, total_out As Decimal
        opaning_bal = 0
        running_bal = 0
        total_in = 0
        total_out = 0
        If bank_id = "999999" Then
            bank_id = "%"
        End If

        connetdb()
        sql = "SELECT SUM
                ( amount ) AS opaning_balance
                FROM opaning_bal_ehi WHERE book_id='1' AND bank_id LIKE ?"
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(sql_command(sql, bank_id), , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
        With rs
            ' SUM returns NULL when no row matches, so in that case each total stays at 0.
            If IsDBNull(.Fields("opaning_balance").Value) = False Then
                opaning_bal = .Fields("opaning_balance").Value
            End If


        End With
        ' rs is reused for the next query, so it must be closed before it is opened again.
        rs.Close()


        sql = "SELECT SUM
                ( amount ) AS total_in
                FROM bank_book_ehi WHERE bank_id LIKE ? AND val='1' AND cash_methord='1' AND cdate < ? AND COALESCE(req, 0) LIKE ?"
        rs.CursorLocation = CursorLocationEnum.adUseClient
        ' Only entries strictly earlier than tdate count, so entries on the from date itself
        ' appear in the list rather than in this balance.
        rs.Open(sql_command(sql, bank_id, Format(tdate, "yyyy-MM-dd"), search_val), , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
        With rs
            If IsDBNull(.Fields("total_in").Value) = False Then
                total_in = .Fields("total_in").Value
            End If


        End With
        rs.Close()

        sql = "SELECT SUM
                ( amount ) AS total_out
                FROM bank_book_ehi WHERE bank_id LIKE ? AND val='1' AND cash_methord='0' AND cdate < ? AND COALESCE(req, 0) LIKE ?"
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(sql_command(sql, bank_id, Format(tdate, "yyyy-MM-dd"), search_val), , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
        With rs
            If IsDBNull(.Fields("total_out").Value) = False Then
                total_out = .Fields("total_out").Value
            End If


        End With
        rs.Close()
        conn.Close()

        ' The result is narrowed only by bank and reconciliation state. The list's type, method,
        ' status, category and note filters do not change it.
        running_bal = (opaning_bal + total_in) - total_out

        Return running_bal
    End Function

    Private Sub btntransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntransfer.Click

    End Sub


    Private Sub Lv1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv1.KeyDown

        If lv1.Items.Count > 0 Then
            If lv1.SelectedItems.Count > 0 Then
                If e.KeyCode = Keys.F11 Then
                Else
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only on checked rows whose sub-item 13 is not empty, which skips the opening row. Yes
    ''' sets req to 1 on Pending rows and No sets it to 0 on Done rows; rows already in the target
    ''' state are left alone.
    ''' </summary>
    Private Sub btnreq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreq.Click
        Dim i As Integer
        Dim cnt As Integer = 0
        If lv1.Items.Count > 0 Then
            Dim answer As String
            ' Yes marks entries as done, No sets them back to pending, and Cancel does nothing.
            answer = MsgBox("Do You Want To Reconciliation Done this?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "User Repsonse")
            If answer = vbYes Then
                connetdb()
                cmd.CommandText = "bank_book_ehi"
                rs.CursorLocation = CursorLocationEnum.adUseClient
                rs.Open(cmd, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
                With rs
                    For i = 0 To lv1.Items.Count - 1
                        If lv1.Items(i).SubItems(13).Text <> "" Then
                            If lv1.Items(i).Checked = True And lv1.Items(i).SubItems(13).Text = "Pending" Then
                                cnt = 1
                                .Filter = "id='" & lv1.Items(i).SubItems(2).Text & "'"
                                ' After Filter, RecordCount is the number of matches, so an id
                                ' that is no longer in the table is skipped instead of causing a
                                ' failure.
                                If .RecordCount > 0 Then
                                    .Fields("req").Value = "1"
                                    .Update()
                                End If
                            End If
                        End If

                    Next
                End With
                rs.Close()
                conn.Close()
                If cnt = 1 Then
                    MsgBox("Successfully Completed", MsgBoxStyle.Information, "Successful")
                    btnsearch.PerformClick()
                Else
                    MsgBox("Please Select the entry from list", MsgBoxStyle.Critical, "Error")
                End If

            ElseIf answer = vbNo Then
                connetdb()
                cmd.CommandText = "bank_book_ehi"
                rs.CursorLocation = CursorLocationEnum.adUseClient
                rs.Open(cmd, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
                With rs
                    For i = 0 To lv1.Items.Count - 1
                        If lv1.Items(i).SubItems(13).Text <> "" Then
                            If lv1.Items(i).Checked = True And lv1.Items(i).SubItems(13).Text = "Done" Then
                                cnt = 1
                                .Filter = "id='" & lv1.Items(i).SubItems(2).Text & "'"
                                If .RecordCount > 0 Then
                                    .Fields("req").Value = "0"
                                    .Update()
                                End If
                            End If
                        End If

                    Next
                End With
                rs.Close()
                conn.Close()
                If cnt = 1 Then
                    MsgBox("Successful", MsgBoxStyle.Information, "Successful")
                    btnsearch.PerformClick()
                Else
                    MsgBox("Please Select the entry from list", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
    Private Sub update_bankbook(ByVal val As Integer)

    End Sub

    ''' <summary>
    ''' Only checked Pending rows that have an id are sent to the entry form, so reconciled entries
    ''' cannot be edited here. The form is shown before its fields are set, and every checked row
    ''' writes into the same form, so it ends up showing the last checked row.
    ''' </summary>
    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        Dim i As Integer
        Dim cnt As Integer
        cnt = 0
        If lv1.Items.Count > 0 Then
            AnswerYes = MsgBox("Do You Want To Edit entry", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "User Repsonse")
            If AnswerYes = vbYes Then
                For i = 0 To lv1.Items.Count - 1
                    If lv1.Items(i).Checked = True And lv1.Items(i).SubItems(13).Text = "Pending" And lv1.Items(i).SubItems(2).Text <> "" Then
                        FrmAddBankBookEntry.Show()
                        ' The entry id from sub-item 2 is placed in bank_id.
                        FrmAddBankBookEntry.bank_id = lv1.Items(i).SubItems(2).Text
                        FrmAddBankBookEntry.txtdate.Value = lv1.Items(i).SubItems(3).Text
                        FrmAddBankBookEntry.txtcat.Text = lv1.Items(i).SubItems(4).Text
                        FrmAddBankBookEntry.txtbankname.Text = lv1.Items(i).SubItems(5).Text
                        FrmAddBankBookEntry.txttranfertype.Text = lv1.Items(i).SubItems(6).Text
                        FrmAddBankBookEntry.txtbankrefno.Text = lv1.Items(i).SubItems(7).Text
                        ' An empty in column means the entry is an out. The amount is copied
                        ' exactly as shown, including its thousands separators.
                        If lv1.Items(i).SubItems(8).Text = "" Then
                            FrmAddBankBookEntry.txtout.Checked = True
                            FrmAddBankBookEntry.txtamount.Text = lv1.Items(i).SubItems(9).Text
                        Else
                            FrmAddBankBookEntry.txtin.Checked = True
                            FrmAddBankBookEntry.txtamount.Text = lv1.Items(i).SubItems(8).Text
                        End If
                        FrmAddBankBookEntry.txtnote.Text = lv1.Items(i).SubItems(11).Text
                        FrmAddBankBookEntry.btnadd.Text = "Update"

                    End If
                Next
            End If
        Else
            MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
        End If
    End Sub
End Class
