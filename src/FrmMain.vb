Imports System.Configuration

''' <summary>
''' The program's main window: one button for each screen, each opening that form's default
''' instance, which the other forms reach too.
''' </summary>
Public Class FrmMain
    Dim conn As ADODB.Connection
    Dim rs As ADODB.Recordset
    Dim cs As String = ConfigurationManager.ConnectionStrings("constr").ConnectionString
    ''' <summary>
    ''' The newest version of the program, from the one-row table system_version; FrmUpdate shows it.
    ''' </summary>
    Public system_version As String

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsCommon.load_data()
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        conn.Open(cs)
        rs.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        rs.Open("SELECT version FROM system_version", conn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockOptimistic)
        system_version = rs.Fields("version").Value
        rs.Close()
        conn.Close()
        ' The running file's version is the one FrmUpdate shows as old.
        If system_version <> FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion Then
            FrmUpdate.ShowDialog()
        End If
    End Sub

    Private Sub btnbankbook_Click(sender As Object, e As EventArgs) Handles btnbankbook.Click
        FrmBankBook.Show()
    End Sub

    Private Sub btnonline_Click(sender As Object, e As EventArgs) Handles btnonline.Click
        FrmFile.Show()
    End Sub

    Private Sub btntr_Click(sender As Object, e As EventArgs) Handles btntr.Click
        FrmTr.Show()
    End Sub

    Private Sub btnexpences_Click(sender As Object, e As EventArgs) Handles btnexpences.Click
        FrmExpences.Show()
    End Sub
End Class
