''' <summary>
''' FrmUpdateStatus applied from FrmTr's and FrmExpences' buttons, opened from FrmMain, on TRs and
''' expense sheets of January 2033.
''' </summary>
Public Class ApprovalTests
    Private tr As Taltalia.FrmTr
    Private expences As Taltalia.FrmExpences

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this setup reruns before every test and each
    ''' test starts from the same rows.
    ''' </summary>
    Public Sub New()
        ' Only rows whose numbers start with T-TR or T-EX are removed, so rows left by earlier
        ' runs go and other data stays.
        exec("DELETE FROM tr WHERE trno LIKE 'T-TR%'")
        exec("DELETE FROM expences WHERE sheetno LIKE 'T-EX%'")
        ' trno, paydate, status, firstap
        For Each row As Object() In {
            New Object() {"T-TR-A", "2033-01-20", 0, 0},
            New Object() {"T-TR-B", Nothing, 0, 0},
            New Object() {"T-TR-C", "2033-01-20", 1, 1},
            New Object() {"T-TR-D", "2033-01-20", 1, Nothing}}
            ' Every TR gets fdate 2033-01-10 so the January search lists it. A is paid but
            ' inactive, B is unpaid, C is paid, active and approved, and D is paid and active with
            ' a NULL firstap.
            exec("INSERT INTO tr (trno, guide, fdate, tdate, days, freedays, dayrate, otheramount, total, paydate, paidamount, status, firstap)
                  VALUES (?, 'Omar', '2033-01-10', '2033-01-12', 3, 0, 50, 0, 150, ?, 150, ?, ?)", row(0), row(1), row(2), row(3))
        Next
        ' sheetno, amount, payref, status, firstap, secondap
        For Each row As Object() In {
            New Object() {"T-EX-1", 120, Nothing, 1, 0, 0},
            New Object() {"T-EX-2", 80, Nothing, 1, 1, 0},
            New Object() {"T-EX-3", 45, "P-9", 1, 1, 1},
            New Object() {"T-EX-4", 50, Nothing, 0, 0, 0},
            New Object() {"T-EX-5", 0, Nothing, 1, 0, 0}}
            ' Every sheet is dated 2033-01-10 and starts with complet_status 0. A Nothing payref
            ' is stored as NULL.
            exec("INSERT INTO expences (sheetno, edate, name, amount, payref, status, firstap, secondap, complet_status)
                  VALUES (?, '2033-01-10', 'Omar', ?, ?, ?, ?, ?, 0)", row(0), row(1), row(2), row(3), row(4), row(5))
        Next
        start()
        ' The buttons show the forms, and their instances are then held in tr and expences.
        Forms.FrmMain.btntr.PerformClick()
        Forms.FrmMain.btnexpences.PerformClick()
        tr = Forms.FrmTr
        expences = Forms.FrmExpences
        ' Both ranges span 1 to 31 January 2033, so each search lists every test row.
        For Each dates In {New DateTimePicker() {tr.fdate1, tr.tdate1}, New DateTimePicker() {expences.fdate1, expences.tdate1}}
            dates(0).Value = #1/1/2033#
            dates(1).Value = #1/31/2033#
        Next
        tr.btnsearch.PerformClick()
        expences.btnsearch.PerformClick()
    End Sub

    ''' <summary>
    ''' Checks the rows named in the list's column 3, clicks button and applies status in
    ''' FrmUpdateStatus; the messages seen, closing the dialog where it stays open.
    ''' </summary>
    Private Function apply(ByVal list As ListView, ByVal button As Button, ByVal status As String, ByVal ParamArray names() As String) As List(Of String)
        For Each item As ListViewItem In list.Items
            ' Sub-item 3 is the TR number in FrmTr and the sheet number in FrmExpences, so only
            ' the named rows end up checked and all others are unchecked.
            item.Checked = names.Contains(item.SubItems(3).Text)
        Next
        Dim seen = answer(New Action(Of Form)(Sub(dialog)
                                                  Forms.FrmUpdateStatus.txtaprovel.Text = status
                                                  Forms.FrmUpdateStatus.btnapply.PerformClick()
                                              End Sub), "OK", "Colse")
        button.PerformClick()
        ' Skip(1).Take(1) keeps only the second message seen, and each caller compares just that
        ' one.
        Return seen.Skip(1).Take(1).ToList()
    End Function

    Private Function cell(ByVal list As ListView, ByVal name As String, ByVal index As Integer) As String
        ' Single throws unless exactly one row carries the name, so a missing or doubled row fails
        ' the test here.
        Return list.Items.Cast(Of ListViewItem).Single(Function(item) item.SubItems(3).Text = name).SubItems(index).Text
    End Function

    Private Function field(ByVal table As String, ByVal name As String, ByVal column As String) As Object
        ' TR rows are looked up by trno and all other tables by sheetno. Only the name goes as a
        ' parameter.
        Return scalar("SELECT " & column & " FROM " & table & " WHERE " & If(table = "tr", "trno", "sheetno") & "=?", name)
    End Function

    <Fact>
    Sub Tr_status_Done_activates_a_paid_inactive_TR_and_skips_unpaid_or_active_ones()
        ' B has no paydate and C is already active, so the whole apply is refused and both
        ' statuses stay as seeded.
        Assert.Equal({"Please Select the Tr from list"}, apply(tr.lv1, tr.btnstatus, "Done", "T-TR-B", "T-TR-C"))
        Assert.Equal({0, 1}, {field("tr", "T-TR-B", "status"), field("tr", "T-TR-C", "status")})
        ' A is paid with status 0. After the rerun search its sub-item 22 reads Active.
        Assert.Equal({"Successfully Updated list item"}, apply(tr.lv1, tr.btnstatus, "Done", "T-TR-A"))
        Assert.Equal(1, field("tr", "T-TR-A", "status"))
        Assert.Equal("Active", cell(tr.lv1, "T-TR-A", 22))
    End Sub

    <Fact>
    Sub Tr_first_approval_needs_a_paid_TR_without_one_and_Pending_writes_0()
        ' B has no paydate and C already has firstap 1, so neither is approved.
        Assert.Equal({"Please Select the Tr from list"}, apply(tr.lv1, tr.btnfirstap, "Done", "T-TR-B", "T-TR-C"))
        Assert.Equal(0, field("tr", "T-TR-B", "firstap"))
        Assert.Equal({"Successfully Updated list item"}, apply(tr.lv1, tr.btnfirstap, "Done", "T-TR-A"))
        Assert.Equal(1, field("tr", "T-TR-A", "firstap"))
        Assert.Equal("Done", cell(tr.lv1, "T-TR-A", 26))
        ' D's firstap starts as NULL, and Pending stores 0.
        apply(tr.lv1, tr.btnfirstap, "Pending", "T-TR-D")
        Assert.Equal(0, field("tr", "T-TR-D", "firstap"))
    End Sub

    <Fact>
    Sub Expense_complete_needs_an_active_paid_first_approved_sheet()
        ' T-EX-2 has no payref, so completion is refused. T-EX-3 has payref P-9, status 1 and
        ' firstap 1.
        Assert.Equal({"Please Select the Expence Sheet from list"}, apply(expences.lv1, expences.btncomplete, "Done", "T-EX-2"))
        Assert.Equal(0, field("expences", "T-EX-2", "complet_status"))
        Assert.Equal({"Successfully Updated list item"}, apply(expences.lv1, expences.btncomplete, "Done", "T-EX-3"))
        Assert.Equal(1, field("expences", "T-EX-3", "complet_status"))
        Assert.Equal("Done", cell(expences.lv1, "T-EX-3", 18))
    End Sub

    <Fact>
    Sub Expense_first_approval_needs_an_active_unpaid_sheet_with_an_amount_and_a_pending_second_approval()
        ' 4 is cancelled, 5 has amount 0 and 3 is paid, so all three are refused together.
        Assert.Equal({"Please Select the Expence Sheet from list"}, apply(expences.lv1, expences.btnfirstap, "Done", "T-EX-4", "T-EX-5", "T-EX-3"))
        Assert.Equal({0, 0}, {field("expences", "T-EX-4", "firstap"), field("expences", "T-EX-5", "firstap")})
        Assert.Equal({"Successfully Updated list item"}, apply(expences.lv1, expences.btnfirstap, "Done", "T-EX-1"))
        Assert.Equal(1, field("expences", "T-EX-1", "firstap"))
        Assert.Equal("Done", cell(expences.lv1, "T-EX-1", 16))
    End Sub

    <Fact>
    Sub Expense_second_approval_needs_an_active_unpaid_first_approved_sheet_with_pending_completion()
        ' T-EX-1 lacks first approval and T-EX-3 is paid. T-EX-2 is active, unpaid, first approved
        ' and not complete.
        Assert.Equal({"Please Select the Expence Sheet from list"}, apply(expences.lv1, expences.btnsecondap, "Done", "T-EX-1", "T-EX-3"))
        Assert.Equal(0, field("expences", "T-EX-1", "secondap"))
        Assert.Equal({"Successfully Updated list item"}, apply(expences.lv1, expences.btnsecondap, "Done", "T-EX-2"))
        Assert.Equal(1, field("expences", "T-EX-2", "secondap"))
        Assert.Equal("Done", cell(expences.lv1, "T-EX-2", 17))
    End Sub
End Class
