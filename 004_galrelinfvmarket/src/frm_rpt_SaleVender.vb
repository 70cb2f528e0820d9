' Prints one seller's sales for a date range.
''' <summary>
''' The caption set before the form is shown becomes the heading label and the report title.
''' </summary>
Public Class frm_rpt_SaleVender

    Private Sub frm_rpt_SaleVender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = helper.common.Common.StyleManager
        Theme = helper.common.Common.Theme
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button2.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
        MetroLabel1.Text = Me.Text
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
        ' Val gives 0 for an empty or non-numeric id, so the query is never built when no account
        ' is chosen.
        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "فروخت کنندہ کی معلومات درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, True)
            Exit Sub
        End If

        Dim bwLoadRP As System.ComponentModel.DoWorkEventHandler
        bwLoadRP = New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        helper.common.Common.ShowWaitDialog(Me, bwLoadRP)
    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the body on the thread that owns the form, which the control reads and the
        ' viewer need.
        Invoke(Sub()
                   Dim _commName As String = helper.common.Common.DefaultRefValue("SalecommText", "")
                   ' Only the date part is kept and written as yyyy-MM-dd, so both ends take in the
                   ' whole day.
                   Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT * FROM QrySaleDetails WHERE vID=@1 AND eDate>=@2 AND eDate<=@3")
                   cmd.Parameters.AddWithValue("@1", CLng(Val(CtlAccountPicker1.id)))
                   cmd.Parameters.AddWithValue("@2", dtp1.Value.Date.ToString("yyyy-MM-dd"))
                   cmd.Parameters.AddWithValue("@3", dtp2.Value.Date.ToString("yyyy-MM-dd"))
                   Dim dt As DataTable = _db.SQLtoDataView(cmd, "fvsale_date_to_date").Table

                   ' The seller's sales use the sale-by-date layout, with the seller named in the
                   ' title.
                   Dim _report As New helper.Viewer.Report("fvMarket", MetroLabel1.Text, "sale_date_to_date")
                   _report.selected_firm = _db.selected_firm
                   _report.Parameters(dt, Nothing)
                   _report.SetParameterValue("tdate", dtp1.Value)
                   _report.SetParameterValue("fdate", dtp2.Value)
                   _report.SetParameterValue("rTitle", MetroLabel1.Text & " - " & CtlAccountPicker1.account_name)
                   _report.SetParameterValue("commName", _commName)
                   _report.SetParameterValue("GroupSaleDetails1", "")
                   _report.SetParameterValue("GroupSaleDetails2", "")
                   _report.ShowView(False, False)

                   Me.DialogResult = DialogResult.OK
               End Sub)
    End Sub

End Class
