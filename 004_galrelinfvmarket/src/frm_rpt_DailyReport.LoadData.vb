' Fills the daily report form for the date held in initdate. loadData fetches that day's figures
' into DailySaleDetail and tags them with the current firm and dataset. It writes each figure to
' its label and hides the matching p-prefixed marker controls. If tblSummery has a stored row for
' the same date, each stored figure is passed to ImgStatusUpdate together with whether it equals
' the computed one. Finally it binds the account debit/credit list to the grid and writes two
' combined totals.
Imports MetroFramework
Imports galrelin.helper.common.Common

Partial Public Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Reads initdate, the shared DailySaleDetail field and the _db connection state, so initdate
    ''' and the selected firm and dataset must be set before this is called.
    ''' </summary>
    Private Sub loadData()
        ' Day-month-year is used only for display; the lookups below use the year-month-day form.
        Dim reportDateSelected = initdate.Date.ToString("dd-MM-yyyy")
        bfilterCurrent.Text = reportDateSelected

        ' The figures are built for the chosen date, but edate is then set from
        ' fvMarket.working_date, so the two dates can differ.
        DailySaleDetail = fvMarket.ObjectForOnlineApplication(initdate.Date.ToString("yyyy-MM-dd"))
        DailySaleDetail.firm = _db.selected_firm.id
        DailySaleDetail.ref = _db.CurrentWorkingDataset.ref
        DailySaleDetail.dbid = _db.CurrentWorkingDataset.id
        DailySaleDetail.dbname = _db.CurrentWorkingDataset.name
        DailySaleDetail.edate = fvMarket.working_date

        lblTotalComm.Text = DailySaleDetail.SaleCommText
        ' FormatNumber with 0 decimals rounds and groups digits, for example 12345.6 becomes
        ' "12,346" under a culture that groups with commas.
        lblnetSale.Text = FormatNumber(DailySaleDetail.NetSaleAmount, 0)
        lblNetSaleComm.Text = FormatNumber(DailySaleDetail.NetSaleCommAmount, 0)
        lblCreditSale.Text = FormatNumber(DailySaleDetail.SaleAmount, 0)
        lblCreditSaleComm.Text = FormatNumber(DailySaleDetail.SaleCommAmount, 0)
        ' Total sale is computed here rather than read from the detail object, for example a net
        ' sale of 1000 plus a credit sale of 2500 shows "3,500".
        lblTotalSale.Text = FormatNumber(DailySaleDetail.NetSaleAmount + DailySaleDetail.SaleAmount, 0)
        lblTotalSaleComm.Text = FormatNumber(DailySaleDetail.NetSaleCommAmount + DailySaleDetail.SaleCommAmount, 0)
        Label26.Text = FormatNumber(DailySaleDetail.TotalMarketLast, 0)
        lblTotalAmount.Text = FormatNumber(DailySaleDetail.TotalMarket, 0)

        bDeffAmt.Text = FormatNumber(DailySaleDetail.bDeffAmt, 0)
        lblpAmt.Text = FormatNumber(DailySaleDetail.bAmt, 0)
        lblpNetAmt.Text = FormatNumber(DailySaleDetail.bNetAmt, 0)
        lblbCommAmt.Text = FormatNumber(DailySaleDetail.bCommAmt, 0)
        lblbCommReAmt.Text = FormatNumber(DailySaleDetail.bCommReAmt, 0)

        bRentAmt.Text = FormatNumber(DailySaleDetail.bRentAmt, 0)
        bPayAmt.Text = FormatNumber(DailySaleDetail.bPayAmt, 0)
        ' The four extra-expense captions are copied as text, while their amounts are formatted
        ' below.
        bEx1.Text = DailySaleDetail.bEx1
        bEx2.Text = DailySaleDetail.bEx2
        bEx3.Text = DailySaleDetail.bEx3
        bEx4.Text = DailySaleDetail.bEx4
        bEx1Amt.Text = FormatNumber(DailySaleDetail.bEx1Amt, 0)
        bEx2Amt.Text = FormatNumber(DailySaleDetail.bEx2Amt, 0)
        bEx3Amt.Text = FormatNumber(DailySaleDetail.bEx3Amt, 0)
        bEx4Amt.Text = FormatNumber(DailySaleDetail.bEx4Amt, 0)
        ' Sums rent, pay and the four extra expense amounts; Label37 below reuses this same
        ' six-term sum.
        bExAmt.Text = FormatNumber(DailySaleDetail.bPayAmt + DailySaleDetail.bRentAmt + DailySaleDetail.bEx1Amt + DailySaleDetail.bEx2Amt + DailySaleDetail.bEx3Amt + DailySaleDetail.bEx4Amt, 0)
        Recived.Text = FormatNumber(DailySaleDetail.Recived, 0)
        Payments.Text = FormatNumber(DailySaleDetail.Payments, 0)
        Expenses.Text = FormatNumber(DailySaleDetail.Expenses, 0)
        CashInHand.Text = FormatNumber(DailySaleDetail.CashInHand, 0)
        CashInHandLastDay.Text = FormatNumber(DailySaleDetail.CashInHandLastDay, 0)

        ' All markers start hidden on every load, so a marker left over from a previously loaded
        ' date does not carry over when no summary row exists.
        plblnetSale.Visible = False
        plblNetSaleComm.Visible = False
        plblCreditSale.Visible = False
        plblCreditSaleComm.Visible = False
        plblTotalAmount.Visible = False
        plblpAmt.Visible = False
        plblpNetAmt.Visible = False
        plblbCommAmt.Visible = False
        plblbCommReAmt.Visible = False

        pbRentAmt.Visible = False
        pbPayAmt.Visible = False
        pbEx1Amt.Visible = False
        pbEx2Amt.Visible = False
        pbEx3Amt.Visible = False
        pbEx4Amt.Visible = False
        pbDeffAmt.Visible = False

        pRecived.Visible = False
        pPayments.Visible = False
        pExpenses.Visible = False
        pCashInHand.Visible = False
        pCashInHandLastDay.Visible = False

        ' The date is the same year-month-day string passed to ObjectForOnlineApplication, so the
        ' stored row and the computed figures describe the same day.
        Dim DataView_summary = _db.SQLtoDataView("SELECT * FROM tblSummery WHERE eDate='" & initdate.Date.ToString("yyyy-MM-dd") & "';", Nothing)

        ' Only the first matching row is used. When no row exists, no comparisons are made and
        ' every marker stays hidden from the step above.
        If DataView_summary.Count > 0 Then
            ' Each call passes the name without the marker's "p" prefix, an exact double equality
            ' result and the stored value. Stored 100.0 against a computed 100 gives True. Each
            ' summary column must hold text that CDbl can parse.
            ImgStatusUpdate("lblnetSale", IIf(CDbl(DataView_summary(0)("NetSaleAmount").ToString) = DailySaleDetail.NetSaleAmount, True, False), CDbl(DataView_summary(0)("NetSaleAmount").ToString))
            ImgStatusUpdate("lblNetSaleComm", IIf(CDbl(DataView_summary(0)("NetSaleCommAmount").ToString) = DailySaleDetail.NetSaleCommAmount, True, False), CDbl(DataView_summary(0)("NetSaleCommAmount").ToString))
            ImgStatusUpdate("lblCreditSale", IIf(CDbl(DataView_summary(0)("SaleAmount").ToString) = DailySaleDetail.SaleAmount, True, False), CDbl(DataView_summary(0)("SaleAmount").ToString))
            ImgStatusUpdate("lblCreditSaleComm", IIf(CDbl(DataView_summary(0)("SaleCommAmount").ToString) = DailySaleDetail.SaleCommAmount, True, False), CDbl(DataView_summary(0)("SaleCommAmount").ToString))
            ImgStatusUpdate("lblTotalAmount", IIf(CDbl(DataView_summary(0)("TotalMarket").ToString) = DailySaleDetail.TotalMarket, True, False), CDbl(DataView_summary(0)("TotalMarket").ToString))

            ' The b-prefixed figures are checked against their stored columns in the same way as
            ' the sale figures above.
            ImgStatusUpdate("lblpAmt", IIf(CDbl(DataView_summary(0)("bAmt").ToString) = DailySaleDetail.bAmt, True, False), CDbl(DataView_summary(0)("bAmt").ToString))
            ImgStatusUpdate("lblpNetAmt", IIf(CDbl(DataView_summary(0)("bNetAmt").ToString) = DailySaleDetail.bNetAmt, True, False), CDbl(DataView_summary(0)("bNetAmt").ToString))
            ImgStatusUpdate("lblbCommAmt", IIf(CDbl(DataView_summary(0)("bCommAmt").ToString) = DailySaleDetail.bCommAmt, True, False), CDbl(DataView_summary(0)("bCommAmt").ToString))
            ImgStatusUpdate("lblbCommReAmt", IIf(CDbl(DataView_summary(0)("bCommReAmt").ToString) = DailySaleDetail.bCommReAmt, True, False), CDbl(DataView_summary(0)("bCommReAmt").ToString))

            ImgStatusUpdate("bRentAmt", IIf(CDbl(DataView_summary(0)("bRentAmt").ToString) = DailySaleDetail.bRentAmt, True, False), CDbl(DataView_summary(0)("bRentAmt").ToString))
            ImgStatusUpdate("bPayAmt", IIf(CDbl(DataView_summary(0)("bPayAmt").ToString) = DailySaleDetail.bPayAmt, True, False), CDbl(DataView_summary(0)("bPayAmt").ToString))
            ImgStatusUpdate("bEx1Amt", IIf(CDbl(DataView_summary(0)("bEx1Amt").ToString) = DailySaleDetail.bEx1Amt, True, False), CDbl(DataView_summary(0)("bEx1Amt").ToString))
            ImgStatusUpdate("bEx2Amt", IIf(CDbl(DataView_summary(0)("bEx2Amt").ToString) = DailySaleDetail.bEx2Amt, True, False), CDbl(DataView_summary(0)("bEx2Amt").ToString))
            ImgStatusUpdate("bEx3Amt", IIf(CDbl(DataView_summary(0)("bEx3Amt").ToString) = DailySaleDetail.bEx3Amt, True, False), CDbl(DataView_summary(0)("bEx3Amt").ToString))
            ImgStatusUpdate("bEx4Amt", IIf(CDbl(DataView_summary(0)("bEx4Amt").ToString) = DailySaleDetail.bEx4Amt, True, False), CDbl(DataView_summary(0)("bEx4Amt").ToString))
            ImgStatusUpdate("bDeffAmt", IIf(CDbl(DataView_summary(0)("bDeffAmt").ToString) = DailySaleDetail.bDeffAmt, True, False), CDbl(DataView_summary(0)("bDeffAmt").ToString))

            ' The cash figures follow the same pattern; the column names match the DailySaleDetail
            ' property names one to one.
            ImgStatusUpdate("Recived", IIf(CDbl(DataView_summary(0)("Recived").ToString) = DailySaleDetail.Recived, True, False), CDbl(DataView_summary(0)("Recived").ToString))
            ImgStatusUpdate("Payments", IIf(CDbl(DataView_summary(0)("Payments").ToString) = DailySaleDetail.Payments, True, False), CDbl(DataView_summary(0)("Payments").ToString))
            ImgStatusUpdate("Expenses", IIf(CDbl(DataView_summary(0)("Expenses").ToString) = DailySaleDetail.Expenses, True, False), CDbl(DataView_summary(0)("Expenses").ToString))
            ImgStatusUpdate("CashInHand", IIf(CDbl(DataView_summary(0)("CashInHand").ToString) = DailySaleDetail.CashInHand, True, False), CDbl(DataView_summary(0)("CashInHand").ToString))
            ImgStatusUpdate("CashInHandLastDay", IIf(CDbl(DataView_summary(0)("CashInHandLastDay").ToString) = DailySaleDetail.CashInHandLastDay, True, False), CDbl(DataView_summary(0)("CashInHandLastDay").ToString))
        End If

        With MetroGrid1
            ' The header, width and format settings below index columns 0 to 2, so
            ' AccountsDrCrList must supply at least three columns in that order.
            .DataSource = New DataView(DailySaleDetail.AccountsDrCrList)
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            ' Urdu headings: account type, amounts payable and amounts receivable.
            .Columns(0).HeaderCell.Value = "کھاتہ کی قسم"
            .Columns(1).HeaderCell.Value = "واجب الادا رقوم"
            .Columns(2).HeaderCell.Value = "واجب الوصول رقوم"
            .Columns(0).Width = 200
            .Columns(1).Width = 150
            .Columns(2).Width = 150
            ' N0 shows the two amount columns as whole numbers with digit grouping, matching the
            ' FormatNumber labels.
            .Columns(1).DefaultCellStyle.Format = "N0"
            .Columns(2).DefaultCellStyle.Format = "N0"
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' A Nastaleeq font is set so the Urdu account names render in that script style.
            .Columns(0).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = StyleManager()
        End With

        ' Adds received amounts, net sale and the previous day's cash in hand, for example 500 +
        ' 1000 + 200 shows "1,700".
        Label35.Text = FormatNumber(DailySaleDetail.Recived + DailySaleDetail.NetSaleAmount + DailySaleDetail.CashInHandLastDay, 0)
        ' Adds payments and expenses to the same six-term sum shown in bExAmt, so the two labels
        ' stay consistent if either term changes.
        Label37.Text = FormatNumber(DailySaleDetail.Payments + DailySaleDetail.Expenses + (DailySaleDetail.bPayAmt + DailySaleDetail.bRentAmt + DailySaleDetail.bEx1Amt + DailySaleDetail.bEx2Amt + DailySaleDetail.bEx3Amt + DailySaleDetail.bEx4Amt), 0)

    End Sub

    ''' <summary>
    ''' Closing the form is the only action this button takes.
    ''' </summary>
    Private Sub Btn9_Click(sender As Object, e As EventArgs) Handles Btn9.Click
        Me.Close()
    End Sub

End Class
