' The activation code, "refresh totals" (Button4) and "print details" (Button6).
Partial Public Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' KeyPreview is on, so every key typed on the report reaches here first. keyCode keeps the
    ''' last typed characters; once they spell the activation code, the hidden "refresh totals"
    ''' button is shown.
    ''' </summary>
    Private Sub frm_rpt_DailyReport_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Once the button is shown the code is kept, so later keys cannot lock it again.
        If Button4.Visible Then Exit Sub
        Dim code As String = helper.common.Common.re_genrate_summray_data_activation_code
        keyCode = Strings.Right(keyCode & Char.ToUpper(e.KeyChar), Len(code))
        If keyCode = code Then Button4.Visible = True
    End Sub

    ''' <summary>
    ''' Recalculates the day's totals and stores them as that day's tblSummery row, the row the
    ''' report compares against and the main window looks for at start-up. With the answer Yes
    ''' every day from dtp1 to dtp2 is stored again; with No only the day on screen.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If keyCode <> helper.common.Common.re_genrate_summray_data_activation_code Then Exit Sub

        Dim ask As DialogResult = MetroFramework.MetroMessageBox.Show(Me, dtp1.Value.Date.ToString("dd-MM-yyyy") & " سے " & dtp2.Value.Date.ToString("dd-MM-yyyy") & " تک کی میزان دوبارہ کلکولیٹ کریں؟" & vbNewLine & "'نہیں' دبانے پر صرف " & initdate.Date.ToString("dd-MM-yyyy") & " کی میزان کلکولیٹ ہو گی۔", "میزان تازہ", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If ask = DialogResult.Cancel Then Exit Sub
        re_calculate_dtp = (ask = DialogResult.Yes)
        ' The pickers are independent, so the range is checked here.
        If re_calculate_dtp And dtp1.Value.Date > dtp2.Value.Date Then
            MetroFramework.MetroMessageBox.Show(Me, "تاریخ درست نہیں ہے۔", "تاریخ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim worker As New System.ComponentModel.DoWorkEventHandler(AddressOf RecalculateSummary)
        helper.common.Common.ShowWaitDialog(Me, worker)
    End Sub

    Private Sub RecalculateSummary(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the body on the form's thread, since it reads the pickers and reloads the
        ' screen.
        Invoke(Sub()
                   Dim firstDay As Date = IIf(re_calculate_dtp, dtp1.Value.Date, initdate.Date)
                   Dim lastDay As Date = IIf(re_calculate_dtp, dtp2.Value.Date, initdate.Date)
                   Dim saved As Boolean = True
                   Dim day As Date = firstDay
                   While day <= lastDay
                       saved = saved And SaveSummary(day.ToString("yyyy-MM-dd"))
                       day = day.AddDays(1)
                   End While
                   loadData()
                   If saved Then
                       MetroFramework.MetroMessageBox.Show(Me, "میزان محفوظ ہو گئی۔", "میزان تازہ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                   Else
                       MetroFramework.MetroMessageBox.Show(Me, "میزان محفوظ نہیں ہوئی۔", "میزان تازہ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                   End If
               End Sub)
    End Sub

    ''' <summary>
    ''' Replaces the tblSummery row of one day (yyyy-MM-dd) with the totals the report shows for
    ''' that day. Both statements run in one transaction.
    ''' </summary>
    Private Function SaveSummary(eDate As String) As Boolean
        Dim d As helper.common.Common.fvMarketDailyReportData = fvMarket.ObjectForOnlineApplication(eDate)

        Dim cmdDelete As SqlClient.SqlCommand = _db.getConnectionCommand("DELETE FROM tblSummery WHERE eDate=@eDate")
        cmdDelete.Parameters.AddWithValue("@eDate", eDate)

        Dim cmdInsert As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblSummery(eDate,NetSaleAmount,NetSaleCommAmount,SaleAmount,SaleCommAmount,TotalMarket,bAmt,bNetAmt,bCommAmt,bCommReAmt,bRentAmt,bPayAmt,bEx1Amt,bEx2Amt,bEx3Amt,bEx4Amt,bDeffAmt,Recived,Payments,Expenses,CashInHand,CashInHandLastDay) " &
                                                                         "VALUES(@eDate,@NetSaleAmount,@NetSaleCommAmount,@SaleAmount,@SaleCommAmount,@TotalMarket,@bAmt,@bNetAmt,@bCommAmt,@bCommReAmt,@bRentAmt,@bPayAmt,@bEx1Amt,@bEx2Amt,@bEx3Amt,@bEx4Amt,@bDeffAmt,@Recived,@Payments,@Expenses,@CashInHand,@CashInHandLastDay)")
        With cmdInsert.Parameters
            .AddWithValue("@eDate", eDate)
            .AddWithValue("@NetSaleAmount", d.NetSaleAmount)
            .AddWithValue("@NetSaleCommAmount", d.NetSaleCommAmount)
            .AddWithValue("@SaleAmount", d.SaleAmount)
            .AddWithValue("@SaleCommAmount", d.SaleCommAmount)
            .AddWithValue("@TotalMarket", d.TotalMarket)
            .AddWithValue("@bAmt", d.bAmt)
            .AddWithValue("@bNetAmt", d.bNetAmt)
            .AddWithValue("@bCommAmt", d.bCommAmt)
            .AddWithValue("@bCommReAmt", d.bCommReAmt)
            .AddWithValue("@bRentAmt", d.bRentAmt)
            .AddWithValue("@bPayAmt", d.bPayAmt)
            .AddWithValue("@bEx1Amt", d.bEx1Amt)
            .AddWithValue("@bEx2Amt", d.bEx2Amt)
            .AddWithValue("@bEx3Amt", d.bEx3Amt)
            .AddWithValue("@bEx4Amt", d.bEx4Amt)
            .AddWithValue("@bDeffAmt", d.bDeffAmt)
            .AddWithValue("@Recived", d.Recived)
            .AddWithValue("@Payments", d.Payments)
            .AddWithValue("@Expenses", d.Expenses)
            .AddWithValue("@CashInHand", d.CashInHand)
            .AddWithValue("@CashInHandLastDay", d.CashInHandLastDay)
        End With

        Return _db.ExecuteConnectionCommand(New List(Of SqlClient.SqlCommand) From {cmdDelete, cmdInsert})
    End Function

    ''' <summary>
    ''' Prints the day on screen: the account-type balances as rows, every total as a parameter.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If New helper.common.Permission(Me.Tag).ReportPrint() = False Then Exit Sub
        Dim worker As New System.ComponentModel.DoWorkEventHandler(AddressOf PrintDetails)
        helper.common.Common.ShowWaitDialog(Me, worker)
    End Sub

    Private Sub PrintDetails(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Invoke(Sub()
                   Dim r As New helper.Viewer.Report("fvMarket", Me.Text, "daily_report_details") With {.selected_firm = _db.selected_firm}
                   r.Parameters(DailySaleDetail.AccountsDrCrList, Nothing)
                   r.SetParameterValue("proDesc", DailySaleDetail.ref)
                   r.SetParameterValue("rDate", initdate.Date.ToString("dd-MM-yyyy"))
                   r.SetParameterValue("PrintDayName", helper.common.Common.UrduDayName(initdate.Date.ToString("yyyy-MM-dd")))
                   r.SetParameterValue("SaleCommText", DailySaleDetail.SaleCommText)
                   r.SetParameterValue("NetSaleAmount", DailySaleDetail.NetSaleAmount)
                   r.SetParameterValue("NetSaleCommAmount", DailySaleDetail.NetSaleCommAmount)
                   r.SetParameterValue("SaleAmount", DailySaleDetail.SaleAmount)
                   r.SetParameterValue("SaleCommAmount", DailySaleDetail.SaleCommAmount)
                   r.SetParameterValue("TotalMarket", DailySaleDetail.TotalMarket)
                   r.SetParameterValue("TotalMarketLast", DailySaleDetail.TotalMarketLast)
                   r.SetParameterValue("bAmt", DailySaleDetail.bAmt)
                   r.SetParameterValue("bNetAmt", DailySaleDetail.bNetAmt)
                   r.SetParameterValue("bCommAmt", DailySaleDetail.bCommAmt)
                   r.SetParameterValue("bCommReAmt", DailySaleDetail.bCommReAmt)
                   r.SetParameterValue("bDeffAmt", DailySaleDetail.bDeffAmt)
                   r.SetParameterValue("bRentAmt", DailySaleDetail.bRentAmt)
                   r.SetParameterValue("bPayAmt", DailySaleDetail.bPayAmt)
                   r.SetParameterValue("bEx1", DailySaleDetail.bEx1)
                   r.SetParameterValue("bEx2", DailySaleDetail.bEx2)
                   r.SetParameterValue("bEx3", DailySaleDetail.bEx3)
                   r.SetParameterValue("bEx4", DailySaleDetail.bEx4)
                   r.SetParameterValue("bEx1Amt", DailySaleDetail.bEx1Amt)
                   r.SetParameterValue("bEx2Amt", DailySaleDetail.bEx2Amt)
                   r.SetParameterValue("bEx3Amt", DailySaleDetail.bEx3Amt)
                   r.SetParameterValue("bEx4Amt", DailySaleDetail.bEx4Amt)
                   r.SetParameterValue("Recived", DailySaleDetail.Recived)
                   r.SetParameterValue("Payments", DailySaleDetail.Payments)
                   r.SetParameterValue("Expenses", DailySaleDetail.Expenses)
                   r.SetParameterValue("CashInHand", DailySaleDetail.CashInHand)
                   r.SetParameterValue("CashInHandLastDay", DailySaleDetail.CashInHandLastDay)
                   r.ShowView(False, False)
               End Sub)
    End Sub

End Class
