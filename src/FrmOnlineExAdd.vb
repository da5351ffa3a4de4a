' Records or edits one online excursion sale. On load, the combo boxes are bound to filtered views
' of lookup tables held in ClsCommon. Pressing Enter in either reference box reads the booking's
' references, lead name, passenger counts, partner and hotel from the constr1 database. It then
' maps the partner and hotel to ids in the constr database and selects them. Get price looks up a
' rate in the constr database and scales it by adults and half-rate children, and sellingprice_cal
' applies the percentage and fixed discounts. Create inserts a row into onlineselling, or updates
' the row whose id is in ids, then closes the form and refreshes FrmFile.
Imports System.Configuration

Public Class FrmOnlineExAdd
    ''' <summary>
    ''' conn, rs and cmd are replaced with new objects by each connetdb call, so parameters appended
    ''' in one query never carry into the next.
    ''' </summary>
    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cmd As ADODB.Command
    ''' <summary>
    ''' conn1, rs1 and cmd1 play the same role for the constr1 database and are only used by
    ''' get_data_from_somo.
    ''' </summary>
    Dim conn1 As ADODB.Connection
    Dim rs1 As ADODB.Recordset
    Dim cmd1 As ADODB.Command
    ''' <summary>
    ''' Both connection strings are read when the form is constructed, so a name missing from the
    ''' config file fails before the form loads.
    ''' </summary>
    Dim cs As String = ConfigurationManager.ConnectionStrings("constr").ConnectionString
    Dim cs1 As String = ConfigurationManager.ConnectionStrings("constr1").ConnectionString
    ''' <summary>
    ''' sql is scratch text shared by every query in the form and is overwritten before each use.
    ''' </summary>
    Dim sql As String

    ''' <summary>
    ''' ids is only read in btncreate_Click, where it picks the row to edit when the button text is
    ''' not "Create".
    ''' </summary>
    Public ids As Integer

    ''' <summary>
    ''' Opens a new connection to the constr database and attaches a new command to it; each caller
    ''' must close conn when finished.
    ''' </summary>
    Public Sub connetdb()
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        cmd = New ADODB.Command

        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    ''' <summary>
    ''' Same as connetdb but for the constr1 database; get_data_from_somo closes conn1 before it
    ''' switches to connetdb.
    ''' </summary>
    Public Sub connetdb1()
        conn1 = New ADODB.Connection
        rs1 = New ADODB.Recordset
        cmd1 = New ADODB.Command

        conn1.Open(cs1)
        cmd1.ActiveConnection = conn1
    End Sub

    ''' <summary>
    ''' Unlike the other loaders, this one does not clear the selection, so the status combo keeps
    ''' the item that binding selects.
    ''' </summary>
    Private Sub load_txtstatus_c()
        Dim view As New DataView(ClsCommon.dt_status_c)
        ' The row filter hides the entry whose Id is '999999' from the list; the comparison is
        ' against a string literal.
        view.RowFilter = "Id <> '999999'"
        txtstatus.DataSource = view
        txtstatus.DisplayMember = "Name"
        txtstatus.ValueMember = "Id"
    End Sub
    Private Sub load_txtexcursion()
        Dim view As New DataView(ClsCommon.dt_excursion)
        view.RowFilter = "Id <> '999999'"
        txtexcursion.DataSource = view
        txtexcursion.DisplayMember = "Name"
        txtexcursion.ValueMember = "Id"
        ' Clearing both SelectedIndex and Text leaves nothing chosen, which the Text = "" checks
        ' elsewhere depend on.
        txtexcursion.SelectedIndex = -1
        txtexcursion.Text = ""
    End Sub
    Private Sub load_txttranfertype()
        Dim view As New DataView(ClsCommon.dt_transfertype)
        view.RowFilter = "Id <> '999999'"
        txttranfertype.DataSource = view
        txttranfertype.DisplayMember = "Name"
        txttranfertype.ValueMember = "Id"
        txttranfertype.SelectedIndex = -1
        txttranfertype.Text = ""
    End Sub
    Private Sub load_currency()
        Dim view As New DataView(ClsCommon.dt_currency)
        view.RowFilter = "Id <> '999999'"
        txtcurrency.DataSource = view
        txtcurrency.DisplayMember = "Name"
        txtcurrency.ValueMember = "Id"
        txtcurrency.SelectedIndex = -1
        txtcurrency.Text = ""
    End Sub
    Private Sub load_hotel()
        Dim view As New DataView(ClsCommon.dt_hotel)
        view.RowFilter = "Id <> '999999'"
        txthotel.DataSource = view
        txthotel.DisplayMember = "Name"
        txthotel.ValueMember = "Id"
        txthotel.SelectedIndex = -1
        txthotel.Text = ""
    End Sub
    Private Sub load_agent()
        Dim view As New DataView(ClsCommon.dt_agent)
        view.RowFilter = "Id <> '999999'"
        txtagent.DataSource = view
        txtagent.DisplayMember = "Name"
        txtagent.ValueMember = "Id"
        txtagent.SelectedIndex = -1
        txtagent.Text = ""
    End Sub
    ''' <summary>
    ''' The discount-person list is filtered, but cash-collected and promote-by are not. Each combo
    ''' gets its own DataView so choosing in one does not move the shared binding position of the
    ''' others.
    ''' </summary>
    Private Sub load_txtdiscountperson()
        Dim view As New DataView(ClsCommon.dt_user)
        view.RowFilter = "Id <> '999999'"
        txtdiscountperson.DataSource = view
        txtdiscountperson.DisplayMember = "Name"
        txtdiscountperson.ValueMember = "Id"
        txtdiscountperson.SelectedIndex = -1
        txtdiscountperson.Text = ""
        Dim view1 As New DataView(ClsCommon.dt_user)
        txtcashcollected.DataSource = view1
        txtcashcollected.DisplayMember = "Name"
        txtcashcollected.ValueMember = "Id"
        Dim view2 As New DataView(ClsCommon.dt_user)
        txtpromoteby.DataSource = view2
        txtpromoteby.DisplayMember = "Name"
        txtpromoteby.ValueMember = "Id"
    End Sub
    Private Sub FrmOnlineExAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call load_hotel()
        Call load_txttranfertype()
        Call load_currency()
        Call load_txtexcursion()
        Call load_txtstatus_c()
        Call load_agent()
        Call load_txtdiscountperson()

    End Sub

    ''' <summary>
    ''' Returns the price of the first rate row that joins the excursion, hotel, transfer type and
    ''' currency, or the string "0.00" when none match. The hotel reaches the rate through its
    ''' city's price-zone allocation, and only rows with val '1' count.
    ''' </summary>
    Private Function Get_Rate(hotelid As String, exid As String, ttid As String, cid As String) As Object
        ' The string "0.00" converts to the Decimal 0 here.
        Dim rate As Decimal = "0.00"
        Call connetdb()
        sql = "SELECT
	rate.*,
	hotel.id AS hotelid 
FROM
	rate
	INNER JOIN pricezone ON rate.pricezone = pricezone.id
	INNER JOIN hotel
	INNER JOIN city ON hotel.city = city.id
	INNER JOIN pricezoneallocation ON city.id = pricezoneallocation.city 
	AND pricezone.id = pricezoneallocation.pricezone
                WHERE
                    rate.excursion LIKE ? AND hotel.id LIKE ? AND 
                    rate.tranfertype LIKE ? AND rate.currency LIKE ? AND 
                    rate.val LIKE '1'"
        cmd.CommandText = sql
        ' The ? placeholders are positional, so these appends must stay in the order excursion,
        ' hotel, transfer type, currency. A combo with nothing selected passes Nothing, which
        ' becomes an empty string.
        cmd.Parameters.Append(cmd.CreateParameter("exid", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(exid, "")))
        cmd.Parameters.Append(cmd.CreateParameter("hotelid", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(hotelid, "")))
        cmd.Parameters.Append(cmd.CreateParameter("ttid", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(ttid, "")))
        cmd.Parameters.Append(cmd.CreateParameter("cid", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, If(cid, "")))
        With rs
            ' A client cursor gives a real RecordCount.
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(cmd, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs
            ' With no match, the caller gets "0.00", which btngetprice_Click reports as "Rate Not
            ' Found".
            If .RecordCount = 0 Then
                rs.Close()
                conn.Close()
                Return "0.00"
            End If
            ' When several rates match, the first returned row wins; the query has no ORDER BY.
            .MoveFirst()
            rate = .Fields("price").Value
        End With
        rs.Close()
        conn.Close()
        Get_Rate = rate
    End Function
    ''' <summary>
    ''' Price = rate × adults + rate/2 × children, with infants not charged. Val reads the leading
    ''' number, so "2 pax" counts as 2. Example: rate 40, 2 adults, 1 child gives 80 + 20 = 100.00.
    ''' </summary>
    Private Sub btngetprice_Click(sender As Object, e As EventArgs) Handles btngetprice.Click
        Dim adult As Integer
        If txtadult.Text = "" Then
            adult = 0
        Else
            adult = Val(txtadult.Text)
        End If
        Dim child As Integer
        If txtchild.Text = "" Then
            child = 0
        Else
            child = Val(txtchild.Text)
        End If

        Dim oprice As Decimal
        Dim nprice As Decimal
        oprice = Get_Rate(txthotel.SelectedValue, txtexcursion.SelectedValue, txttranfertype.SelectedValue, txtcurrency.SelectedValue)
        ' Format yields two-decimal text, which is converted back to Decimal for nprice.
        nprice = Format(oprice * adult + (oprice / 2) * child, "0.00")

        ' A zero total comes from either a missing rate or zero adults and children, and both show
        ' the same message.
        If nprice = 0 Then
            MsgBox("Rate Not Found", MsgBoxStyle.Critical, "Not Found")
        End If
        txtprice.Text = nprice
        Call sellingprice_cal()
    End Sub

    ''' <summary>
    ''' Setting the discount boxes fires their TextChanged handlers, which rerun sellingprice_cal
    ''' against the reset price.
    ''' </summary>
    Private Sub ptnclear_Click(sender As Object, e As EventArgs) Handles ptnclear.Click
        txtprice.Text = "0.00"
        txtsellingprice.Text = "0.00"
        txtdiscountp.Text = "0"
        txtdiscountv.Text = "0.00"
        txttotaldiscount.Text = "0.00"
    End Sub

    ''' <summary>
    ''' A non-numeric entry is replaced by "0"; that assignment fires this handler again, which then
    ''' recalculates with the valid text.
    ''' </summary>
    Private Sub txtdiscountp_TextChanged(sender As Object, e As EventArgs) Handles txtdiscountp.TextChanged
        If Not IsNumeric(txtdiscountp.Text) Then
            txtdiscountp.Text = "0"
        End If
        Call sellingprice_cal()
    End Sub

    Private Sub txtdiscountv_TextChanged(sender As Object, e As EventArgs) Handles txtdiscountv.TextChanged
        If Not IsNumeric(txtdiscountv.Text) Then
            txtdiscountv.Text = "0.00"
        End If
        Call sellingprice_cal()
    End Sub
    ''' <summary>
    ''' Total discount = price × percentage / 100 + fixed value, and selling price = price − total
    ''' discount. Example: price 100, 10 % and 5.00 give discount 15.00 and selling price 85.00.
    ''' Nothing stops the result going below zero: price 10 with value 20 gives −10.00.
    ''' </summary>
    Private Sub sellingprice_cal()
        Dim damount As Decimal = 0, dpercentage As Decimal = 0, price As Decimal = 0

        If IsNumeric(txtdiscountp.Text) AndAlso txtdiscountp.Text <> "" Then
            dpercentage = Convert.ToDecimal(txtdiscountp.Text)
        Else
            dpercentage = 0
        End If
        If IsNumeric(txtdiscountv.Text) AndAlso txtdiscountv.Text <> "" Then
            damount = Convert.ToDecimal(txtdiscountv.Text)
        Else

            damount = 0
        End If

        ' These three parses set the values used below; any text Decimal cannot parse yields 0.
        Decimal.TryParse(txtprice.Text, price)
        Decimal.TryParse(txtdiscountp.Text, dpercentage)
        Decimal.TryParse(txtdiscountv.Text, damount)

        txttotaldiscount.Text = ((price * dpercentage / 100) + damount).ToString("0.00")
        txtsellingprice.Text = (price - ((price * dpercentage / 100) + damount)).ToString("0.00")

    End Sub

    ''' <summary>
    ''' The percentage and value boxes are only editable while a real person is chosen. An empty
    ''' Text covers the cleared state left by load_txtdiscountperson.
    ''' </summary>
    Private Sub txtdiscountperson_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtdiscountperson.SelectedIndexChanged
        Dim status As String = ""
        If txtdiscountperson.SelectedValue IsNot Nothing Then
            status = txtdiscountperson.SelectedValue.ToString()
        End If
        If status = "999999" Or txtdiscountperson.Text = "" Then
            txtdiscountp.Enabled = False
            txtdiscountv.Enabled = False
        Else
            txtdiscountp.Enabled = True
            txtdiscountv.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter here looks the booking up by its ndog column.
    ''' </summary>
    Private Sub txtcliantref_KeyDown(sender As Object, e As KeyEventArgs) Handles txtcliantref.KeyDown

        If e.KeyCode = Keys.Enter Then
            Call get_data_from_somo("ndog", txtcliantref.Text)
        End If

    End Sub

    ''' <summary>
    ''' Enter here looks the booking up by its inc column.
    ''' </summary>
    Private Sub txtlocalref_KeyDown(sender As Object, e As KeyEventArgs) Handles txtlocalref.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call get_data_from_somo("inc", txtlocalref.Text)
        End If
    End Sub
    ''' <summary>
    ''' Runs a chain of lookups and fills the form as it goes. The claim row gives partner, inc and
    ''' ndog. The people rows give the lead name and the MR/MRS, CHD and INF counts. The order rows
    ''' give the hotel. The partner and hotel are then matched to agent and hotel ids in the constr
    ''' database. The chain stops quietly at the first lookup that finds nothing, keeping the fields
    ''' filled so far.
    ''' </summary>
    Private Sub get_data_from_somo(ref_column As String, refno As String)
        '=================================get data from somo ==============================================
        'get data from claim
        Dim partner_id As Integer
        Dim hotelid As Integer
        Dim inc As Integer
        Dim ndog As Integer

        Call connetdb1()
        ' ref_column goes into the SQL text as a column name, so only the fixed names passed by the
        ' two KeyDown handlers may be used. refno goes in as a parameter.
        sql = "SELECT inc,partner,ndog FROM claim WHERE " & ref_column & " LIKE ?"
        cmd1.CommandText = sql
        ' Because the match uses LIKE, a % or _ typed in the reference acts as a wildcard; if
        ' several claims match, the first row is taken.
        cmd1.Parameters.Append(cmd1.CreateParameter("refno", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, refno))
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(cmd1, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                MsgBox("Can not find the reference,Please check again", MsgBoxStyle.Exclamation, "Not Found")
                rs1.Close()
                conn1.Close()
                Exit Sub
            End If
            .MoveFirst()
            partner_id = .Fields("partner").Value
            inc = .Fields("inc").Value
            ndog = .Fields("ndog").Value

        End With
        rs1.Close()
        ' Both reference boxes are rewritten from the found claim, so the box that was not typed
        ' in is filled too.
        txtcliantref.Text = ndog
        txtlocalref.Text = inc

        ' inc is an Integer read from the claim row and is joined into the SQL text for the
        ' following people and order queries.
        sql = "SELECT * FROM people WHERE claim LIKE '" & inc & "'"
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn1, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                rs1.Close()
                conn1.Close()
                Exit Sub
            End If
            .MoveFirst()

            ' The first people row supplies the client name as title and name joined by a dot,
            ' such as "MR.<name>".
            txtcliantname.Text = .Fields("human").Value & "." & .Fields("name").Value

        End With
        rs1.Close()
        ' Adults are the people titled MR or MRS; COUNT(*) returns one row even when none match,
        ' so the box can show 0.
        sql = "SELECT COUNT(*) AS adult FROM people WHERE claim LIKE '" & inc & "' AND (human='MR' OR human='MRS')"
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn1, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                Exit Sub
            End If
            .MoveFirst()
            txtadult.Text = .Fields("adult").Value

        End With
        rs1.Close()

        ' Children are counted from people titled CHD.
        sql = "SELECT COUNT(*) AS child FROM people WHERE claim LIKE '" & inc & "' AND human='CHD'"
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn1, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                Exit Sub
            End If
            .MoveFirst()
            txtchild.Text = .Fields("child").Value

        End With
        rs1.Close()

        ' Infants, titled INF, are counted but play no part in the price.
        sql = "SELECT COUNT(*) AS inf FROM people WHERE claim LIKE '" & inc & "' AND human='INF'"
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn1, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                Exit Sub
            End If
            .MoveFirst()
            txtinfent.Text = .Fields("inf").Value

        End With
        rs1.Close()

        ' Rows whose hotel is NULL or '-2147483647' are skipped, and the first remaining hotel is
        ' used.
        sql = "SELECT hotel FROM [order] WHERE claim LIKE '" & inc & "' AND hotel <> '-2147483647' AND hotel IS NOT NULL"
        With rs1
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn1, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs1
            If .RecordCount = 0 Then
                rs1.Close()
                conn1.Close()
                Exit Sub
            End If
            .MoveFirst()
            hotelid = .Fields("hotel").Value

        End With
        rs1.Close()
        ' conn1 is closed here because the rest of the method uses the constr database through
        ' connetdb.
        conn1.Close()
        '========================get id from new system ===============

        Call connetdb()
        ' partner_id from the claim is matched against agent.samoid, and the first agent's id
        ' becomes the selected agent.
        sql = "SELECT * FROM agent WHERE samoid LIKE '" & partner_id & "'"
        With rs
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs
            If .RecordCount = 0 Then
                rs.Close()
                conn.Close()
                Exit Sub
            End If
            .MoveFirst()
            txtagent.SelectedValue = .Fields("id").Value

        End With
        rs.Close()
        '====================be sure it is the last =======================
        sql = "SELECT * FROM hotel WHERE samohotelid LIKE '" & hotelid & "'"
        With rs
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .Open(sql, conn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
        End With
        With rs
            If .RecordCount = 0 Then
                rs.Close()
                conn.Close()
                Exit Sub
            End If
            .MoveFirst()
            txthotel.SelectedValue = .Fields("id").Value

        End With
        rs.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Saving requires both references, a WhatsApp number and a selling price other than "0.00";
    ''' otherwise only the warning is shown. The error handler is switched on only inside that
    ''' check.
    ''' </summary>
    Private Sub btncreate_Click(sender As Object, e As EventArgs) Handles btncreate.Click

        If txtcliantref.Text <> "" And txtlocalref.Text <> "" And txtwhatsapp.Text <> "" And txtsellingprice.Text <> "0.00" Then
            On Error GoTo err_
            Call connetdb()
            ' The command text is the onlineselling name, opened as a client-side recordset so
            ' rows can be added or edited through its fields.
            cmd.CommandText = "onlineselling"
            With rs
                .CursorLocation = ADODB.CursorLocationEnum.adUseClient
                .Open(cmd, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockPessimistic)
            End With
            With rs

                ' The button caption decides the mode: "Create" adds a row, and any other caption
                ' edits the row picked by ids.
                If Me.btncreate.Text = "Create" Then
                    .AddNew()
                    .Fields("val").Value = txtstatus.SelectedValue
                    ' The date is stored as yyyy-MM-dd text, and the pickup time below as HH:mm:ss
                    ' text.
                    .Fields("exdate").Value = Format(tdate.Value, "yyyy-MM-dd")
                    .Fields("guide").Value = 1
                    .Fields("cliantrefno").Value = txtcliantref.Text
                    .Fields("localrefno").Value = txtlocalref.Text
                    .Fields("ticketno").Value = txtticket.Text
                    .Fields("agent").Value = txtagent.SelectedValue
                    .Fields("clientname").Value = txtcliantname.Text
                    .Fields("adult").Value = txtadult.Text
                    .Fields("child").Value = txtchild.Text
                    .Fields("infant").Value = txtinfent.Text
                    .Fields("excursion").Value = txtexcursion.SelectedValue
                    .Fields("hotel").Value = txthotel.SelectedValue
                    .Fields("roomno").Value = txtroomno.Text
                    .Fields("transfertype").Value = txttranfertype.SelectedValue
                    .Fields("whatsappno").Value = txtwhatsapp.Text
                    .Fields("put").Value = put.Value.ToString("HH:mm:ss")
                    .Fields("currency").Value = txtcurrency.SelectedValue
                    .Fields("price").Value = txtprice.Text
                    ' The discount giver and cash collector are only written when chosen. A new
                    ' row keeps the column default, and an edited row keeps its old value.
                    If txtdiscountperson.Text <> "" Then
                        .Fields("discountgivenuser").Value = txtdiscountperson.SelectedValue
                    End If
                    .Fields("dpercentage").Value = txtdiscountp.Text
                    .Fields("dvalue").Value = txtdiscountv.Text
                    .Fields("damount").Value = txttotaldiscount.Text
                    .Fields("sellingprice").Value = txtsellingprice.Text
                    .Fields("note").Value = txtnote.Text
                    If txtcashcollected.Text <> "" Then
                        .Fields("cashcollected").Value = txtcashcollected.SelectedValue
                    End If

                    .Update()
                    MsgBox("Successfully Created", vbInformation, "successful")

                Else
                    ' The filter narrows the recordset to the row whose id equals ids, and the
                    ' assignments below change that current row.
                    .Filter = "id='" & ids & "'"

                    .Fields("val").Value = txtstatus.SelectedValue
                    .Fields("exdate").Value = Format(tdate.Value, "yyyy-MM-dd")

                    .Fields("guide").Value = 1
                    .Fields("cliantrefno").Value = txtcliantref.Text
                    .Fields("localrefno").Value = txtlocalref.Text
                    .Fields("ticketno").Value = txtticket.Text
                    .Fields("agent").Value = txtagent.SelectedValue
                    .Fields("clientname").Value = txtcliantname.Text
                    .Fields("adult").Value = txtadult.Text
                    .Fields("child").Value = txtchild.Text
                    .Fields("infant").Value = txtinfent.Text
                    .Fields("excursion").Value = txtexcursion.SelectedValue
                    .Fields("hotel").Value = txthotel.SelectedValue
                    .Fields("roomno").Value = txtroomno.Text
                    .Fields("transfertype").Value = txttranfertype.SelectedValue
                    .Fields("whatsappno").Value = txtwhatsapp.Text
                    .Fields("put").Value = put.Value.ToString("HH:mm:ss")
                    .Fields("currency").Value = txtcurrency.SelectedValue
                    .Fields("price").Value = txtprice.Text
                    If txtdiscountperson.Text <> "" Then
                        .Fields("discountgivenuser").Value = txtdiscountperson.SelectedValue
                    End If
                    .Fields("dpercentage").Value = txtdiscountp.Text
                    .Fields("dvalue").Value = txtdiscountv.Text
                    .Fields("damount").Value = txttotaldiscount.Text
                    .Fields("sellingprice").Value = txtsellingprice.Text
                    .Fields("note").Value = txtnote.Text
                    If txtcashcollected.Text <> "" Then
                        .Fields("cashcollected").Value = txtcashcollected.SelectedValue
                    End If

                    .Update()
                    MsgBox("Successfully Updated", vbInformation, "successful")
                End If

            End With
            rs.Close()
            conn.Close()
            ' The form closes before FrmFile's refresh runs.
            Call Me.Close()
            ' Reruns FrmFile's list so the new or changed sale shows there.
            FrmFile.btnupdate.PerformClick()
        Else
            ' Shown when any of the required fields checked above is empty or the selling price is
            ' still 0.00.
            MsgBox("Please check the fieald", vbCritical, "Error")
        End If


        ' Exit Sub keeps the normal path from falling into the err_ handler.
        Exit Sub
err_:
        ' Any runtime error after On Error GoTo lands here and shows the error text; the save
        ' message is not shown.
        MsgBox("❌ Update Failed!" & vbCrLf & Err.Description, MsgBoxStyle.Critical)

    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Call Me.Close()
    End Sub
End Class
