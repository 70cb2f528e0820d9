''' <summary>
''' The market jobs: sales, purchase bills, goods-loaded collection, commission
''' returns, the daily report and the buyer and vendor lists, opened from the market firm's menu.
''' Each test makes its own seller and buyer accounts, so the tests do not see one another's data.
''' </summary>
Public Class MarketTests
    Implements IClassFixture(Of ProgramFixture)
    ''' <summary>
    ''' The fixture instance is handed in by xUnit through IClassFixture and is shared by every test
    ''' in this class. Its main window, and any screen still open in it, carry over from one test to
    ''' the next, which is why the constructor clears leftover children before each test.
    ''' </summary>
    Private ReadOnly program As ProgramFixture
    ''' <summary>
    ''' Every helper and assertion below reads and writes through this one connection object. Rows
    ''' written by one test therefore stay in the database that later tests query, and the distinct
    ''' account numbers per test are what keep their data apart.
    ''' </summary>
    Private ReadOnly db As dbConnectionController = MyModule.db

    ' Item 901: 5 percent commission on a price per unit. Item 902: commission per unit (Rs 8 cash,
    ' Rs 10 credit, Rs 20 on the bill) and Rs 3 market fee per unit.
    Public Sub New(fixture As ProgramFixture)
        program = fixture
        ' A screen left open by a failed test would be reused by its menu item.
        For Each child In program.main.MdiChildren
            CloseScreen(child)
        Next
        ' Only item 901 is checked, and both inserts are gated by that one check. The two item
        ' rows are therefore seeded together once and never removed, so every test can sell 901 or
        ' 902 without setting them up.
        If Count("SELECT ID FROM tblproducts WHERE ID=901") = 0 Then
            Exec("INSERT INTO tblproducts(ID,pTitle,Packing,CommType,ScommNet,ScommCr,PurcComm,PAmountType,SAmountType,smarketfee) VALUES(901,N'آم',N'پیٹی',2,5,5,0,2,2,0)")
            Exec("INSERT INTO tblproducts(ID,pTitle,Packing,CommType,ScommNet,ScommCr,PurcComm,PAmountType,SAmountType,smarketfee) VALUES(902,N'کیلا',N'درجن',1,8,10,20,2,2,3)")
        End If
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' The helper asserts on the command's Boolean result and uses the SQL text as the failure
    ''' message. A statement that fails stops the test right at the helper and shows which statement
    ''' it was.
    ''' </summary>
    Private Sub Exec(sql As String)
        Assert.True(db.RawExecuteCommand(sql, False), sql)
    End Sub

    ''' <summary>
    ''' This counts the rows a query returns; it does not read a COUNT(*) value. Callers therefore
    ''' select an id column and filter in the WHERE clause, and an empty result gives 0.
    ''' </summary>
    Private Function Count(sql As String) As Integer
        Return db.SQLtoDataTables(sql).Rows.Count
    End Function

    ''' <summary>
    ''' Callers index .Rows(0) straight away, so a query that matches nothing throws at the caller
    ''' instead of yielding a default.
    ''' </summary>
    Private Function Rows(sql As String) As DataTable
        Return db.SQLtoDataTables(sql)
    End Function

    ''' <summary>A seller (20000s) or buyer (50000s) account, as the chart of accounts saves it.</summary>
    Private Sub Account(id As Integer, title As String)
        ' The account type string is chosen from the id alone: below 50000 is a seller and 50000
        ' or more is a buyer. For example, 20061 gets the seller type and 50061 the buyer type.
        ' Type1, Type2 and the opening balance all start at 0, and the summary test later expects
        ' Type2 to become 1.
        Exec("INSERT INTO tblaccounts(ID,AcTitle,Type,Type1,Type2,obalance) VALUES(" & id & ",N'" & title & "',N'" & IIf(id < 50000, "فروخت کنندہ", "خرید کنندہ") & "',0,0,0)")
    End Sub

    ''' <summary>Sets a setting and returns its old value (Nothing when it had none).</summary>
    Private Function Setting(ref As String, value As String) As String
        ' The old value is read before anything is changed, so the returned value is what the
        ' setting held before this call.
        Dim old = Rows("SELECT value FROM tblDefaultValue WHERE ref='" & ref & "'")
        ' Passing Nothing deletes the row. This lets a Finally block call Setting(ref, old) with
        ' an old value of Nothing and return the table to having no row for that ref.
        If value Is Nothing Then
            Exec("DELETE FROM tblDefaultValue WHERE ref='" & ref & "'")
        ElseIf old.Rows.Count > 0 Then
            Exec("UPDATE tblDefaultValue SET value=N'" & value & "' WHERE ref='" & ref & "'")
        Else
            Exec("INSERT INTO tblDefaultValue(ref,value) VALUES('" & ref & "',N'" & value & "')")
        End If
        ' Only the first row's value is returned. Nothing comes back when no row existed, which
        ' pairs with the delete branch above.
        Return If(old.Rows.Count > 0, old.Rows(0)(0).ToString(), Nothing)
    End Function

    Private Shared Sub Press(control As Control, key As Keys)
        ' OnKeyDown is protected, so it is reached through reflection. MethodInfo.Invoke
        ' dispatches virtually, so the control's own override and its KeyDown handlers run as if a
        ' key were pressed, with no focus or message loop needed.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Closes a screen after disposing the dialogs it opened and closed: they stay owned by it, and
    ''' Mono's finalizer of an undisposed owned form lays out its finalized owner and fails.
    ''' </summary>
    Private Shared Sub CloseScreen(form As Form)
        ' OwnedForms returns an array, so disposing inside the loop does not disturb the
        ' enumeration. Only hidden dialogs are disposed; a visible one is left to close with its
        ' owner.
        For Each owned In form.OwnedForms.Where(Function(f) Not f.Visible)
            owned.Dispose()
        Next
        form.Close()
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        ' Walks the control tree depth first, giving each control followed by all its descendants.
        ' Viewed and the one-column sheet test use it to find a tab page, grid or list box at any
        ' depth inside the viewer.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>The rows the report viewer shows for the named report; the viewer is closed.</summary>
    Private Function Viewed(name As String) As DataView
        ' Single throws unless exactly one report viewer is open. That works only because Viewed
        ' closes the viewer it reads, and the one-column test closes its own.
        Dim view = program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)().Single()
        ' The tab page's caption must equal the requested report name, which confirms the right
        ' report was produced before its rows are read.
        Assert.Equal(name, Controls(view).OfType(Of TabPage)().Single().Text)
        ' Assigning to the function name sets the return value before the viewer is closed. The
        ' caller then reads the rows from this DataView.
        Viewed = CType(Controls(view).OfType(Of DataGridView)().Single().DataSource, DataView)
        view.Close()
    End Function

    Private Shared Sub PressChar(control As Control, key As Char)
        ' Reaches the protected OnKeyPress the same way Press reaches OnKeyDown. Tests use it to
        ' send a space to a grid's tick column.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>Types into a grid cell as a user does: F2 on the cell, the text, Enter.</summary>
    Private Shared Sub TypeIn(grid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, row As Integer, col As Integer, text As String)
        ' Order matters here. The cell is selected first, then F2 opens the grid's editor, and
        ' only after that does the grid hold the TextBox found below.
        grid.Select(row, col)
        Press(grid, Keys.F2)
        ' Single fails if F2 did not open an editor or if more than one TextBox sits in the grid,
        ' so a cell that refuses editing shows up here.
        Dim editor = grid.Controls.OfType(Of TextBox)().Single()
        editor.Text = text
        ' Enter goes to the editor, not the grid, so the typed text is committed to the cell and
        ' the grid's after-edit logic runs, such as working out the amount and fee columns.
        Press(editor, Keys.Enter)
    End Sub

    ''' <summary>A click on a list's cell (a tick box column or a row).</summary>
    Private Shared Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        ' The cell is made current before the click is raised, so the click handler sees it as the
        ' current cell. Unlike TypeIn, this helper takes the column before the row, matching
        ' DataGridViewCellEventArgs.
        grid.CurrentCell = grid.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(col, row)})
    End Sub

    ''' <summary>Opens the daily sale screen and fills seller, item and the buyer rows (code, qty, rate, received).</summary>
    Private Function SaleScreen(seller As Integer, item As Integer, ParamArray buyers As String()()) As fvmarket.frmDailySale
        ' The sale screen is opened through its menu key, and the returned form is used directly
        ' as frmDailySale.
        Dim form As fvmarket.frmDailySale = program.Open("_formsales")
        form.CtlAccountPickerSmall1.id = seller
        form.CtlItemPickerSmall1.id = item
        ' Buyer r goes into grid row r + 1, because row 0 holds the headings. The elements land in
        ' columns 0, 2, 3 and optionally 6. For example, {"50061","10","200","500"} gives code
        ' 50061, quantity 10, rate 200 and 500 received on row 1. Columns 5 and 7 are left for the
        ' screen to work out.
        For r = 0 To buyers.Length - 1
            TypeIn(form.C1FlexGridClassic1, r + 1, 0, buyers(r)(0))
            TypeIn(form.C1FlexGridClassic1, r + 1, 2, buyers(r)(1))
            TypeIn(form.C1FlexGridClassic1, r + 1, 3, buyers(r)(2))
            If buyers(r).Length > 3 Then TypeIn(form.C1FlexGridClassic1, r + 1, 6, buyers(r)(3))
        Next
        Return form
    End Function

    ''' <summary>Saves the screen's sale and returns its entry number, read from the message the screen shows.</summary>
    Private Function SaveSale(form As fvmarket.frmDailySale) As Integer
        ' The message answer is arranged before the click, because the save shows its message
        ' during the click. Its text is gathered into seen.
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        ' Exactly one message must appear, and it must carry the entry-number phrase. A refused
        ' save, which shows a different message, fails here.
        Assert.Contains("اندراج نمبر", seen.Single())
        ' The entry number is the first run of digits in the message. If the message text held
        ' another number before it, that number would be taken instead.
        Return CInt(Text.RegularExpressions.Regex.Match(seen.Single(), "\d+").Value)
    End Function

    ''' <summary>"Record list", the sale's row in today's list, then "Change" or "Delete". Returns how many list rows the sale has.</summary>
    Private Function PickSale(form As fvmarket.frmDailySale, id As Integer, delete As Boolean) As Integer
        ' listed stays at -1 if the list dialog never appears, so a caller asserting a row count
        ' sees the difference.
        Dim listed As Integer = -1
        ' The handler for the record list is registered before Button2 opens it.
        Answer(Of fvmarket.frmDailySaleView)(Sub(f)
                                                 ' There is one list row per buyer row of the sale,
                                                 ' matched on column 1. A sale with two buyers gives
                                                 ' two rows, which is what the second test expects.
                                                 Dim mine = f.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) CInt(r.Cells(1).Value) = id).ToList()
                                                 listed = mine.Count
                                                 ' mine(0) throws when the sale is not listed, so a
                                                 ' missing sale fails here rather than acting on
                                                 ' another row.
                                                 f.MetroGrid1.CurrentCell = mine(0).Cells(1)
                                                 ' Button3 on the list loads the sale for deletion
                                                 ' and Button2 loads it for change. Either way the
                                                 ' sale screen's Button1 caption then changes
                                                 ' accordingly.
                                                 If delete Then f.Button3.PerformClick() Else f.Button2.PerformClick()
                                             End Sub)
        form.Button2.PerformClick()
        Return listed
    End Function

    ''' <summary>One sale through the sale screen, which is closed again; returns its entry number.</summary>
    Private Function MakeSale(seller As Integer, item As Integer, ParamArray buyers As String()()) As Integer
        ' Fills, saves and closes in one step. Tests use it when they only need a saved sale to
        ' bill or report on.
        Dim form = SaleScreen(seller, item, buyers)
        MakeSale = SaveSale(form)
        CloseScreen(form)
    End Function

    ''' <summary>Ticks a sale in the unbilled sales of a seller.</summary>
    Private Shared Sub TickSale(pick As fvmarket.frmSaleRemainingForBill, saleId As Integer)
        ' The row is found by the named SaleId column, and First throws if that sale is not among
        ' the seller's unbilled sales.
        Dim row = pick.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("SaleId").Value) = saleId)
        ' Column 0 is the tick column, and each click toggles it. This is why NewBill's untick
        ' path clicks the same sale twice.
        ClickCell(pick.MetroGrid1, 0, row.Index)
    End Sub

    ''' <summary>
    ''' "New bill" on the bill list: the seller, the sale ticked in the unbilled sales, then fill
    ''' (commission, expenses ...), "Save" and the two questions answered. Returns the bill number
    ''' the sale is linked to (0 when the save was refused) and keeps the messages in seen.
    ''' </summary>
    Private Function NewBill(vendor As Integer, saleId As Integer, fill As Action(Of fvmarket.frmPurchaseBillDetails), Optional seen As List(Of String) = Nothing, Optional untick As Integer = 0) As Integer
        ' A caller that passes a list gets every message of the save appended to it. Without one,
        ' a throwaway list is used.
        seen = If(seen, New List(Of String))
        Dim messages = seen
        ' The bill list is opened first. Its Button1, clicked further down, is what brings up the
        ' bill dialog that the handler below answers.
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       ' The handler for the unbilled-sales dialog is
                                                       ' registered before the seller is set, because
                                                       ' setting the seller is what brings that dialog up;
                                                       ' BillChecksStopTheSave shows the same order.
                                                       Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick)
                                                                                                       ' When untick names another sale, that sale is
                                                                                                       ' ticked and then ticked again. Only saleId remains
                                                                                                       ' ticked, which checks that toggling off really
                                                                                                       ' removes a sale from the bill.
                                                                                                       If untick > 0 Then
                                                                                                           TickSale(pick, untick)
                                                                                                           TickSale(pick, untick)
                                                                                                       End If
                                                                                                       TickSale(pick, saleId)
                                                                                                       pick.Button1.PerformClick()
                                                                                                   End Sub)
                                                       bill.CtlAccountPickerSmall1.id = vendor
                                                       ' fill runs after the picked sale and the seller are
                                                       ' on the bill. Commission, expenses and line edits
                                                       ' made there therefore act on the loaded lines.
                                                       fill(bill)
                                                       ' Yes answers the confirming question and OK the
                                                       ' result message, in that order. Stop is called
                                                       ' right after the click so no later message is
                                                       ' answered by mistake.
                                                       Dim answers = AnswerMessages(messages, DialogResult.Yes, DialogResult.OK)
                                                       bill.Button1.PerformClick()
                                                       answers.Stop()
                                                       ' A refused save leaves the bill open, so it is
                                                       ' closed here to let the bill list close cleanly.
                                                       If bill.Visible Then bill.Close()
                                                   End Sub)
        view.Button1.PerformClick()
        CloseScreen(view)
        ' The bill number is read from the sale's PurchaseID instead of a message, so the link
        ' itself is checked. A sale left unlinked yields 0 through Val.
        Return Val(Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & saleId).Rows(0)(0).ToString())
    End Function

    ''' <summary>Picks a bill in the bill list and opens it with "Change" (or "Delete"); handle answers the bill screen.</summary>
    Private Sub OpenBill(billId As Integer, delete As Boolean, handle As Action(Of fvmarket.frmPurchaseBillDetails))
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        ' First throws unless the bill is listed. Setting CurrentCell on column 1 makes it the row
        ' that the list's Change and Delete buttons act on.
        view.MetroGrid1.CurrentCell = view.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(1).Value) = billId).Cells(1)
        ' The handler is registered before the button click that opens the bill screen. handle
        ' runs while that screen is up, and anything it leaves open is closed afterwards.
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       handle(bill)
                                                       If bill.Visible Then bill.Close()
                                                   End Sub)
        If delete Then view.Button3.PerformClick() Else view.Button2.PerformClick()
        CloseScreen(view)
    End Sub

    ''' <summary>Ticks a bill in the commission-return list and pays the return through its detail dialog; returns the return number.</summary>
    Private Function PayReturn(billId As Integer, Optional seen As List(Of String) = Nothing) As Integer
        seen = If(seen, New List(Of String))
        Dim messages = seen
        Dim form As fvmarket.frmPurchaseCommReturn = program.Open("_formcomisionwapsi")
        ' The bill is found by the named ID column among the bills awaiting return, and First
        ' throws if it is not there.
        Dim row = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("ID").Value) = billId)
        ClickCell(form.MetroGrid1, 0, row.Index)
        ' The detail dialog is answered with Yes and then OK around its Button3, which pays the
        ' return. It is closed afterwards if it is still up.
        Answer(Of fvmarket.frmPurchaseCommReturnDetail)(Sub(detail)
                                                            Dim answers = AnswerMessages(messages, DialogResult.Yes, DialogResult.OK)
                                                            detail.Button3.PerformClick()
                                                            answers.Stop()
                                                            If detail.Visible Then detail.Close()
                                                        End Sub)
        ' Button4 on the return screen is the click that brings up the detail dialog registered
        ' above.
        form.Button4.PerformClick()
        CloseScreen(form)
        ' The return number is read back from the bill's PurchaseComm_rID, so a payment that did
        ' not mark the bill yields 0.
        Return Val(Rows("SELECT PurchaseComm_rID FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)(0).ToString())
    End Function

    ''' <summary>The daily report's day totals as its labels show them.</summary>
    Private Function ReportTotals() As Dictionary(Of String, Double)
        Dim report As fvmarket.frm_rpt_DailyReport = program.Open("_formeDailyReportFVMarket")
        Dim totals As New Dictionary(Of String, Double)
        ' These nine labels are read by control name. The dictionary is keyed by Name so a test
        ' can subtract one reading from another key by key.
        For Each label As Label In {report.lblnetSale, report.lblNetSaleComm, report.lblCreditSale, report.lblCreditSaleComm, report.lblTotalAmount,
                                    report.lblpAmt, report.lblbCommAmt, report.bRentAmt, report.Recived}
            ' CDbl parses the label text as shown, so the labels must hold numbers the current
            ' culture can parse.
            totals(label.Name) = CDbl(label.Text)
        Next
        CloseScreen(report)
        Return totals
    End Function

    ''' <summary>Runs the main window's not-paid alert timer once and returns the alert's text.</summary>
    Private Function NotPaidAlert() As String
        ' Alerts already open are noted first, so only an alert raised by this run is picked up
        ' below.
        Dim seen = Application.OpenForms.OfType(Of helper.NotifyUI)().ToList()
        ' A short interval makes the timer fire soon after it is enabled, instead of waiting for
        ' its normal period.
        program.main.Timer3.Interval = 100
        program.main.Timer3.Enabled = True
        ' The timer is stopped as soon as a new alert appears or the wait ends. This way it does
        ' not go on raising alerts during later tests.
        WaitUntil(Function() Application.OpenForms.OfType(Of helper.NotifyUI)().Except(seen).Any(), 10)
        program.main.Timer3.Enabled = False
        Dim alert = Application.OpenForms.OfType(Of helper.NotifyUI)().Except(seen).FirstOrDefault()
        ' An empty string is returned when no new alert came up, so the callers' regex match fails
        ' and their assertions report it.
        If alert Is Nothing Then Return ""
        alert.Close()
        ' The text is read after Close, from the alert's Message control.
        Return alert.Message.Text
    End Function

    Private Function Ledger(docNo As Integer, type As String) As DataTable
        ' Only live rows are returned, where IsDeleted is null or 0. They belong to one document
        ' number and posting type and come in id order. Soft-deleted rows from a change or delete
        ' are left out.
        Return Rows("SELECT AccID, Debit, Credit FROM tblTransactionAC WHERE Coalesce(IsDeleted,0)=0 AND DocNo=" & docNo & " AND Type=N'" & type & "' ORDER BY id")
    End Function

    ''' <summary>The balance the chart of accounts shows for an account, and its live ledger rows' debits less credits.</summary>
    Private Function ChartAndLedger(acc As Integer) As Double()
        Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        ' The chart fills its grid some time after opening, so the balance is read only once rows
        ' are there. The assertion fails if they never appear.
        Assert.True(WaitUntil(Function() chart.MetroGrid1.Rows.Count > 0))
        ' Column 0 holds the account id and column 5 the balance as displayed. Single requires the
        ' account to be listed exactly once.
        Dim shown = CDbl(chart.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = acc).Cells(5).Value)
        CloseScreen(chart)
        ' The second figure is debits less credits over all live rows of the account, and Coalesce
        ' makes it 0 when there are none. For a buyer credited 2100 on a sale, both figures are
        ' -2100.
        Return {shown, CDbl(Rows("SELECT Coalesce(Sum(Debit-Credit),0) FROM tblTransactionAC WHERE Coalesce(IsDeleted,0)=0 AND AccID=" & acc).Rows(0)(0))}
    End Function

    Private Shared Function Amount(ledger As DataTable, acc As Integer, column As String) As Double
        ' Sums one column over the rows of one account, so two postings to the same account add
        ' up. An account with no rows gives 0.
        Return ledger.Rows.Cast(Of DataRow)().Where(Function(r) CInt(r("AccID")) = acc).Sum(Function(r) CDbl(r(column)))
    End Function
