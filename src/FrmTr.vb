Imports System.Configuration

''' <summary>
''' Lists the TRs whose from date is in the date range. Each row's sub-items are 0 checkbox, 1 No,
''' 2 id, 3 to 21 the TR's fields as the columns name them, 22 status, 23 payment, 24 paid amount,
''' 25 payment reference and 26 first approval. FrmUpdateStatus reads 2, 22, 23 and 26.
''' </summary>
Public Class FrmTr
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
        cmd.CommandText = "SELECT * FROM tr WHERE fdate >= ? AND fdate <= ? ORDER BY fdate ASC"
        cmd.Parameters.Append(cmd.CreateParameter("fdate", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(fdate1.Value, "yyyy-MM-dd")))
        cmd.Parameters.Append(cmd.CreateParameter("tdate", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(tdate1.Value, "yyyy-MM-dd")))
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
        With rs
            For i = 0 To .RecordCount - 1
                lv1.Items.Add("")
                lv1.Items(i).SubItems.Add(i + 1)
                For Each field As String In {"id", "trno", "guide", "excursion", "agent", "pax", "fdate", "tdate", "days", "freedays", "dayrate", "otheramount", "total", "note", "cuser", "cdt", "euser", "edt", "paymethod", "paydate"}
                    lv1.Items(i).SubItems.Add(ClsCommon.cell_text(.Fields(field).Value))
                Next
                lv1.Items(i).SubItems.Add(If(ClsCommon.cell_text(.Fields("status").Value) = "1", "Active", "Cancel"))
                ' A TR is paid once it has a payment date.
                lv1.Items(i).SubItems.Add(If(IsDBNull(.Fields("paydate").Value), "Pending", "Done"))
                lv1.Items(i).SubItems.Add(ClsCommon.cell_text(.Fields("paidamount").Value))
                lv1.Items(i).SubItems.Add(ClsCommon.cell_text(.Fields("payref").Value))
                lv1.Items(i).SubItems.Add(If(ClsCommon.cell_text(.Fields("firstap").Value) = "1", "Done", ""))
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
        cmd.CommandText = "UPDATE tr SET " & field & "=? WHERE id=?"
        cmd.Parameters.Append(cmd.CreateParameter("value", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, value))
        cmd.Parameters.Append(cmd.CreateParameter("id", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, id))
        cmd.Execute()
        conn.Close()
    End Sub

    Private Sub btnstatus_Click(sender As Object, e As EventArgs) Handles btnstatus.Click
        FrmUpdateStatus.form_id = 1
        FrmUpdateStatus.ShowDialog()
        btnsearch.PerformClick()
    End Sub

    Private Sub btnfirstap_Click(sender As Object, e As EventArgs) Handles btnfirstap.Click
        FrmUpdateStatus.form_id = 2
        FrmUpdateStatus.ShowDialog()
        btnsearch.PerformClick()
    End Sub
End Class
