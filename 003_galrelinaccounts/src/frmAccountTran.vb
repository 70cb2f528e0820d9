' Shows the transaction ledger of one chosen account in a grid, with totals and the balance
' carried in from before the start date, and can print it as a report. Account choice, date
' pickers, checkboxes and the sub-reference cell each lead to gridDataShowWithWaitPrograss, which
' builds final_query. A background task then fills final_dv, and gridDataShow binds it on the UI
' thread. The shared fields final_query, final_dv, sqlforPrevBalance and RecordFetchTime must be
' set in that order. Printing reuses final_dv from the last load rather than querying again.
Imports MetroFramework
Imports C1.Win.C1FlexGrid
Imports System.ComponentModel
Imports galrelin.helper

Public Class frmAccountTran
    ''' <summary>
    ''' Restarted each time a query is built and stopped in gridDataShow, so the time shown covers
    ''' the database fetch plus grid binding.
    ''' </summary>
    Private RecordFetchTime As New Stopwatch
    Dim sqlforBalance As String = Nothing
    Dim sqlforPrevBalance As String = Nothing
    Dim sql As String
    ''' <summary>
    ''' One lookup control, reused across clicks; it is added to the form's Controls only the first
    ''' time it is needed.
    ''' </summary>
    Dim farmer_sub_ref As New ctlAccountRefSearch
    Dim final_query As String
    Dim final_dv As DataView
    ''' <summary>
    ''' Builds only the opening-balance query. The query is cleared when dtp1 is unchecked, so the
    ''' opening balance becomes 0. If no account is selected, the previous value is kept.
    ''' </summary>
    Private Sub setsql()
        If Val(CtlAccountPicker1.id) > 0 Then

            If dtp1.Checked = False Then
                sqlforPrevBalance = Nothing
            Else
                ' Sums debit minus credit over non-deleted rows dated strictly before dtp1. For
                ' example, 5000 debit and 3000 credit earlier give cBalance 2000.
                sqlforPrevBalance = "SELECT Sum(IsNULL(t.Debit,0))-Sum(IsNULL(t.Credit,0)) AS cBalance FROM tblAccounts a LEFT JOIN tblTransactionAC t ON a.ID = t.AccID where (Coalesce(t.IsDeleted, 0) = 0) AND a.ID=" & Val(CtlAccountPicker1.id) & " and t.edate<'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'"
            End If
        End If

    End Sub
    Private Sub frmAccountTran_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = common.Common.StyleManager()

        Button2.ForeColor = common.Common.ThemeBackColor
        Button3.ForeColor = common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = common.Common.ThemeBackColor

        CtlAccountPicker1.MyParent = Me
        ' Each permission the user holds appends more account categories to the picker's ListType;
        ' the first two are always included.
        Dim newacs As String = "Receivable Payable "

        Dim PMNew As New common.Permission(Me.Tag, 0)
        If PMNew._new(False) Then
            newacs = newacs & "PayableReceivable "
        End If

        If PMNew._edit(False) Then
            newacs = newacs & "Expense Payroll "
        End If

        If PMNew._delete(False) Then
            newacs = newacs & "Cash Bank Assets "
        End If

        If PMNew._list(False) Then
            newacs = newacs & "CommonFix "
        End If


        CtlAccountPicker1.ListType = newacs
        ' A one-cell grid; the "..." combo list gives the cell an ellipsis button that opens the
        ' sub-reference lookup.
        With FlexAccountRef
            .Rows = 1
            .Cols = 1
            .FixedRows = 0
            .FixedCols = 0

            .ColWidth(0) = 100

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .ColComboList(0) = "..."
        End With

        ' The start date goes back a configured number of days; a missing setting gives Val("") =
        ' 0, which means today.
        dtp1.Value = Today.AddDays(-Val(common.Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

    End Sub
    ''' <summary>
    ''' Colours the whole row by the Type value in column 2; any other value leaves the row's style
    ''' unchanged.
    ''' </summary>
    Private Sub MetroGrid1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles MetroGrid1.CellFormatting

        If e.ColumnIndex = 2 Then ' Check if it's the correct column
            If e.Value IsNot Nothing Then
                Dim val As String = e.Value.ToString()
                Dim row = MetroGrid1.Rows(e.RowIndex)

                If val = "ادائیگی" Then
                    row.DefaultCellStyle.ForeColor = Color.Tomato
                End If

                If val = "وصولی" Then
                    row.DefaultCellStyle.ForeColor = common.Common.ThemeBackColor
                End If

                If val = "نوٹ" Then
                    row.DefaultCellStyle.ForeColor = Color.DeepSkyBlue
                End If

            End If


        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the background fetch. The column indexes assume the SELECT order
    ''' eDate, ID, Type, DocNo, PayDesc, Debit, Credit, then seven hidden columns. Changing either
    ''' query's column list shifts these headers.
    ''' </summary>
    Private Sub gridDataShow(ByVal dv As DataView)
        setsql()
        With MetroGrid1

            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ShowCellToolTips = True
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "تاریخ"
            .Columns(1).HeaderText = "نمبر"
            .Columns(2).HeaderText = "قسم"
            .Columns(3).HeaderText = "حوالہ"
            .Columns(4).HeaderText = "تفصیل"
            .Columns(5).HeaderText = "جمع"
            .Columns(6).HeaderText = "بنام"

            .Columns(0).Width = 100
            .Columns(1).Width = 80
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 350
            .Columns(5).Width = 110
            .Columns(6).Width = 110


            ' Hides Bal, AccID, AcTitle, account_sub_ref, Address and City; they stay in the view
            ' for the printed report.
            .Columns(7).Visible = False
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False

            .Columns(5).DefaultCellStyle.Format = "N0"
            .Columns(6).DefaultCellStyle.Format = "N0"
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

            .Columns(4).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .StyleManager = common.Common.StyleManager()
        End With

        ' Totals come from the whole underlying table, not a filtered view. Val turns a DBNull sum
        ' on an empty result into 0.
        Dim cDebit As Long = Val(dv.Table.Compute("Sum(Debit)", "").ToString)
        Dim cCredit As Long = Val(dv.Table.Compute("Sum(Credit)", "").ToString)

        Dim PBalance As Double = rptAccountsLedgerPBalance(sqlforPrevBalance)
        txtTotalDebit.Text = FormatNumber(cDebit, 0)
        txtTotalCredit.Text = FormatNumber(cCredit, 0)

        ' Closing balance = period debit − credit + opening balance. For example, 1000 − 4000 +
        ' 2000 = −1000, shown as 1,000 with the second label word.
        txtTotal.Text = FormatNumber(Math.Abs(cDebit - cCredit + PBalance), 0)
        Label4.Text = IIf((cDebit - cCredit + PBalance) >= 0, "جمع", "بنام")
        txtTotalRows.Text = FormatNumber(dv.Count, 0)

        RecordFetchTime.Stop()
        ' Milliseconds become seconds with three decimals, so 1234 ms shows as 1.234.
        txtTotalTime.Text = FormatNumber((RecordFetchTime.ElapsedMilliseconds) / 1000, 3)
        MetroGrid1.Focus()


    End Sub
    ''' <summary>
    ''' Set while a calendar dropdown is open, so that ValueChanged does not reload on every date
    ''' clicked inside it.
    ''' </summary>
    Private calendarOpen As Boolean = False

    Private Sub DateTimePicker1_DropDown(sender As Object, e As EventArgs) Handles dtp1.DropDown, dtp2.DropDown
        ' Calendar is opened
        calendarOpen = True
    End Sub

    ''' <summary>
    ''' Reloads once when the dropdown closes, covering the changes that ValueChanged skipped.
    ''' </summary>
    Private Sub DateTimePicker1_CloseUp(sender As Object, e As EventArgs) Handles dtp1.CloseUp, dtp2.CloseUp
        ' Calendar is closed
        calendarOpen = False
        If Val(CtlAccountPicker1.id) > 0 And calendarOpen = False Then
            gridDataShowWithWaitPrograss(" AND (c.AccID= " & Val(CtlAccountPicker1.id) & ")")
        End If
    End Sub
    ''' <summary>
    ''' Shared by both pickers; it reloads only when an account is chosen and no calendar is open,
    ''' so typed or spun changes refresh immediately.
    ''' </summary>
    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp1.ValueChanged, dtp2.ValueChanged
        If Val(CtlAccountPicker1.id) > 0 And calendarOpen = False Then
            gridDataShowWithWaitPrograss(" AND (c.AccID= " & Val(CtlAccountPicker1.id) & ")")
        End If
    End Sub

    ''' <summary>
    ''' Each trigger passes the same account filter, which is appended last to the WHERE clause.
    ''' </summary>
    Private Sub CtlAccountPicker1_RowLoadedAndAccepted(id As String, name As String) Handles CtlAccountPicker1.RowLoadedAndAccepted
        If Val(CtlAccountPicker1.id) > 0 Then
            gridDataShowWithWaitPrograss(" AND (c.AccID= " & Val(CtlAccountPicker1.id) & ")")
        End If
    End Sub

    ''' <summary>
    ''' Switches between the grouped and the plain query.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If Val(CtlAccountPicker1.id) > 0 Then
            gridDataShowWithWaitPrograss(" AND (c.AccID= " & Val(CtlAccountPicker1.id) & ")")
        End If
    End Sub

    ''' <summary>
    ''' Builds final_query from the control state, then hands the fetch to the wait dialog. Both
    ''' branches share the same date rules: only dtp1 checked or only dtp2 checked filters on that
    ''' single date; both checked gives an inclusive BETWEEN; neither checked applies no date
    ''' filter.
    ''' </summary>
    Private Sub gridDataShowWithWaitPrograss(ByVal lastWhere As String)

        If CheckBox2.Checked Then
            RecordFetchTime = New Stopwatch
            RecordFetchTime.Start()
            Dim dateandCashRef As String
            Dim dateandaccrouteref As String
            dateandCashRef = ""
            dateandaccrouteref = ""

            Dim order_key_word As String

            order_key_word = "ORDER BY eDate1"

            If dtp1.Checked And dtp2.Checked = False Then
                dateandCashRef = " AND c.eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} "
            End If
            If dtp1.Checked = False And dtp2.Checked Then
                dateandCashRef = " AND c.eDate={d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'} "
            End If
            If dtp1.Checked And dtp2.Checked Then
                dateandCashRef = " AND (c.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'}) "
            End If


            ' The sub-reference text is trimmed and single quotes are doubled before it goes
            ' inside the N'' literal.
            If Len(Trim(FlexAccountRef.TextMatrix(0, 0))) > 0 Then
                dateandaccrouteref = " AND account_sub_ref=N'" & Replace(Trim(FlexAccountRef.TextMatrix(0, 0)), "'", "''") & "' "
            End If

            Dim last_where As String
            last_where = " WHERE (Coalesce(c.IsDeleted, 0) = 0) " & dateandCashRef & dateandaccrouteref & lastWhere

            ' Puts rows of the given type first within each date, then orders by id.
            If CheckBox1.Checked Then
                order_key_word = "ORDER BY eDate1, case when type = N'وصولی' then 1 else 2 end asc,id"
            End If

            ' Grouped mode keeps one row per date and Type, the lowest ID (RowNum = 1). PayDesc is
            ' the STRING_AGG of all PayDesc values for that date and type in ID order. For the
            ' sale type, Credit is replaced by that day's summed sale credit; Debit and the other
            ' columns come from the kept row. PayDesc first has fixed phrases, double spaces and "
            ' /" stripped.
            final_query = "WITH TransactionWithSum AS ( SELECT c.eDate as eDate1, c.ID, c.Type, c.DocNo,REPLACE(REPLACE(REPLACE(REPLACE(REPLACE(c.PayDesc,N'تعداد',''),N'کی کل رقم مبلغ',''),N'قیمت',''),'  ',''),' /','/') as PayDesc,ISNULL(c.Debit, 0) AS Debit,ISNULL(c.Credit, 0) AS Credit, 'Bal' AS Bal,c.AccID,a.AcTitle,c.account_sub_ref,a.Address,a.City,SUM(CASE WHEN c.Type = N'فروخت' THEN ISNULL(c.Credit, 0) ELSE 0 END)  OVER (PARTITION BY c.eDate) AS SalesCreditSum,ROW_NUMBER() OVER (PARTITION BY c.eDate, c.Type ORDER BY c.ID) AS RowNum FROM tblaccounts AS a INNER JOIN tbltransactionac AS c ON a.ID = c.AccID " & last_where & ") SELECT FORMAT(eDate1, 'dd/MM/yyyy') as eDate,ID,Type,DocNo,(SELECT STRING_AGG(PayDesc, N'،') WITHIN GROUP (ORDER BY RowNum)  FROM TransactionWithSum AS sub WHERE sub.eDate1 = main.eDate1 AND sub.Type = main.Type) AS PayDesc,Debit,CASE WHEN SalesCreditSum > 0 AND Type = N'فروخت' THEN SalesCreditSum ELSE Credit END AS Credit, 'Bal' AS Bal,AccID,AcTitle,account_sub_ref,Address,City FROM TransactionWithSum main WHERE RowNum = 1 " & order_key_word & ";"
        Else
            RecordFetchTime = New Stopwatch
            RecordFetchTime.Start()
            Dim dateandCashRef As String
            Dim dateandaccrouteref As String
            dateandCashRef = ""
            dateandaccrouteref = ""

            Dim order_key_word As String

            order_key_word = "ORDER BY c.eDate"


            If dtp1.Checked And dtp2.Checked = False Then
                dateandCashRef = " AND c.eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} "
            End If
            If dtp1.Checked = False And dtp2.Checked Then
                dateandCashRef = " AND c.eDate={d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'} "
            End If

            If dtp1.Checked And dtp2.Checked Then
                dateandCashRef = " AND (c.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'}) "
            End If


            If Len(Trim(FlexAccountRef.TextMatrix(0, 0))) > 0 Then
                dateandaccrouteref = " AND account_sub_ref=N'" & Replace(Trim(FlexAccountRef.TextMatrix(0, 0)), "'", "''") & "' "
            End If

            Dim last_where As String
            last_where = " WHERE (Coalesce(c.IsDeleted, 0) = 0) " & dateandCashRef & dateandaccrouteref & lastWhere

            If CheckBox1.Checked Then
                order_key_word = "ORDER BY c.eDate, case when c.type = N'وصولی' then 1 else 2 end asc,c.id"
            End If

            ' Plain mode returns one row per transaction with the same thirteen columns as grouped
            ' mode, so gridDataShow works for both.
            final_query = "SELECT FORMAT(c.eDate, 'dd/MM/yyyy') as eDate, c.ID, c.Type, c.DocNo, c.PayDesc, IsNULL(c.Debit,0) as Debit, IsNULL(c.Credit,0) as Credit, 'Bal' as Bal, c.AccID , a.AcTitle,c.account_sub_ref, a.Address, a.City FROM tblaccounts AS a INNER JOIN tbltransactionac AS c ON a.ID = c.AccID " & last_where & " " & order_key_word
        End If

        Dim obj As DoWorkEventHandler = AddressOf gridDataShowLongRunningTask
        common.Common.ShowWaitDialog(Me, obj)
    End Sub

    ''' <summary>
    ''' Runs on the wait dialog's worker. The query must finish here, but grid binding must happen
    ''' on the UI thread, hence Invoke.
    ''' </summary>
    Private Sub gridDataShowLongRunningTask(sender As Object, e As DoWorkEventArgs)
        final_dv = _db.SQLtoDataView(final_query, "accounts_ledger")

        ' Call the UI update action on the UI thread
        Invoke(Sub() gridDataShow(final_dv))
    End Sub


    ''' <summary>
    ''' Prints only when the grid has rows, which implies final_dv is already loaded.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If MetroGrid1.RowCount > 0 Then
            Dim obj As DoWorkEventHandler = AddressOf LongRunningTask
            common.Common.ShowWaitDialog(Me, obj)
        End If
    End Sub
    ''' <summary>
    ''' Gathers report values on the worker thread. The opening balance is recomputed from the
    ''' current dtp1, while the rows come from the last loaded final_dv.
    ''' </summary>
    Private Sub LongRunningTask(sender As Object, e As DoWorkEventArgs)
        Dim productTitle As String
        Dim subTitle As String
        Dim pBalance As Double
        Dim itemDetail As String
        Dim phone As DataView
        setsql()
        subTitle = "کھاتہ کی مکمل تفصیل"
        productTitle = Nothing
        itemDetail = Nothing
        pBalance = rptAccountsLedgerPBalance(sqlforPrevBalance)
        phone = _db.SQLtoDataView("SELECT * FROM tblaccounts WHERE id =" & Val(CtlAccountPicker1.id), Nothing)
        If dtp2.Checked = True Then
            productTitle = "مخصوص تاریخ کے ریکارڈ"
            subTitle = "تاریخ  " & dtp1.Value.Date.ToString("yyyy-MM-dd") & " سے " & dtp2.Value.Date.ToString("yyyy-MM-dd") & " تک کی مکمل تفصیل "
        End If

        ' This assignment sets the report title that Report receives, whatever the branch above
        ' did.
        productTitle = CtlAccountPicker1.account_name & " کے کھاتہ کی تفصیل " & Me.Text

        ' For this firm type, it adds a summary of traded items in the dtp1–dtp2 range. Each
        ' product's title, packing and summed quantity are joined with "/". The range is used
        ' whether or not the pickers are checked.
        If _db.selected_firm.type = "fvmarket" Then
            Dim ws1 As String = " p.vid=" & Val(CtlAccountPicker1.id) & " AND (p.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'}) "
            Dim sql As String = "SELECT STRING_AGG(CONVERT(NVarChar(MAX),p.item),N'/') as item FROM (SELECT concat(i.pTitle ,N' ',i.Packing,N'',CAST(sum(pd.qty) as int)) as item FROM tblsalepurchasetran p LEFT JOIN tblpurchasedetails pd ON pd.pKey =p.id  LEFT JOIN tblproducts i ON i.id =pd.ItemID WHERE Coalesce(pd.IsDeleted,0) = 0 AND Coalesce(p.IsDeleted,0) = 0 AND " & ws1 & " GROUP BY p.vid,i.pTitle,i.Packing) p;"
            Dim dv As DataView = _db.SQLtoDataView(sql, Nothing)
            If dv.Count > 0 Then
                itemDetail = dv(0)("item").ToString
            End If
        End If

        ' The report viewer is created and shown on the UI thread.
        Invoke(Sub()

                   Dim rpt As New Viewer.Report("accounts", productTitle, "accounts_ledger")
                   rpt.selected_firm = _db.selected_firm

                   rpt.Parameters(final_dv, Nothing)

                   rpt.SetParameterValue("tdate", dtp1.Value.Date.ToString("dd-MM-yyyy"))
                   rpt.SetParameterValue("fdate", dtp2.Value.Date.ToString("dd-MM-yyyy"))
                   rpt.SetParameterValue("rSubTitle", subTitle)
                   rpt.SetParameterValue("pBalance", CStr(pBalance))
                   rpt.SetParameterValue("ItemDetail", itemDetail)
                   ' Uses the account's MobileNo from the first matching row, or empty when the
                   ' account row is not found.
                   rpt.SetParameterValue("Phone", If(phone.Count > 0, phone(0)("MobileNo").ToString, ""))

                   rpt.ShowView(False, False)

               End Sub)

    End Sub

    ''' <summary>
    ''' Takes cBalance from the last row of the query. Nothing or an empty query gives 0, and a NULL
    ''' sum (no earlier rows) becomes 0 through Val. It is called from both the UI thread and the
    ''' worker, so the label update is marshalled only when required.
    ''' </summary>
    Private Function rptAccountsLedgerPBalance(ByVal mysql As String) As Double
        Dim pBalance As Double = 0
        If Len(mysql) > 0 Then
            Dim dv As DataView = _db.SQLtoDataView(mysql, Nothing)
            If dv.Count > 0 Then
                pBalance = Val(dv(dv.Count - 1)("cBalance").ToString)
            End If
        End If
        Dim showBalance As Action = Sub()
                                        lbl_total_cbalance.TextAlign = ContentAlignment.MiddleCenter
                                        lbl_total_cbalance.Text = "تاریخ سے پہلے کا بقایا " & FormatNumber(Math.Abs(pBalance), 0, TriState.False, TriState.False, TriState.UseDefault) & " " & IIf(pBalance >= 0, "جمع", "بنام")
                                    End Sub
        If lbl_total_cbalance.InvokeRequired Then
            Invoke(showBalance)
        Else
            showBalance()
        End If
        Return pBalance
    End Function
    ''' <summary>
    ''' Opens the sub-reference lookup for the selected account. The lookup writes its choice back
    ''' into FlexAccountRef, which the next query reads.
    ''' </summary>
    Private Sub FlexAccountRef_CellButtonClick(sender As Object, e As RowColEventArgs) Handles FlexAccountRef.CellButtonClick

        If Val(CtlAccountPicker1.id) > 0 Then

            If Not (Me.Controls.Contains(farmer_sub_ref)) Then
                Me.Controls.Add(farmer_sub_ref)
            End If
            ' Centres the lookup by position only; the zero width and height are ignored because
            ' of BoundsSpecified.Location. For example, an 800-wide form and a 400-wide control
            ' give x = 200.
            farmer_sub_ref.SetBounds((Me.ClientSize.Width - farmer_sub_ref.Width) / 2, (Me.ClientSize.Height - farmer_sub_ref.Height) / 2, 0, 0, BoundsSpecified.Location)
            With farmer_sub_ref
                .BringToFront()
                .AxVsFlexGrid = FlexAccountRef
                .DataLoad(CInt(CtlAccountPicker1.id))
            End With

        End If


    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub


End Class
