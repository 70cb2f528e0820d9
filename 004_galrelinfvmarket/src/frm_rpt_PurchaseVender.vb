' Prints one seller's purchase bills for a date range.
''' <summary>
''' The caption set before the form is shown becomes the heading label and the report title.
''' </summary>
Public Class frm_rpt_PurchaseVender

    Private Sub frm_rpt_PurchaseVender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager
        Me.Theme = helper.common.Common.Theme

        Me.Button1.ForeColor = helper.common.Common.ThemeBackColor
        Me.Button2.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
        Me.MetroLabel1.Text = Me.Text
        Me.Text = Nothing

        ' Sellers are the accounts a purchase bill is made out to.
        CtlAccountPicker1.MyParent = Me
        CtlAccountPicker1.ListType = "Cash Payable PayableReceivable"
        CtlAccountPicker1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Val gives 0 for an empty or non-numeric id, so this also stops the report when no seller
        ' is picked.
        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "فروخت کنندہ کی معلومات درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If

        Dim LongRunningTaskAction As New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        helper.common.Common.ShowWaitDialog(Me, LongRunningTaskAction)
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the whole body on the UI thread, because it reads the form's controls and
        ' opens the report.
        Me.Invoke(Sub()
                      ' Dates are passed as yyyy-MM-dd text so the filter does not follow the
                      ' pickers' display or the machine's culture.
                      Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT * FROM QryPurchaseDetails WHERE vID=@1 AND (eDate BETWEEN @2 AND @3)")
                      cmd.Parameters.AddWithValue("@1", CLng(Val(CtlAccountPicker1.id)))
                      cmd.Parameters.AddWithValue("@2", dtp1.Value.Date.ToString("yyyy-MM-dd"))
                      cmd.Parameters.AddWithValue("@3", dtp2.Value.Date.ToString("yyyy-MM-dd"))
                      Dim dv As DataView = _db.SQLtoDataView(cmd, "fv_QryPurchaseDetails")

                      ' Both layouts get the same rows; only the report design differs.
                      Dim rpt As helper.Viewer.Report
                      If CheckBox1.Checked = True Then
                          rpt = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date_details") With {.selected_firm = _db.selected_firm}
                      Else
                          rpt = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date") With {.selected_firm = _db.selected_firm}
                      End If

                      rpt.Parameters(dv, Nothing)
                      rpt.SetParameterValue("tdate", CStr(dtp1.Value))
                      rpt.SetParameterValue("fdate", CStr(dtp2.Value))
                      rpt.SetParameterValue("rTitle", Me.MetroLabel1.Text & " - " & CtlAccountPicker1.account_name)
                      rpt.SetParameterValue("expenceLabel1", helper.common.Common.DefaultRefValue("Bill_Expence_1_Caption", ""))
                      rpt.SetParameterValue("expenceLabel2", helper.common.Common.DefaultRefValue("Bill_Expence_2_Caption", ""))
                      rpt.SetParameterValue("expenceLabel3", helper.common.Common.DefaultRefValue("Bill_Expence_3_Caption", ""))
                      rpt.SetParameterValue("expenceLabel4", helper.common.Common.DefaultRefValue("Bill_Expence_4_Caption", ""))
                      rpt.ShowView(False, False)

                      Me.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

End Class
