Imports System.IO

''' <summary>
''' FrmBankBook's jobs on account 901, opened from FrmMain's Bank Book button. Its opening balance
''' is 1,000.00 plus the active In and less the active Out before 2031-02-01.
''' </summary>
Public Class BankBookTests
    ''' <summary>
    ''' The FrmBankBook default instance that FrmMain's Bank Book button opens; each test drives
    ''' this instance and reads its list.
    ''' </summary>
    Private book As Taltalia.FrmBankBook

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from the same rows. Entries
    ''' and the opening amount are deleted before their account, then the account, the opening
    ''' 1000.00 and six entries are inserted, and the program is restarted on the Bank Book form.
    ''' </summary>
    Public Sub New()
        exec("DELETE FROM bank_book_ehi WHERE bank_id=901")
        exec("DELETE FROM opaning_bal_ehi WHERE bank_id=901")
        exec("DELETE FROM acc.account WHERE inc=901")
        exec("INSERT INTO acc.account VALUES (901, 'T-901', 1, 1)")
        exec("INSERT INTO opaning_bal_ehi (book_id, bank_id, amount) VALUES (1, 901, 1000.00)")
        ' cdate, cash_methord (1 In), amount, bank_ref, note, val (1 Active), req (1 Done)
        For Each entry As Object() In {
            New Object() {"2031-01-05", 1, 200, "T-OLD-1", "", 1, 1},
            New Object() {"2031-01-06", 0, 50, "T-OLD-2", "", 1, 0},
            New Object() {"2031-01-07", 0, 30, "T-OLD-3", "", 0, 0},
            New Object() {"2031-02-01", 1, 250, "T-REF-A", "alpha note", 1, 0},
            New Object() {"2031-02-02", 0, 100, "T-REF-B", "", 0, 0},
            New Object() {"2031-02-03", 0, 40, "T-REF-C", "", 1, 1}}
            ' The placeholders take values by position, so the array is reordered to bank_ref,
            ' cash_methord, amount, note, val, req.
            exec("INSERT INTO bank_book_ehi (cdate, cat_id, bank_id, tranfer_type_id, bank_ref, cash_methord, amount, note, val, req)
                  VALUES (?, 1, 901, 1, ?, ?, ?, ?, ?, ?)", entry(0), entry(3), entry(1), entry(2), entry(4), entry(5), entry(6))
        Next
        ' start disposes every open form, so the button opens a fresh FrmBankBook.
        start()
        Forms.FrmMain.btnbankbook.PerformClick()
        book = Forms.FrmBankBook
        book.txtbankname.SelectedValue = 901
        ' The range is typed key by key, as a user would. The first three entries fall before it
        ' and feed the opening balance.
        type_date(book.fdate1, "2031-02-01")
        type_date(book.tdate1, "2031-02-28")
    End Sub

    ''' <summary>
    ''' The database assigns the ids, so tests find them through the unique bank_ref.
    ''' </summary>
    Private Function id_of(ByVal bank_ref As String) As String
        Return scalar("SELECT id FROM bank_book_ehi WHERE bank_ref=?", bank_ref).ToString()
    End Function

    ''' <summary>
    ''' Counts the server's connections. This helper's own query connection is in both counts, so
    ''' equal counts before and after an action mean the action left no connection open.
    ''' </summary>
    Private Function connections() As Object
        Return scalar("SELECT COUNT(*) FROM information_schema.PROCESSLIST")
    End Function

    ''' <summary>
    ''' Column 7 holds the bank ref. First throws if no row has it.
    ''' </summary>
    Private Sub check(ByVal bank_ref As String)
        book.lv1.Items.Cast(Of ListViewItem).First(Function(item) item.SubItems(7).Text = bank_ref).Checked = True
    End Sub

    <Fact>
    Sub Search_shows_the_opening_balance_then_a_running_balance_that_cancelled_entries_do_not_move()
        ' The opening is 1000 + 200 In − 50 Out = 1150, skipping the cancelled 30 Out. A then adds
        ' 250 (1,400). B is cancelled, so it shows its 100 but the balance stays 1,400. C takes
        ' off 40 (1,360).
        book.btnsearch.PerformClick()
        Dim list = rows(book.lv1)
        Assert.Equal({"Opaning Balance", "1150.00"}, {list(0)(4), list(0)(10)})
        Assert.Equal({"T-REF-A", "250.00", "", "1,400.00", "Active"}, {list(1)(7), list(1)(8), list(1)(9), list(1)(10), list(1)(12)})
        Assert.Equal({"T-REF-B", "100.00", "1,400.00", "Cancel"}, {list(2)(7), list(2)(9), list(2)(10), list(2)(12)})
        Assert.Equal({"T-REF-C", "40.00", "1,360.00"}, {list(3)(7), list(3)(9), list(3)(10)})
        Assert.Equal(4, list.Count)
        ' Entries whose note and req are NULL count in the opening balance and in the list, and a
        ' search again leaves no connection open.
        exec("INSERT INTO bank_book_ehi (cdate, cat_id, bank_id, tranfer_type_id, cash_methord, amount, val)
              VALUES ('2031-01-08', 1, 901, 1, 1, 5, 1), ('2031-02-04', 1, 901, 1, 1, 10, 1)")
        ' The inserted 5 In before the range lifts the opening to 1155. The 10 In inside the range
        ' ends the list at 1,360 + 5 + 10 = 1,375.
        Dim open = connections()
        book.btnsearch.PerformClick()
        Assert.Equal(open, connections())
        list = rows(book.lv1)
        Assert.Equal({"1155.00", "10.00", "1,375.00"}, {list(0)(10), list(4)(8), list(4)(10)})
    End Sub

    <Fact>
    Sub Reconciliation_filter_counts_only_entries_in_that_state_before_and_within_the_range()
        ' With Done only, the opening is 1000 + 200, since T-OLD-1 is the only earlier entry with
        ' req 1. C is the only Done entry in the range, giving 1,200 − 40 = 1,160.
        book.txtreq.SelectedValue = 1
        book.btnsearch.PerformClick()
        Dim list = rows(book.lv1)
        Assert.Equal({"1200.00", "T-REF-C", "1,160.00"}, {list(0)(10), list(1)(7), list(1)(10)})
        Assert.Equal(2, list.Count)
    End Sub

    <Fact>
    Sub Lookups_by_ref_no_bank_ref_and_note_list_the_entry_and_an_empty_box_does_nothing()
        ' The ref no box takes the id. The note lookup finds "alpha note" from only part of its
        ' text.
        book.txtrefno.Text = id_of("T-REF-C")
        press_enter(book.txtrefno)
        Assert.Equal({"T-REF-C"}, rows(book.lv1).Select(Function(r) r(7)))
        book.txtbanrefno.Text = "T-REF-B"
        press_enter(book.txtbanrefno)
        Assert.Equal({"T-REF-B"}, rows(book.lv1).Select(Function(r) r(7)))
        book.txtnote.Text = "alpha"
        press_enter(book.txtnote)
        Assert.Equal({"T-REF-A"}, rows(book.lv1).Select(Function(r) r(7)))
        ' An empty box leaves the previous list as it is, while an id that matches nothing clears
        ' the list.
        book.txtrefno.Text = ""
        press_enter(book.txtrefno)
        Assert.Equal({"T-REF-A"}, rows(book.lv1).Select(Function(r) r(7)))
        Dim open = connections()
        book.txtrefno.Text = "0"
        press_enter(book.txtrefno)
        Assert.Empty(rows(book.lv1))
        Assert.Equal(open, connections())
    End Sub

    <Fact>
    Sub Add_writes_an_entry_that_the_next_search_shows_and_without_an_amount_writes_nothing()
        ' The dialog first gets an empty amount, which is refused, then 250.00. The recorded list
        ' gets the dialog's title for the Action and the two messages for the OKs.
        Dim seen = answer(New Action(Of Form)(Sub(dialog)
                                                  Dim entry = DirectCast(dialog, Taltalia.FrmAddBankBookEntry)
                                                  entry.txtdate.Value = #2/10/2031#
                                                  entry.txtbankname.SelectedValue = 901
                                                  entry.txtbankrefno.Text = "T-NEW"
                                                  entry.txtamount.Text = ""
                                                  entry.btnadd.PerformClick()
                                                  entry.txtamount.Text = "250.00"
                                                  entry.btnadd.PerformClick()
                                              End Sub), "OK", "OK")
        ' Afterwards the list already shows the new row after C at 1,360 + 250 = 1,610, saved as
        ' In, Active and pending.
        book.btnadd.PerformClick()
        Assert.Equal({"Bank Book Entry", "Please check the fieald", "Successfully Added"}, seen)
        Dim list = rows(book.lv1)
        Assert.Equal({"2031-02-10", "T-NEW", "250.00", "1,610.00"}, {list(4)(3), list(4)(7), list(4)(8), list(4)(10)})
        Assert.Equal(1L, scalar("SELECT COUNT(*) FROM bank_book_ehi WHERE bank_ref='T-NEW' AND val=1 AND req=0 AND cash_methord=1"))
    End Sub

    <Fact>
    Sub Edit_shows_a_checked_pending_entry_and_Update_changes_its_amount()
        book.btnsearch.PerformClick()
        check("T-REF-A")
        ' Yes answers the edit confirmation. The entry form then opens filled from T-REF-A, with
        ' its id in bank_id and its button reading Update.
        answer("Yes")
        book.btnedit.PerformClick()
        Dim entry = Forms.FrmAddBankBookEntry
        Assert.Equal({id_of("T-REF-A"), "Commercial Bank-T-901(USD)", "T-REF-A", "250.00", "alpha note", "Update"},
                     {entry.bank_id, entry.txtbankname.Text, entry.txtbankrefno.Text, entry.txtamount.Text, entry.txtnote.Text, entry.btnadd.Text})
        Assert.Equal({901, True, #2/1/2031#}, {entry.txtbankname.SelectedValue, entry.txtin.Checked, entry.txtdate.Value.Date})
        ' The amount is typed with a thousands separator and stored as 1300.50. The list is
        ' refreshed, so A's balance becomes 1150 + 1,300.50 = 2,450.50.
        entry.txtamount.Text = "1,300.50"
        answer("OK")
        entry.btnadd.PerformClick()
        Assert.Equal("1300.50", CStr(scalar("SELECT amount FROM bank_book_ehi WHERE bank_ref='T-REF-A'")))
        Assert.Equal("2,450.50", rows(book.lv1)(1)(10))
    End Sub

    <Fact>
    Sub Cancel_sets_a_checked_active_entry_to_Cancel_and_with_nothing_checked_says_so()
        book.btnsearch.PerformClick()
        ' With nothing checked, the confirmation still comes first and the warning follows it.
        Dim seen = answer("Yes", "OK")
        book.btndelete.PerformClick()
        Assert.Equal({"Do You Want To Cancel entry", "Please Select the Active list item"}, seen)
        check("T-REF-C")
        answer("Yes", "OK")
        book.btndelete.PerformClick()
        ' Cancel sets val to 0, and the refreshed list shows C, in row 3, as Cancel.
        Assert.Equal(0, scalar("SELECT val FROM bank_book_ehi WHERE bank_ref='T-REF-C'"))
        Assert.Equal("Cancel", rows(book.lv1)(3)(12))
    End Sub

    <Fact>
    Sub Reconciliation_Yes_marks_a_pending_entry_Done_and_No_sets_a_Done_one_back()
        book.btnsearch.PerformClick()
        check("T-REF-A")
        ' Yes on a pending entry sets req to 1. No on a Done entry sets it back to 0, and the last
        ' assert shows that T-REF-A stayed Done.
        answer("Yes", "OK")
        book.btnreq.PerformClick()
        Assert.Equal(1, scalar("SELECT req FROM bank_book_ehi WHERE bank_ref='T-REF-A'"))
        check("T-REF-C")
        answer("No", "OK")
        book.btnreq.PerformClick()
        Assert.Equal(0, scalar("SELECT req FROM bank_book_ehi WHERE bank_ref='T-REF-C'"))
        Assert.Equal(1, scalar("SELECT req FROM bank_book_ehi WHERE bank_ref='T-REF-A'"))
    End Sub

    <Fact>
    Sub Export_writes_the_header_and_rows_into_the_Excel_stand_ins_CSV()
        ' A new folder for each run ensures Single finds only this export's file.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "taltalia-export-" & Guid.NewGuid().ToString("N"))).FullName
        Environment.SetEnvironmentVariable("EXCEL_STUB_DIR", folder)
        book.btnsearch.PerformClick()
        book.btnexport.PerformClick()
        Dim lines = File.ReadAllLines(Directory.GetFiles(folder).Single())
        Assert.Equal(5, lines.Length)
        Assert.Contains("""Balance""", lines(0))
        Assert.StartsWith("""""," & """2"",""" & id_of("T-REF-A") & """,""2031-02-01""", lines(2))
    End Sub
End Class
