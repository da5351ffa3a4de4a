Imports System.Data.OleDb, System.IO
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmFile
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method bind to one of these controls' events through a Handles clause, as
    ''' the Click and KeyDown handlers below do.
    ''' </summary>
    Friend WithEvents ColumnHeader39 As ColumnHeader
    Friend WithEvents ColumnHeader40 As ColumnHeader
    Friend WithEvents ColumnHeader41 As ColumnHeader
    Friend WithEvents ColumnHeader42 As ColumnHeader
    Friend WithEvents ColumnHeader43 As ColumnHeader
    Friend WithEvents ColumnHeader44 As ColumnHeader
    Friend WithEvents ColumnHeader45 As ColumnHeader
    Friend WithEvents ColumnHeader46 As ColumnHeader
    Friend WithEvents ColumnHeader117 As ColumnHeader
    Friend WithEvents lv4 As ListView
    Friend WithEvents view As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents TRNo As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents FromDate As ColumnHeader
    Friend WithEvents ToDate As ColumnHeader
    Friend WithEvents days As ColumnHeader
    Friend WithEvents dayFree As ColumnHeader
    Friend WithEvents otheramount As ColumnHeader
    Friend WithEvents Total As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents PaymentDate As ColumnHeader
    Friend WithEvents PaymentMethord As ColumnHeader
    Friend WithEvents PaidAmount As ColumnHeader
    Friend WithEvents PaymentReference As ColumnHeader
    Friend WithEvents lv5 As ListView
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents ColumnHeader29 As ColumnHeader
    Friend WithEvents ColumnHeader48 As ColumnHeader
    Friend WithEvents ColumnHeader49 As ColumnHeader
    Friend WithEvents ColumnHeader50 As ColumnHeader
    Friend WithEvents ColumnHeader51 As ColumnHeader
    Friend WithEvents ColumnHeader52 As ColumnHeader
    Friend WithEvents FirstApooval As ColumnHeader
    Friend WithEvents complete As ColumnHeader
    Friend WithEvents CreateUser As ColumnHeader
    Friend WithEvents Cdt As ColumnHeader
    Friend WithEvents EditUser As ColumnHeader
    Friend WithEvents edt As ColumnHeader
    Friend WithEvents Label4 As Label
    Friend WithEvents txttotdiscount As TextBox
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader53 As ColumnHeader
    Friend WithEvents ColumnHeader54 As ColumnHeader
    Friend WithEvents ColumnHeader47 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader55 As ColumnHeader
    Friend WithEvents ColumnHeader56 As ColumnHeader
    Friend WithEvents status1 As ColumnHeader
    Friend WithEvents ColumnHeader57 As ColumnHeader
    Friend WithEvents ColumnHeader58 As ColumnHeader
    Friend WithEvents btnprint As Button
    Friend WithEvents btnput As Button
    Friend WithEvents ColumnHeader59 As ColumnHeader
    Friend WithEvents ColumnHeader60 As ColumnHeader

    ''' <summary>
    ''' These are private to the class but shared by every part of this partial class, so all its
    ''' methods use the same connection, recordset and command. They are COM objects, so a
    ''' connection stays open until it is closed explicitly; garbage collection frees them at no
    ''' fixed time.
    ''' </summary>
    Private conn As ADODB.Connection
    Private rs As ADODB.Recordset
    Private cmd As ADODB.Command
    ''' <summary>
    ''' cs must be filled by FrmFile_Load before connetdb can open anything; sql is reused and
    ''' rebuilt on each call of list.
    ''' </summary>
    Dim cs, sql As String
    ''' <summary>
    ''' ids starts at 0 until code assigns it, so a check against 0 cannot tell an unset value from
    ''' a real 0.
    ''' </summary>
    Dim ids As Integer

    ''' <summary>
    ''' Each call replaces the shared connection, recordset and command with new objects, so a
    ''' command's parameters never carry over from an earlier call; callers close rs and conn
    ''' themselves when they finish.
    ''' </summary>
    Public Sub connetdb()
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        cmd = New ADODB.Command
        ' The connection string comes from FrmFile_Load, so this can only work once the form has
        ' loaded.
        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    Private Sub FrmFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the "constr" entry from the application configuration; every later connetdb call
        ' opens this connection string.
        cs = System.Configuration.ConfigurationManager.ConnectionStrings("constr").ConnectionString
        ' These fill the excursion and status pickers whose SelectedValue btnupdate_Click turns
        ' into filter values.
        ClsCommon.bind_list(txtexcursion, ClsCommon.dt_excursion, False)
        ClsCommon.bind_list(txtstatus, ClsCommon.dt_status_c, False)
    End Sub

    ''' <summary>
    ''' Refills lv1 with the sales that search_val picks, its ? taking values by position. Each
    ''' row's text is its No and the sub-items follow lv1's columns, 1 the id to 27 the status.
    ''' txttotal and txtpax add up the sales that are not cancelled (val 0).
    ''' </summary>
    Sub list(ByVal search_val As String, ByVal ParamArray values() As String)
        Dim i As Integer
        Dim total As Decimal = 0
        Dim pax As Integer = 0
        ' Cleared first so that record number i, counted from 0, is also lv1.Items(i) in the loop
        ' below.
        lv1.Items.Clear()
        ' A fresh command here means the Append loop below starts from an empty parameter list.
        connetdb()
        ' search_val is pasted straight after the last join, so it must begin with a space and its
        ' own WHERE clause; its ? marks are filled from values, not from the text itself.
        sql = "SELECT onlineselling.*, agent.name AS agent_name, excursion.name AS excursion_name, hotel.name AS hotel_name,
                    transfertype.name AS transfertype_name, currency.alias AS currency_name, discount_user.name AS discount_name,
                    cash_user.name AS cash_name, status_c.name AS status_name
                FROM onlineselling
                    LEFT JOIN agent ON onlineselling.agent = agent.id
                    LEFT JOIN excursion ON onlineselling.excursion = excursion.id
                    LEFT JOIN hotel ON onlineselling.hotel = hotel.id
                    LEFT JOIN transfertype ON onlineselling.transfertype = transfertype.id
                    LEFT JOIN currency ON onlineselling.currency = currency.inc
                    LEFT JOIN users AS discount_user ON onlineselling.discountgivenuser = discount_user.id
                    LEFT JOIN users AS cash_user ON onlineselling.cashcollected = cash_user.id
                    LEFT JOIN status_c ON onlineselling.val = status_c.id" & search_val & " ORDER BY onlineselling.id ASC"
        cmd.CommandText = sql
        ' Parameters bind by position, so values must come in the same order as the ? marks. Each
        ' is sent as varchar of up to 255 characters, so ids and dates are passed as text.
        For Each value As String In values
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 255, value))
        Next
        ' A client-side cursor makes RecordCount hold the real row count, which the For loop
        ' depends on; with no rows the loop body never runs.
        rs.CursorLocation = CursorLocationEnum.adUseClient
        rs.Open(cmd, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
        With rs
            For i = 0 To .RecordCount - 1
                ' The row text is a running No starting at 1. The field order in the next line
                ' fixes each sub-item index, and btnedit_Click reads those indexes, so the two
                ' must change together: id is SubItems(1) and status_name is SubItems(27).
                lv1.Items.Add(i + 1)
                For Each field As String In {"id", "exdate", "guide", "cliantrefno", "localrefno", "ticketno", "agent_name", "clientname", "adult", "child", "infant", "excursion_name", "hotel_name", "roomno", "transfertype_name", "whatsappno", "put", "currency_name", "price", "discount_name", "dpercentage", "dvalue", "damount", "sellingprice", "cash_name", "note", "status_name"}
                    lv1.Items(i).SubItems.Add(ClsCommon.cell_text(.Fields(field).Value))
                Next
                ' Only rows with val not 0 count. Example: sales of 100.00 with 2 adults and 1
                ' child, and 50.50 with val 0, give total 100.00 and pax 3.
                If .Fields("val").Value <> 0 Then
                    total = total + .Fields("sellingprice").Value
                    pax = pax + .Fields("adult").Value + .Fields("child").Value + .Fields("infant").Value
                End If
                ' Without MoveNext every pass would read the same first record.
                .MoveNext()
            Next
        End With
        rs.Close()
        conn.Close()
        ' The pattern groups thousands and keeps two decimals: 1234.5 shows as "1,234.50", and 0
        ' shows as "0.00".
        txttotal.Text = Format(total, "#,###,###,##0.00")
        txtpax.Text = pax
    End Sub

    ''' <summary>
    ''' Lists the sales of tdate for the chosen excursion and status; "(All)", Id 999999, matches
    ''' any.
    ''' </summary>
    Private Sub btnupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdate.Click
        ' "%" is the LIKE wildcard, so when the picker holds the (All) entry that column matches
        ' every row.
        Dim excursion_id As String = "%"
        Dim status_id As String = "%"
        If Not (txtexcursion.SelectedValue = "999999") Then
            excursion_id = txtexcursion.SelectedValue
        End If
        If Not (txtstatus.SelectedValue = "999999") Then
            status_id = txtstatus.SelectedValue
        End If
        ' The date is sent as yyyy-MM-dd text, and the three values fill the three ? marks in
        ' order: date, excursion, status.
        list(" WHERE onlineselling.exdate=? AND onlineselling.excursion LIKE ? AND onlineselling.val LIKE ?", Format(tdate.Value, "yyyy-MM-dd"), excursion_id, status_id)
    End Sub

    Private Sub txtrefno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtrefno.KeyDown
        ' An empty box does nothing.
        If e.KeyCode = Keys.Enter And txtrefno.Text <> "" Then
            ' The same text is passed twice because the clause has two ? marks, one for each
            ' reference column.
            list(" WHERE onlineselling.cliantrefno=? OR onlineselling.localrefno=?", txtrefno.Text, txtrefno.Text)
        End If
    End Sub

    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        FrmOnlineExAdd.Show()
    End Sub

    ''' <summary>
    ''' Opens the checked sale in FrmOnlineExAdd's Update mode, its lists chosen by the text this
    ''' list shows. The price is set before the discount, which recomputes the selling price.
    ''' </summary>
    Private Sub btnedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnedit.Click
        Dim i As Integer
        ' Only the first checked row is opened; Exit Sub ends the loop, so any other checked rows
        ' are ignored.
        For i = 0 To lv1.Items.Count - 1
            If lv1.Items(i).Checked = True Then
                With FrmOnlineExAdd
                    ' Show comes first, so the form's Load has already run when the fields below
                    ' are set.
                    .Show()
                    .ids = lv1.Items(i).SubItems(1).Text
                    ' Each index is that field's place in list's field array plus 1. Guide,
                    ' damount and sellingprice are not copied; the discount fields are given
                    ' instead.
                    .tdate.Value = lv1.Items(i).SubItems(2).Text
                    .txtcliantref.Text = lv1.Items(i).SubItems(4).Text
                    .txtlocalref.Text = lv1.Items(i).SubItems(5).Text
                    .txtticket.Text = lv1.Items(i).SubItems(6).Text
                    .txtagent.Text = lv1.Items(i).SubItems(7).Text
                    .txtcliantname.Text = lv1.Items(i).SubItems(8).Text
                    .txtadult.Text = lv1.Items(i).SubItems(9).Text
                    .txtchild.Text = lv1.Items(i).SubItems(10).Text
                    .txtinfent.Text = lv1.Items(i).SubItems(11).Text
                    .txtexcursion.Text = lv1.Items(i).SubItems(12).Text
                    .txthotel.Text = lv1.Items(i).SubItems(13).Text
                    .txtroomno.Text = lv1.Items(i).SubItems(14).Text
                    .txttranfertype.Text = lv1.Items(i).SubItems(15).Text
                    .txtwhatsapp.Text = lv1.Items(i).SubItems(16).Text
                    ' The put text is parsed as a time of day and added to today's date, e.g.
                    ' "08:30:00" gives today at 08:30; text that is not in time form makes
                    ' TimeSpan.Parse throw.
                    .put.Value = Today.Add(TimeSpan.Parse(lv1.Items(i).SubItems(17).Text))
                    .txtcurrency.Text = lv1.Items(i).SubItems(18).Text
                    .txtprice.Text = lv1.Items(i).SubItems(19).Text
                    .txtdiscountperson.Text = lv1.Items(i).SubItems(20).Text
                    .txtdiscountp.Text = lv1.Items(i).SubItems(21).Text
                    .txtdiscountv.Text = lv1.Items(i).SubItems(22).Text
                    .txtcashcollected.Text = lv1.Items(i).SubItems(25).Text
                    .txtnote.Text = lv1.Items(i).SubItems(26).Text
                    .txtstatus.Text = lv1.Items(i).SubItems(27).Text
                    .btncreate.Text = "Update"
                End With
                Exit Sub
            End If
        Next
        ' Reached only when no row is checked, including when the list is empty.
        MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
    End Sub

    ''' <summary>
    ''' Cancelling sets val to 0 and keeps the sale.
    ''' </summary>
    Private Sub btndeletec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndeletec.Click
        Dim i As Integer
        Dim cnt As Integer = 0
        ' An empty list skips the question and goes straight to the error message.
        If lv1.Items.Count > 0 Then
            If MsgBox("Do You Want To Cancel sale", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "User Repsonse") = vbYes Then
                connetdb()
                ' A bare table name opens every row of onlineselling; each checked sale is then
                ' found with Filter rather than a WHERE clause.
                cmd.CommandText = "onlineselling"
                rs.CursorLocation = CursorLocationEnum.adUseClient
                rs.Open(cmd, , CursorTypeEnum.adOpenUnspecified, LockTypeEnum.adLockOptimistic)
                With rs
                    For i = 0 To lv1.Items.Count - 1
                        If lv1.Items(i).Checked = True Then
                            ' cnt works as a flag: once any row is checked it stays 1, so the
                            ' success message shows once however many rows were cancelled.
                            cnt = 1
                            ' Each new Filter replaces the previous one, and the field write then
                            ' goes to the first row that matches this id.
                            .Filter = "id='" & lv1.Items(i).SubItems(1).Text & "'"
                            .Fields("val").Value = 0
                            ' Update writes this row back at once under optimistic locking, before
                            ' the next checked row is handled.
                            .Update()
                        End If
                    Next
                End With
                rs.Close()
                conn.Close()
                ' After a success the list is refreshed through the date, excursion and status
                ' search, even if the rows came from a reference search.
                If cnt = 1 Then
                    MsgBox("Successfully Canceled", MsgBoxStyle.Information, "Successful")
                    btnupdate.PerformClick()
                Else
                    MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            ' Same message as when rows exist but none is checked.
            MsgBox("Please Select the list item", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    Private Sub btnexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexport.Click
        ' The export receives lv1 as it is currently filled, so it holds whatever the last search
        ' showed.
        FrmExport.export(lv1)
    End Sub

    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        Close()
    End Sub

End Class
