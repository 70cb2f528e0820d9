' frm_Purchase: the consignment (ladan) purchase entry, numbered on tblladan.ref_no by general.ladanThreads.
Namespace Global.galrelin.inventory
''' <summary>
''' The form keeps nothing between saves except what its controls show. The grid and the two totals
''' are rebuilt by gridDataShow after the form loads, after each date change and after each
''' successful save.
''' </summary>
Public Class frm_Purchase
    ''' <summary>
    ''' Ledger Type of the two rows a ladan purchase posts.
    ''' </summary>
    Private Const LadanType As String = "لدان"

    ''' <summary>
    ''' Setting dtp1 to today raises ValueChanged only when the picker held another date, so
    ''' gridDataShow is also called directly to make sure the grid is filled on open.
    ''' </summary>
    Private Sub frm_Purchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        CtlAccountPicker1.MyParent = Me
        CtlAccountPicker1.ListType = "Payable PayableReceivable"
        CtlItemPickerSmall1.MyParent = Me
        dtp1.Value = Today
        gridDataShow()
    End Sub

    ''' <summary>
    ''' Runs a SELECT command built with parameters; an error is logged and gives an empty view, as
    ''' dbConnectionController.SQLtoDataView does.
    ''' </summary>
    Private Function CommandDataView(ByVal cmd As SqlClient.SqlCommand) As DataView
        ' Only a SqlException is caught. In that case dt stays a new, empty table and the caller
        ' still gets a DataView over it.
        Dim dt As New DataTable
        Try
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As SqlClient.SqlException
            ' The command text is logged before the exception, so the log shows which query
            ' failed.
            helper.log.WriteError(cmd.CommandText)
            helper.log.WriteError(ex.ToString())
        End Try
        Return New DataView(dt)
    End Function

    ''' <summary>
    ''' Lists the ladan purchases of the chosen date.
    ''' </summary>
    Private Sub gridDataShow()
        ' The LEFT JOINs keep a purchase in the list even when its account or product row is
        ' missing; its title cell is then empty. Rows match on eDate and are listed in id order.
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT l.id, l.ref_no, a.AcTitle, p.pTitle, l.Qty, l.Rate, l.Amount FROM tblladan l LEFT JOIN tblaccounts a ON a.ID = l.AccID LEFT JOIN tblproducts p ON p.ID = l.ItemID WHERE l.eDate=@1 ORDER BY l.id")
        ' The date is sent as "yyyy-MM-dd" text, the same form Button1_Click stores in eDate, so a
        ' saved purchase shows up under its day.
        cmd.Parameters.AddWithValue("@1", dtp1.Value.Date.ToString("yyyy-MM-dd"))
        Dim dv As DataView = CommandDataView(cmd)
        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            ' The indexes follow the SELECT list: 0 id, 1 ref_no, 2 AcTitle, 3 pTitle, 4 Qty, 5
            ' Rate, 6 Amount. Changing that list means changing every index below.
            .Columns(0).HeaderText = "نمبر"
            .Columns(1).HeaderText = "لدان نمبر"
            .Columns(2).HeaderText = "کھاتہ"
            .Columns(3).HeaderText = "اشیاء"
            .Columns(4).HeaderText = "تعداد"
            .Columns(5).HeaderText = "ریٹ"
            .Columns(6).HeaderText = "رقم"
            .Columns(0).Width = 80
            .Columns(1).Width = 120
            .Columns(2).Width = 200
            .Columns(3).Width = 150
            .Columns(4).Width = 100
            .Columns(5).Width = 100
            ' N0 shows whole numbers with group separators, so a rate of 1234.6 shows as "1,235".
            ' The stored value keeps its fraction.
            .Columns(4).DefaultCellStyle.Format = "N0"
            .Columns(5).DefaultCellStyle.Format = "N0"
            .Columns(6).DefaultCellStyle.Format = "N0"
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            ' Amount has no fixed width and takes whatever width the other columns leave.
            .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager()
        End With
        ' On a day with no rows, Sum gives DBNull. Its ToString is empty and Val of that is 0, so
        ' the total shows 0. Two rows of 1500 and 2500 show "4,000".
        txtTotalAmount.Text = FormatNumber(Val(dv.Table.Compute("Sum(Amount)", "").ToString), 0)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    ''' <summary>
    ''' Asks ladanThreads whether no saved purchase carries this ladan number yet.
    ''' </summary>
    Private Function RefNoIsNew(ByVal ref_no As String) As Boolean
        ' Each call builds a new ladanThreads for the number and runs Check_New_ID before isNewID
        ' is read.
        Dim check As New general.ladanThreads(ref_no)
        check.Check_New_ID()
        Return check.isNewID()
    End Function

    Private Sub txtRefNo_Leave(sender As Object, e As EventArgs) Handles txtRefNo.Leave
        ' The number is trimmed before the check, so " 12 " is checked as "12", the same way
        ' Button1_Click trims it. Blank text clears the label.
        If Len(Trim(txtRefNo.Text)) > 0 Then
            lblStatus.Text = IIf(RefNoIsNew(Trim(txtRefNo.Text)), "نیا لدان نمبر", "یہ لدان نمبر پہلے سے محفوظ ہے")
        Else
            lblStatus.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Both boxes share this handler, and Val reads only the leading number, so "12kg" counts as
    ''' 12. The box shows the product rounded, for example 2.5 × 99.9 shows "250". Button1_Click
    ''' works the amount out again from the two boxes, so this rounding is never saved.
    ''' </summary>
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged, txtRate.TextChanged
        txtAmount.Text = FormatNumber(Val(txtQty.Text) * Val(txtRate.Text), 0)
    End Sub

    ''' <summary>
    ''' The grid always lists the purchases of the date the picker shows.
    ''' </summary>
    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp1.ValueChanged
        gridDataShow()
    End Sub

    ''' <summary>
    ''' Saves the tblladan row and posts the amount in one transaction: the seller's account gets it
    ''' as jama (debit), the purchase account (setting Purc_Account) as banam (credit).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Each check below shows a message and returns before anything is written.
        Dim ref_no As String = Trim(txtRefNo.Text)
        If Len(ref_no) = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "لدان نمبر کا اندراج کریں۔ ", "لدان نمبر", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' The Leave handler only sets the label. This check is the one that stops a ladan number
        ' from being saved twice.
        If Not RefNoIsNew(ref_no) Then
            MetroFramework.MetroMessageBox.Show(Me, "یہ لدان نمبر پہلے سے محفوظ ہے۔ دوسرا نمبر درج کریں", "لدان نمبر", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' An empty or non-numeric picker id gives Val 0 and is refused.
        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "زمیندار/بوپاری کا اندراج کریں۔ ", "کھاتہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Val(CtlItemPickerSmall1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کا اندراج کریں ", "اشیاء", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' Empty, zero, negative or non-numeric text is refused.
        If Val(txtQty.Text) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "تعداد یا مقدار درست نہیں ہے۔ ", "تعداد", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Val(txtRate.Text) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "ریٹ درست نہیں ہے۔ ", "ریٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        ' The new id becomes tblladan.id and the DocNo of both ledger rows, which ties the three
        ' rows together.
        Dim id As Integer = New general.ladanThreads().NewID()
        Dim eDate As String = dtp1.Value.Date.ToString("yyyy-MM-dd")
        Dim qty As Double = Val(txtQty.Text)
        Dim rate As Double = Val(txtRate.Text)
        ' The amount is saved unrounded. With 2.5 and 99.9 about 249.75 is stored, while the box
        ' showed 250.
        Dim amount As Double = qty * rate
        ' A missing or non-positive setting falls back to the purchase account 80662.
        Dim purchaseAccount As Integer = Val(helper.common.Common.DefaultRefValue("Purc_Account", ""))
        purchaseAccount = IIf(purchaseAccount > 0, purchaseAccount, 80662)
        ' Quantity and rate are joined in their default Double text, so 2.5 appears as "2.5". The
        ' credit row adds the seller's account name in front of this text.
        Dim narration As String = "لدان نمبر " & ref_no & " " & CtlItemPickerSmall1.item_name & " تعداد " & qty & " ریٹ " & rate

        ' The tblladan insert goes first in the list and the two ledger rows after it. All three
        ' are handed to ExecuteConnectionCommand together.
        Dim cmdlist As New List(Of SqlClient.SqlCommand)
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblladan(id,ref_no,eDate,AccID,ItemID,Qty,Rate,Amount) VALUES(@1,@2,@3,@4,@5,@6,@7,@8)")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", ref_no)
        cmd.Parameters.AddWithValue("@3", eDate)
        cmd.Parameters.AddWithValue("@4", CLng(Val(CtlAccountPicker1.id)))
        cmd.Parameters.AddWithValue("@5", CLng(Val(CtlItemPickerSmall1.id)))
        cmd.Parameters.AddWithValue("@6", qty)
        cmd.Parameters.AddWithValue("@7", rate)
        cmd.Parameters.AddWithValue("@8", amount)
        cmdlist.Add(cmd)

        ' Two ledger rows with consecutive ids; DocNo is the ladan id, EntryGroup the ladan number.
        Dim transactionid As Long = _db.TransactionNewId()
        ' For an amount of 5000 the seller's row carries Debit 5000, Credit 0, and the purchase
        ' account row carries Debit 0, Credit 5000, so the pair balances.
        cmdlist.Add(LedgerCommand(transactionid, eDate, id, Val(CtlAccountPicker1.id), narration, amount, 0, ref_no))
        cmdlist.Add(LedgerCommand(transactionid + 1, eDate, id, purchaseAccount, CtlAccountPicker1.account_name & " " & narration, 0, amount, ref_no))

        ' On failure nothing is cleared, so the entry can be retried as it is. On success the
        ' account and item pickers keep their choice, so the next purchase from the same seller
        ' needs only a number, quantity and rate.
        If _db.ExecuteConnectionCommand(cmdlist) Then
            MetroFramework.MetroMessageBox.Show(Me, "اندراج نمبر " & id & vbLf & " اندراج نمبر کو نوٹ فرمالیں", "لدان خرید", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            txtRefNo.Text = Nothing
            txtQty.Text = Nothing
            txtRate.Text = Nothing
            lblStatus.Text = ""
            ' The grid is reloaded for the same date, so the new purchase and the new totals
            ' appear at once.
            gridDataShow()
        End If
    End Sub

    ''' <summary>
    ''' One tblTransactionAC row, with the columns Voucher writes.
    ''' </summary>
    Private Function LedgerCommand(ByVal id As Long, ByVal eDate As String, ByVal docNo As Long, ByVal accId As Long, ByVal desc As String, ByVal debit As Double, ByVal credit As Double, ByVal reference As String) As SqlClient.SqlCommand
        ' Type is always LadanType, so every ledger row this form posts carries the same type.
        ' Debit and credit are written exactly as passed.
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblTransactionAC(id,eDate,Type,DocNo,accID,payDesc,Debit,Credit,EntryGroup) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9)")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", eDate)
        cmd.Parameters.AddWithValue("@3", LadanType)
        cmd.Parameters.AddWithValue("@4", docNo)
        cmd.Parameters.AddWithValue("@5", accId)
        cmd.Parameters.AddWithValue("@6", desc)
        cmd.Parameters.AddWithValue("@7", debit)
        cmd.Parameters.AddWithValue("@8", credit)
        cmd.Parameters.AddWithValue("@9", reference)
        Return cmd
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
End Namespace
