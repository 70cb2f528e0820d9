' Prints the goods-loaded (bakri) sales and receipts for a date range.
''' <summary>
''' Opened from frmSaleAsSupply_bAmount, whose DataViewWithFilter gives the rows: one per date and
''' account, with the goods, their amount and the amount received.
''' </summary>
Public Class frm_bakri_report
    Private Sub frm_bakri_report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = helper.common.Common.StyleManager
        Theme = helper.common.Common.Theme
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button2.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim bwLoadRP As System.ComponentModel.DoWorkEventHandler
        bwLoadRP = New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        helper.common.Common.ShowWaitDialog(Me, bwLoadRP)
    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke keeps the picker reads and the viewer on the thread that owns the form.
        Invoke(Sub()
                   ' The query belongs to the goods-loaded screen that opens this dialog; it reads
                   ' nothing from that screen, so a fresh instance serves when none is open.
                   Dim supplyForm As frmSaleAsSupply_bAmount = Application.OpenForms.OfType(Of frmSaleAsSupply_bAmount)().FirstOrDefault()
                   If supplyForm Is Nothing Then supplyForm = New frmSaleAsSupply_bAmount
                   ' The filter runs on the unformatted s.eDate, so both ends are yyyy-MM-dd and
                   ' include the whole day.
                   Dim where As String = "WHERE s.eDate>='" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "' AND s.eDate<='" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "' ORDER BY s.eDate,s.AcTitle"
                   Dim dv As DataView = supplyForm.DataViewWithFilter(where, forReport:=True)

                   Dim _report As New helper.Viewer.Report("fvMarket", MetroLabel1.Text, "bakri_report")
                   _report.selected_firm = _db.selected_firm
                   _report.Parameters(dv, Nothing)
                   _report.SetParameterValue("tdate", dtp1.Value)
                   _report.SetParameterValue("fdate", dtp2.Value)
                   _report.SetParameterValue("rTitle", MetroLabel1.Text)
                   _report.ShowView(False, False)

                   Me.DialogResult = DialogResult.OK
               End Sub)
    End Sub
End Class
