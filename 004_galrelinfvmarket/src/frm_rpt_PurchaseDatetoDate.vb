' Lets the user pick a date range and opens a purchase report over the rows of QryPurchaseDetails
' whose eDate falls in that range. Load themes the form and sets the range to the last thirty
' days. Button1 passes LongRunningTask to Common.ShowWaitDialog. The task runs all of its work
' back on the UI thread through Invoke, because it reads the pickers, the checkbox and the label.
' CheckBox1 chooses the detailed or the plain layout, and the form closes once the report is
' shown.
Imports galrelin.helper.common
Imports System.ComponentModel

Public Class frm_rpt_PurchaseDatetoDate
    Private Sub frm_rpt_PurchaseDatetoDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()
        Me.Theme = Common.Theme

        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor

        ' The start sits thirty days before today, so the default window covers thirty-one
        ' calendar days with both ends included.
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today

        MetroLabel1.Text = Me.Text
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim worker As DoWorkEventHandler = AddressOf LongRunningTask
        Common.ShowWaitDialog(Me, worker)
    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Invoke(Sub()
                   ' Each date is written as an ODBC escape literal with its time dropped, so
                   ' BETWEEN includes both end days in full.
                   Dim whch As String = String.Concat("(eDate BETWEEN {d'",
                                                      dtp1.Value.Date.ToString("yyyy-MM-dd"), "'} AND {d'",
                                                      dtp2.Value.Date.ToString("yyyy-MM-dd"), "'})")
                   Dim dv As DataView = _db.SQLtoDataView("SELECT * FROM QryPurchaseDetails WHERE " + whch, "fv_QryPurchaseDetails")

                   Dim r As New helper.Viewer.Report
                   If CheckBox1.Checked Then
                       r = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date_details") With {.selected_firm = _db.selected_firm}
                   Else
                       r = New helper.Viewer.Report("fvMarket", "", "purchase_date_to_date") With {.selected_firm = _db.selected_firm}
                   End If

                   r.Parameters(dv, Nothing)

                   ' tdate takes the start picker and fdate the end picker, each converted to a
                   ' string that keeps its time part.
                   r.SetParameterValue("tdate", CStr(dtp1.Value))
                   r.SetParameterValue("fdate", CStr(dtp2.Value))

                   r.SetParameterValue("rTitle", MetroLabel1.Text)

                   r.SetParameterValue("expenceLabel1", Common.DefaultRefValue("Bill_Expence_1_Caption", ""))
                   r.SetParameterValue("expenceLabel2", Common.DefaultRefValue("Bill_Expence_2_Caption", ""))
                   r.SetParameterValue("expenceLabel3", Common.DefaultRefValue("Bill_Expence_3_Caption", ""))
                   r.SetParameterValue("expenceLabel4", Common.DefaultRefValue("Bill_Expence_4_Caption", ""))

                   r.ShowView(False, False)
                   Me.Close()
               End Sub)
    End Sub
End Class
