Imports System.Configuration

''' <summary>
''' Lists the expense sheets whose date is in the date range. Each row's sub-items are 0 checkbox,
''' 1 No, 2 id, 3 to 14 the sheet's fields as the columns name them (7 the amount, 10 the payment
''' reference, empty until paid), 15 status, 16 first approval, 17 second approval and 18
''' completion. FrmUpdateStatus reads them.
''' </summary>
Public Class FrmExpences
    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cmd As ADODB.Command
    Dim cs As String = ConfigurationManager.ConnectionStrings("constr").ConnectionString

    Public Sub connetdb()
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        cmd = New ADODB.Command
        conn.Open(cs)
        cmd.ActiveConnection = conn
    End Sub

    Private Sub btnsearch_Click(sender As Object, e As EventArgs) Handles btnsearch.Click
        Dim i As Integer
        lv1.Items.Clear()
        connetdb()
        cmd.CommandText = "SELECT * FROM expences WHERE edate >= ? AND edate <= ? ORDER BY edate ASC"
        cmd.Parameters.Append(cmd.CreateParameter("fdate", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(fdate1.Value, "yyyy-MM-dd")))
        cmd.Parameters.Append(cmd.CreateParameter("tdate", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(tdate1.Value, "yyyy-MM-dd")))
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            For i = 0 To .RecordCount - 1
                lv1.Items.Add("")
                lv1.Items(i).SubItems.Add(i + 1)
                For Each field As String In {"id", "sheetno", "edate", "name", "description", "amount", "paydate", "paymethod", "payref", "cuser", "cdt", "euser", "edt"}
                    lv1.Items(i).SubItems.Add(ClsCommon.cell_text(.Fields(field).Value))
                Next
                lv1.Items(i).SubItems.Add(If(ClsCommon.cell_text(.Fields("status").Value) = "1", "Active", "Cancel"))
                For Each field As String In {"firstap", "secondap", "complet_status"}
                    lv1.Items(i).SubItems.Add(If(ClsCommon.cell_text(.Fields(field).Value) = "1", "Done", "Pending"))
                Next
                .MoveNext()
            Next
        End With
        rs.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' field is one of the fixed names FrmUpdateStatus passes; id and value go as parameters.
    ''' </summary>
    Public Sub change_status(ByVal id As Integer, ByVal field As String, ByVal value As Integer)
        connetdb()
        cmd.CommandText = "UPDATE expences SET " & field & "=? WHERE id=?"
        cmd.Parameters.Append(cmd.CreateParameter("value", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, value))
        cmd.Parameters.Append(cmd.CreateParameter("id", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, id))
        cmd.Execute()
        conn.Close()
    End Sub

    ' FrmUpdateStatus reruns btnsearch while it is still open, which Mono does not do for a form
    ' that a modal dialog has disabled, so each button lists again after it.
    Private Sub btncomplete_Click(sender As Object, e As EventArgs) Handles btncomplete.Click
        FrmUpdateStatus.form_id = 4
        FrmUpdateStatus.ShowDialog()
        btnsearch.PerformClick()
    End Sub

    Private Sub btnfirstap_Click(sender As Object, e As EventArgs) Handles btnfirstap.Click
        FrmUpdateStatus.form_id = 5
        FrmUpdateStatus.ShowDialog()
        btnsearch.PerformClick()
    End Sub

    Private Sub btnsecondap_Click(sender As Object, e As EventArgs) Handles btnsecondap.Click
        FrmUpdateStatus.form_id = 6
        FrmUpdateStatus.ShowDialog()
        btnsearch.PerformClick()
    End Sub
End Class
