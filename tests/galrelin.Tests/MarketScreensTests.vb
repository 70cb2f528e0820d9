''' <summary>
''' The market screens and dialogs: the purchase bill list, the new bill line, the goods-loaded
''' report, the daily report's lists, refresh and print, and the sale and purchase reports, opened
''' from the market firm's menu.
''' Sales and bills are written into the data file as the program saves them; each test has its
''' own accounts.
''' </summary>
Public Class MarketScreensTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture
    Private ReadOnly db As dbConnectionController = MyModule.db
    Private Const Item As Integer = 911
    Private Const OtherItem As Integer = 912

    Public Sub New(fixture As ProgramFixture)
        program = fixture
        IO.Directory.CreateDirectory(Common.AppData)
        If Rows("SELECT ID FROM tblproducts WHERE ID=" & Item).Rows.Count = 0 Then
            Exec("INSERT INTO tblproducts(ID,pTitle,Packing,CommType,ScommNet,ScommCr,PurcComm,PAmountType,SAmountType,smarketfee) VALUES(@1,N'آم',N'پیٹی',2,5,5,0,2,2,0)", Item)
            Exec("INSERT INTO tblproducts(ID,pTitle,Packing,CommType,ScommNet,ScommCr,PurcComm,PAmountType,SAmountType,smarketfee) VALUES(@1,N'سیب',N'پیٹی',2,5,5,0,2,2,0)", OtherItem)
        End If
    End Sub

    ' A sale picked from the unbilled sales becomes a bill for its seller; the list finds the
    ' bill by number and prints it.
    <Fact>
    Public Sub UnbilledSaleIsBilledListedAndPrinted()
        Account(20166, "اکبر")
        Account(50166, "اصغر")
        Dim sale = NewSale(20166, 50166, 10, 200)
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Dim seller As String = Nothing
        Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick)
                                                       Dim row = pick.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("SaleId").Value) = sale)
                                                       GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pick.MetroGrid1, {New DataGridViewCellEventArgs(1, row.Index)})
                                                   End Sub)
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       seller = bill.CtlAccountPickerSmall1.id
                                                       Dim answers = AnswerMessages(New List(Of String), DialogResult.Yes, DialogResult.OK)
                                                       bill.Button1.PerformClick()
                                                       answers.Stop()
                                                   End Sub)
        view.Button6.PerformClick()
        Assert.Equal("20166", seller)
        Dim billId = CInt(Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0))

        view.MaskedTextBox1.Text = CStr(billId)
        PressChar(view.MaskedTextBox1, ChrW(13))
        Dim listed = view.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single()
        Assert.Equal({"20166", "2000"}, {CStr(listed.Cells(2).Value), CStr(listed.Cells(6).Value)})
        Answer(Of fvmarket.frmPurchaseBillListPrint)(Sub(f) f.Button1.PerformClick())
        view.Button4.PerformClick()
        Dim printed = Viewed("purchase_bill")
        Assert.Equal(billId, CInt(printed.Cast(Of DataRowView)().Single()("ID")))
        CloseScreen(view)
    End Sub

    ' The full view: "sales not yet billed" lists a sale until its whole quantity is on bills.
    <Fact>
    Public Sub FullViewListsSalesUntilBilledInFull()
        Account(20168, "ثاقب")
        Account(50168, "عاقب")
        Dim billed = NewSale(20168, 50168, 10, 200)
        NewBill(20168, billed)
        Dim part = NewSale(20168, 50168, 10, 200)
        Exec("UPDATE tblpurchasedetails SET Qty=4 WHERE pKey=@1", NewBill(20168, part))
        Dim unbilled = NewSale(20168, 50168, 10, 200)
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Dim listed As Dictionary(Of Integer, String) = Nothing
        Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick)
                                                       listed = pick.MetroGrid1.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CInt(r.Cells("SaleId").Value), Function(r) r.Cells("PurchaseQty").Value.ToString())
                                                       pick.Close()
                                                   End Sub)
        view.Button6.PerformClick()
        CloseScreen(view)
        Assert.False(listed.ContainsKey(billed))
        Assert.Equal("4", listed(part))
        Assert.Equal("", listed(unbilled))
    End Sub

    ' The bill's payment dialog: with "ask payment on save" on, the bill amount is shown, letters are
    ' refused, and the amount paid is kept on the bill and paid out of cash.
    <Fact>
    Public Sub PaymentAskedOnSaveIsKeptWithTheBill()
        Account(20167, "انور")
        Account(50167, "منور")
        Dim sale = NewSale(20167, 50167, 10, 200)
        Dim old = Setting("BillSaveTime_Payment", "1")
        Dim shown As String = Nothing
        Dim refused As Boolean
        Try
            Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
            Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                           Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick) TickAndTake(pick, sale))
                                                           bill.CtlAccountPickerSmall1.id = 20167
                                                           Answer(Of fvmarket.frmPaymentDilog)(Sub(pay)
                                                                                                   shown = pay.BillAmount.Text
                                                                                                   Dim letter As New KeyPressEventArgs("a"c)
                                                                                                   GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pay.TextBox1, {letter})
                                                                                                   refused = letter.Handled
                                                                                                   pay.TextBox1.Text = "500"
                                                                                                   pay.Button1.PerformClick()
                                                                                               End Sub)
                                                           Dim answers = AnswerMessages(New List(Of String), DialogResult.Yes, DialogResult.OK)
                                                           bill.Button1.PerformClick()
                                                           answers.Stop()
                                                       End Sub)
            view.Button1.PerformClick()
            CloseScreen(view)
        Finally
            Setting("BillSaveTime_Payment", old)
        End Try
        Assert.True(refused)
        Dim billId = CInt(Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0))
        Dim head = Rows("SELECT TotalPurchaseAmount, PayAmount FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)
        Assert.Equal(FormatNumber(head("TotalPurchaseAmount"), 0), shown)
        Assert.Equal(500.0, CDbl(head("PayAmount")))
        Assert.Equal(1, Rows("SELECT id FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND DocNo=" & billId & " AND AccID=10001 AND Credit=500").Rows.Count)
    End Sub

    ' "New line" offers the bill's sale numbers, refuses a line without one and adds a line
    ' of the sale's item for the chosen one.
    <Fact>
    Public Sub NewLineIsAddedForOneOfTheBillsSales()
        Account(20170, "ثاقب")
        Account(50170, "ناصب")
        Dim sale = NewSale(20170, 50170, 10, 200)
        Dim offered As String() = Nothing
        Dim seen As New List(Of String)
        Dim line As String = Nothing
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick) TickAndTake(pick, sale))
                                                       bill.CtlAccountPickerSmall1.id = 20170
                                                       Answer(Of fvmarket.frmPurchaseBillNewLine)(Sub(f)
                                                                                                      offered = f.ComboBox1.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray()
                                                                                                      f.ComboBox1.SelectedIndex = -1
                                                                                                      f.ComboBox1.Text = ""
                                                                                                      AnswerMessage(DialogResult.OK, seen)
                                                                                                      f.Button1.PerformClick()
                                                                                                      f.ComboBox1.SelectedIndex = 0
                                                                                                      f.Button1.PerformClick()
                                                                                                  End Sub)
                                                       AnswerMessage(DialogResult.Yes)
                                                       bill.Button2.PerformClick()
                                                       Dim grid = bill.C1FlexGridClassic1
                                                       line = grid.TextMatrix(grid.Rows - 1, 0) & "|" & grid.TextMatrix(grid.Rows - 1, 5)
                                                       bill.Button3.PerformClick()
                                                   End Sub)
        view.Button1.PerformClick()
        CloseScreen(view)
        Assert.Equal({CStr(sale)}, offered)
        Assert.Equal({"نوٹ|فروخت نمبر کا انتخاب کریں۔"}, seen)
        Assert.Equal(Item & "|" & sale, line)
    End Sub

    ' The goods-loaded report and its receipt id: an amount collected and then changed is one receipt, and the
    ' goods-loaded report shows the day's goods with the changed amount; the dialog closes.
    <Fact>
    Public Sub LoadedGoodsReportShowsTheChangedCollection()
        Account(20173, "راشد")
        Account(50173, "ماجد")
        NewSale(20173, 50173, 10, 200, loaded:=True)
        Dim form As fvmarket.frmSaleAsSupply_bAmount = program.Open("_formalbikri")
        Dim grid = form.C1FlexGridClassic1
        Dim row = Enumerable.Range(1, grid.Rows - 1).Single(Function(r) grid.TextMatrix(r, 1) = "50173")
        TypeCell(grid, row, 5, "1500")
        TypeCell(grid, row, 5, "1200")
        Assert.Equal(1, Rows("SELECT id FROM tblsale_as_supply_recived WHERE vID=50173").Rows.Count)

        Dim stuck As Boolean
        Answer(Of fvmarket.frm_bakri_report)(Sub(f) PrintAndWatch(f, f.Button1, Sub() stuck = True))
        form.Button3.PerformClick()
        Dim printed = Viewed("bakri_report").Cast(Of DataRowView)().Single(Function(r) CInt(r("vID")) = 50173)
        Assert.Equal({2000.0, 1200.0}, {CDbl(printed("Amount")), CDbl(printed("rAmount"))})
        Assert.False(stuck, "the report dialog stayed open after printing")
        CloseScreen(form)
    End Sub

    ' A daily report list opens under the button's title with the day's rows, and its search
    ' box keeps the rows that contain the text typed.
    <Fact>
    Public Sub DailyReportListIsSearched()
        Account(50177, "وسیم")
        Account(50178, "ندیم")
        Receipt(50177, 700)
        Receipt(50178, 300)
        Dim report As fvmarket.frm_rpt_DailyReport = program.Open("_formeDailyReportFVMarket")
        Dim title As String = Nothing
        Dim all As Integer(), found As Integer(), count As String = Nothing
        Answer(Of fvmarket.frm_rpt_DailyReportLists)(Sub(f)
                                                         title = f.Label1.Text
                                                         all = Listed(f.MetroGrid1)
                                                         f.TextBox1.Text = "وسیم"
                                                         found = Listed(f.MetroGrid1)
                                                         count = f.Label3.Text
                                                         f.Button1.PerformClick()
                                                     End Sub)
        report.Btn2.PerformClick()
        CloseScreen(report)
        Assert.Equal(report.Btn2.Text, title)
        Assert.Contains(50177, all)
        Assert.Contains(50178, all)
        Assert.Equal({50177}, found)
        Assert.Equal("1", count)
    End Sub

    ' The activation code shows "refresh totals", which stores the day's totals as the
    ' tblSummery row the main window looks for; "print details" prints the day with its totals.
    <Fact>
    Public Sub DayTotalsAreStoredAndPrinted()
        Account(50179, "شاہد")
        Receipt(50179, 900)
        Dim report As fvmarket.frm_rpt_DailyReport = program.Open("_formeDailyReportFVMarket")
        Dim received = report.Recived.Text
        Assert.False(report.Button4.Visible)
        TypeKeys(report, "GENERATE")
        Assert.True(report.Button4.Visible)
        Dim seen As New List(Of String)
        Dim answers = AnswerMessages(seen, DialogResult.No, DialogResult.OK)
        report.Button4.PerformClick()
        answers.Stop()
        Assert.Equal("میزان تازہ|میزان محفوظ ہو گئی۔", seen.Last())
        Dim stored = Rows("SELECT Recived FROM tblSummery WHERE eDate='" & Today.ToString("yyyy-MM-dd") & "'")
        Assert.Equal(CDbl(received), CDbl(stored.Rows.Cast(Of DataRow)().Single()(0)))

        report.Button6.PerformClick()
        Dim parameters As New List(Of String)
        Dim printed = Viewed("daily_report_details", parameters)
        Assert.True(printed.Count > 0)
        Assert.Contains("Recived: " & CDbl(received), parameters)
        Assert.Contains("rDate: " & Today.ToString("dd-MM-yyyy"), parameters)
        CloseScreen(report)
    End Sub

    ' Refreshing the totals: a wrong code keeps the button hidden; a range ending before it starts is refused
    ' and stores nothing; Yes stores every day of the range.
    <Fact>
    Public Sub RefreshTotalsNeedsTheCodeAndAValidRange()
        Dim report As fvmarket.frm_rpt_DailyReport = program.Open("_formeDailyReportFVMarket")
        TypeKeys(report, "GENERATX")
        Assert.False(report.Button4.Visible)
        TypeKeys(report, "GENERATE")
        Dim first = Today.AddDays(-12)
        report.dtp1.Value = first.AddDays(2)
        report.dtp2.Value = first
        Dim seen As New List(Of String)
        Dim answers = AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
        report.Button4.PerformClick()
        answers.Stop()
        Assert.Equal("تاریخ|تاریخ درست نہیں ہے۔", seen.Last())
        Assert.Equal(0, Summaries(first, first.AddDays(2)))

        report.dtp1.Value = first
        report.dtp2.Value = first.AddDays(2)
        answers = AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
        report.Button4.PerformClick()
        answers.Stop()
        Assert.Equal(3, Summaries(first, first.AddDays(2)))
        CloseScreen(report)
    End Sub

    ' The active vendor list's "print list": the active sellers are printed three to a row with the period named.
    <Fact>
    Public Sub ActiveSellersListIsPrinted()
        Account(20182, "خالد")
        Account(50182, "ساجد")
        NewSale(20182, 50182, 5, 100)
        Dim form As fvmarket.frmActiveVenderList = program.Open("_form_faharist_seasonal")
        Dim listed = form.MetroGrid1.Rows.Count
        form.Button5.PerformClick()
        Dim parameters As New List(Of String)
        Dim printed = Viewed("active_vender_list", parameters)
        Assert.Equal(CInt(Math.Ceiling(listed / 3)), printed.Count)
        Assert.Contains(printed.Cast(Of DataRowView)(), Function(r) {r("AccId1"), r("AccId2"), r("AccId3")}.Any(Function(v) Val(v.ToString()) = 20182))
        Assert.Contains(parameters, Function(p) p.StartsWith("proDesc: فہرست فروخت کنندہ " & form.Label3.Text))
        CloseScreen(form)
    End Sub

    ' Sale by item, sale by seller and purchase by seller print only the picked item's or
    ' seller's rows, and each dialog closes after printing.
    <Theory>
    <InlineData("_formfarokhtbyasia", "sale_date_to_date")>
    <InlineData("_formfarokht_by_fk", "sale_date_to_date")>
    <InlineData("_formkhareedbyfk", "purchase_date_to_date")>
    Public Sub ReportDialogPrintsThePickedItemOrSeller(routine As String, layout As String)
        Dim seller = 20190 + Array.IndexOf({"_formfarokhtbyasia", "_formfarokht_by_fk", "_formkhareedbyfk"}, routine)
        Account(seller, "ناظم")
        Account(20199, "قاسم")
        Account(50190, "عاصم")
        NewBill(seller, NewSale(seller, 50190, 4, 250))
        NewBill(20199, NewSale(20199, 50190, 2, 90, item:=OtherItem))
        Dim stuck As Boolean
        AnswerReportDialog(routine, Sub(f, picker, print)
                                        picker.id = If(routine = "_formfarokhtbyasia", Item, seller)
                                        PrintAndWatch(f, print, Sub() stuck = True)
                                    End Sub)
        program.Open(routine)
        Dim printed = Viewed(layout).Cast(Of DataRowView)().ToList()
        Assert.NotEmpty(printed)
        If routine = "_formfarokhtbyasia" Then
            Assert.All(printed, Sub(r) Assert.Equal(Item, CInt(r("iID"))))
            Assert.Contains(printed, Function(r) CInt(r("vID")) = seller)
        Else
            Assert.All(printed, Sub(r) Assert.Equal(seller, CInt(r("vID"))))
        End If
        Assert.False(stuck, "the report dialog stayed open after printing")
    End Sub

    ' The bill details list the bill lines, narrowed to one bill by its number, and print them.
    <Fact>
    Public Sub BillDetailsAreListedByBillAndPrinted()
        Account(20193, "فہیم")
        Account(50193, "کلیم")
        Dim bill = NewBill(20193, NewSale(20193, 50193, 6, 300))
        Dim form As fvmarket.frm_rpt_PurchaseBillDetails = program.Open("_formkhareedbill")
        Assert.Contains(bill, Listed(form.MetroGrid1, 1))
        form.MaskedTextBox1.Text = CStr(bill)
        PressChar(form.MaskedTextBox1, ChrW(13))
        Dim line = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single()
        Assert.Equal({CStr(bill), "6", "1800"}, {CStr(line.Cells(1).Value), CStr(line.Cells(8).Value), CStr(line.Cells(10).Value)})
        form.Button4.PerformClick()
        Assert.Equal({bill}, Viewed("purchase_date_to_date").Cast(Of DataRowView)().Select(Function(r) CInt(r("ID"))).ToArray())
        CloseScreen(form)
    End Sub

    ' The sellers' accounts show jama or banam balances with their totals, filtered by kind and
    ' by name, and the filtered list is printed.
    <Fact>
    Public Sub SellerAccountsAreFilteredAndPrinted()
        Account(20194, "جمیل جمع")
        Account(20195, "جمیل بنام")
        db.Voucher("new", Today, "جنرل", "", New VoucherEntry(0, 20194, "جمع", 800, 0), New VoucherEntry(0, 20195, "بنام", 0, 800))
        Dim form As fvmarket.frmVenderAccountList = program.Open("_formkhareed_fk_byad_bnm")
        form.TextBox1.Text = "جمیل"
        Assert.Equal({20195, 20194}, Listed(form.MetroGrid1))
        Assert.Contains("جمع 800   بنام 800", form.Label6.Text)
        form.MetroRadioButton2.Checked = True
        Assert.Equal({20194}, Listed(form.MetroGrid1))
        form.MetroRadioButton3.Checked = True
        Assert.Equal({20195}, Listed(form.MetroGrid1))
        Assert.Equal("بنام۔ 800", form.MetroGrid1.Rows(0).Cells(5).FormattedValue)
        form.Button5.PerformClick()
        Assert.Equal({20195}, Viewed("vender_account_list").Cast(Of DataRowView)().Select(Function(r) CInt(r("ID"))).ToArray())
        CloseScreen(form)
    End Sub

    ' The group sale detail starts on the default notebook group, lists only that group's
    ' sales, follows the chosen group and prints it.
    <Fact>
    Public Sub GroupSalesFollowTheChosenGroup()
        Account(20196, "نواز")
        Account(50196, "فیاض")
        Dim olds = {Setting("NoteBookNameGroup1", "صبح"), Setting("NoteBookNameGroup2", "شام"), Setting("default_group_number", "2")}
        Try
            Dim morning = NewSale(20196, 50196, 3, 100, "صبح")
            Dim evening = NewSale(20196, 50196, 2, 100, "شام")
            Dim form As fvmarket.frmGroupSaleDetails = program.Open("_formgroupsaledetail")
            Assert.Equal("شام", form.ComboBox1.Text)
            Assert.Contains(evening, Listed(form.MetroGrid1, 1))
            Assert.DoesNotContain(morning, Listed(form.MetroGrid1, 1))
            form.ComboBox1.SelectedIndex = form.ComboBox1.Items.IndexOf("صبح")
            Assert.Contains(morning, Listed(form.MetroGrid1, 1))
            Assert.DoesNotContain(evening, Listed(form.MetroGrid1, 1))
            form.Button4.PerformClick()
            Dim printed = Viewed("sale_date_to_date").Cast(Of DataRowView)().ToList()
            Assert.Equal(form.MetroGrid1.Rows.Count, printed.Count)
            Assert.All(printed, Sub(r) Assert.Equal("صبح", r("EntryGroup")))
            CloseScreen(form)
        Finally
            Setting("NoteBookNameGroup1", olds(0))
            Setting("NoteBookNameGroup2", olds(1))
            Setting("default_group_number", olds(2))
        End Try
    End Sub

    ' The input checks: a report without its item or seller, a group print without a group and a
    ' bill change without a bill are refused with the code's messages, and nothing is printed.
    <Fact>
    Public Sub ReportsAndBillListRefuseWhatIsMissing()
        Dim seen As New List(Of String)
        For Each routine In {"_formfarokhtbyasia", "_formfarokht_by_fk", "_formkhareedbyfk"}
            AnswerReportDialog(routine, Sub(f, picker, print)
                                            AnswerMessage(DialogResult.OK, seen)
                                            print.PerformClick()
                                            f.Close()
                                        End Sub)
            program.Open(routine)
        Next
        Dim groups As fvmarket.frmGroupSaleDetails = program.Open("_formgroupsaledetail")
        groups.ComboBox1.SelectedIndex = -1
        AnswerMessage(DialogResult.OK, seen)
        groups.Button4.PerformClick()
        CloseScreen(groups)
        Dim bills As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        bills.MaskedTextBox1.Text = "99999"
        PressChar(bills.MaskedTextBox1, ChrW(13))
        AnswerMessage(DialogResult.OK, seen)
        bills.Button2.PerformClick()
        CloseScreen(bills)
        Assert.Equal({"نوٹ|اشیاء کی معلومات درست نہیں۔", "نوٹ|فروخت کنندہ کی معلومات درست نہیں۔", "نوٹ|فروخت کنندہ کی معلومات درست نہیں۔",
                      "گروپ|گروپ کا انتخاب کریں۔", "بل|فہرست میں سے بل کا انتخاب کریں۔"}, seen)
        Assert.Empty(program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)())
    End Sub

#Region "Helpers"
    Private Sub Exec(sql As String, ParamArray values As Object())
        Dim cmd = db.getConnectionCommand(sql)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@" & (i + 1), values(i))
        Next
        Assert.True(db.ExecuteConnectionCommand(cmd), sql)
    End Sub

    Private Function Rows(sql As String) As DataTable
        Return db.SQLtoDataTables(sql)
    End Function

    ''' <summary>A seller (20000s) or buyer (50000s) account, as the chart of accounts saves it.</summary>
    Private Sub Account(id As Integer, title As String)
        If Rows("SELECT ID FROM tblaccounts WHERE ID=" & id).Rows.Count > 0 Then Return
        Exec("INSERT INTO tblaccounts(ID,AcTitle,Type,City,Type1,Type2,obalance) VALUES(@1,@2,@3,N'',0,0,0)", id, title, IIf(id < 50000, "فروخت کنندہ", "خرید کنندہ"))
    End Sub

    ''' <summary>Sets a setting and returns its old value (Nothing when it had none).</summary>
    Private Function Setting(ref As String, value As String) As String
        Dim old = Rows("SELECT value FROM tblDefaultValue WHERE ref='" & ref & "'")
        Exec("DELETE FROM tblDefaultValue WHERE ref=@1", ref)
        If value IsNot Nothing Then Exec("INSERT INTO tblDefaultValue(ref,value) VALUES(@1,@2)", ref, value)
        Return If(old.Rows.Count > 0, old.Rows(0)(0).ToString(), Nothing)
    End Function

    ''' <summary>
    ''' Today's credit sale of the item to one buyer as the sale screen saves it: the sale row and
    ''' its line, and with loaded the goods-loaded row. Returns the sale number.
    ''' </summary>
    Private Function NewSale(seller As Integer, buyer As Integer, qty As Double, rate As Double, Optional group As String = "", Optional loaded As Boolean = False, Optional item As Integer = Item) As Integer
        Dim id = CInt(db.SalePurchaseTranNewID())
        Dim day = Today.ToString("yyyy-MM-dd")
        Exec("INSERT INTO tblSalePurchaseTran(ID,eDate,vID,iID,EntryGroup,SaleCommType,creditSaleAmount,SaleQty,TotalSaleAmount,SaleStatus) VALUES(@1,@2,@3,@4,@5,2,@6,@7,@6,'YES')", id, day, seller, item, group, qty * rate, qty)
        Exec("INSERT INTO tblsaledetails(id,sKey,CustomerID,Qty,Rate,TotlaAmount,SaleAsSupply) VALUES(@1,@2,@3,@4,@5,@6,@7)", db.SaleDetailsNewId(), id, buyer, qty, rate, qty * rate, If(loaded, 1, 0))
        If loaded Then Exec("INSERT INTO tblsale_as_supply(sKey,eDate,vID,iID,Qty,Rate,Amount) VALUES(@1,@2,@3,@4,@5,@6,@7)", id, day, buyer, item, qty, rate, qty * rate)
        Return id
    End Function

    ''' <summary>A bill of the whole sale at its rate, as the bill screen saves it; returns the bill number.</summary>
    Private Function NewBill(seller As Integer, sale As Integer) As Integer
        Dim id = CInt(db.SalePurchaseTranNewID())
        Dim detail = CInt(db.PurchasDetailsNewId())
        Dim line = Rows("SELECT d.Qty, d.Rate, s.iID FROM tblsaledetails d INNER JOIN tblSalePurchaseTran s ON s.ID=d.sKey WHERE d.sKey=" & sale).Rows(0)
        Dim amount = CDbl(line("Qty")) * CDbl(line("Rate"))
        Exec("INSERT INTO tblSalePurchaseTran(ID,eDate,vID,iID,PurchaseQty,PurchaseAmount,TotalPurchaseAmount,PurchaseStatus) VALUES(@1,@2,@3,@4,@5,@6,@6,'YES')", id, Today.ToString("yyyy-MM-dd"), seller, line("iID"), line("Qty"), amount)
        Exec("INSERT INTO tblpurchasedetails(ID,pKey,ItemID,Qty,Rate,Amount,eDate) VALUES(@1,@2,@3,@4,@5,@6,@7)", detail, id, line("iID"), line("Qty"), line("Rate"), amount, Today.ToString("yyyy-MM-dd"))
        Exec("INSERT INTO tblpurchasedetails_sl(pdKey,SaleID) VALUES(@1,@2)", detail, sale)
        Exec("UPDATE tblSalePurchaseTran SET PurchaseID=@1 WHERE ID=@2", id, sale)
        Return id
    End Function

    ''' <summary>A receipt voucher of today, the payer's row first, then cash.</summary>
    Private Sub Receipt(account As Integer, amount As Double)
        db.Voucher("new", Today, "وصولی", "", New VoucherEntry(0, account, "رقم جمع کروائی", amount, 0), New VoucherEntry(0, 10001, "رقم وصول کی", amount, 0))
    End Sub

    Private Function Summaries(first As Date, last As Date) As Integer
        Return Rows("SELECT id FROM tblSummery WHERE eDate BETWEEN '" & first.ToString("yyyy-MM-dd") & "' AND '" & last.ToString("yyyy-MM-dd") & "'").Rows.Count
    End Function

    ''' <summary>Ticks the sale in a seller's unbilled sales and takes it onto the bill.</summary>
    Private Shared Sub TickAndTake(pick As fvmarket.frmSaleRemainingForBill, sale As Integer)
        Dim row = pick.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells("SaleId").Value) = sale)
        pick.MetroGrid1.CurrentCell = row.Cells(1)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pick.MetroGrid1, {New DataGridViewCellEventArgs(0, row.Index)})
        pick.Button1.PerformClick()
    End Sub

    ''' <summary>Answers the date-range report dialog a menu routine opens with its form, picker and print button.</summary>
    Private Sub AnswerReportDialog(routine As String, handle As Action(Of Form, Object, Button))
        Select Case routine
            Case "_formfarokhtbyasia"
                Answer(Of fvmarket.frm_rpt_SaleProduct)(Sub(f) handle(f, f.CtlItemPickerSmall1, f.Button1))
            Case "_formfarokht_by_fk"
                Answer(Of fvmarket.frm_rpt_SaleVender)(Sub(f) handle(f, f.CtlAccountPicker1, f.Button1))
            Case "_formkhareedbyfk"
                Answer(Of fvmarket.frm_rpt_PurchaseVender)(Sub(f) handle(f, f.CtlAccountPicker1, f.Button1))
        End Select
    End Sub

    ''' <summary>
    ''' Clicks a report dialog's print button. A dialog still open ten seconds later is
    ''' reported through stuck and closed, so the test goes on.
    ''' </summary>
    Private Shared Sub PrintAndWatch(dialog As Form, print As Button, stuck As Action)
        print.PerformClick()
        Dim watch As New Timer With {.Interval = 10000}
        AddHandler watch.Tick, Sub()
                                   watch.Stop()
                                   If Not dialog.Visible Then Return
                                   stuck()
                                   dialog.DialogResult = DialogResult.Cancel
                               End Sub
        watch.Start()
    End Sub

    ''' <summary>The ids in a list's column (the first by default).</summary>
    Private Shared Function Listed(grid As DataGridView, Optional col As Integer = 0) As Integer()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(col).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The rows of the one report viewer open, which must show the named report; its parameter
    ''' lines go to parameters. The viewer is closed.
    ''' </summary>
    Private Function Viewed(name As String, Optional parameters As List(Of String) = Nothing) As DataView
        Dim view = program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)().Single()
        Assert.Equal(name, Controls(view).OfType(Of TabPage)().Single().Text)
        parameters?.AddRange(Controls(view).OfType(Of ListBox)().Single().Items.Cast(Of String)())
        Viewed = CType(Controls(view).OfType(Of DataGridView)().Single().DataSource, DataView)
        view.Close()
    End Function

    ''' <summary>Types characters on a form whose KeyPreview passes them to its own KeyPress.</summary>
    Private Shared Sub TypeKeys(form As Form, text As String)
        For Each c In text
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {New KeyPressEventArgs(c)})
        Next
    End Sub

    ''' <summary>Raises KeyPress on a control (Mono's MaskedTextBox raises none for a masked box).</summary>
    Private Shared Sub PressChar(control As Control, key As Char)
        Dim events = CType(GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(control), ComponentModel.EventHandlerList)
        Dim handler = CType(events(GetType(Control).GetField("KeyPressEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)), KeyPressEventHandler)
        handler(control, New KeyPressEventArgs(key))
    End Sub

    ''' <summary>Types text into a grid cell: F2 opens the cell's editor, Enter commits it.</summary>
    Private Shared Sub TypeCell(grid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, row As Integer, col As Integer, text As String)
        grid.Select(row, col)
        Dim press = Sub(c As Control, k As Keys) GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        press(grid, Keys.F2)
        Dim editor = grid.Controls.OfType(Of TextBox)().Single(Function(t) t.Visible)
        editor.Text = text
        press(editor, Keys.Enter)
    End Sub

    ''' <summary>Closes a screen after disposing the dialogs it opened and closed (see AccountsTests).</summary>
    Private Shared Sub CloseScreen(form As Form)
        For Each owned In form.OwnedForms.Where(Function(f) Not f.Visible)
            owned.Dispose()
        Next
        form.Close()
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
#End Region
End Class
