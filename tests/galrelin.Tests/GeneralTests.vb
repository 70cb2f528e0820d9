''' <summary>
''' The general firm's stock menu: the ladan purchase, the daily cash flow and the cold-store
''' screens, opened from the main window's menu as a user opens them.
''' </summary>
Public Class GeneralTests
    Implements IClassFixture(Of GeneralProgramFixture)
    ''' <summary>
    ''' xUnit's class fixture gives every test in this class one shared GeneralProgramFixture, so
    ''' the screens open in the same running program. Each test therefore works only on the accounts
    ''' and items it makes itself.
    ''' </summary>
    Private ReadOnly program As GeneralProgramFixture

    Public Sub New(fixture As GeneralProgramFixture)
        program = fixture
    End Sub

    ''' <summary>A new seller/owner account (Payable range), as the chart of accounts would hold it.</summary>
    Private Function NewOwner(title As String) As Integer
        ' The new id is one above the highest id already in the 20000–29999 range, or 20001 when
        ' that range is empty. Each call thus gives a new owner with no stock rows.
        Dim id = CInt(db.SQLtoDataTables("SELECT COALESCE(MAX(ID),20000)+1 AS id FROM tblaccounts WHERE ID BETWEEN 20000 AND 29999").Rows(0)("id"))
        Dim cmd = db.getConnectionCommand("INSERT INTO tblaccounts(ID, AcTitle, Type) VALUES(@1, @2, N'فروخت کنندہ')")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", title)
        ' If the insert fails, the test stops here. Later screen steps then never act on an
        ' account that was not written.
        Assert.True(db.ExecuteConnectionCommand(cmd))
        Return id
    End Function

    Private Function NewItem(title As String) As Integer
        ' Items use the same max-plus-one numbering, over the whole product table. On an empty
        ' table the first item gets id 1.
        Dim id = CInt(db.SQLtoDataTables("SELECT COALESCE(MAX(ID),0)+1 AS id FROM tblproducts").Rows(0)("id"))
        Dim cmd = db.getConnectionCommand("INSERT INTO tblproducts(ID, pTitle, Packing) VALUES(@1, @2, N'بوری')")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", title)
        Assert.True(db.ExecuteConnectionCommand(cmd))
        Return id
    End Function

    ''' <summary>Goods an owner already moved into (or, with a negative quantity and its type, out of) the store.</summary>
    Private Sub Holds(owner As Integer, item As Integer, qty As Double, Optional type As String = "آمد")
        Dim id = CInt(db.SQLtoDataTables("SELECT COALESCE(MAX(id),0)+1 AS id FROM tblcoldstock").Rows(0)("id"))
        ' DocNo takes the row's own id, so each seeded movement is its own entry. The date is
        ' always today, and the type defaults to the incoming type that StockInIsStored expects
        ' the screen to write.
        Dim cmd = db.getConnectionCommand("INSERT INTO tblcoldstock(id, eDate, Type, DocNo, AccID, ItemID, Qty) VALUES(@1, @2, @6, @1, @3, @4, @5)")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", Today.ToString("yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@3", owner)
        cmd.Parameters.AddWithValue("@4", item)
        cmd.Parameters.AddWithValue("@5", qty)
        cmd.Parameters.AddWithValue("@6", type)
        Assert.True(db.ExecuteConnectionCommand(cmd))
    End Sub

    Private Function Held(owner As Integer) As Double
        ' Sums every row of the owner across all items and types: incoming rows are positive and
        ' outgoing rows negative. COALESCE turns an owner with no rows into 0, not a null that
        ' CDbl could not convert.
        Return CDbl(db.SQLtoDataTables("SELECT COALESCE(SUM(Qty),0) AS q FROM tblcoldstock WHERE AccID=" & owner).Rows(0)("q"))
    End Function

    ''' <summary>Fills a stock-out screen and clicks its save button, answering the message it shows.</summary>
    Private Function StockOut(owner As Integer, item As Integer, qty As Double) As String
        Dim seen As New List(Of String)
        Dim form As coldstore.frmStockOut = program.Open("_form_stock_out")
        form.CtlAccountPicker1.id = owner.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = qty.ToString()
        ' The answer is armed before the click. The message box the save shows is then closed with
        ' OK and its text recorded, so it does not block the test.
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        form.Close()
        ' Single requires exactly one message from the save, either the stock refusal or the saved
        ' note. It throws if the screen showed none or more than one.
        Return seen.Single()
    End Function

    ' Ladan purchase: the entry is numbered on its ladan number and posted to the seller and the purchase account.
    <Fact>
    Public Sub LadanPurchaseIsSavedAndPosted()
        Dim owner = NewOwner("ladan seller")
        Dim item = NewItem("ladan item")
        Dim seen As New List(Of String)
        Dim form As inventory.frm_Purchase = program.Open("_formladankhareed")
        AnswerMessage(DialogResult.OK, seen)
        ' The first save is made on the empty screen and must be refused over the missing ladan
        ' number. Only after that are the fields filled.
        form.Button1.PerformClick()
        Assert.StartsWith("لدان نمبر|لدان نمبر کا اندراج", seen(0))

        form.txtRefNo.Text = "L-7"
        form.CtlAccountPicker1.id = owner.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = "12"
        form.txtRate.Text = "150"
        AnswerMessage(DialogResult.OK, seen)
        ' Worked figures: 12 at a rate of 150 gives 1800. The ladan row and both ledger rows must
        ' carry that amount.
        form.Button1.PerformClick()
        Assert.StartsWith("لدان خرید|", seen(1))
        Dim ladan = db.SQLtoDataTables("SELECT id, AccID, ItemID, Qty, Amount FROM tblladan WHERE ref_no='L-7'")
        Assert.Equal({owner, item, 12, 1800}, {CInt(ladan.Rows(0)("AccID")), CInt(ladan.Rows(0)("ItemID")), CInt(ladan.Rows(0)("Qty")), CInt(ladan.Rows(0)("Amount"))})
        Dim ledger = db.SQLtoDataTables("SELECT AccID, Debit, Credit FROM tblTransactionAC WHERE EntryGroup='L-7' ORDER BY ID")
        ' The ledger rows are ordered by ID and flattened as account, debit, credit. They must be
        ' the owner debited 1800, then account 80662 credited 1800, both under the group L-7.
        Assert.Equal({owner, 1800, 0, 80662, 0, 1800}, ledger.Rows.Cast(Of DataRow)().SelectMany(Function(r) {CInt(r("AccID")), CInt(r("Debit")), CInt(r("Credit"))}).ToArray())
        ' Cell 1 of the screen's list holds the reference number. So the new entry must appear in
        ' the list without the screen being reopened.
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(1).Value.ToString() = "L-7")
        form.Close()
    End Sub

    ' Daily cash flow: the cash account's receipts and payments of a day, with the cash in hand before and after.
    <Fact>
    Public Sub DailyCashFlowShowsTheDaysCash()
        ' The day is fixed. One voucher falls on the day before and two on the day itself, so the
        ' figures the screen must show are known.
        Dim day As New Date(2026, 3, 10)
        ' This voucher gives account 10001 a balance of 1000 before the chosen day. The screen
        ' must report it as the opening figure.
        db.Voucher("new", day.AddDays(-1), "وصولی", "CF", New VoucherEntry(0, 10001, "opening", 1000, 0), New VoucherEntry(0, 80601, "opening", 0, 1000))
        db.Voucher("new", day, "وصولی", "CF", New VoucherEntry(0, 10001, "received", 500, 0), New VoucherEntry(0, 80601, "received", 0, 500))
        db.Voucher("new", day, "ادائیگی", "CF", New VoucherEntry(0, 30664, "paid", 200, 0), New VoucherEntry(0, 10001, "paid", 0, 200))
        Dim seen As New List(Of String)
        Dim form As general.frmDailyCashFlow = program.Open("_formDailyCashFlow")
        ' With the date box unchecked, the screen must refuse to run and show only the date
        ' message.
        form.dtp1.Checked = False
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.Equal({"تاریخ|تاریخ کا انتخاب کریں"}, seen)

        form.dtp1.Checked = True
        form.dtp1.Value = day
        form.Button1.PerformClick()
        ' The grid has two rows: the 500 receipt and the 200 payment of the chosen day. The
        ' previous day's voucher counts only in the opening.
        Assert.Equal(2, form.MetroGrid1.Rows.Count)
        ' Closing cash is opening plus receipts less payments: 1000 + 500 − 200 = 1300. Each
        ' figure is compared as FormatNumber writes it, with no decimals.
        Assert.Equal({FormatNumber(1000, 0), FormatNumber(500, 0), FormatNumber(200, 0), FormatNumber(1300, 0)},
                     {form.txtOpening.Text, form.txtTotalDebit.Text, form.txtTotalCredit.Text, form.txtTotal.Text})
        form.Close()
    End Sub

    ' Stock in: goods received for an owner are stored and listed for the day.
    <Fact>
    Public Sub StockInIsStored()
        Dim owner = NewOwner("stock in owner")
        Dim item = NewItem("stock in item")
        Dim seen As New List(Of String)
        Dim form As coldstore.frmStockIn = program.Open("_form_stock_in")
        AnswerMessage(DialogResult.OK, seen)
        ' Saving before an account is chosen must be refused with the account message.
        form.Button1.PerformClick()
        Assert.StartsWith("کھاتہ|کھاتہ کا اندراج", seen(0))

        form.CtlAccountPicker1.id = owner.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = "50"
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.StartsWith("اندراج|", seen(1))
        Dim rows = db.SQLtoDataTables("SELECT Type, ItemID, Qty FROM tblcoldstock WHERE AccID=" & owner)
        ' The stored row must have the incoming type and the quantity as typed, kept positive.
        Assert.Equal({"آمد", item.ToString(), "50"}, {rows.Rows(0)("Type").ToString(), rows.Rows(0)("ItemID").ToString(), rows.Rows(0)("Qty").ToString()})
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(1).Value.ToString() = "stock in owner")
        form.Close()
    End Sub

    ' Stock out: goods an owner takes out are stored as a negative row and his stock shown less.
    <Fact>
    Public Sub StockOutIsStored()
        Dim owner = NewOwner("stock out owner")
        Dim item = NewItem("stock out item")
        ' 50 are seeded so that taking out 20 stays within the owner's stock.
        Holds(owner, item, 50)
        Dim seen As New List(Of String)
        Dim form As coldstore.frmStockOut = program.Open("_form_stock_out")
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.StartsWith("کھاتہ|کھاتہ کا اندراج", seen(0))

        form.CtlAccountPicker1.id = owner.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = "20"
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.StartsWith("اندراج|", seen(1))
        ' The stock-out row is stored with a negative quantity. Sums over tblcoldstock then net it
        ' against the seeded 50.
        Assert.Equal("-20", db.SQLtoDataTables("SELECT Qty FROM tblcoldstock WHERE Type=N'روانگی' AND AccID=" & owner).Rows(0)("Qty").ToString())
        ' The label shows what is left: 50 − 20 = 30.
        Assert.Equal("موجودہ سٹاک " & FormatNumber(30, 0), form.lblStock.Text)
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(1).Value.ToString() = "stock out owner")
        form.Close()
    End Sub

    ' Stock transfer: one entry number, two rows (giver less, receiver more), one line in the day's list.
    <Fact>
    Public Sub StockTransferIsStored()
        Dim giver = NewOwner("transfer giver")
        Dim receiver = NewOwner("transfer receiver")
        Dim item = NewItem("transfer item")
        ' The giver holds 40, which covers the transfer of 15.
        Holds(giver, item, 40)
        Dim seen As New List(Of String)
        Dim form As coldstore.frmStockTransfer = program.Open("_form_stock_transfer")
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        ' With no account chosen, the save's first refusal names the first (giving) account.
        Assert.Equal("کھاتہ سلیکٹ نہیں|پہلا کھاتہ سلیکٹ کریں", seen(0))

        form.CtlAccountPicker1.id = giver.ToString()
        form.CtlAccountPicker2.id = receiver.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = "15"
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.StartsWith("اندراج|", seen(1))
        ' Ordered by id, the giver's row must come before the receiver's. The next two assertions
        ' rely on that order.
        Dim rows = db.SQLtoDataTables("SELECT DocNo, AccID, Qty FROM tblcoldstock WHERE Type=N'منتقلی' AND AccID IN (" & giver & "," & receiver & ") ORDER BY id")
        Assert.Equal(rows.Rows(0)("DocNo").ToString(), rows.Rows(1)("DocNo").ToString())
        Assert.Equal({giver.ToString(), "-15", receiver.ToString(), "15"}, {rows.Rows(0)("AccID").ToString(), rows.Rows(0)("Qty").ToString(), rows.Rows(1)("AccID").ToString(), rows.Rows(1)("Qty").ToString()})
        ' The day's list shows the pair as one line, found by the giver's name in cell 1. The
        ' receiver is in cell 2 and the quantity in cell 4.
        Dim line = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(1).Value.ToString() = "transfer giver")
        Assert.Equal({"transfer receiver", "15"}, {line.Cells(2).Value.ToString(), line.Cells(4).Value.ToString()})
        form.Close()
    End Sub

    ' Stock rules: nobody takes out or passes on more than he holds, and a transfer moves the goods to the receiver.
    <Fact>
    Public Sub StockLeavesOnlyWhatTheOwnerHolds()
        Dim giver = NewOwner("rule giver")
        Dim receiver = NewOwner("rule receiver")
        Dim item = NewItem("rule item")
        Holds(giver, item, 10)
        ' The giver holds 10, so taking out 11 is refused. The refusal text carries the current
        ' stock, 10.
        Assert.Equal("سٹاک|تعداد سٹاک سے زیادہ ہے۔ موجودہ سٹاک " & FormatNumber(10, 0), StockOut(giver, item, 11))

        Dim seen As New List(Of String)
        Dim form As coldstore.frmStockTransfer = program.Open("_form_stock_transfer")
        form.CtlAccountPicker1.id = giver.ToString()
        form.CtlAccountPicker2.id = receiver.ToString()
        form.CtlItemPickerSmall1.id = item.ToString()
        form.txtQty.Text = "11"
        AnswerMessage(DialogResult.OK, seen)
        ' The transfer of 11 is refused first. The same open screen then saves 10, and both
        ' messages land in seen in that order.
        form.Button1.PerformClick()
        form.txtQty.Text = "10"
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        form.Close()
        Assert.StartsWith("سٹاک|", seen(0))
        Assert.StartsWith("اندراج|", seen(1))

        ' After the transfer the giver holds 10 − 10 = 0, so even 1 is refused. The receiver can
        ' take out all 10 he was given.
        Assert.StartsWith("سٹاک|", StockOut(giver, item, 1))
        Assert.StartsWith("اندراج|", StockOut(receiver, item, 10))
        ' Both sums come back to 0: the giver's 10 − 10 and the receiver's 10 − 10.
        Assert.Equal({0.0, 0.0}, {Held(giver), Held(receiver)})
    End Sub

    ' Cold-store items: the item list adds a new item through its entry dialog, which refuses an empty name.
    <Fact>
    Public Sub ColdItemListAddsAnItem()
        Dim seen As New List(Of String)
        Dim form As coldstore.frmItem = program.Open("_form_cold_item")
        Dim dialog As helper.frmItemCreate = Nothing
        ' The handler runs when the list's Button1 below opens the item dialog. Its first save,
        ' with the name empty, must be refused; the filled name and packing are then saved. The
        ' dialog is kept so it can be disposed afterwards.
        Answer(Of helper.frmItemCreate)(Sub(f)
                                             dialog = f
                                             AnswerMessage(DialogResult.OK, seen)
                                             f.Button1.PerformClick()
                                             f.TextBox2.Text = "سیب کولڈ"
                                             f.TextBox3.Text = "پیٹی"
                                             AnswerMessage(DialogResult.OK, seen)
                                             f.Button1.PerformClick()
                                         End Sub)
        form.Button1.PerformClick()
        ' frmItem leaves its closed dialog to the finalizer, which under Mono lays out the owner after it is gone.
        dialog.Dispose()
        Assert.Equal("معلومات درست نہیں|اشیاء کے نام کا درست اندراج کریں", seen(0))
        Assert.StartsWith("نوٹ|", seen(1))
        ' Exactly one product row may hold the new name with its packing.
        Assert.Equal(1, db.SQLtoDataTables("SELECT ID FROM tblproducts WHERE pTitle=N'سیب کولڈ' AND Packing=N'پیٹی'").Rows.Count)
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(1).Value.ToString() = "سیب کولڈ")
        form.Close()
    End Sub

    ' Customer detail: every owner with the goods he holds; the chosen one's stock item by item.
    <Fact>
    Public Sub CustomerDetailShowsEachOwnersStock()
        Dim owner = NewOwner("detail owner")
        Dim item = NewItem("detail item")
        Holds(owner, item, 25)
        ' 25 in and 5 out, with the out row using the stock-out type and a negative quantity,
        ' leave a net of 20.
        Holds(owner, item, -5, "روانگی")
        Dim seen As New List(Of String)
        Dim form As coldstore.frmCustomerDetail = program.Open("_form_all_customer_detail")
        ' The owner id is new, so exactly one row of the all-owners list matches it in cell 0.
        ' Cell 4 holds his net stock.
        Dim row = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value.ToString() = owner.ToString())
        Assert.Equal("20", row.Cells(4).Value.ToString())
        ' With no row selected, Button2 must refuse with the select-a-record message and show no
        ' detail.
        form.MetroGrid1.ClearSelection()
        AnswerMessage(DialogResult.OK, seen)
        form.Button2.PerformClick()
        Assert.Equal({"ریکارڈ سلیکٹ نہیں|برائے مہربانی فہرست میں سے ریکارڈ سلیکٹ کریں"}, seen)

        row.Selected = True
        form.Button2.PerformClick()
        ' The first detail row gives the item id, 25 in, 5 out (shown as positive) and the balance
        ' of 20.
        Dim detail = form.MetroGrid2.Rows(0)
        Assert.Equal({item.ToString(), "25", "5", "20"}, {detail.Cells(0).Value.ToString(), detail.Cells(3).Value.ToString(), detail.Cells(4).Value.ToString(), detail.Cells(5).Value.ToString()})
        form.Close()
    End Sub
End Class
