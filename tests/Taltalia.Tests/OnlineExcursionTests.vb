Imports System.IO

''' <summary>
''' FrmFile's and FrmOnlineExAdd's jobs, opened from FrmMain's Online Excursions button, on sales
''' of 2032-05-10 for excursion 901, whose rate is 40.00 in hotel 901's price zone.
''' </summary>
Public Class OnlineExcursionTests
    ''' <summary>
    ''' The FrmFile default instance that FrmMain's Online Excursions button opens; tests drive its
    ''' list and buttons.
    ''' </summary>
    Private file As Taltalia.FrmFile

    ''' <summary>
    ''' Each test gets a fresh instance. The test date's sales and the new sale's ref are removed,
    ''' the reference rows are rebuilt, and three sales with val 1, 2 and 0 are inserted. The tests
    ''' show val 1 as Confirmed and val 0 as Cancel.
    ''' </summary>
    Public Sub New()
        exec("DELETE FROM onlineselling WHERE exdate='2032-05-10' OR cliantrefno='T-NEW-C'")
        exec("DELETE FROM rate WHERE excursion=901")
        exec("DELETE FROM excursion WHERE id=901")
        exec("DELETE FROM hotel WHERE id=901")
        exec("DELETE FROM agent WHERE id=901")
        exec("DELETE FROM city WHERE id=901")
        exec("DELETE FROM pricezoneallocation WHERE city=901")
        exec("DELETE FROM somo.claim WHERE inc=99001")
        exec("DELETE FROM somo.people WHERE claim=99001")
        exec("DELETE FROM somo.[order] WHERE claim=99001")
        exec("INSERT INTO excursion VALUES (901, 'Test Tour')")
        exec("INSERT INTO hotel VALUES (901, 'Test Hotel', 901, 599)")
        exec("INSERT INTO agent VALUES (901, 'Test Agent', 399)")
        exec("INSERT INTO city VALUES (901, 'Test City')")
        ' City 901 falls in price zone 2, so excursion 901's usable rate is the active 40.00 in
        ' currency 1. The currency 2 rate has val 0.
        exec("INSERT INTO pricezoneallocation (city, pricezone) VALUES (901, 2)")
        exec("INSERT INTO rate (excursion, tranfertype, currency, pricezone, price, val) VALUES (901, 1, 1, 2, 40.00, 1), (901, 1, 2, 2, 99.00, 0)")
        ' This reservation has local ref 99001 and client ref 77001. Its people and order rows
        ' feed the lookup test, which fills the agent and hotel from them.
        exec("INSERT INTO somo.claim VALUES (99001, 399, 77001)")
        exec("INSERT INTO somo.people (claim, human, name) VALUES (99001, 'MR', 'DOE'), (99001, 'MRS', 'DOE'), (99001, 'CHD', 'DOE'), (99001, 'INF', 'DOE'), (99001, 'DR', 'ROE')")
        exec("INSERT INTO somo.[order] (claim, hotel) VALUES (99001, -2147483647), (99001, 599)")
        ' val, cliantrefno, localrefno, adult, child, infant, sellingprice
        For Each sale As Object() In {
            New Object() {1, "T-C1", "T-L1", 2, 1, 0, 85},
            New Object() {2, "T-C2", "T-L2", 1, 0, 1, 50},
            New Object() {0, "T-C3", "T-L3", 2, 0, 0, 30}}
            ' The positional placeholders take val, the two refs, the three pax counts and the
            ' selling price. Every other column is the same for all three sales.
            exec("INSERT INTO onlineselling (val, exdate, guide, cliantrefno, localrefno, ticketno, agent, clientname, adult, child, infant,
                  excursion, hotel, roomno, transfertype, whatsappno, put, currency, price, discountgivenuser, dpercentage, dvalue, damount,
                  sellingprice, note, cashcollected)
                  VALUES (?, '2032-05-10', 1, ?, ?, 'T1', 901, 'MR.DOE', ?, ?, ?, 901, 901, '12', 1, '+2000', '09:15:00', 1, 100.00, 1, 10, 5, 15, ?, 'n', 2)",
                 sale(0), sale(1), sale(2), sale(3), sale(4), sale(5), sale(6))
        Next
        start()
        Forms.FrmMain.btnonline.PerformClick()
        file = Forms.FrmFile
        file.tdate.Value = #5/10/2032#
    End Sub

    ''' <summary>
    ''' Column 4 of the list holds the client ref.
    ''' </summary>
    Private Function refs() As String()
        Return rows(file.lv1).Select(Function(r) r(4)).ToArray()
    End Function

    ''' <summary>
    ''' Fills a new sale with excursion 901 at hotel 901, transfer type 1, currency 1, 2 adults and
    ''' 1 child, which Get Price turns into 100.00.
    ''' </summary>
    Private Function open_new_sale() As Taltalia.FrmOnlineExAdd
        file.btnnew.PerformClick()
        Dim sale = Forms.FrmOnlineExAdd
        sale.txthotel.SelectedValue = 901
        sale.txtexcursion.SelectedValue = 901
        sale.txttranfertype.SelectedValue = 1
        sale.txtcurrency.SelectedValue = 1
        sale.txtadult.Text = "2"
        sale.txtchild.Text = "1"
        Return sale
    End Function

    <Fact>
    Sub Update_lists_the_sales_of_a_date_with_totals_of_those_not_cancelled_and_Enter_finds_by_either_ref()
        ' The totals skip the cancelled T-C3: 85 + 50 = 135.00, and pax is (2 + 1) + (1 + 1
        ' infant) = 5, so infants are counted.
        file.btnupdate.PerformClick()
        Assert.Equal({"T-C1", "T-C2", "T-C3"}, refs())
        Assert.Equal({"135.00", "5"}, {file.txttotal.Text, file.txtpax.Text})
        Assert.Equal({"1", "2032-05-10", "T-C1", "T-L1", "Test Agent", "Test Tour", "Test Hotel", "09:15:00", "85.00", "Sara", "Confirmed"},
                     rows(file.lv1)(0).Where(Function(c, i) {0, 2, 4, 5, 7, 12, 13, 17, 24, 25, 27}.Contains(i)))
        ' Status 2 keeps only the sale whose val is 2.
        file.txtstatus.SelectedValue = 2
        file.btnupdate.PerformClick()
        Assert.Equal({"T-C2"}, refs())
        ' Enter finds a sale by either ref whatever the status filter is, since the cancelled T-C3
        ' is found by its local ref. An empty box keeps the last list.
        file.txtrefno.Text = "T-L3"
        press_enter(file.txtrefno)
        Assert.Equal({"T-C3"}, refs())
        file.txtrefno.Text = "T-C1"
        press_enter(file.txtrefno)
        Assert.Equal({"T-C1"}, refs())
        file.txtrefno.Text = ""
        press_enter(file.txtrefno)
        Assert.Equal({"T-C1"}, refs())
    End Sub

    <Fact>
    Sub New_opens_the_sale_form_with_its_lists_filled_and_the_All_row_hidden_where_the_code_hides_it()
        ' The hotel list has no (All) row while cash collected shows (All). The discount
        ' percentage stays disabled until a discount person is chosen.
        file.btnnew.PerformClick()
        Dim sale = Forms.FrmOnlineExAdd
        Assert.True(sale.Visible)
        Assert.Equal("Create", sale.btncreate.Text)
        Assert.Equal({"", "", ""}, {sale.txthotel.Text, sale.txtexcursion.Text, sale.txtagent.Text})
        Dim hotels = sale.txthotel.Items.Cast(Of Object).Select(Function(item) sale.txthotel.GetItemText(item))
        Assert.DoesNotContain("(All)", hotels)
        Assert.Contains("Test Hotel", hotels)
        Assert.Equal("Pending", sale.txtstatus.Text)
        Assert.Equal("(All)", sale.txtcashcollected.Text)
        Assert.False(sale.txtdiscountp.Enabled)
    End Sub

    <Fact>
    Sub Get_Price_charges_adults_the_rate_and_children_half_and_without_an_active_rate_says_so()
        Dim sale = open_new_sale()
        ' Get Price gives 2 adults × 40.00 + 1 child × 20.00 = 100.00. With no discount, the
        ' selling price is the same.
        sale.btngetprice.PerformClick()
        Assert.Equal({"100.00", "100.00"}, {sale.txtprice.Text, sale.txtsellingprice.Text})
        ' Currency 2 has only an inactive rate, so the message appears and the price resets to
        ' 0.00.
        sale.txtcurrency.SelectedValue = 2
        Dim seen = answer("OK")
        sale.btngetprice.PerformClick()
        Assert.Equal({"Rate Not Found"}, seen)
        Assert.Equal("0.00", sale.txtprice.Text)
    End Sub

    <Fact>
    Sub Discount_takes_a_percentage_of_the_price_plus_an_amount_once_a_person_is_chosen()
        Dim sale = open_new_sale()
        sale.btngetprice.PerformClick()
        ' 10% of 100.00 is 10.00, and adding 5.00 gives 15.00 off, leaving 85.00 to pay.
        sale.txtdiscountperson.SelectedValue = 2
        Assert.True(sale.txtdiscountp.Enabled)
        sale.txtdiscountp.Text = "10"
        sale.txtdiscountv.Text = "5.00"
        Assert.Equal({"15.00", "85.00"}, {sale.txttotaldiscount.Text, sale.txtsellingprice.Text})
        ' A non-numeric percentage is reset to 0, which leaves only the 5.00 off: 95.00.
        sale.txtdiscountp.Text = "ten"
        Assert.Equal({"0", "5.00", "95.00"}, {sale.txtdiscountp.Text, sale.txttotaldiscount.Text, sale.txtsellingprice.Text})
        sale.ptnclear.PerformClick()
        Assert.Equal({"0.00", "0.00"}, {sale.txtprice.Text, sale.txtsellingprice.Text})
    End Sub

    <Fact>
    Sub Lookup_by_either_ref_fills_the_sale_from_the_reservation_and_an_unknown_ref_says_so()
        file.btnnew.PerformClick()
        Dim sale = Forms.FrmOnlineExAdd
        ' Enter on client ref 77001 finds claim 99001 and fills the pax from its people: MR and
        ' MRS as adults, CHD as a child and INF as an infant.
        sale.txtcliantref.Text = "77001"
        press_enter(sale.txtcliantref)
        ' Only MR and MRS are adults; DR is counted nowhere.
        Assert.Equal({"99001", "MR.DOE", "2", "1", "1", "Test Agent", "Test Hotel"},
                     {sale.txtlocalref.Text, sale.txtcliantname.Text, sale.txtadult.Text, sale.txtchild.Text, sale.txtinfent.Text, sale.txtagent.Text, sale.txthotel.Text})
        ' Looking up by local ref instead fills the client ref back in and restores the cleared
        ' agent.
        sale.txtcliantref.Text = ""
        sale.txtagent.SelectedIndex = -1
        sale.txtlocalref.Text = "99001"
        press_enter(sale.txtlocalref)
        Assert.Equal({"77001", "Test Agent"}, {sale.txtcliantref.Text, sale.txtagent.Text})
        Dim seen = answer("OK")
        ' A local ref that matches no claim brings up the message.
        sale.txtlocalref.Text = "12345678"
        press_enter(sale.txtlocalref)
        Assert.Equal({"Can not find the reference,Please check again"}, seen)
    End Sub

    <Fact>
    Sub Create_adds_the_sale_that_FrmFile_then_lists_and_without_a_WhatsApp_no_writes_nothing()
        Dim sale = open_new_sale()
        ' The first Create is refused because the WhatsApp no is missing, and it writes no row.
        type_date(sale.tdate, "2032-05-10")
        sale.txtcliantref.Text = "T-NEW-C"
        sale.txtlocalref.Text = "T-NEW-L"
        sale.txtagent.SelectedValue = 901
        sale.btngetprice.PerformClick()
        Dim seen = answer("OK")
        sale.btncreate.PerformClick()
        Assert.Equal({"Please check the fieald"}, seen)
        Assert.Equal(0L, scalar("SELECT COUNT(*) FROM onlineselling WHERE cliantrefno='T-NEW-C'"))
        ' With discount person 1 and 10%, the sale is stored with price 100.00, selling price 100
        ' − 10 = 90.00 and val 2, and FrmFile's list then holds it.
        sale.txtwhatsapp.Text = "+2011"
        sale.txtdiscountperson.SelectedValue = 1
        sale.txtdiscountp.Text = "10"
        seen = answer("OK")
        sale.btncreate.PerformClick()
        Assert.Equal({"Successfully Created"}, seen)
        Dim row = query("SELECT * FROM onlineselling WHERE cliantrefno='T-NEW-C'").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"2", "T-NEW-L", "901", "901", "2", "1", "100.00", "10.00", "90.00", "+2011", "1", "999999"},
                     {"val", "localrefno", "agent", "hotel", "adult", "child", "price", "dpercentage", "sellingprice", "whatsappno", "discountgivenuser", "cashcollected"}.Select(Function(f) row(f).ToString()))
        Assert.Contains("T-NEW-C", refs())
    End Sub

    <Fact>
    Sub Edit_opens_the_checked_sale_and_Update_changes_that_row_only()
        file.btnupdate.PerformClick()
        ' After Update the rows are T-C1, T-C2 and T-C3, so item 1 is T-C2. Its stored price of
        ' 100.00, less 10% and 5.00, shows as 85.00.
        file.lv1.Items(1).Checked = True
        file.btnedit.PerformClick()
        Dim sale = Forms.FrmOnlineExAdd
        Assert.Equal({"Update", "T-C2", "T-L2", "Test Agent", "1", "Test Tour", "Test Hotel", "100.00", "Ahmed", "85.00", "Pending", "09:15"},
                     {sale.btncreate.Text, sale.txtcliantref.Text, sale.txtlocalref.Text, sale.txtagent.Text, sale.txtadult.Text, sale.txtexcursion.Text,
                      sale.txthotel.Text, sale.txtprice.Text, sale.txtdiscountperson.Text, sale.txtsellingprice.Text, sale.txtstatus.Text, sale.put.Value.ToString("HH:mm")})
        sale.txtroomno.Text = "77"
        answer("OK")
        ' Only T-C2's room changes, and the selling price written is the form's 85.00, not the
        ' inserted 50.
        sale.btncreate.PerformClick()
        Assert.Equal({"12", "77", "12"}, query("SELECT roomno FROM onlineselling WHERE exdate='2032-05-10' ORDER BY id").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Assert.Equal("85.00", query("SELECT sellingprice FROM onlineselling WHERE cliantrefno='T-C2'").Rows(0)(0).ToString())
    End Sub

    <Fact>
    Sub Cancel_sets_the_checked_sale_to_val_0()
        file.btnupdate.PerformClick()
        ' Item 0 is T-C1. The list is refreshed after the cancel, so its status reads Cancel and
        ' the total drops to T-C2's 50.00.
        file.lv1.Items(0).Checked = True
        Dim seen = answer("Yes", "OK")
        file.btndeletec.PerformClick()
        Assert.Equal({"Do You Want To Cancel sale", "Successfully Canceled"}, seen)
        Assert.Equal(0, scalar("SELECT val FROM onlineselling WHERE cliantrefno='T-C1'"))
        Assert.Equal({"50.00", "Cancel"}, {file.txttotal.Text, rows(file.lv1)(0)(27)})
    End Sub

    <Fact>
    Sub Export_writes_the_list_into_the_Excel_stand_ins_CSV_and_Close_closes_FrmFile()
        ' A new temp folder for each run ensures Single finds only this export's file.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "taltalia-export-" & Guid.NewGuid().ToString("N"))).FullName
        Environment.SetEnvironmentVariable("EXCEL_STUB_DIR", folder)
        file.btnupdate.PerformClick()
        file.btnexport.PerformClick()
        Dim lines = System.IO.File.ReadAllLines(Directory.GetFiles(folder).Single())
        ' The header plus three sales make four lines, with the T-C2 row third.
        Assert.Equal(4, lines.Length)
        Assert.StartsWith("""No"",""Id"",""Date""", lines(0))
        Assert.Contains("""T-C2"",""T-L2""", lines(2))
        ' Close hides FrmFile.
        file.btncancel.PerformClick()
        Assert.False(file.Visible)
    End Sub
End Class
