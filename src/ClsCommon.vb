Imports System.Configuration

''' <summary>
''' The tables the forms' lists are bound to, filled from the main database when FrmMain loads.
''' Each has the columns Id and Name and an "(All)" row with Id 999999, which some lists hide with
''' RowFilter = "Id &lt;&gt; '999999'" and some keep as their 'all' value.
''' </summary>
Public Class ClsCommon
    Public Shared dt_status_c, dt_excursion, dt_transfertype, dt_currency, dt_hotel, dt_agent, dt_user As DataTable
    Public Shared dt_account, dt_tranfer_type_ehi, dt_cash_category_ehi, dt_cashmethord, dt_val, dt_req As DataTable

    Public Shared Sub load_data()
        ' Newest status first: FrmOnlineExAdd starts a new sale with the first one, and 0 is Cancel.
        dt_status_c = load_table("SELECT id, name FROM status_c ORDER BY id DESC")
        dt_excursion = load_table("SELECT id, name FROM excursion")
        dt_transfertype = load_table("SELECT id, name FROM transfertype")
        dt_currency = load_table("SELECT inc AS id, alias AS name FROM currency")
        dt_hotel = load_table("SELECT id, name FROM hotel")
        dt_agent = load_table("SELECT id, name FROM agent")
        dt_user = load_table("SELECT id, name FROM users")
        ' Each account is named as FrmBankBook's list shows it: bank-accnumber(currency alias).
        dt_account = load_table("SELECT acc.account.inc AS id, CONCAT(dbo.bank.lname, '-', acc.account.accnumber, '(', dbo.currency.alias, ')') AS name
                FROM acc.account
                LEFT JOIN dbo.bank ON acc.account.bank = dbo.bank.inc
                LEFT JOIN dbo.currency ON acc.account.currency = dbo.currency.inc")
        dt_tranfer_type_ehi = load_table("SELECT id, name FROM Tranfer_type_ehi")
        dt_cash_category_ehi = load_table("SELECT id, name FROM cash_category_ehi")
        ' The values of bank_book_ehi's cash_methord, val and req.
        dt_cashmethord = new_table()
        dt_cashmethord.Rows.Add(1, "In")
        dt_cashmethord.Rows.Add(0, "Out")
        dt_val = new_table()
        dt_val.Rows.Add(1, "Active")
        dt_val.Rows.Add(0, "Cancel")
        dt_req = new_table()
        dt_req.Rows.Add(1, "Done")
        dt_req.Rows.Add(0, "Pending")
    End Sub

    Private Shared Function new_table() As DataTable
        Dim table As New DataTable
        table.Columns.Add("Id", GetType(Integer))
        table.Columns.Add("Name", GetType(String))
        table.Rows.Add(999999, "(All)")
        Return table
    End Function

    ''' <summary>
    ''' sql gives the columns id and name.
    ''' </summary>
    Private Shared Function load_table(ByVal sql As String) As DataTable
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim table As DataTable = new_table()
        conn.Open(ConfigurationManager.ConnectionStrings("constr").ConnectionString)
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
        For i = 0 To rs.RecordCount - 1
            table.Rows.Add(rs.Fields("id").Value, rs.Fields("name").Value)
            rs.MoveNext()
        Next
        rs.Close()
        conn.Close()
        Return table
    End Function

    ''' <summary>
    ''' Binds a list to its own DataView of table, so lists on the same table keep their own
    ''' selection; hide_all hides the "(All)" row.
    ''' </summary>
    Public Shared Sub bind_list(ByVal list As ComboBox, ByVal table As DataTable, ByVal hide_all As Boolean)
        Dim view As New DataView(table)
        If hide_all Then
            view.RowFilter = "Id <> '999999'"
        End If
        list.DataSource = view
        list.DisplayMember = "Name"
        list.ValueMember = "Id"
    End Sub

    ''' <summary>
    ''' A field's value as the lists show it: empty for NULL, dates as yyyy-MM-dd (with the time
    ''' when there is one) and amounts as 0.00.
    ''' </summary>
    Public Shared Function cell_text(ByVal value As Object) As String
        If IsDBNull(value) Then
            Return ""
        ElseIf TypeOf value Is Date Then
            Return Format(value, If(value.TimeOfDay.Ticks = 0, "yyyy-MM-dd", "yyyy-MM-dd HH:mm"))
        ElseIf TypeOf value Is Decimal Then
            Return Format(value, "0.00")
        End If
        Return value.ToString()
    End Function
End Class
