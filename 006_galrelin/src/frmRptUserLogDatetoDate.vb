' Prints tbltranlog between two dates.
''' <summary>
''' Prints every logged change (tbltranlog) between two dates, with the user who made it.
''' </summary>
Public Class frmRptUserLogDatetoDate
    Private Sub frmRptUserLogDatetoDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = helper.common.Common.StyleManager
        Theme = helper.common.Common.Theme
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button2.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim bwLoadRP As System.ComponentModel.DoWorkEventHandler
        bwLoadRP = New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        helper.common.Common.ShowWaitDialog(Me, bwLoadRP)
        ' The dialog ends once the report is shown. Setting DialogResult ends it even while the
        ' closing wait box is still the active form, which makes Close() do nothing under Mono.
        ' Printing another range means opening the form again.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke keeps the picker reads and the viewer on the thread that owns the form.
        Invoke(Sub()
                   ' Both bounds take the date part only, so the first and last days are included
                   ' whole.
                   Dim sql As String = "SELECT l.eDate, l.DocNo, l.Type, l.AccID, a.AcTitle, l.PayDesc, l.OldValue, l.NewValue, l.IsDeleted, u.name AS UserName, u.username" &
                                       " FROM tbltranlog l LEFT JOIN users u ON u.id=l.UserId LEFT JOIN tblaccounts a ON a.ID=l.AccID" &
                                       " WHERE l.eDate>=@1 AND l.eDate<=@2 ORDER BY l.eDate, l.id"
                   Dim cmd As SqlClient.SqlCommand = db.getConnectionCommand(sql)
                   cmd.Parameters.AddWithValue("@1", dtp1.Value.Date)
                   cmd.Parameters.AddWithValue("@2", dtp2.Value.Date)
                   Dim dt As New DataTable("user_log_date_to_date")
                   Try
                       Using da As New SqlClient.SqlDataAdapter(cmd)
                           da.Fill(dt)
                       End Using
                   Catch ex As SqlClient.SqlException
                       helper.log.log.WriteError(ex.ToString)
                   End Try

                   Dim _report As helper.Viewer.Report = New helper.Viewer.Report("accounts", MetroLabel1.Text, "user_log_date_to_date")
                   _report.selected_firm = db.selected_firm

                   _report.Parameters(dt, Nothing)
                   ' As in the sale and purchase reports, tdate takes the start date and fdate the end.
                   _report.SetParameterValue("tdate", dtp1.Value)
                   _report.SetParameterValue("fdate", dtp2.Value)
                   _report.SetParameterValue("rTitle", MetroLabel1.Text)
                   _report.ShowView(False, False)
               End Sub)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