#End Region

    ' A sale of 10 boxes at 200 with 5 percent commission, 500 paid on the spot.
    <Fact>
    Public Sub DailySaleIsSavedWithItsLedgerRows()
        ' 10 units at 200 is 2000, and 5 percent of that is 100. Every figure below follows from
        ' these two amounts and the 500 received.
        Account(20061, "بشیر")
        Account(50061, "کریم")
        Dim form = SaleScreen(20061, 901, {"50061", "10", "200", "500"})
        ' Column 5 holds the buyer's charge, 2000 + 100 = 2,100, while the total label shows only
        ' the sale amount of 2,000.
        Assert.Equal("2,100", form.C1FlexGridClassic1.TextMatrix(1, 5))
        Assert.Equal("2,000", form.lbltotamt.Text)
        Dim id = SaveSale(form)

        Dim sale = Rows("SELECT vID, iID, SaleStatus, creditSaleAmount, creditSaleComm, SaleQty, RecivedAmount FROM tblSalePurchaseTran WHERE ID=" & id).Rows(0)
        Assert.Equal("YES", sale("SaleStatus"))
        Assert.Equal(20061, CInt(sale("vID")))
        ' The whole 2000 is stored as a credit sale with its 100 commission, even though 500 of it
        ' was received on the spot.
        Assert.Equal(2000.0, CDbl(sale("creditSaleAmount")))
        Assert.Equal(100.0, CDbl(sale("creditSaleComm")))
        Assert.Equal(1, Count("SELECT id FROM tblsaledetails WHERE sKey=" & id & " AND CustomerID=50061 AND Qty=10 AND Rate=200 AND CommAmount=100"))
        ' The buyer is credited the full 2100 and debited the 500 received. Account 10001 takes
        ' the 500, 80652 the 2000 and 80654 the 100.
        Dim posted = Ledger(id, "فروخت")
        Assert.Equal(2100.0, Amount(posted, 50061, "Credit"))
        Assert.Equal(500.0, Amount(posted, 50061, "Debit"))
        Assert.Equal(500.0, Amount(posted, 10001, "Debit"))
        Assert.Equal(2000.0, Amount(posted, 80652, "Debit"))
        Assert.Equal(100.0, Amount(posted, 80654, "Debit"))
        ' The screen is cleared for the next sale.
        Assert.Equal("", form.CtlAccountPickerSmall1.id)
        CloseScreen(form)
    End Sub

    ' The record list shows the sale's rows, and "Change" loads it back into the sale screen.
    <Fact>
    Public Sub SaleIsFoundInTheListAndLoadedForChange()
        Account(20062, "نذیر")
        Account(50062, "رشید")
        Account(50063, "حمید")
        ' The total is 10 × 200 = 2000 plus 4 × 150 = 600, which makes 2,600 on the total label
        ' after reloading.
        Dim form = SaleScreen(20062, 901, {"50062", "10", "200"}, {"50063", "4", "150"})
        Dim id = SaveSale(form)
        ' There are two list rows because the sale has two buyer rows. Loading it sets the Button1
        ' caption checked below.
        Assert.Equal(2, PickSale(form, id, False))
        Assert.Equal("20062", form.CtlAccountPickerSmall1.id)
        Assert.Equal("تبدیل", form.Button1.Text)
        Assert.Equal("50062", form.C1FlexGridClassic1.TextMatrix(1, 0))
        Assert.Equal("4", form.C1FlexGridClassic1.TextMatrix(2, 2))
        Assert.Equal("2,600", form.lbltotamt.Text)
        CloseScreen(form)
    End Sub

    ' A changed sale soft-deletes its old rows, posts the new ones and logs the difference.
    <Fact>
    Public Sub ChangedSaleReplacesItsRowsAndIsLogged()
        Account(20064, "شفیق")
        Account(50064, "رفیق")
        Dim form = SaleScreen(20064, 901, {"50064", "10", "200"})
        Dim id = SaveSale(form)
        PickSale(form, id, False)
        ' Changing the quantity to 12 makes 12 × 200 = 2400 plus 5 percent, 120, so the buyer's
        ' new credit is 2520.
        TypeIn(form.C1FlexGridClassic1, 1, 2, "12")
        ' A changed sale keeps its entry number, so the message reports the same id.
        Assert.Equal(id, SaveSale(form))

        Assert.Equal(2520.0, Amount(Ledger(id, "فروخت"), 50064, "Credit"))
        ' The first posting had three rows: the buyer's 2100 credit and the 2000 and 100 debits,
        ' since nothing was received. All three are now soft-deleted.
        Assert.Equal(3, Count("SELECT id FROM tblTransactionAC WHERE IsDeleted=1 AND DocNo=" & id & " AND Type=N'فروخت'"))
        Assert.Equal(1, Count("SELECT id FROM tblsaledetails WHERE Coalesce(IsDeleted,0)=0 AND sKey=" & id & " AND Qty=12"))
        Assert.Equal(1, Count("SELECT id FROM tblsaledetails WHERE IsDeleted=1 AND sKey=" & id & " AND Qty=10"))
        ' The change is logged as two rows for the buyer: the old 2100 going to 0, and a new 2520
        ' coming from 0.
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE DocNo=" & id & " AND AccID=50064 AND OldValue=2100 AND NewValue=0"))
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE DocNo=" & id & " AND AccID=50064 AND OldValue=0 AND NewValue=2520"))
        CloseScreen(form)
    End Sub

    ' A deleted sale leaves no live ledger or detail rows and is logged as deleted; the chart's balance follows the ledger.
    <Fact>
    Public Sub DeletedSaleIsMarkedDeletedAndLogged()
        Account(20065, "ناصر")
        Account(50065, "طاہر")
        Dim form = SaleScreen(20065, 901, {"50065", "10", "200"})
        Dim id = SaveSale(form)
        ' The chart and the ledger agree before the delete: the buyer's 2100 credit gives -2100 in
        ' both.
        Assert.Equal({-2100.0, -2100.0}, ChartAndLedger(50065))
        PickSale(form, id, True)
        Assert.Equal("ڈیلیٹ", form.Button1.Text)
        ' "No" keeps the sale and the button.
        AnswerMessage(DialogResult.No)
        form.Button1.PerformClick()
        ' After No, the sale is untouched and Button1 stays enabled, so the delete can still be
        ' confirmed on the next click.
        Assert.True(form.Button1.Enabled)
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.Yes, seen)
        form.Button1.PerformClick()
        Assert.Contains("اندراج نمبر " & id & " ڈیلیٹ", seen.Single())

        Assert.Equal(0, Ledger(id, "فروخت").Rows.Count)
        Assert.Equal(0, Count("SELECT id FROM tblsaledetails WHERE Coalesce(IsDeleted,0)=0 AND sKey=" & id))
        ' The sale's head row is kept, but SaleStatus is cleared to null instead of the row being
        ' removed.
        Assert.Equal(DBNull.Value, Rows("SELECT SaleStatus FROM tblSalePurchaseTran WHERE ID=" & id).Rows(0)(0))
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE IsDeleted=1 AND DocNo=" & id & " AND AccID=50065 AND OldValue=2100"))
        ' After the delete, both the chart and the live ledger come back to 0 for the buyer.
        Assert.Equal({0.0, 0.0}, ChartAndLedger(50065))
        CloseScreen(form)
    End Sub

    ' "Print" in the record list shows the listed sales in the report viewer.
    <Fact>
    Public Sub SaleListIsPrinted()
        Account(20066, "مشتاق")
        Account(50066, "اشفاق")
        Dim form = SaleScreen(20066, 901, {"50066", "10", "200"})
        Dim id = SaveSale(form)
        ' Two of the list's buttons are pressed in order. The report viewer left open afterwards
        ' is read by Viewed once the sale screen is closed.
        Answer(Of fvmarket.frmDailySaleView)(Sub(f)
                                                 f.Button4.PerformClick()
                                                 f.Button5.PerformClick()
                                             End Sub)
        form.Button2.PerformClick()
        CloseScreen(form)
        ' Single on the buyer's code requires the printed list to hold exactly one row for this
        ' buyer.
        Dim printed = Viewed("sale_date_to_date").Cast(Of DataRowView)().Single(Function(r) CInt(r("CustomerID")) = 50066)
        Assert.Equal(id, CInt(printed("ID")))
        Assert.Equal(2100.0, CDbl(printed("TotlaAmount")))
    End Sub

    ' A bill made from a ticked sale, with commission, rent and an expense, posted to the ledger.
    <Fact>
    Public Sub BillFromSaleIsSavedWithExpensesAndCommission()
        Account(20067, "اکرم")
        Account(50067, "اسلم")
        ' This 4 × 150 sale is ticked and unticked on the bill through the untick argument, and
        ' must end up unbilled.
        Dim other = MakeSale(20067, 901, {"50067", "4", "150"})
        Dim sale = MakeSale(20067, 901, {"50067", "10", "200"})
        Dim shown As String = Nothing
        Dim billId = NewBill(20067, sale, Sub(bill)
                                              ' The quantity and amount are read before fill
                                              ' changes anything: the ticked sale alone gives 10
                                              ' and 2,000.
                                              shown = bill.TextBox21.Text & "|" & bill.TextBox20.Text
                                              bill.TextBox100.Text = "5"
                                              bill.TextBox103.Text = "150"
                                              bill.TextBox105.Text = "50"
                                              bill.txtNote.Text = "دوسری گاڑی"
                                              bill.TextBox102.Text = "LHR-123"
                                          End Sub, untick:=other)
        Assert.Equal("10|2,000", shown)
        Assert.True(billId > 0)

        Dim head = Rows("SELECT vID, PurchaseStatus, PurchaseAmount, PurchaseCommAmount, TotalPurchaseExpence, TotalPurchaseAmount, pNote FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)
        Assert.Equal("YES", head("PurchaseStatus"))
        Assert.Equal("دوسری گاڑی", head("pNote"))
        ' The figures work out as follows. Commission is 5 percent of 2000, which is 100. Expenses
        ' are 150 rent plus 50, which is 200. The bill total is 2000 - 100 - 200 = 1700.
        Assert.Equal(2000.0, CDbl(head("PurchaseAmount")))
        Assert.Equal(100.0, CDbl(head("PurchaseCommAmount")))
        Assert.Equal(200.0, CDbl(head("TotalPurchaseExpence")))
        Assert.Equal(1700.0, CDbl(head("TotalPurchaseAmount")))
        Assert.Equal(1, Count("SELECT pd.ID FROM tblpurchasedetails pd INNER JOIN tblpurchasedetails_sl sl ON sl.pdKey=pd.ID WHERE pd.pKey=" & billId & " AND pd.ItemID=901 AND pd.Qty=10 AND pd.Amount=2000 AND sl.SaleID=" & sale))
        Assert.Equal(1, Count("SELECT id FROM tblpurchaseexpence WHERE PurchaseID=" & billId & " AND VehicleRent=150 AND AccountantFee=50 AND VehicleNumber='LHR-123'"))
        ' The sale ticked and unticked first is not on the bill.
        Assert.Equal(DBNull.Value, Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & other).Rows(0)(0))
        Dim posted = Ledger(billId, "خرید")
        ' The seller is debited 2000 and credited 300, the 100 commission plus the 200 expenses,
        ' which nets to the 1700 bill total.
        Assert.Equal(2000.0, Amount(posted, 20067, "Debit"))
        Assert.Equal(300.0, Amount(posted, 20067, "Credit"))
        Assert.Equal(2000.0, Amount(posted, 80662, "Credit"))
        Assert.Equal(100.0, Amount(posted, 80663, "Debit"))
        Assert.Equal(150.0, Amount(posted, 30661, "Debit"))
        Assert.Equal(50.0, Amount(posted, 80664, "Debit"))

        ' The saved bill must also be listed on the bill list by its number in column 1.
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Assert.Contains(view.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells(1).Value) = billId)
        CloseScreen(view)
    End Sub

    ' A bill line covering two buyers' rows at one rate links the sale once, so it is billed once.
    <Fact>
    Public Sub BillLineOfTwoBuyersAtOneRateBillsTheSaleOnce()
        Account(20073, "عارف")
        Account(50073, "آصف")
        Account(50078, "واصف")
        ' Both buyer rows are at 200, so 10 + 14 = 24 units are covered by a single bill line.
        Dim sale = MakeSale(20073, 901, {"50073", "10", "200"}, {"50078", "14", "200"})
        Dim billId = NewBill(20073, sale, Sub(bill) Return)
        Assert.True(billId > 0)
        Assert.Equal(1, Count("SELECT sl.id FROM tblpurchasedetails_sl sl INNER JOIN tblpurchasedetails pd ON pd.ID=sl.pdKey WHERE pd.pKey=" & billId & " AND sl.SaleID=" & sale))
        ' The bill covers every unit sold, so the sale's remaining quantity becomes 0.
        Assert.Equal(0.0, CDbl(Rows("SELECT RemainingQty FROM QrySaleRemainingBills WHERE SaleId=" & sale).Rows(0)(0)))
    End Sub

    ' A changed bill soft-deletes its old rows, posts the new ones and logs the difference.
    <Fact>
    Public Sub ChangedBillReplacesItsRowsAndIsLogged()
        Account(20068, "صدیق")
        Account(50068, "فاروق")
        Dim sale = MakeSale(20068, 901, {"50068", "10", "200"})
        ' The bill is saved with 150 rent so the change below has an old value to replace.
        Dim billId = NewBill(20068, sale, Sub(bill) bill.TextBox103.Text = "150")
        Dim seen As New List(Of String)
        Dim caption As String = Nothing
        OpenBill(billId, False, Sub(bill)
                                    caption = bill.Button1.Text
                                    bill.TextBox103.Text = "300"
                                    Dim answers = AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
                                    bill.Button1.PerformClick()
                                    answers.Stop()
                                End Sub)
        ' The bill screen opened through Change shows the change caption on Button1, which is
        ' captured inside the handler.
        Assert.Equal("تبدیل", caption)
        Assert.Contains("بل نمبر " & billId, seen.Last())

        Assert.Equal(300.0, Amount(Ledger(billId, "خرید"), 30661, "Debit"))
        ' The old 150 rent posting is kept as a soft-deleted row, and the live ledger holds the
        ' 300 one.
        Assert.Equal(1, Count("SELECT id FROM tblTransactionAC WHERE IsDeleted=1 AND DocNo=" & billId & " AND AccID=30661 AND Debit=150"))
        Assert.Equal(1, Count("SELECT id FROM tblpurchaseexpence WHERE Coalesce(IsDeleted,0)=0 AND PurchaseID=" & billId & " AND VehicleRent=300"))
        Assert.Equal(1, Count("SELECT ID FROM tblpurchasedetails WHERE Coalesce(IsDeleted,0)=0 AND pKey=" & billId))
        ' Changing the bill keeps the sale linked to the same bill number.
        Assert.Equal(billId, CInt(Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0)))
        ' The rent change is logged as two rows: 150 going to 0, and 300 coming from 0.
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE DocNo=" & billId & " AND AccID=30661 AND OldValue=150 AND NewValue=0"))
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE DocNo=" & billId & " AND AccID=30661 AND OldValue=0 AND NewValue=300"))
    End Sub

    ' A deleted bill leaves nothing live and frees its sale for another bill.
    <Fact>
    Public Sub DeletedBillIsMarkedDeletedAndFreesItsSale()
        Account(20069, "جمیل")
        Account(50069, "خلیل")
        Dim sale = MakeSale(20069, 901, {"50069", "10", "200"})
        Dim billId = NewBill(20069, sale, Sub(bill) bill.TextBox103.Text = "150")
        Dim seen As New List(Of String)
        OpenBill(billId, True, Sub(bill)
                                   ' Only Yes is arranged, and seen.Single below requires exactly
                                   ' one message from the delete.
                                   Dim answers = AnswerMessages(seen, DialogResult.Yes)
                                   bill.Button1.PerformClick()
                                   answers.Stop()
                               End Sub)
        Assert.Contains("بل نمبر " & billId & " ڈیلیٹ", seen.Single())

        ' The bill head is soft-deleted with IsDeleted set to 1, not removed.
        Assert.Equal(1, CInt(Rows("SELECT IsDeleted FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)(0)))
        Assert.Equal(0, Ledger(billId, "خرید").Rows.Count)
        Assert.Equal(0, Count("SELECT ID FROM tblpurchasedetails WHERE Coalesce(IsDeleted,0)=0 AND pKey=" & billId))
        Assert.Equal(0, Count("SELECT id FROM tblpurchaseexpence WHERE Coalesce(IsDeleted,0)=0 AND PurchaseID=" & billId))
        Assert.Equal(DBNull.Value, Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0))
        ' The freed sale shows again among the remaining sales with no bill ids, so it can go on
        ' another bill.
        Assert.Equal(1, Count("SELECT SaleId FROM QrySaleRemainingBills WHERE PurchaseIds IS NULL AND SaleId=" & sale))
    End Sub

    ' A sale billed on two lines at two rates; the billed amount falls short of the sale by 80.
    <Fact>
    Public Sub NewLineSplitsTheSaleAtAnotherRate()
        Account(20070, "حنیف")
        Account(50070, "لطیف")
        Dim sale = MakeSale(20070, 901, {"50070", "10", "200"})
        Dim billId = NewBill(20070, sale, Sub(bill)
                                              TypeIn(bill.C1FlexGridClassic1, 1, 2, "6")
                                              ' Button2 brings up the new-line dialog and a
                                              ' question. The dialog handler and the Yes answer
                                              ' are arranged before the click.
                                              Answer(Of fvmarket.frmPurchaseBillNewLine)(Sub(f) f.Button1.PerformClick())
                                              Dim ask = AnswerMessages(New List(Of String), DialogResult.Yes)
                                              bill.Button2.PerformClick()
                                              ask.Stop()
                                              TypeIn(bill.C1FlexGridClassic1, 2, 2, "4")
                                              TypeIn(bill.C1FlexGridClassic1, 2, 3, "180")
                                          End Sub)
        Assert.True(billId > 0)
        Assert.Equal(2, Count("SELECT pd.ID FROM tblpurchasedetails pd INNER JOIN tblpurchasedetails_sl sl ON sl.pdKey=pd.ID WHERE pd.pKey=" & billId & " AND sl.SaleID=" & sale))
        Assert.Equal(1, Count("SELECT ID FROM tblpurchasedetails WHERE pKey=" & billId & " AND Qty=4 AND Rate=180 AND Amount=720"))
        Dim head = Rows("SELECT PurchaseAmount, AmountDefrenceSale_Purchase FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)
        ' The bill comes to 1200 + 720 = 1920, short of the 2000 sale by 80. The shortfall is
        ' stored on the head and debited to account 80665.
        Assert.Equal(1920.0, CDbl(head("PurchaseAmount")))
        Assert.Equal(80.0, CDbl(head("AmountDefrenceSale_Purchase")))
        Dim posted = Ledger(billId, "خرید")
        Assert.Equal(80.0, Amount(posted, 80665, "Debit"))
        ' Account 80662 is still credited the full 2000 sale amount, whatever rates the bill lines
        ' use.
        Assert.Equal(2000.0, Amount(posted, 80662, "Credit"))
    End Sub

    ' The commission rate set for a seller from the bill is saved and worked into the bill.
    <Fact>
    Public Sub SellerCommissionRateIsSavedAndUsedOnTheBill()
        Account(20071, "وحید")
        Account(50071, "سعید")
        Dim sale = MakeSale(20071, 901, {"50071", "10", "200"})
        Dim shown As String = Nothing
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick)
                                                                                                       TickSale(pick, sale)
                                                                                                       pick.Button1.PerformClick()
                                                                                                   End Sub)
                                                       bill.CtlAccountPickerSmall1.id = 20071
                                                       ' The rate dialog is answered before
                                                       ' btnPurchaseComm1 opens it. Its row 1, column 2
                                                       ' gets 6, and the dialog is closed so the bill picks
                                                       ' the rate up.
                                                       Answer(Of fvmarket.frmPurchaseVenderRate)(Sub(rates)
                                                                                                     TypeIn(rates.C1FlexGridClassic1, 1, 2, "6")
                                                                                                     rates.Close()
                                                                                                 End Sub)
                                                       bill.btnPurchaseComm1.PerformClick()
                                                       ' Val strips the box's formatting. The rate 6 gives
                                                       ' 6 percent of 2000, which is 120, in TextBox101.
                                                       shown = Val(bill.TextBox100.Text) & "|" & bill.TextBox101.Text
                                                       ' The bill is left through Button3. The test checks
                                                       ' only the saved rate and the shown values.
                                                       bill.Button3.PerformClick()
                                                   End Sub)
        view.Button1.PerformClick()
        CloseScreen(view)
        ' The rate is saved on the seller's account row itself, as cRate.
        Assert.Equal(6.0, CDbl(Rows("SELECT cRate FROM tblaccounts WHERE ID=20071").Rows(0)(0)))
        Assert.Equal("6|120", shown)
    End Sub

    ' Goods sold as loaded (bakri) are listed by day and buyer; the amount collected is posted,
    ' and a changed amount updates the same entry.
    <Fact>
    Public Sub LoadedGoodsCollectionIsPostedAndChanged()
        Account(20072, "منیر")
        Account(50072, "ظفر")
        ' The setting is switched on only for this one sale and restored in Finally, so a failed
        ' sale does not leave it on for other tests.
        Dim old = Setting("SaleAsSupply", "1")
        Dim sale As Integer
        Try
            Dim form = SaleScreen(20072, 901, {"50072", "10", "200"})
            ' Column 8 of row 1 is selected and a space ticks it, which marks this buyer's row as
            ' goods sold as loaded.
            form.C1FlexGridClassic1.Select(1, 8)
            PressChar(form.C1FlexGridClassic1, " "c)
            sale = SaveSale(form)
            CloseScreen(form)
        Finally
            Setting("SaleAsSupply", old)
        End Try
        ' The loaded row carries the buyer's full charge of 2000 + 100 = 2100.
        Assert.Equal(1, Count("SELECT id FROM tblsale_as_supply WHERE Coalesce(IsDeleted,0)=0 AND sKey=" & sale & " AND vID=50072 AND Amount=2100"))

        Dim bakri As fvmarket.frmSaleAsSupply_bAmount = program.Open("_formalbikri")
        Dim grid = bakri.C1FlexGridClassic1
        ' Row 0 holds the headings, so the search starts at row 1. First throws if the buyer is
        ' not listed on the bakri screen.
        Dim row = Enumerable.Range(1, grid.Rows - 1).First(Function(r) grid.TextMatrix(r, 1) = "50072")
        Assert.Equal("2100", grid.TextMatrix(row, 4))
        ' Typing into column 5 is what saves the amount collected. No separate save button is
        ' pressed.
        TypeIn(grid, row, 5, "1500")
        Dim received = Rows("SELECT ID, rAmount, tKey FROM tblsale_as_supply_recived WHERE vID=50072")
        Assert.Equal(1500.0, CDbl(received.Rows(0)("rAmount")))
        ' tKey links the received row to its ledger row, so the buyer's 1500 debit is looked up by
        ' that id.
        Dim tkey = CInt(received.Rows(0)("tKey"))
        Assert.Equal(1500.0, CDbl(Rows("SELECT Debit FROM tblTransactionAC WHERE id=" & tkey & " AND AccID=50072 AND Type=N'بکری'").Rows(0)(0)))
        Assert.Equal(1, Count("SELECT id FROM tblTransactionAC WHERE Coalesce(IsDeleted,0)=0 AND Type=N'بکری' AND AccID=10001 AND Debit=1500"))

        ' Typing again into the same cell changes the amount instead of adding a second entry, as
        ' the single received row below shows.
        TypeIn(grid, row, 5, "1200")
        received = Rows("SELECT rAmount, tKey FROM tblsale_as_supply_recived WHERE vID=50072")
        Assert.Equal(1, received.Rows.Count)
        Assert.Equal(1200.0, CDbl(received.Rows(0)("rAmount")))
        ' No live 1500 rows remain for either account, and the buyer's live debit is now 1200.
        Assert.Equal(0, Count("SELECT id FROM tblTransactionAC WHERE Coalesce(IsDeleted,0)=0 AND Type=N'بکری' AND AccID IN (50072,10001) AND Debit=1500"))
        Assert.Equal(1200.0, CDbl(Rows("SELECT Debit FROM tblTransactionAC WHERE Coalesce(IsDeleted,0)=0 AND Type=N'بکری' AND AccID=50072").Rows(0)(0)))
        CloseScreen(bakri)
    End Sub

    ' The commission return of a bill is paid to its seller and the bill is marked as returned.
    <Fact>
    Public Sub CommissionReturnIsPaidToTheSeller()
        Account(20074, "شوکت")
        Account(50074, "عظمت")
        Dim sale = MakeSale(20074, 901, {"50074", "10", "200"})
        ' With 1 in TextBox111, the bill's return amount comes to 20, which matches 1 percent of
        ' the 2,000 billed.
        Dim billId = NewBill(20074, sale, Sub(bill) bill.TextBox111.Text = "1")
        Assert.Equal(20.0, CDbl(Rows("SELECT PurchaseCommAmount_r FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)(0)))
        Dim seen As New List(Of String)
        Dim returnId = PayReturn(billId, seen)
        Assert.True(returnId > 0)
        ' The last message is taken as the saved message, since the question comes first.
        Assert.Contains("واپسی محفوظ", seen.Last())

        Assert.Equal(1, Count("SELECT id FROM tblpurchasecomm_r WHERE id=" & returnId & " AND VendarID=20074 AND Amount=20"))
        Dim posted = Ledger(returnId, "واپسی")
        ' The seller is debited 20 and account 80666 credited 20 under the return's own document
        ' number.
        Assert.Equal(20.0, Amount(posted, 20074, "Debit"))
        Assert.Equal(20.0, Amount(posted, 80666, "Credit"))
    End Sub

    ' A bill ticked again after a search, and the next bill paid on the same screen, are each
    ' returned once.
    <Fact>
    Public Sub CommissionReturnCountsEachBillOnce()
        Account(20096, "ندیم")
        Account(50096, "حلیم")
        ' Each bill comes from its own sale, 10 × 200 and 5 × 200, so the two bills carry
        ' different return amounts.
        Dim first = NewBill(20096, MakeSale(20096, 901, {"50096", "10", "200"}), Sub(bill) bill.TextBox111.Text = "1")
        Dim second = NewBill(20096, MakeSale(20096, 901, {"50096", "5", "200"}), Sub(bill) bill.TextBox111.Text = "1")
        Dim form As fvmarket.frmPurchaseCommReturn = program.Open("_formcomisionwapsi")
        ' tick clicks column 0 on the bill's row, and First throws if the bill is not listed.
        Dim tick = Sub(id As Integer) ClickCell(form.MetroGrid1, 0, form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("ID").Value) = id).Index)
        ' pay answers the detail dialog with Yes and OK around its Button3, after Button4 brings
        ' the dialog up.
        Dim pay = Sub()
                      Answer(Of fvmarket.frmPurchaseCommReturnDetail)(Sub(detail)
                                                                          Dim answers = AnswerMessages(New List(Of String), DialogResult.Yes, DialogResult.OK)
                                                                          detail.Button3.PerformClick()
                                                                          answers.Stop()
                                                                          If detail.Visible Then detail.Close()
                                                                      End Sub)
                      form.Button4.PerformClick()
                  End Sub
        tick(first)
        form.MaskedTextBox1.Text = CStr(first)
        ' Mono's masked box raises no KeyPress, so its handler is called as Windows does.
        form.GetType().GetMethod("MaskedTextBox_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form.MaskedTextBox1, New KeyPressEventArgs(ChrW(13))})
        ' The first bill is ticked again after the search reloads the list, so it must still be
        ' counted only once.
        tick(first)
        pay()
        tick(second)
        pay()
        CloseScreen(form)
        ' Each bill's return row must hold exactly that bill's own return amount. A bill counted
        ' twice, or a second return that still included the first bill, would change the amount.
        For Each bill In {first, second}
            Dim returned = Rows("SELECT PurchaseComm_rID, PurchaseCommAmount_r FROM tblSalePurchaseTran WHERE ID=" & bill).Rows(0)
            Assert.Equal(1, Count("SELECT id FROM tblpurchasecomm_r WHERE id=" & CStr(returned(0)) & " AND Amount=" & CStr(returned(1))))
        Next
    End Sub

    ' A deleted commission return takes back its ledger rows and the bill can be returned again.
    <Fact>
    Public Sub DeletedCommissionReturnFreesTheBill()
        Account(20075, "عارف")
        Account(50075, "واصف")
        Dim sale = MakeSale(20075, 901, {"50075", "10", "200"})
        Dim billId = NewBill(20075, sale, Sub(bill) bill.TextBox111.Text = "1")
        Dim returnId = PayReturn(billId)

        Dim form As fvmarket.frmPurchaseCommReturn = program.Open("_formcomisionwapsi")
        ' The toggle is switched on before looking for the return's row, which is then found by
        ' its return number.
        form.MetroToggle1.Checked = True
        Dim row = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("ID").Value) = returnId)
        ' Column 2 of the return's row is clicked. Button3 then deletes that return with a Yes and
        ' an OK.
        ClickCell(form.MetroGrid1, 2, row.Index)
        Dim seen As New List(Of String)
        Dim answers = AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
        form.Button3.PerformClick()
        answers.Stop()
        CloseScreen(form)
        ' The first message names the return number being deleted, and the last one reports the
        ' deletion.
        Assert.Contains("واپسی کا اندارج نمبر " & returnId, seen.First())
        Assert.Contains("ریکارڈ ڈلیٹ", seen.Last())

        Assert.Equal(1, CInt(Rows("SELECT IsDeleted FROM tblpurchasecomm_r WHERE id=" & returnId).Rows(0)(0)))
        Assert.Equal(0, Ledger(returnId, "واپسی").Rows.Count)
        ' The bill's link to the return is cleared, which lets the bill be returned again.
        Assert.Equal(DBNull.Value, Rows("SELECT PurchaseComm_rID FROM tblSalePurchaseTran WHERE ID=" & billId).Rows(0)(0))
    End Sub

    ' The daily report's totals grow by a cash and a credit sale and by their bill.
    <Fact>
    Public Sub DailyReportShowsTheDaysSaleAndBillTotals()
        Account(20076, "نعیم")
        Account(50076, "سلیم")
        ' Totals are compared before and after, so sales and bills left by other tests on the same
        ' day do not disturb the check.
        Dim before = ReportTotals()
        ' The buyer row is a credit sale of 2000 with 300 received. The "00" row of 2 × 200 = 400
        ' is the one counted in the net-sale labels.
        Dim sale = MakeSale(20076, 901, {"50076", "10", "200", "300"}, {"00", "2", "200"})
        NewBill(20076, sale, Sub(bill)
                                 bill.TextBox100.Text = "5"
                                 bill.TextBox103.Text = "150"
                             End Sub)
        Dim after = ReportTotals()
        Dim grown = after.ToDictionary(Function(t) t.Key, Function(t) t.Value - before(t.Key))
        ' Net sale is 400 and its commission 5 percent, 20. Credit sale is 2000 with commission
        ' 100, for a total of 2100.
        Assert.Equal(400.0, grown("lblnetSale"))
        Assert.Equal(20.0, grown("lblNetSaleComm"))
        Assert.Equal(2000.0, grown("lblCreditSale"))
        Assert.Equal(100.0, grown("lblCreditSaleComm"))
        Assert.Equal(2100.0, grown("lblTotalAmount"))
        ' The bill covers both rows, 12 units worth 2400. Its commission at 5 percent is 120 and
        ' its rent 150. Received is the 300 paid on the spot.
        Assert.Equal(2400.0, grown("lblpAmt"))
        Assert.Equal(120.0, grown("lblbCommAmt"))
        Assert.Equal(150.0, grown("bRentAmt"))
        Assert.Equal(300.0, grown("Recived"))
    End Sub

    ' The report's agrai button lists the day's buyers with what they were charged.
    <Fact>
    Public Sub DailyReportListsTheDaysBuyers()
        Account(20077, "نسیم")
        Account(50077, "وسیم")
        MakeSale(20077, 901, {"50077", "10", "200"})
        Dim report As fvmarket.frm_rpt_DailyReport = program.Open("_formeDailyReportFVMarket")
        Dim listed As String = Nothing
        ' The list dialog is answered before Btn5 opens it. listed stays Nothing if the buyer's
        ' row is missing.
        Answer(Of fvmarket.frm_rpt_DailyReportLists)(Sub(f)
                                                         Dim row = f.MetroGrid1.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CInt(r.Cells(0).Value) = 50077)
                                                         ' Column 1 holds the buyer's title, column 7 the
                                                         ' item with quantity and rate, and column 8 the
                                                         ' charge of 2100.
                                                         If row IsNot Nothing Then listed = row.Cells(1).Value & "|" & row.Cells(7).Value & "|" & CDbl(row.Cells(8).Value)
                                                         f.Button1.PerformClick()
                                                     End Sub)
        report.Btn5.PerformClick()
        CloseScreen(report)
        Assert.Equal("وسیم|آم 10/200|2100", listed)
    End Sub

    ' The daily sale summary lists the day's buyers, and ticking one marks it for the agrai
    ' sheet with a note in the log.
    <Fact>
    Public Sub DailySaleSummaryListsAndMarksBuyers()
        Account(20079, "یوسف")
        Account(50079, "یونس")
        MakeSale(20079, 901, {"50079", "10", "200"})
        Dim form As fvmarket.frm_rpt_DailySaleSummary = program.Open("_formgariees")
        ' With RadioButton2 chosen, the grid lists the day's buyers. Row 0 holds the headings.
        form.RadioButton2.Checked = True
        Dim grid = form.C1FlexGridClassic1
        Dim row = Enumerable.Range(1, grid.Rows - 1).First(Function(r) grid.TextMatrix(r, 0) = "50079")
        ' Column 3 shows the 100 commission and column 4 the buyer's 2100 charge.
        Assert.Equal("100|2100", grid.TextMatrix(row, 3) & "|" & grid.TextMatrix(row, 4))
        grid.Select(row, 6)
        ' A space on column 6 ticks the buyer. That sets the account's Type2 to 1 and writes a
        ' note row whose description starts with the buyer's title.
        PressChar(grid, " "c)
        CloseScreen(form)
        Assert.Equal(1, CInt(Rows("SELECT Type2 FROM tblaccounts WHERE ID=50079").Rows(0)(0)))
        Assert.Equal(1, Count("SELECT id FROM tbltranlog WHERE Type=N'نوٹ' AND AccID=50079 AND PayDesc LIKE N'یونس%'"))
    End Sub

    ' The agrai print shows the day's buyers with what they bought, and its recovery table
    ' holds the buyers who owe but bought nothing today, three to a row.
    <Fact>
    Public Sub AgraiSheetShowsBuyersAndRecoveryTable()
        Account(20080, "راشد")
        Account(50080, "شاہد")
        Account(50084, "زاہد")
        ' This voucher gives buyer 50080 a balance of 700 dated yesterday. The buyer owes money
        ' but buys nothing today.
        db.Voucher("new", Today.AddDays(-1), "ابتدائی رقم", "", New VoucherEntry(0, 50080, "opening", 0, 700), New VoucherEntry(0, 80601, "opening", 700, 0))
        MakeSale(20080, 901, {"50084", "10", "200"})
        Dim form As fvmarket.frm_rpt_DailySaleSummary = program.Open("_formgariees")
        form.RadioButton1.Checked = True
        form.Button3.PerformClick()
        CloseScreen(form)
        ' The printed rows are keyed by account. Only today's buyer 50084 is printed, with 2100.
        Dim printed = Viewed("city_wise_sale_1").Cast(Of DataRowView)().ToDictionary(Function(r) CInt(r("AccID")), Function(r) CDbl(r("SaleAmount")))
        Assert.Equal(2100.0, printed(50084))
        Assert.False(printed.ContainsKey(50080))
        Dim sheet = Rows("SELECT AccId1, PrevBalance1, AccId2, PrevBalance2, AccId3, PrevBalance3 FROM tblsalesummery")
        ' The sheet's columns alternate an account id and its balance, three pairs to a row. After
        ' flattening, the cell following an id holds that account's balance.
        Dim cells = sheet.Rows.Cast(Of DataRow)().SelectMany(Function(r) r.ItemArray).Select(Function(v) v.ToString()).ToList()
        Assert.Equal("700", cells(cells.IndexOf("50080") + 1))
        ' Today's buyer is left off the recovery table even though it now owes 2100.
        Assert.DoesNotContain("50084", cells)
    End Sub

    ' The agrai one-column sheet: the total owed printed with it is the sum of the balances on the sheet.
    <Fact>
    Public Sub OneColumnAgraiSheetTotalsTheBalances()
        Account(50085, "ناظم")
        db.Voucher("new", Today.AddDays(-1), "ابتدائی رقم", "", New VoucherEntry(0, 50085, "opening", 0, 710), New VoucherEntry(0, 80601, "opening", 710, 0))
        Dim form As fvmarket.frm_rpt_DailySaleSummary = program.Open("_formgariees")
        ' The one-column option is switched back off and the screen closed in Finally, so the
        ' option does not carry over to other tests through the shared window.
        form.CheckBox10.Checked = True
        Try
            form.Button3.PerformClick()
            Dim view = program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)().Single()
            ' This report is checked through the viewer's list box line beginning with the
            ' PrevBalance label, not through Viewed.
            Dim printed = Controls(view).OfType(Of ListBox)().Single().Items.Cast(Of String)().Single(Function(l) l.StartsWith("PrevBalance: "))
            view.Close()
            Assert.Equal(1, Count("SELECT id FROM tblsalesummery WHERE AccId1=50085 AND PrevBalance1=710"))
            ' The printed total must equal the sum of every PrevBalance1 on the sheet, and that
            ' includes balances left by other tests.
            Assert.Equal("PrevBalance: " & CDbl(Rows("SELECT Sum(PrevBalance1) FROM tblsalesummery").Rows(0)(0)), printed)
        Finally
            form.CheckBox10.Checked = False
            CloseScreen(form)
        End Try
    End Sub

    ' Buyers who took goods in the last month but paid in less are listed with what they bought
    ' and paid.
    <Fact>
    Public Sub NotPaidListShowsBuyersWhoPaidLess()
        Account(20081, "مجید")
        Account(50081, "حمید")
        Account(50082, "سعید")
        ' Buyer 50081 pays 500 of its 2100 charge. Buyer 50082 pays the full 2100.
        MakeSale(20081, 901, {"50081", "10", "200", "500"}, {"50082", "10", "200", "2100"})
        Dim form As fvmarket.frmCustomerListNotRecived = program.Open("_form_customernotreceived")
        Dim listed = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().ToDictionary(Function(r) CInt(r.Cells("AccID").Value), Function(r) r.Cells("SaleAmount").Value & "|" & r.Cells("RecivedAmount").Value & "|" & r.Cells("Percentage").Value)
        CloseScreen(form)
        ' 500 out of 2100 is about 23.8 percent, which the list shows as 24.
        Assert.Equal("2100|500|24", listed(50081))
        ' A buyer who paid the whole charge is not listed.
        Assert.False(listed.ContainsKey(50082))
    End Sub

    ' The active vendor list shows the sellers whose goods were sold, with the items and
    ' quantities.
    <Fact>
    Public Sub ActiveVendorListShowsSellersWithTheirItems()
        Account(20082, "جاوید")
        Account(50083, "نوید")
        MakeSale(20082, 901, {"50083", "10", "200"})
        Dim form As fvmarket.frmActiveVenderList = program.Open("_form_faharist_seasonal")
        Dim row = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CInt(r.Cells(0).Value) = 20082)
        ' row is Nothing when the seller is not listed, so items is Nothing and the assertion
        ' below fails clearly.
        Dim items = row?.Cells(6).Value.ToString()
        CloseScreen(form)
        ' Column 6 joins the item title, its packing and the quantity sold, taken from item 901's
        ' seeded row.
        Assert.Equal("آم پیٹی 10", items)
    End Sub

    ' The main window's alert counts the buyers who took goods this month and paid nothing; a
    ' buyer who paid part is not counted.
    <Fact>
    Public Sub NotPaidAlertCountsBuyersWhoPaidNothing()
        Account(20017, "قادر")
        Account(50017, "ناظر")
        Account(50018, "شاکر")
        MakeSale(20017, 901, {"50017", "10", "200"})
        ' The count is read from the digits between dashes in the alert text. Only changes to it
        ' are compared, because buyers from other tests may be counted too.
        Dim first = Text.RegularExpressions.Regex.Match(NotPaidAlert(), "- (\d+) -")
        Assert.True(first.Success)
        ' Buyer 50018 pays 100 on its first sale and nothing on the second. Having paid part, it
        ' must not add to the count.
        MakeSale(20017, 901, {"50018", "5", "200", "100"})
        MakeSale(20017, 901, {"50018", "5", "200"})
        Dim second = Text.RegularExpressions.Regex.Match(NotPaidAlert(), "- (\d+) -")
        Assert.Equal(CInt(first.Groups(1).Value), CInt(second.Groups(1).Value))
        Account(50019, "ذاکر")
        ' A new buyer who pays nothing raises the count by exactly one.
        MakeSale(20017, 901, {"50019", "5", "200"})
        Dim third = Text.RegularExpressions.Regex.Match(NotPaidAlert(), "- (\d+) -")
        Assert.Equal(CInt(first.Groups(1).Value) + 1, CInt(third.Groups(1).Value))
    End Sub

    ' Rules of a sale: commission per unit from the item (cash and credit rates), rounded up to the
    ' sale rounding step when posted, and the market fee per unit charged to the buyer.
    <Fact>
    Public Sub SaleCommissionIsRoundedAndMarketFeeCharged()
        Account(20090, "رحیم")
        Account(50090, "کلیم")
        ' The market fee setting is switched on and the sale rounding step set to 25. Both are
        ' restored in Finally even if the sale fails.
        Dim oldFee = Setting("sMarketfee", "1")
        Dim oldRound = Setting("sRoundValue", "25")
        Dim id As Integer
        Try
            ' Item 902 charges per unit. The buyer's credit row of 7 at 100 is worth 700, and the
            ' "00" row of 5 at 100 is worth 500.
            Dim form = SaleScreen(20090, 902, {"50090", "7", "100"}, {"00", "5", "100"})
            ' The fee column left empty is worked out from the item.
            TypeIn(form.C1FlexGridClassic1, 1, 7, "")
            TypeIn(form.C1FlexGridClassic1, 2, 7, "")
            ' Credit commission is 7 × 10 = 70, so the buyer's charge is 770, and the fee is 7 × 3
            ' = 21. The cash row has commission 5 × 8 = 40, for 540, and fee 15.
            Assert.Equal("770|21", form.C1FlexGridClassic1.TextMatrix(1, 5) & "|" & form.C1FlexGridClassic1.TextMatrix(1, 7))
            Assert.Equal("540|15", form.C1FlexGridClassic1.TextMatrix(2, 5) & "|" & form.C1FlexGridClassic1.TextMatrix(2, 7))
            id = SaveSale(form)
        Finally
            Setting("sMarketfee", oldFee)
            Setting("sRoundValue", oldRound)
        End Try

        Dim posted = Ledger(id, "فروخت")
        ' When posted, the buyer's 70 commission is rounded up to 75, so the buyer is credited 700
        ' + 75 + 21 = 796. Likewise 500 + 50 + 15 = 565 is debited to 10001, with the cash
        ' commission of 40 rounded up to 50.
        Assert.Equal(796.0, Amount(posted, 50090, "Credit"))
        Assert.Equal(565.0, Amount(posted, 10001, "Debit"))
        Assert.Equal(500.0, Amount(posted, 80651, "Debit"))
        Assert.Equal(700.0, Amount(posted, 80652, "Debit"))
        Assert.Equal(50.0, Amount(posted, 80653, "Debit"))
        Assert.Equal(75.0, Amount(posted, 80654, "Debit"))
        ' The two market fees, 21 + 15 = 36, are posted together to account 80655.
        Assert.Equal(36.0, Amount(posted, 80655, "Debit"))
        Assert.Equal(1, Count("SELECT id FROM tblsaledetails WHERE sKey=" & id & " AND CustomerID=50090 AND CommAmount=75 AND smarketfee=21"))
    End Sub

    ' Rules of a bill's commission: per item from the item's bill rate when the settings say so,
    ' or the seller's percentage; either way rounded up to the bill rounding step.
    <Fact>
    Public Sub BillCommissionPerItemOrSellerIsRounded()
        Account(20091, "ساجد")
        Account(20092, "ماجد")
        Account(50091, "زاہد")
        ' Both sales are 7 × 100 = 700. One is of item 902, with its per-unit bill rate, and one
        ' of item 901, billed at the seller's percentage.
        Dim perItem = MakeSale(20091, 902, {"50091", "7", "100"})
        Dim perSeller = MakeSale(20092, 901, {"50091", "7", "100"})
        ' Both settings are restored in Finally. The commission type is switched to the seller's
        ' percentage between the two bills.
        Dim oldType = Setting("gPurchaseCommType", "asItem")
        Dim oldRound = Setting("pRoundValue", "50")
        Dim first, second As Integer
        Try
            first = NewBill(20091, perItem, Sub(bill) Return)
            Setting("gPurchaseCommType", "asVender")
            second = NewBill(20092, perSeller, Sub(bill) bill.TextBox100.Text = "5")
        Finally
            Setting("gPurchaseCommType", oldType)
            Setting("pRoundValue", oldRound)
        End Try

        Dim head = Rows("SELECT PurchaseCommAmount, TotalPurchaseAmount FROM tblSalePurchaseTran WHERE ID=" & first).Rows(0)
        ' Per item: 7 units × 20 = 140, rounded up to the 50 step, gives 150. The bill total is
        ' 700 - 150 = 550.
        Assert.Equal(150.0, CDbl(head("PurchaseCommAmount")))
        Assert.Equal(550.0, CDbl(head("TotalPurchaseAmount")))
        Assert.Equal(150.0, Amount(Ledger(first, "خرید"), 80663, "Debit"))
        ' Per seller: 5 percent of 700 is 35, rounded up to the 50 step, gives 50.
        Assert.Equal(50.0, CDbl(Rows("SELECT PurchaseCommAmount FROM tblSalePurchaseTran WHERE ID=" & second).Rows(0)(0)))
    End Sub

    ' The bill screen's own checks: a seller, the billed quantity equal to the quantity sold, and
    ' the bill total confirmed; each refusal saves nothing.
    <Fact>
    Public Sub BillChecksStopTheSave()
        Account(20093, "عادل")
        Account(50093, "فاضل")
        Dim sale = MakeSale(20093, 901, {"50093", "10", "200"})
        Dim seen As New List(Of String)
        Dim view As fvmarket.frmPurchaseView = program.Open("_formkhareed")
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       Dim answers = AnswerMessages(seen, DialogResult.OK)
                                                       ' Saving before any seller is set gives the first
                                                       ' message.
                                                       bill.Button1.PerformClick()
                                                       answers.Stop()
                                                       Answer(Of fvmarket.frmSaleRemainingForBill)(Sub(pick)
                                                                                                       TickSale(pick, sale)
                                                                                                       pick.Button1.PerformClick()
                                                                                                   End Sub)
                                                       bill.CtlAccountPickerSmall1.id = 20093
                                                       ' Billing 12 units against 10 sold gives the second
                                                       ' message.
                                                       TypeIn(bill.C1FlexGridClassic1, 1, 2, "12")
                                                       answers = AnswerMessages(seen, DialogResult.OK)
                                                       bill.Button1.PerformClick()
                                                       answers.Stop()
                                                       TypeIn(bill.C1FlexGridClassic1, 1, 2, "10")
                                                       ' With the quantity back at 10, the total check is
                                                       ' answered No, so the third refusal also saves
                                                       ' nothing.
                                                       answers = AnswerMessages(seen, DialogResult.No)
                                                       bill.Button1.PerformClick()
                                                       answers.Stop()
                                                       bill.Close()
                                                   End Sub)
        view.Button1.PerformClick()
        CloseScreen(view)
        ' The three messages are collected in order, one for each refused save.
        Assert.Equal(3, seen.Count)
        Assert.Equal("کھاتہ|زمیندار/بوپاری کا اندراج کریں۔ ", seen(0))
        Assert.Contains("بل کی تعدا/مقدار فروخت سے زیادہ ہے", seen(1))
        Assert.Contains("بل کی کل رقم چیک کر لیں۔2000", seen(2))
        Assert.Equal(0, Count("SELECT ID FROM tblSalePurchaseTran WHERE vID=20093 AND PurchaseStatus='YES'"))
        Assert.Equal(DBNull.Value, Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0))
    End Sub

    ' The sale screen's own checks: seller, item, a row with a buyer, and the quantity limit of the
    ' group.
    <Fact>
    Public Sub SaleInputChecksStopTheSave()
        Account(20094, "انور")
        Account(50094, "اختر")
        Dim form As fvmarket.frmDailySale = program.Open("_formsales")
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        ' The first save has no seller and the second no item, each giving one message, as the
        ' expected list below shows in that order.
        form.Button1.PerformClick()
        form.CtlAccountPickerSmall1.id = 20094
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        form.CtlItemPickerSmall1.id = 901
        ' A seller's code is no buyer: the row loses its code and sells nothing.
        TypeIn(form.C1FlexGridClassic1, 1, 0, "20094")
        TypeIn(form.C1FlexGridClassic1, 1, 2, "10")
        TypeIn(form.C1FlexGridClassic1, 1, 3, "200")
        ' Once the seller's code is typed as a buyer it is cleared from the cell, so the third
        ' save finds no goods sold.
        Assert.Equal("", form.C1FlexGridClassic1.TextMatrix(1, 0))
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        TypeIn(form.C1FlexGridClassic1, 1, 0, "50094")
        TypeIn(form.C1FlexGridClassic1, 1, 2, "10")
        ' The limit dialog, which MetroButton1 opens, is answered by setting 15. The save after it
        ' gives the fourth message.
        Answer(Of fvmarket.frmGroupAndQtyLimit)(Sub(f)
                                                    f.TextBox1.Text = "15"
                                                    f.Button1.PerformClick()
                                                End Sub)
        form.MetroButton1.PerformClick()
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        CloseScreen(form)

        ' Every refusal adds exactly one message, in order, and no sale row is saved for this
        ' seller.
        Assert.Equal({"کھاتہ|فروخت کندہ کا اندراج کریں۔ ", "اشیاء|اشیاء کا اندراج کریں ", "رقم|آپ نے کوئی بھی مال فروخت نہیں کیا۔ ", "معلومات درست نہیں|تعداد یا مقدار درست نہیں ہے۔ "}, seen)
        Assert.Equal(0, Count("SELECT ID FROM tblSalePurchaseTran WHERE vID=20094"))
    End Sub

    ' "Bill goods" on a new sale opens the bill with that sale on it; the saved bill is the sale's
    ' next number, and the sale, when loaded again, shows it billed.
    <Fact>
    Public Sub SaleWithBillGoodsIsBilledAtOnce()
        Account(20095, "غفور")
        Account(50095, "شکور")
        Dim form = SaleScreen(20095, 901, {"50095", "10", "200"})
        ' Ticking CheckBox1 before saving makes the save bring up the bill dialog holding this
        ' sale. Its handler reads the lines and saves the bill.
        form.CheckBox1.Checked = True
        Dim lines As String = Nothing
        Answer(Of fvmarket.frmPurchaseBillDetails)(Sub(bill)
                                                       lines = bill.C1FlexGridClassic1.TextMatrix(1, 2) & "|" & bill.TextBox20.Text
                                                       bill.Button1.PerformClick()
                                                   End Sub)
        Dim seen As New List(Of String)
        ' The two answers are for the bill's question and the final message. The last message
        ' carries both the sale and bill numbers.
        Dim answers = AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
        form.Button1.PerformClick()
        answers.Stop()
        Assert.Equal("10|2,000", lines)
        ' The first two runs of digits in the last message are the sale number and then the bill
        ' number.
        Dim numbers = Text.RegularExpressions.Regex.Matches(seen.Last(), "\d+").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) CInt(m.Value)).ToList()
        Dim sale = numbers(0), billId = numbers(1)
        ' The bill takes the number right after the sale, for example a sale 120 gives bill 121.
        Assert.Equal(sale + 1, billId)
        Assert.Equal(billId, CInt(Rows("SELECT PurchaseID FROM tblSalePurchaseTran WHERE ID=" & sale).Rows(0)(0)))
        Assert.Equal(2000.0, CDbl(Rows("SELECT PurchaseAmount FROM tblSalePurchaseTran WHERE ID=" & billId & " AND PurchaseStatus='YES' AND vID=20095").Rows(0)(0)))

        ' Loading the sale again through the record list shows CheckBox1 ticked, since the sale is
        ' billed.
        PickSale(form, sale, False)
        Assert.True(form.CheckBox1.Checked)
        CloseScreen(form)
    End Sub
End Class
