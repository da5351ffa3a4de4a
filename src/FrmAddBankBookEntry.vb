Imports System.Configuration

''' <summary>
''' Adds a bank book entry, or with btnadd.Text "Update" (set by FrmBankBook.btnedit) writes the
''' same fields into the entry whose id is bank_id.
''' </summary>
Public Class FrmAddBankBookEntry
    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cmd As ADODB.Command
    Dim cs As String = ConfigurationManager.ConnectionStrings("constr").ConnectionString

    Public bank_id As String

    ''' <summary>
    ''' Each call opens a new connection and binds cmd to it. btnadd_Click closes both the recordset
    ''' and the connection after its single write.
    ''' </summary>
    Public Sub connetdb()
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        cmd = New ADODB.Command
        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    Private Sub FrmAddBankBookEntry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Passing True hides the 999999 "(All)" row, so SelectedValue written below can never be
        ' that "all" id.
        ClsCommon.bind_list(txtbankname, ClsCommon.dt_account, True)
        ClsCommon.bind_list(txtcat, ClsCommon.dt_cash_category_ehi, True)
        ClsCommon.bind_list(txttranfertype, ClsCommon.dt_tranfer_type_ehi, True)
    End Sub

    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        ' These are tests on Text only, so txtamount is checked for being non-empty and not for
        ' being a number. And evaluates all four tests without short-circuiting.
        If txtbankname.Text <> "" And txtcat.Text <> "" And txttranfertype.Text <> "" And txtamount.Text <> "" Then
            Call connetdb()
            ' The whole bank_book_ehi table is opened so that one row can be added, or picked by
            ' Filter and edited, through the same recordset.
            cmd.CommandText = "bank_book_ehi"
            With rs
                .CursorLocation = ADODB.CursorLocationEnum.adUseClient
                .Open(cmd, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
                ' A new entry starts active (val 1, as in ClsCommon.dt_val) and pending (req 0, as
                ' in dt_req). Update mode leaves both as they are.
                If btnadd.Text = "Add" Then
                    .AddNew()
                    .Fields("val").Value = 1
                    .Fields("req").Value = 0
                Else
                    .Filter = "id='" & bank_id & "'"
                End If
                ' Only the date is stored, as yyyy-MM-dd; any time part of the picker is dropped.
                .Fields("cdate").Value = Format(txtdate.Value, "yyyy-MM-dd")
                .Fields("cat_id").Value = txtcat.SelectedValue
                .Fields("bank_id").Value = txtbankname.SelectedValue
                .Fields("tranfer_type_id").Value = txttranfertype.SelectedValue
                .Fields("bank_ref").Value = txtbankrefno.Text
                ' 1 is money in, 0 money out. The amount may carry thousands separators.
                .Fields("cash_methord").Value = If(txtin.Checked, 1, 0)
                ' For text such as "12a", CDec throws before Update, so nothing is written.
                .Fields("amount").Value = CDec(txtamount.Text)
                .Fields("note").Value = txtnote.Text
                .Update()
            End With
            rs.Close()
            conn.Close()
            If btnadd.Text = "Add" Then
                MsgBox("Successfully Added", vbInformation, "successful")
            Else
                MsgBox("Successfully Updated", vbInformation, "successful")
            End If
            ' FrmBankBook's list is refreshed by rerunning its search after this form closes, so
            ' the new or changed entry appears there.
            Me.Close()
            FrmBankBook.btnsearch.PerformClick()
        Else
            MsgBox("Please check the fieald", vbCritical, "Error")
        End If
    End Sub
End Class
