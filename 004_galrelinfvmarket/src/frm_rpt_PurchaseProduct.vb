' Builds a purchase report for one picked item over a date range. On load the form applies the
' shared theme, defaults the range to the last 30 days and moves its caption into MetroLabel1,
' which later becomes the report title. Button1 checks the item, then passes LongRunningTask to
' Common.ShowWaitDialog. That task queries QryPurchaseDetails, picks a report layout from
' CheckBox1, fills the parameters, shows the report and closes the form.
Imports galrelin.helper.common

Imports galrelin.helper
Public Class frm_rpt_PurchaseProduct

    Private Sub frm_rpt_PurchaseProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager
        Me.Theme = Common.Theme

        Me.Button1.ForeColor = Common.ThemeBackColor
        Me.Button2.ForeColor = Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor

        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
        CtlItemPickerSmall1.MyParent = Me
        ' The caption is copied before Text is cleared, so it is still available as rTitle.
        Me.MetroLabel1.Text = Me.Text
        Me.Text = Nothing
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Val yields 0 for an empty or non-numeric id, so an unpicked item stops here.
        If Val(CtlItemPickerSmall1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کی معلومات درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If

        Dim LongRunningTaskAction As New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        Common.ShowWaitDialog(Me, LongRunningTaskAction)
    End Sub

    Private Delegate Sub InvokeDelegate()
    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' All control reads and the report run go through Invoke, so they execute on the form's
        ' own thread.
        Me.Invoke(New InvokeDelegate(
                  Sub()
                      ' Dates become ODBC date literals without time, and BETWEEN includes both
                      ' ends. For example, 2000-01-01 to 2000-01-31 covers 31 days.
                      Dim exp As String = "itemID=" & Val(CtlItemPickerSmall1.id) & " AND (eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'})"
                      Dim dv As DataView = AccModule._db.SQLtoDataView("SELECT * FROM QryPurchaseDetails WHERE " & exp, "fv_QryPurchaseDetails")

                      Dim rpt As New helper.Viewer.Report

                      ' When checked, the detailed layout is used. Otherwise the plain
                      ' date-to-date layout is used.
                      If CheckBox1.Checked = True Then
                          rpt = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date_details") With {.selected_firm = AccModule._db.selected_firm}
                      Else
                          rpt = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date") With {.selected_firm = AccModule._db.selected_firm}
                      End If


                      rpt.Parameters(dv, Nothing)
                      rpt.SetParameterValue("tdate", CStr(dtp1.Value))
                      rpt.SetParameterValue("fdate", CStr(dtp2.Value))
                      rpt.SetParameterValue("rTitle", Me.MetroLabel1.Text)
                      ' The four expense captions fall back to an empty string when no reference
                      ' value exists.
                      rpt.SetParameterValue("expenceLabel1", DefaultRefValue("Bill_Expence_1_Caption", ""))
                      rpt.SetParameterValue("expenceLabel2", DefaultRefValue("Bill_Expence_2_Caption", ""))
                      rpt.SetParameterValue("expenceLabel3", DefaultRefValue("Bill_Expence_3_Caption", ""))
                      rpt.SetParameterValue("expenceLabel4", DefaultRefValue("Bill_Expence_4_Caption", ""))
                      rpt.ShowView(False, False)

                      Me.Close()
                  End Sub))
    End Sub

End Class
