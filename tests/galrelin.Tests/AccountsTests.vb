''' <summary>
''' The accounts jobs, opened from the main window's menu as a user opens them.
''' </summary>
Public Class AccountsTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture
    ''' <summary>
    ''' Taken from MyModule.db, the same controller object that the helpers below use to seed
    ''' accounts, vouchers and reminders and to read back what the screens saved.
    ''' </summary>
    Private ReadOnly db As dbConnectionController = MyModule.db

    ''' <summary>
    ''' xUnit builds one ProgramFixture for the class through IClassFixture and passes it to every
    ''' test, so all tests drive the same running program and data file. For that reason each test
    ''' creates its own account numbers rather than reusing another test's.
    ''' </summary>
    Public Sub New(fixture As ProgramFixture)
        program = fixture
    End Sub

    ' The chart of accounts lists the accounts of the data file.
    <Fact>
    Public Sub ChartOfAccountsListsAccounts()
        Dim form As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        ' Asserting on WaitUntil's result makes the test fail if the grid never fills, instead of
        ' reading an empty grid.
        Assert.True(WaitUntil(Function() form.MetroGrid1.Rows.Count > 0))
        ' Cell 0 holds the account id and cell 1 holds the title. Account 10001, the cash account
        ' that the vouchers below post against, is expected to be in the data file already.
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(0).Value.ToString() = "10001")
        ' Enter in the search box filters by text, or by id for a number.
        form.TextBox1.Text = "80601"
        Press(form.TextBox1, Keys.Enter)
        ' Single fails if the number matched more than one row, so a numeric entry has to pick the
        ' one account with that id rather than every id that contains the digits.
        Assert.Equal("ابتدائی رقوم", form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single().Cells(1).Value)
        form.TextBox1.Text = "اخراجات"
        Press(form.TextBox1, Keys.Enter)
        Assert.True(form.MetroGrid1.Rows.Count >= 4)
        ' Text search is checked against cell 2, the account type: every listed row must carry the
        ' searched type, and at least four such accounts must exist.
        Assert.All(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.Equal("اخراجات", r.Cells(2).Value))
        ' Wildcard characters are searched as typed, and Change on the empty list does nothing.
        form.TextBox1.Text = "[x*"
        Press(form.TextBox1, Keys.Enter)
        ' No rows shows that the brackets and asterisk were not taken as pattern characters that
        ' could widen the match.
        Assert.Equal(0, form.MetroGrid1.Rows.Count)
        ' With the grid empty, Change has no row to load. The test passes as long as the click
        ' raises nothing.
        form.Button2.PerformClick()
        CloseScreen(form)
    End Sub

    ' New loops with the last type kept, Change renames, Delete removes an account.
    <Fact>
    Public Sub AccountIsAddedChangedAndDeleted()
        Dim form As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Dim seen As New List(Of String)
        Dim kept_type As String = Nothing
        ' Each save in frmAccountsCreate leads to a fresh frmAccountsCreate for the next account.
        ' For that reason the handler for the second form is set up inside the first, before its
        ' save click, and the third one only presses Button3 to end the loop.
        Answer(Of accounts.frmAccountsCreate)(
            Sub(first)
                first.ComboBox1.SelectedIndex = first.ComboBox1.FindStringExact("ملازمین")
                first.TextBox2.Text = "اسلم"
                first.TextBox4.Text = "ملتان"
                ' The message handler is armed before the save click, so the confirmation raised
                ' by the save is answered and its text lands in seen. seen(0) is therefore the
                ' first save's message.
                AnswerMessage(DialogResult.OK, seen)
                first.Button1.PerformClick()
                Answer(Of accounts.frmAccountsCreate)(
                    Sub(second)
                        ' This is read before anything on the second form changes, so it shows the
                        ' type that the first form left selected.
                        kept_type = second.ComboBox1.Text
                        second.TextBox2.Text = "اکرم"
                        AnswerMessage(DialogResult.OK, seen)
                        second.Button1.PerformClick()
                        Answer(Of accounts.frmAccountsCreate)(Sub(third) third.Button3.PerformClick())
                    End Sub)
            End Sub)
        ' The whole chain of nested handlers runs during this click. kept_type and the new
        ' accounts can therefore be checked as soon as it returns.
        form.Button1.PerformClick()
        Assert.Equal("ملازمین", kept_type)
        Dim aslam = AccountId("اسلم")
        Dim akram = AccountId("اکرم")
        Assert.InRange(aslam, 40001, 49999)
        ' New accounts of one type are numbered consecutively. For example, if the first account
        ' gets 40007, the second gets 40008.
        Assert.Equal(aslam + 1, akram)
        Assert.Contains("کھاتہ نمبر " & aslam, seen(0))
        ' TextBox4 of the create form is saved to the City column.
        Assert.Equal("ملتان", Rows("SELECT City FROM tblaccounts WHERE ID=" & aslam).Rows(0)(0))

        SelectRow(form.MetroGrid1, aslam)
        Answer(Of accounts.frmAccountsCreate)(
            Sub(f)
                Assert.Equal("اسلم", f.TextBox2.Text)
                f.TextBox2.Text = "اسلم خان"
                AnswerMessage(DialogResult.OK, seen)
                f.Button1.PerformClick()
            End Sub)
        ' Change opens the create form loaded with the selected row, which is why its TextBox2
        ' showed the old name.
        form.Button2.PerformClick()
        Assert.Equal(aslam, AccountId("اسلم خان"))
        ' A rename leaves the old name in the ledger for the renamed-accounts list.
        Assert.Equal(1, Rows("SELECT id FROM tblTransactionAC WHERE AccID=" & aslam & " AND PayDesc=N'پرانا نام اسلم'").Rows.Count)

        ' The old-name row is no entry: the renamed account can still be deleted.
        SelectRow(form.MetroGrid1, aslam)
        Answer(Of accounts.frmAccountsCreate)(
            Sub(f)
                AnswerMessage(DialogResult.OK, seen)
                f.Button1.PerformClick()
                ' If the form stays open after Button1, Button3 closes it, so the handler returns
                ' either way.
                If f.Visible Then f.Button3.PerformClick()
            End Sub)
        ' On the list, Button3 is Delete. It opens the create form, and Button1 there confirms the
        ' deletion.
        form.Button3.PerformClick()
        Assert.Equal(0, Rows("SELECT ID FROM tblaccounts WHERE ID=" & aslam).Rows.Count)
        ' Its rename row went with it: a later account given this number starts with no ledger rows.
        Assert.Equal(0, Rows("SELECT id FROM tblTransactionAC WHERE AccID=" & aslam).Rows.Count)
        ' The grid is refreshed after the deletion, not only the table.
        Assert.DoesNotContain(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) CInt(r.Cells(0).Value) = aslam)
        CloseScreen(form)
    End Sub

    ' "Print list" shows the listed accounts, or the renamed ones, in the report viewer.
    <Fact>
    Public Sub AccountsListIsPrinted()
        Dim form As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        ' Button1 of the print-options dialog picks the listed accounts; Button2 picks the renamed
        ' ones.
        Answer(Of accounts.frmAccountsListPrint)(Sub(f) f.Button1.PerformClick())
        form.Button4.PerformClick()
        Assert.Equal(form.MetroGrid1.Rows.Count, ReportRows("accounts"))
        ' A single ledger row on 10001 whose description starts with the rename prefix guarantees
        ' the renamed-accounts report has at least one row.
        db.VoucherSingelEntry("new", Today, "نام تبدیلی", "", New VoucherEntry(0, 10001, "پرانا نام خزانہ", 0, 0))
        Answer(Of accounts.frmAccountsListPrint)(Sub(f) f.Button2.PerformClick())
        form.Button4.PerformClick()
        ' The join to tblaccounts counts only rename rows whose account still exists, which
        ' matches what the report is expected to show.
        Assert.Equal(Rows("SELECT t.ID FROM tblTransactionAC t JOIN tblaccounts a ON a.ID=t.AccID WHERE t.PayDesc LIKE N'پرانا نام%'").Rows.Count, ReportRows("accounts_namechange"))
        CloseScreen(form)
    End Sub

    ' An amount typed against an account is saved at once as an opening entry.
    <Fact>
    Public Sub OpeningBalanceIsEntered()
        NewAccount(50039, "کریم", "خرید کنندہ")
        Dim form As accounts.frmAccountsOpeingBalance = program.Open("_OpeningAccount")
        ' Choosing a type in ComboBox1 fills the grid with the accounts of that type.
        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("خرید کنندہ")
        Dim row = GridRow(form.C1FlexGrid1, "50039")
        ' This is the running total before the entry, kept so the test can check the rise
        ' afterwards.
        Dim total = Val(form.TextBox1.Text)
        ' Column 4 is the debit amount, column 5 the credit amount, and column 6 receives the id
        ' of the saved ledger row.
        TypeCell(form.C1FlexGrid1, row, 4, "1500")
        Dim saved = Rows("SELECT ID, DocNo, Debit, Credit FROM tblTransactionAC WHERE AccID=50039 AND Type=N'ابتدائی رقم'")
        Assert.Equal(1500.0, CDbl(saved.Rows(0)("Debit")))
        Assert.Equal(CStr(saved.Rows(0)("ID")), form.C1FlexGrid1.TextMatrix(row, 6))
        ' The total rises by exactly the typed amount. For example, 2000 before becomes 2500.
        Assert.Equal(total + 1500, Val(form.TextBox1.Text))
        ' An amount typed over with 0 clears the saved entry.
        TypeCell(form.C1FlexGrid1, row, 4, "0")
        ' After 0 is typed, the opening row is still found, now with Debit 0.
        Assert.Equal(0.0, CDbl(Rows("SELECT Debit FROM tblTransactionAC WHERE AccID=50039 AND Type=N'ابتدائی رقم'").Rows(0)(0)))
        CloseScreen(form)
    End Sub

    ' "Print list" of the opening balances shows the accounts of the chosen type.
    <Fact>
    Public Sub OpeningBalancesArePrinted()
        Dim form As accounts.frmAccountsOpeingBalance = program.Open("_OpeningAccount")
        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("اخراجات")
        form.Button2.PerformClick()
        ' Row 0 of the grid is the header, so the data rows number Rows - 1. GridRow skips row 0
        ' for the same reason.
        Assert.Equal(form.C1FlexGrid1.Rows - 1, ReportRows("accounts_opening_balance"))
        CloseScreen(form)
    End Sub

    ' Opening entries pair the account with 80601: party accounts on the other side, cash and
    ' assets (below 19999) on the same side; a second amount updates the same pair.
    <Fact>
    Public Sub OpeningBalancePairsWithContraAccount()
        NewAccount(50090, "رشید", "خرید کنندہ")
        NewAccount(11090, "دکان", "اثاثہ جات")
        Dim form As accounts.frmAccountsOpeingBalance = program.Open("_OpeningAccount")
        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("خرید کنندہ")
        Dim row = GridRow(form.C1FlexGrid1, "50090")
        TypeCell(form.C1FlexGrid1, row, 4, "800")
        ' A credit typed after a debit on the same row replaces it. The query below must still
        ' find only two rows, and the debit must be 0.
        TypeCell(form.C1FlexGrid1, row, 5, "300")
        ' The contra row is found through its description, which holds the account number. ORDER
        ' BY ID puts the account's own row first.
        Dim pair = Rows("SELECT t.AccID, t.Debit, t.Credit, t.DocNo, t.ID FROM tblTransactionAC t WHERE t.Type=N'ابتدائی رقم' AND (t.AccID=50090 OR t.PayDesc LIKE N'%50090%') ORDER BY t.ID")
        Assert.Equal(2, pair.Rows.Count)
        Assert.Equal({50090.0, 0, 300}, {CDbl(pair.Rows(0)("AccID")), CDbl(pair.Rows(0)("Debit")), CDbl(pair.Rows(0)("Credit"))})
        ' A party account credited 300 puts 80601 on the opposite side, debited 300.
        Assert.Equal({80601.0, 300, 0}, {CDbl(pair.Rows(1)("AccID")), CDbl(pair.Rows(1)("Debit")), CDbl(pair.Rows(1)("Credit"))})
        Assert.Equal(pair.Rows(1)("ID"), pair.Rows(0)("DocNo"))
        ' The two rows point at each other: each row's DocNo is the other row's ID.
        Assert.Equal(pair.Rows(0)("ID"), pair.Rows(1)("DocNo"))

        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("اثاثہ جات")
        TypeCell(form.C1FlexGrid1, GridRow(form.C1FlexGrid1, "11090"), 4, "2000")
        ' Account 11090 is below 19999, so the asset and its 80601 row are both debited 2000. The
        ' count of two rows holding Debit 2000 shows this.
        Assert.Equal(2, Rows("SELECT ID FROM tblTransactionAC WHERE Type=N'ابتدائی رقم' AND Debit=2000 AND (AccID=11090 OR (AccID=80601 AND PayDesc LIKE N'%11090%'))").Rows.Count)
        ' The saved amounts load again with the type.
        form.ComboBox1.SelectedIndex = form.ComboBox1.FindStringExact("خرید کنندہ")
        ' Switching the type away and back reloads the saved credit into column 5.
        Assert.Equal("300", form.C1FlexGrid1.TextMatrix(GridRow(form.C1FlexGrid1, "50090"), 5))
        CloseScreen(form)
    End Sub

    ' Each row of the daily payments (short code padded) becomes a payment voucher against cash.
    <Fact>
    Public Sub BulkPaymentsArePosted()
        NewAccount(20041, "ناصر", "فروخت کنندہ")
        Dim form As accounts.frmMultiTran_Payment = program.Open("_form_adaigi")
        Dim grid = form.C1FlexGridClassic1
        ' The short code 41 is expanded to the full code 20041, and the account title fills column
        ' 1.
        TypeCell(grid, 1, 0, "41")
        Assert.Equal({"20041", "ناصر"}, {grid.TextMatrix(1, 0), grid.TextMatrix(1, 1)})
        ' Column 4 holds the amount to pay.
        TypeCell(grid, 1, 4, "300")
        ' The same code on another row clears that row.
        TypeCell(grid, 2, 0, "20041")
        ' Typing a code that row 1 already holds empties both the code and the title of row 2.
        Assert.Equal({"", ""}, {grid.TextMatrix(2, 0), grid.TextMatrix(2, 1)})
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        ' The confirmation gives the posted total followed by the number of entries.
        Assert.Contains("300 روپے1انٹری", seen.Single())
        ' The cash row is reached through the party row's DocNo. Single requires exactly one
        ' payment row for the account.
        Dim paid = Rows("SELECT t.Credit, c.AccID, c.Credit AS CashCredit FROM tblTransactionAC t JOIN tblTransactionAC c ON c.ID=t.DocNo WHERE t.AccID=20041 AND t.Type=N'ادائیگی'")
        Assert.Equal({300.0, 10001, 300}, {CDbl(paid.Rows.Cast(Of DataRow)().Single()("Credit")), CDbl(paid.Rows(0)("AccID")), CDbl(paid.Rows(0)("CashCredit"))})
        ' The screen disposes itself after posting, so no CloseScreen call follows.
        Assert.True(form.IsDisposed)
    End Sub

    ' A receipt above the buyer's balance is refused; the rest is posted against cash.
    <Fact>
    Public Sub BulkReceiptsArePosted()
        NewAccount(50042, "شاہد", "خرید کنندہ")
        ' Crediting 50042 with 1000 against an 80601 debit gives the buyer a balance of 1000 for
        ' the receipts to be checked against.
        db.Voucher("new", Today, "ابتدائی رقم", "", New VoucherEntry(0, 50042, "ابتدائی رقم", 0, 1000), New VoucherEntry(0, 80601, "ابتدائی رقم", 1000, 0))
        Dim form As accounts.frmMultiTran_Recived = program.Open("_form_wasooli")
        Dim grid = form.C1FlexGridClassic1
        TypeCell(grid, 1, 0, "42")
        Assert.Equal("50042", grid.TextMatrix(1, 0))
        Dim seen As New List(Of String)
        ' Armed before the edit, because the refusal appears while the cell is committed, not on
        ' save.
        AnswerMessage(DialogResult.OK, seen)
        TypeCell(grid, 1, 4, "1200")
        Assert.Contains("بقایا سے زیادہ", seen.Single())
        ' 1200 is more than the balance of 1000, so the amount cell is emptied after the refusal.
        Assert.Equal("", grid.TextMatrix(1, 4))
        TypeCell(grid, 1, 4, "400")
        ' A second handler is needed for the save confirmation; the first was used by the refusal,
        ' which is why the confirmation is seen(1).
        AnswerMessage(DialogResult.OK, seen)
        form.Button1.PerformClick()
        Assert.Contains("400 روپے1انٹری", seen(1))
        Dim received = Rows("SELECT t.Debit, c.AccID, c.Debit AS CashDebit FROM tblTransactionAC t JOIN tblTransactionAC c ON c.ID=t.DocNo WHERE t.AccID=50042 AND t.Type=N'وصولی'")
        Assert.Equal({400.0, 10001, 400}, {CDbl(received.Rows.Cast(Of DataRow)().Single()("Debit")), CDbl(received.Rows(0)("AccID")), CDbl(received.Rows(0)("CashDebit"))})
    End Sub

    ' The receipt pop-up: a buyer picked with "..." brings its balance into the row, so a receipt within it is taken.
    <Fact>
    Public Sub BulkReceiptTakesTheBalanceOfABuyerPickedInThePopUp()
        NewAccount(50044, "ساجد", "خرید کنندہ")
        db.Voucher("new", Today, "ابتدائی رقم", "", New VoucherEntry(0, 50044, "ابتدائی رقم", 0, 900), New VoucherEntry(0, 80601, "ابتدائی رقم", 900, 0))
        Dim form As accounts.frmMultiTran_Recived = program.Open("_form_wasooli")
        Dim grid = form.C1FlexGridClassic1
        grid.Select(1, 0)
        ' Calls the grid's private cell-button handler through reflection with row 1 and column 0,
        ' as a click on the cell's "..." button would.
        form.GetType().GetMethod("C1FlexGridClassic1_CellButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {grid, New C1.Win.C1FlexGrid.RowColEventArgs(1, 0)})
        ' The picker sits somewhere inside the form, so the recursive Controls helper is used to
        ' find it at any depth.
        Dim pick = Controls(form).OfType(Of helper.ctlAccountSearch)().Single()
        pick.TextBox1.Text = "50044"
        ' Enter in the search box runs the lookup. Enter on the grid then takes the current row,
        ' here the first one.
        PressChar(pick.TextBox1, ChrW(13))
        pick.MetroGrid1.CurrentCell = pick.MetroGrid1.Rows(0).Cells(0)
        Press(pick.MetroGrid1, Keys.Enter)
        Assert.Equal({"50044", "ساجد"}, {grid.TextMatrix(1, 0), grid.TextMatrix(1, 1)})
        Dim seen As New List(Of String)
        ' The handler stays active until Stop, so any message raised while the amount is typed
        ' would be recorded in seen.
        Dim refusal = AnswerMessages(seen, DialogResult.OK)
        TypeCell(grid, 1, 4, "400")
        refusal.Stop()
        Assert.Empty(seen)
        ' The empty seen list and the kept amount show that the buyer's balance of 900 came into
        ' the row, so 400 was within it.
        Assert.Equal("400", grid.TextMatrix(1, 4))
        CloseScreen(form)
    End Sub

    ' A voucher of each kind posts two cross-linked rows of its type, dated today.
    <Theory>
    <InlineData("_frmRecivedVoucher", "وصولی", 10001, 50043, 500.0, 0.0, 500.0, 0.0)>
    <InlineData("_frmPaymentVoucher", "ادائیگی", 10001, 20044, 0.0, 500.0, 0.0, 500.0)>
    <InlineData("_frmGeneralVoucher", "جنرل", 50045, 20045, 500.0, 0.0, 0.0, 500.0)>
    <InlineData("_frmExpenceVoucher", "اخراجات", 10001, 30046, 500.0, 0.0, 0.0, 500.0)>
    <InlineData("_frmWagesVoucher", "تنخواہ", 80602, 40047, 500.0, 0.0, 0.0, 500.0)>
    Public Sub VoucherIsEntered(routine As String, type As String, first As Integer, second As Integer, debit2 As Double, credit2 As Double, debit1 As Double, credit1 As Double)
        ' Only accounts missing from the data file are created, with an empty type. 10001 and the
        ' wages account 80602 are expected to exist already.
        For Each id In {first, second}.Where(Function(a) Rows("SELECT ID FROM tblaccounts WHERE ID=" & a).Rows.Count = 0)
            NewAccount(id, "کھاتہ " & id, "")
        Next
        Dim form As accounts.frmVouchers = program.Open(routine)
        Dim seen As New List(Of String)
        Answer(Of accounts.frmVouchersInput)(
            Sub(f)
                ' The wages account comes preset from the settings.
                If f.CtlAccountPicker1.Enabled Then f.CtlAccountPicker1.id = first
                Assert.Equal(CStr(first), f.CtlAccountPicker1.id)
                f.CtlAccountPicker2.id = second
                PressChar(f.TextBox1, "5"c)
                f.TextBox1.Text = "500"
                AnswerMessage(DialogResult.OK, seen)
                f.Button1.PerformClick()
                ' The form opens again for the next voucher; closing it ends the loop.
                Answer(Of accounts.frmVouchersInput)(Sub(again) again.Button3.PerformClick())
            End Sub)
        ' Button8 on the list opens the input form for a new voucher.
        form.Button8.PerformClick()
        ' Joins the second account's row to its partner through DocNo, with both rows of the
        ' voucher type. Single requires that exactly one such voucher exists.
        Dim posted = Rows("SELECT t.ID, t.DocNo, t.Debit, t.Credit, t.eDate, c.AccID, c.DocNo AS BackNo, c.Debit AS Debit1, c.Credit AS Credit1 FROM tblTransactionAC t JOIN tblTransactionAC c ON c.ID=t.DocNo WHERE t.AccID=" & second & " AND t.Type=N'" & type & "' AND c.Type=N'" & type & "'").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(CDbl(first), CDbl(posted("AccID")))
        Assert.Equal(posted("ID"), posted("BackNo"))
        ' The InlineData columns give the second account's debit and credit, then the first
        ' account's. For example, a general voucher debits 20045 with 500 and credits 50045 with
        ' 500.
        Assert.Equal({debit2, credit2, debit1, credit1}, {CDbl(posted("Debit")), CDbl(posted("Credit")), CDbl(posted("Debit1")), CDbl(posted("Credit1"))})
        Assert.Equal(Today, CDate(posted("eDate")))
        ' The message gives each account its own entry number.
        Assert.Contains(Rows("SELECT AcTitle FROM tblaccounts WHERE ID=" & second).Rows(0)(0) & " کے کھاتہ کا اندراج نمبر " & CStr(posted("ID")), seen.Single())
        ' The list shows the new voucher by its row id in the tid column.
        Assert.Contains(form.DataGridView1.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("tid").Value) = CStr(posted("ID")))
        CloseScreen(form)
    End Sub

    ' A credit/debit note against the preset account can be a remark only, with no amount.
    <Fact>
    Public Sub NoteVoucherIsEntered()
        NewAccount(50048, "طارق", "خرید کنندہ")
        Dim form As accounts.frmVouchers = program.Open("_frmCrDrNoteVoucher")
        Answer(Of accounts.frmVouchersInput)(
            Sub(f)
                ' The note form hides the first picker; the contra account comes preset, and the
                ' query below expects it to be 30101.
                Assert.False(f.CtlAccountPicker1.Visible)
                f.CtlAccountPicker2.id = "50048"
                ' This option lets the note be saved with no amount. The note's text is then
                ' stored as the description of the partner row.
                f.RadioButton3.Checked = True
                f.TextBox2.Text = "ریٹ کا فرق معاف"
                AnswerMessage(DialogResult.OK)
                f.Button1.PerformClick()
                Answer(Of accounts.frmVouchersInput)(Sub(again) again.Button3.PerformClick())
            End Sub)
        form.Button8.PerformClick()
        Dim note = Rows("SELECT t.Debit, t.Credit, t.PayDesc, c.AccID, c.PayDesc AS PayDesc1 FROM tblTransactionAC t JOIN tblTransactionAC c ON c.ID=t.DocNo WHERE t.AccID=50048 AND t.Type=N'نوٹ'").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({0.0, 0.0, 30101.0}, {CDbl(note("Debit")), CDbl(note("Credit")), CDbl(note("AccID"))})
        Assert.Equal("ریٹ کا فرق معاف", note("PayDesc1"))
        CloseScreen(form)
    End Sub

    ' The list finds vouchers of its kind by date range, entry number and account.
    <Fact>
    Public Sub VouchersAreFound()
        NewAccount(50049, "جمیل", "خرید کنندہ")
        Dim today_id = Receipt(50049, 700, Today)
        ' This entry is dated 40 days back, outside the list's opening date range.
        Dim old_id = Receipt(50049, 200, Today.AddDays(-40))
        Dim form As accounts.frmVouchers = program.Open("_frmRecivedVoucher")
        form.MaskedTextBox2.Text = "50049"
        ' Enter in the account box filters the list. Only today's receipt is listed, and its 700
        ' is the debit total.
        PressChar(form.MaskedTextBox2, ChrW(13))
        Assert.Equal({today_id}, ListedIds(form))
        Assert.Equal("700", form.txtTotalDebit.Text)
        ' Moving the start date back 40 days brings the older receipt into the list.
        form.dtp1.Value = Today.AddDays(-40)
        Assert.Contains(old_id, ListedIds(form))
        form.MaskedTextBox1.Text = CStr(old_id)
        ' The entry-number box narrows the list to the one voucher, and the row count shows 1.
        PressChar(form.MaskedTextBox1, ChrW(13))
        Assert.Equal({old_id}, ListedIds(form))
        Assert.Equal("1", form.txtTotalRows.Text)
        CloseScreen(form)
    End Sub

    ' Change loads the chosen voucher and updates both of its rows.
    <Fact>
    Public Sub VoucherIsChanged()
        NewAccount(50050, "وسیم", "خرید کنندہ")
        ' Receipt posts the payer's row first, so the cash row is id + 1. The queries below rely
        ' on these consecutive ids.
        Dim id = Receipt(50050, 500, Today)
        Dim form = ListWith(id)
        Answer(Of accounts.frmVouchersInput)(
            Sub(f)
                ' The input form loads the amount, the payer in the second picker and cash in the
                ' first.
                Assert.Equal({"500", "50050", "10001"}, {f.TextBox1.Text, f.CtlAccountPicker2.id, f.CtlAccountPicker1.id})
                f.TextBox1.Text = "750"
                AnswerMessage(DialogResult.OK)
                f.Button1.PerformClick()
            End Sub)
        ' On the list, Button6 is Change.
        form.Button6.PerformClick()
        ' Both rows carry the new amount, and the list total follows it.
        Assert.Equal({750.0, 750.0}, Rows("SELECT Debit FROM tblTransactionAC WHERE ID IN (" & id & "," & id + 1 & ") ORDER BY ID").Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))).ToArray())
        Assert.Equal("750", form.txtTotalDebit.Text)
        CloseScreen(form)
    End Sub

    ' Delete marks both rows of the chosen voucher deleted and drops it from the list.
    <Fact>
    Public Sub VoucherIsDeleted()
        NewAccount(50051, "ندیم", "خرید کنندہ")
        Dim id = Receipt(50051, 500, Today)
        Dim form = ListWith(id)
        Answer(Of accounts.frmVouchersInput)(
            Sub(f)
                AnswerMessage(DialogResult.OK)
                f.Button1.PerformClick()
            End Sub)
        ' On the list, Button5 is Delete. The input form's Button1 confirms the deletion.
        form.Button5.PerformClick()
        ' The deleted rows stay in the table with IsDeleted set to 1; they are not removed.
        Assert.Equal(2, Rows("SELECT ID FROM tblTransactionAC WHERE ID IN (" & id & "," & id + 1 & ") AND IsDeleted=1").Rows.Count)
        Assert.Empty(ListedIds(form))
        CloseScreen(form)
    End Sub

    ' "Print detail" shows the listed vouchers in the report viewer.
    <Fact>
    Public Sub VoucherListIsPrinted()
        NewAccount(50052, "نعیم", "خرید کنندہ")
        Receipt(50052, 500, Today)
        Dim form As accounts.frmVouchers = program.Open("_frmRecivedVoucher")
        Assert.True(form.DataGridView1.Rows.Count > 0)
        form.Button4.PerformClick()
        ' Button4 prints one report row for each listed voucher.
        Assert.Equal(form.DataGridView1.Rows.Count, ReportRows("accounts_tran_cr_dr"))
        CloseScreen(form)
    End Sub

    ' The ledger of a picked account shows its rows in the dates, the totals and the balance
    ' brought forward from before the start date.
    <Fact>
    Public Sub AccountLedgerIsShown()
        NewAccount(50053, "فیصل", "خرید کنندہ")
        Receipt(50053, 1000, Today.AddDays(-40))
        Receipt(50053, 300, Today)
        ' This payment credits the account with 100 today.
        db.Voucher("new", Today, "ادائیگی", "", New VoucherEntry(0, 50053, "رقم وصول کی", 0, 100), New VoucherEntry(0, 10001, "رقم ادا کی", 0, 100))
        Dim form = Ledger(50053)
        ' The default date range excludes the receipt from 40 days back, leaving today's two rows.
        Assert.Equal(2, form.MetroGrid1.Rows.Count)
        Assert.Equal({"300", "100"}, {form.txtTotalDebit.Text, form.txtTotalCredit.Text})
        Assert.Contains("1,000 جمع", form.lbl_total_cbalance.Text)
        ' The balance is 1000 brought forward, plus the 300 debit, minus the 100 credit, which
        ' gives 1200.
        Assert.Equal({"1,200", "جمع"}, {form.txtTotal.Text, form.Label4.Text})
        CloseScreen(form)
    End Sub

    ' "Print list" shows the ledger rows with the balance brought forward.
    <Fact>
    Public Sub AccountLedgerIsPrinted()
        NewAccount(50054, "عاصم", "خرید کنندہ")
        Receipt(50054, 800, Today.AddDays(-40))
        Receipt(50054, 250, Today)
        Dim form = Ledger(50054)
        form.Button2.PerformClick()
        Dim parameters As New List(Of String)
        ' Only today's 250 receipt lies in the range. The older 800 comes through as the pBalance
        ' parameter, listed by ReportRows.
        Assert.Equal(1, ReportRows("accounts_ledger", parameters))
        Assert.Contains("pBalance: 800", parameters)
        CloseScreen(form)
    End Sub

    ' The calendar shows the month's reminders in their day cells and the side list.
    <Fact>
    Public Sub ReminderCalendarShowsTheMonth()
        NewAccount(20055, "سلیم", "فروخت کنندہ")
        ' The reminder is inserted directly, and its new id is kept to find its list item later.
        Dim id = NewReminder("PAY", 20055, Today, "کل ادائیگی")
        Dim form As accounts.frmPaymentReminderCalendar = program.Open("_frmReminderCalendar")
        Assert.Equal(Today.Year.ToString(), form.lblYear.Text)
        ' The day cells carry their day number in Tag. Single fails if the day is missing or
        ' repeated.
        Dim day = form.flDays.Controls.Cast(Of Control)().Single(Function(c) CInt(c.Tag) = Today.Day)
        Assert.Contains(day.Controls.OfType(Of LinkLabel)(), Function(l) l.Text = "سلیم")
        ' A list item's ObjectRef holds the reminder id, and TextSmallDigit holds the account id.
        Assert.Contains(ListItems(form), Function(i) i.ObjectRef = CStr(id) AndAlso i.TextSmallDigit = "20055")
        form.btnNextMonth.PerformClick()
        Assert.DoesNotContain(ListItems(form), Function(i) i.ObjectRef = CStr(id))
        ' Going back to the current month brings the reminder back into the side list.
        form.btnPrevMonth.PerformClick()
        Assert.Contains(ListItems(form), Function(i) i.ObjectRef = CStr(id))
        CloseScreen(form)
    End Sub

    ' A promise to receive, with its account and date, is saved from the calendar.
    <Fact>
    Public Sub ReminderIsAdded()
        NewAccount(50056, "زاہد", "خرید کنندہ")
        Dim form As accounts.frmPaymentReminderCalendar = program.Open("_frmReminderCalendar")
        Dim seen As New List(Of String)
        Answer(Of helper.frmPaymentReminderAdd)(
            Sub(f)
                ' RadioButton1 is saved as type REC.
                f.RadioButton1.Checked = True
                f.CtlAccountPicker2.id = "50056"
                f.TextBox1.Text = "جمعہ کو رقم دے گا"
                AnswerMessage(DialogResult.OK, seen)
                f.Button1.PerformClick()
            End Sub)
        ' Button6 on the calendar opens the add form. The date is left as it opens, and it is
        ' saved as today.
        form.Button6.PerformClick()
        Assert.Contains("محفوظ", seen.Single())
        Dim saved = Rows("SELECT id, Type, eDate, Comment FROM tblTaskReminders WHERE AccID=50056").Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"REC", "جمعہ کو رقم دے گا"}, {CStr(saved("Type")), CStr(saved("Comment"))})
        Assert.Equal(Today, CDate(saved("eDate")))
        Assert.Contains(ListItems(form), Function(i) i.ObjectRef = CStr(saved("id")))
        CloseScreen(form)
    End Sub

    ' A double-click on a listed reminder edits it, its X deletes it after asking.
    <Fact>
    Public Sub ReminderIsChangedAndDeleted()
        NewAccount(50057, "شکیل", "خرید کنندہ")
        Dim id = NewReminder("REC", 50057, Today, "وعدہ")
        Dim form As accounts.frmPaymentReminderCalendar = program.Open("_frmReminderCalendar")
        ' Armed before the double-click below, which opens the edit form for the listed reminder.
        Answer(Of helper.frmPaymentReminderAdd)(
            Sub(f)
                Assert.Equal({"وعدہ", "50057"}, {f.TextBox1.Text, f.CtlAccountPicker2.id})
                ' RadioButton3 is saved as type OTH.
                f.RadioButton3.Checked = True
                f.TextBox1.Text = "سالگرہ"
                AnswerMessage(DialogResult.OK)
                f.Button1.PerformClick()
            End Sub)
        Dim item = ListItems(form).Single(Function(i) i.ObjectRef = CStr(id))
        ' Calls the label's protected OnDoubleClick through reflection, which raises its
        ' DoubleClick handlers as a real double-click would.
        item.Label3.GetType().GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item.Label3, {EventArgs.Empty})
        Assert.Equal({"OTH", "سالگرہ"}, Rows("SELECT Type, Comment FROM tblTaskReminders WHERE id=" & id).Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())

        Dim seen As New List(Of String)
        ' The X asks for confirmation first; answering Yes lets the deletion go ahead.
        AnswerMessage(DialogResult.Yes, seen)
        ListItems(form).Single(Function(i) i.ObjectRef = CStr(id)).CloseBtn.PerformClick()
        Assert.Contains("ڈیلیٹ", seen.Single())
        ' The reminder row stays in the table with IsDeleted set to 1.
        Assert.Equal(1, CInt(Rows("SELECT IsDeleted FROM tblTaskReminders WHERE id=" & id).Rows(0)(0)))
        Assert.DoesNotContain(ListItems(form), Function(i) i.ObjectRef = CStr(id))
        CloseScreen(form)
    End Sub

    ' The month's reminders and the full list print in the report viewer.
    <Fact>
    Public Sub RemindersArePrinted()
        NewAccount(50058, "عارف", "خرید کنندہ")
        NewReminder("REC", 50058, Today, "اس ماہ")
        NewReminder("REC", 50058, Today.AddMonths(2), "اگلے ماہ")
        Dim form As accounts.frmPaymentReminderCalendar = program.Open("_frmReminderCalendar")
        ' Counts the reminders not marked deleted that fall between the first and last day of the
        ' current month. The last day is found by adding one month to the first and going back one
        ' day. A null IsDeleted, as NewReminder leaves it, counts as not deleted.
        Dim month = CInt(Rows("SELECT COUNT(*) FROM tblTaskReminders WHERE Coalesce(IsDeleted,0)=0 AND eDate BETWEEN {d'" & New Date(Today.Year, Today.Month, 1).ToString("yyyy-MM-dd") & "'} AND {d'" & New Date(Today.Year, Today.Month, 1).AddMonths(1).AddDays(-1).ToString("yyyy-MM-dd") & "'}").Rows(0)(0))
        Dim all = CInt(Rows("SELECT COUNT(*) FROM tblTaskReminders WHERE Coalesce(IsDeleted,0)=0").Rows(0)(0))
        ' Button7 prints the month's reminders; Button1 prints the full list.
        form.Button7.PerformClick()
        Assert.Equal(month, ReportRows("rptPaymentReminder"))
        form.Button1.PerformClick()
        Assert.Equal(all, ReportRows("rptPaymentReminder"))
        ' The reminder two months ahead is outside the month, so the full list must be longer.
        Assert.True(all > month)
        CloseScreen(form)
    End Sub

    ' Deleting marks the rows deleted: the voucher list, the ledger and the balance in the chart
    ' of accounts leave them out.
    <Fact>
    Public Sub DeletedVoucherIsLeftOutOfListsAndBalances()
        NewAccount(50091, "بلال", "خرید کنندہ")
        Receipt(50091, 400, Today)
        Dim id = Receipt(50091, 900, Today)
        ' Deletes the second receipt through both of its rows, the payer's row at id and the cash
        ' row at id + 1.
        db.Voucher("delete", Today, "وصولی", "", New VoucherEntry(id, 50091, "", 0, 0), New VoucherEntry(id + 1, 10001, "", 0, 0))
        Dim list As accounts.frmVouchers = program.Open("_frmRecivedVoucher")
        Assert.DoesNotContain(id, ListedIds(list))
        CloseScreen(list)
        Dim statement = Ledger(50091)
        ' Only the 400 receipt is left in the ledger's rows and in its total.
        Assert.Equal({"1", "400"}, {statement.txtTotalRows.Text, statement.txtTotal.Text})
        CloseScreen(statement)
        Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        ' Cell 5 of the chart shows the account balance.
        Assert.Equal(400.0, CDbl(chart.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = 50091).Cells(5).Value))
        CloseScreen(chart)
    End Sub

    ' The voucher form's own checks: both accounts, an amount of at least 1 and both descriptions.
    <Fact>
    Public Sub VoucherWithoutAccountOrAmountIsRefused()
        NewAccount(50093, "اشرف", "خرید کنندہ")
        Dim form As accounts.frmVouchers = program.Open("_frmRecivedVoucher")
        Dim seen As New List(Of String)
        Answer(Of accounts.frmVouchersInput)(
            Sub(f)
                ' Each pass clicks save and then fills one more field, so every click meets
                ' exactly one failing check. The amount check fails three times: first empty, then
                ' 0.5 (below 1), then 1.2.3. The last fill is never followed by a save, so nothing
                ' is posted.
                For Each fill As Action In {Sub() f.CtlAccountPicker2.id = "50093", Sub() f.CtlAccountPicker1.id = "10001", Sub() f.TextBox1.Text = "0.5", Sub() f.TextBox1.Text = "1.2.3", Sub() f.TextBox1.Text = "500", Sub() f.TextBox2.Text = "جمع"}
                    AnswerMessage(DialogResult.OK, seen)
                    f.Button1.PerformClick()
                    fill()
                Next
                f.Button3.PerformClick()
            End Sub)
        form.Button8.PerformClick()
        ' Each recorded message holds parts separated by "|", and the part after the first "|" is
        ' the message text.
        Assert.Equal({"دوسرا کھاتہ سلیکٹ کریں", "پہلا کھاتہ سلیکٹ کریں", "رقم کا درست اندراج کریں", "رقم کا درست اندراج کریں", "رقم کا درست اندراج کریں", "کھاتہ کی تفصیل کا اندراج کریں"}, seen.Select(Function(m) m.Split("|"c)(1)).ToArray())
        Assert.Equal(0, Rows("SELECT ID FROM tblTransactionAC WHERE AccID=50093").Rows.Count)
        CloseScreen(form)
    End Sub

    ' The account form's own checks: a type and a name are needed, and an account with ledger
    ' rows is not deleted.
    <Fact>
    Public Sub AccountWithoutTypeOrNameOrWithEntriesIsRefused()
        NewAccount(50094, "سہیل", "خرید کنندہ")
        Receipt(50094, 100, Today)
        Dim form As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Dim seen As New List(Of String)
        Answer(Of accounts.frmAccountsCreate)(
            Sub(f)
                f.TextBox2.Text = "عامر"
                AnswerMessage(DialogResult.OK, seen)
                ' With no type chosen, this click is refused on the type.
                f.Button1.PerformClick()
                f.ComboBox1.SelectedIndex = 0
                f.TextBox2.Text = "ع"
                AnswerMessage(DialogResult.OK, seen)
                ' With a type set, the one-character name is refused just as a missing name is.
                f.Button1.PerformClick()
                f.Button3.PerformClick()
            End Sub)
        form.Button1.PerformClick()
        SelectRow(form.MetroGrid1, 50094)
        Answer(Of accounts.frmAccountsCreate)(
            Sub(f)
                AnswerMessage(DialogResult.OK, seen)
                ' Account 50094 has a receipt, so its delete is refused.
                f.Button1.PerformClick()
                f.Button3.PerformClick()
            End Sub)
        form.Button3.PerformClick()
        Assert.Equal({"کھاتہ کی قسم سلیکٹ کریں", "کھاتہ کے نام کا اندراج کریں", "اس کھاتہ میں اندراج موجود ہیں۔ یہ کھاتہ ڈیلیٹ نہیں ہو سکتا"}, seen.Select(Function(m) m.Split("|"c)(1)).ToArray())
        ' Neither attempted title reached the accounts table.
        Assert.Equal(0, Rows("SELECT ID FROM tblaccounts WHERE AcTitle=N'ع' OR AcTitle=N'عامر'").Rows.Count)
        Assert.Equal(1, Rows("SELECT ID FROM tblaccounts WHERE ID=50094").Rows.Count)
        CloseScreen(form)
    End Sub

    ' Reminders: no past day, no reminder without an account or a note; the chart of accounts
    ' offers one only for buyer and seller accounts.
    <Fact>
    Public Sub ReminderInPastOrWithoutAccountAndNoteIsRefused()
        Dim calendar As accounts.frmPaymentReminderCalendar = program.Open("_frmReminderCalendar")
        Dim seen As New List(Of String)
        ' The previous month's first day always lies before today, so clicking it is refused as a
        ' past date.
        calendar.btnPrevMonth.PerformClick()
        AnswerMessage(DialogResult.OK, seen)
        Dim first_day = calendar.flDays.Controls.Cast(Of Control)().Single(Function(c) CInt(c.Tag) = 1)
        ' Calls the day cell's protected OnClick through reflection. The refusal is the first
        ' message in seen.
        first_day.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(first_day, {EventArgs.Empty})
        Answer(Of helper.frmPaymentReminderAdd)(
            Sub(f)
                AnswerMessage(DialogResult.OK, seen)
                ' With neither an account nor a note, the save is refused; Button3 then closes the
                ' form.
                f.Button1.PerformClick()
                f.Button3.PerformClick()
            End Sub)
        calendar.Button6.PerformClick()
        Assert.Equal({"آپ پرانی تاریخ میں اندارج نہیں کر سکتے", "آپ نے  کھاتہ کا انتخاب نہیں کیا اور نہ کوئی تفصیل لکھی ہے۔"}, seen.Select(Function(m) m.Split("|"c)(1)).ToArray())
        CloseScreen(calendar)

        NewAccount(50095, "جاوید", "خرید کنندہ")
        Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Dim offered As String = Nothing
        ' This handler is used only by the second click on Button6. For 10001 no reminder form
        ' opens, so offered is still Nothing when it is checked.
        Answer(Of helper.frmPaymentReminderAdd)(
            Sub(f)
                offered = f.CtlAccountPicker2.id
                f.Button3.PerformClick()
            End Sub)
        SelectRow(chart.MetroGrid1, 10001)
        chart.Button6.PerformClick()
        Assert.Null(offered)
        SelectRow(chart.MetroGrid1, 50095)
        chart.Button6.PerformClick()
        Assert.Equal("50095", offered)
        CloseScreen(chart)
    End Sub

