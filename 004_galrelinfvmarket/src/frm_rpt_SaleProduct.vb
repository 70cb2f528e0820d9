' Prints one item's sales for a date range.
''' <summary>
''' The caption set before the form is shown becomes the heading label and the report title.
''' </summary>
Public Class frm_rpt_SaleProduct

    Private Sub frm_rpt_SaleProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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

        CtlItemPickerSmall1.MyParent = Me
        CtlItemPickerSmall1.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Val gives 0 for an empty or non-numeric id, so this also stops the report when no item
        ' is picked.
        If Val(CtlItemPickerSmall1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کی معلومات درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If

        Dim LongRunningTaskAction As New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        helper.common.Common.ShowWaitDialog(Me, LongRunningTaskAction)
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the body on the UI thread, because it reads the form's controls and opens the
        ' report.
        Me.Invoke(Sub()
                      Dim _commName As String = helper.common.Common.DefaultRefValue("SalecommText", "")
                      ' Both bounds take the date part only, so the first and last days are included
                      ' whole.
                      Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT * FROM QrySaleDetails WHERE iID=@1 AND eDate>=@2 AND eDate<=@3")
                      cmd.Parameters.AddWithValue("@1", CLng(Val(CtlItemPickerSmall1.id)))
                      cmd.Parameters.AddWithValue("@2", dtp1.Value.Date.ToString("yyyy-MM-dd"))
                      cmd.Parameters.AddWithValue("@3", dtp2.Value.Date.ToString("yyyy-MM-dd"))
                      Dim dt As DataTable = _db.SQLtoDataView(cmd, "fvsale_date_to_date").Table

                      ' The item's sales use the sale-by-date layout, with the item named in the title.
                      Dim _report As New helper.Viewer.Report("fvMarket", MetroLabel1.Text, "sale_date_to_date")
                      _report.selected_firm = _db.selected_firm
                      _report.Parameters(dt, Nothing)
                      _report.SetParameterValue("tdate", dtp1.Value)
                      _report.SetParameterValue("fdate", dtp2.Value)
                      _report.SetParameterValue("rTitle", MetroLabel1.Text & " - " & CtlItemPickerSmall1.item_name)
                      _report.SetParameterValue("commName", _commName)
                      _report.SetParameterValue("GroupSaleDetails1", "")
                      _report.SetParameterValue("GroupSaleDetails2", "")
                      _report.ShowView(False, False)

                      Me.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

End Class
