' Copies a ListView into a new Excel workbook through COM interop, reporting progress on pb while
' rows are written. export shows this form, writes the column headers into row 1 with a bold grey
' style, then writes each item's subitems into the rows below. It then hands the visible workbook
' to the user, releases the sheet, workbook and application references through ReleaseObject, and
' closes the form.
Imports Microsoft.Office.Interop

Public Class FrmExport
    Sub export(listview As ListView)
        Show()

        Dim oXL As Microsoft.Office.Interop.Excel.Application
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

        Dim a, s As Integer

        oXL = New Microsoft.Office.Interop.Excel.Application
        pb.Minimum = 0
        oWB = oXL.Workbooks.Add
        oSheet = oWB.ActiveSheet

        Dim Style As Excel.Style = oSheet.Application.ActiveWorkbook.Styles.Add("NewStyle")
        Dim StyleCell As Excel.Style = oSheet.Application.ActiveWorkbook.Styles.Add("NewStyle1")

        For a = 0 To listview.Columns.Count - 1
            ' Excel cells are 1-based, so ListView column a goes to sheet column a + 1.
            oSheet.Cells(1, a + 1) = listview.Columns(a).Text

            Style.Font.Bold = True
            Style.Font.Size = 8
            Style.Font.Name = "Tahoma"
            Style.Interior.Color = ColorTranslator.ToOle(Color.FromArgb(0, 126, 125, 125))

            StyleCell.Font.Size = 8
            StyleCell.Font.Name = "Tahoma"

            oSheet.Cells(1, a + 1).Style = ("NewStyle")
            oSheet.Cells(1, a + 1).Cells.Borders.LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
        Next

        ' One progress step per item, so pb reaches its maximum after the last row is written.
        pb.Maximum = listview.Items.Count

        For a = 0 To listview.Items.Count - 1
            For s = 0 To listview.Items(a).SubItems.Count - 1
                ' Data starts at row 2, below the headers; for example, item 0, subitem 2 lands in
                ' cell (2, 3).
                oSheet.Cells(a + 2, s + 1) = listview.Items(a).SubItems(s).Text
            Next
            pb.Value = pb.Value + 1
        Next

        oSheet.Columns.AutoFit()

        oXL.Visible = True
        ' UserControl set to True leaves Excel running for the user after this code drops its
        ' references.
        oXL.UserControl = True


        ReleaseObject(oSheet)
        ReleaseObject(oWB)
        ReleaseObject(oXL)

        Close()
    End Sub

    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            ' Repeats the release until the COM reference count reaches 0; any exception is
            ' swallowed by the empty Catch.
            While System.Runtime.InteropServices.Marshal.ReleaseComObject(obj) > 0
            End While
        Catch
        Finally
            ' obj is passed ByVal, so this clears only the local copy, not the caller's variable.
            obj = Nothing
        End Try
    End Sub

    Private Sub FrmExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    
End Class
