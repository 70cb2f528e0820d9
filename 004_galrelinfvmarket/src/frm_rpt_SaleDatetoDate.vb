' Builds a sales report for all customers over a date range. Load applies the shared theme, sets
' the range to the last thirty days and moves the form caption into MetroLabel1. Button1 hands
' LongRunningTask to Common.ShowWaitDialog. That task reads QrySaleDetails filtered only by date,
' passes the rows and parameters to the report viewer and then closes the form.
Imports galrelin.helper.common
Public Class frm_rpt_SaleDatetoDate
    Private Sub frm_rpt_SaleDatetoDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = Common.StyleManager
        Theme = Common.Theme
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
        MetroLabel1.Text = Me.Text
        Me.Text = Nothing
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim bwLoadRP As System.ComponentModel.DoWorkEventHandler
        bwLoadRP = New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        Common.ShowWaitDialog(Me, bwLoadRP)
    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Invoke(Sub()
                   Dim whr As String = Nothing
                   Dim _commName As String = Common.DefaultRefValue("SalecommText", "")

                   ' The filter starts directly with the date test because no customer condition
                   ' comes before it; both bounds compare by day and include the end days.
                   whr += " eDate>='" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'"
                   whr += " AND eDate<='" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'"

                   Dim sql As String = "SELECT * FROM QrySaleDetails WHERE " & whr
                   Dim dt As DataTable = _db.SQLtoDataTables(sql, "fvsale_date_to_date")
                   Dim _report As helper.Viewer.Report = New helper.Viewer.Report("fvMarket", MetroLabel1.Text, "sale_date_to_date")
                   _report.selected_firm = _db.selected_firm

                   _report.Parameters(dt, Nothing)
                   _report.SetParameterValue("tdate", dtp1.Value)
                   _report.SetParameterValue("fdate", dtp2.Value)
                   _report.SetParameterValue("rTitle", MetroLabel1.Text)
                   _report.SetParameterValue("commName", _commName)
                   ' Both group parameters get an empty string, so the report receives a value for
                   ' each of them.
                   _report.SetParameterValue("GroupSaleDetails1", "")
                   _report.SetParameterValue("GroupSaleDetails2", "")
                   _report.ShowView(False, False)

                   ' Closing here, still on the UI thread, removes the range form once ShowView
                   ' returns.
                   Me.Close()
               End Sub)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