#Region "Helpers"
    ''' <summary>The ledger screen with the account picked, as the picker's lookup loads it.</summary>
    Private Function Ledger(account As Integer) As accounts.frmAccountTran
        Dim form As accounts.frmAccountTran = program.Open("_frmChartOfTrans")
        ' Setting the picker's id runs its lookup, which loads the account's ledger into the
        ' screen.
        form.CtlAccountPicker1.id = CStr(account)
        Return form
    End Function

    Private Function NewReminder(type As String, account As Integer, day As Date, comment As String) As Integer
        ' SELECT SCOPE_IDENTITY() in the same batch returns the id of the row just inserted, and
        ' that id becomes the method's result.
        Dim cmd = db.getConnectionCommand("INSERT INTO tblTaskReminders(Type, AccID, eDate, Comment) VALUES(@1, @2, @3, @4); SELECT SCOPE_IDENTITY()")
        cmd.Parameters.AddWithValue("@1", type)
        cmd.Parameters.AddWithValue("@2", account)
        cmd.Parameters.AddWithValue("@3", day)
        cmd.Parameters.AddWithValue("@4", comment)
        ' The result of the command, converted with CInt, is the new reminder's id.
        Return CInt(db.ExecuteConnectionCommand(cmd, True))
    End Function

    Private Function ListItems(form As accounts.frmPaymentReminderCalendar) As IEnumerable(Of helper.Control_SampleListItem)
        Return form.FlowLayoutPanel1.Controls.OfType(Of helper.Control_SampleListItem)()
    End Function

    ''' <summary>A receipt voucher as frmVouchersInput posts it: the payer's row first, then cash.</summary>
    Private Function Receipt(account As Integer, amount As Double, day As Date) As Integer
        ' Callers take the result as the payer row's id and use id + 1 as the cash row.
        Return db.Voucher("new", day, "وصولی", "", New VoucherEntry(0, account, "رقم جمع کروائی", amount, 0), New VoucherEntry(0, 10001, "رقم وصول کی", amount, 0))
    End Function

    ''' <summary>The receipt list showing only the given entry, chosen as the current row.</summary>
    Private Function ListWith(id As Integer) As accounts.frmVouchers
        Dim form As accounts.frmVouchers = program.Open("_frmRecivedVoucher")
        form.MaskedTextBox1.Text = CStr(id)
        PressChar(form.MaskedTextBox1, ChrW(13))
        ' Single fails unless the entry-number filter left exactly one row, which becomes the
        ' current row for Change or Delete.
        form.DataGridView1.CurrentCell = form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single().Cells(0)
        Return form
    End Function

    Private Function ListedIds(form As accounts.frmVouchers) As Integer()
        ' The tid column holds the id of each listed voucher row.
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("tid").Value)).ToArray()
    End Function

    Private Function Rows(sql As String) As DataTable
        Return db.SQLtoDataTables(sql)
    End Function

    Private Sub NewAccount(id As Integer, title As String, type As String)
        Dim cmd = db.getConnectionCommand("INSERT INTO tblaccounts(ID, AcTitle, Type) VALUES(@1, @2, @3)")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", title)
        cmd.Parameters.AddWithValue("@3", type)
        ' Fails the test at once if the insert does not succeed.
        Assert.True(db.ExecuteConnectionCommand(cmd))
    End Sub

    Private Function AccountId(title As String) As Integer
        ' Rows(0) throws when no account has the title. With several, it takes the first row the
        ' query returns.
        Return CInt(Rows("SELECT ID FROM tblaccounts WHERE AcTitle=N'" & title & "'").Rows(0)(0))
    End Function

    ''' <summary>Raises a key press on a control as the keyboard would.</summary>
    Private Sub Press(control As Control, key As Keys)
        ' Calls the protected OnKeyDown through reflection, which raises only the control's
        ' KeyDown handlers. No KeyPress or KeyUp follows.
        control.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>
    ''' Raises KeyPress on a control. Mono's MaskedTextBox never raises it for a masked box, so the
    ''' control's KeyPress handlers are called as Windows does.
    ''' </summary>
    Private Sub PressChar(control As Control, key As Char)
        ' Reads the control's handler list from the protected Events property of Component.
        Dim events = CType(GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(control), ComponentModel.EventHandlerList)
        ' Uses Control's private static KeyPressEvent key to take the combined KeyPress delegate
        ' out of that list.
        Dim handler = CType(events(GetType(Control).GetField("KeyPressEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)), KeyPressEventHandler)
        ' The handlers are called directly, without the control's OnKeyPress. If the control has
        ' no KeyPress handler, the delegate is Nothing and this call throws.
        handler(control, New KeyPressEventArgs(key))
    End Sub

    ''' <summary>Types text into a grid cell: F2 opens the cell's editor, Enter commits it.</summary>
    Private Sub TypeCell(grid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, row As Integer, col As Integer, text As String)
        grid.Select(row, col)
        Press(grid, Keys.F2)
        ' F2 should have shown the cell editor as a visible TextBox child of the grid. Single
        ' fails if none or more than one is visible.
        Dim editor = grid.Controls.OfType(Of TextBox)().Single(Function(t) t.Visible)
        editor.Text = text
        Press(editor, Keys.Enter)
    End Sub

    Private Function GridRow(grid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, code As String) As Integer
        ' Starts at row 1 to skip the header. Single fails if the code is absent or appears twice.
        Return Enumerable.Range(1, grid.Rows - 1).Single(Function(r) grid.TextMatrix(r, 0) = code)
    End Function

    Private Sub SelectRow(grid As DataGridView, id As Integer)
        ' Cell 0 holds the id. Single fails if the row is missing or repeated.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = id).Cells(0)
    End Sub

    ''' <summary>The number of rows the report viewer shows for the named report; the viewer is closed.</summary>
    Private Function ReportRows(report As String, Optional parameters As List(Of String) = Nothing) As Integer
        ' Exactly one report viewer must be open among the main window's MDI children. Closing it
        ' below keeps the next call, as in RemindersArePrinted, from finding two.
        Dim view = program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)().Single()
        Assert.Equal(report, Controls(view).OfType(Of TabPage)().Single().Text)
        ' The viewer's list box holds the report parameters as text, such as "pBalance: 800".
        parameters?.AddRange(Controls(view).OfType(Of ListBox)().Single().Items.Cast(Of String)())
        Dim count = Controls(view).OfType(Of DataGridView)().Single().Rows.Count
        view.Close()
        Return count
    End Function

    ''' <summary>
    ''' Closes a screen after disposing the dialogs it opened and closed: they stay owned by it, and
    ''' Mono's finalizer of an undisposed owned form lays out its finalized owner and fails.
    ''' </summary>
    Private Sub CloseScreen(form As Form)
        ' Only hidden owned forms are disposed here. Visible ones are left to close with the
        ' screen.
        For Each owned In form.OwnedForms.Where(Function(f) Not f.Visible)
            owned.Dispose()
        Next
        form.Close()
    End Sub

    Private Function Controls(parent As Control) As IEnumerable(Of Control)
        ' Walks the tree depth first, each control before its children. The parent itself is not
        ' included.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
#End Region
End Class
