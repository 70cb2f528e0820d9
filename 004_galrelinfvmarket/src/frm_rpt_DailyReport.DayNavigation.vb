' Drives day-by-day browsing of the daily report. Loading applies the theme, defaults the date
' pickers to the last 30 days, seeds initdate from working_date and calls loadData. The previous,
' next and current buttons move initdate by one day, or back to working_date, before reloading.
' ImgStatusUpdate marks a status picture box good or bad.
Imports galrelin.helper.common

Partial Public Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' One tooltip instance serves every status picture box, since SetToolTip keeps separate text
    ''' for each control.
    ''' </summary>
    Private ReadOnly statusToolTip As New ToolTip

    Private Sub frm_rpt_DailyReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = Common.Theme
        Me.Style = Common.Style
        Button6.ForeColor = Common.ThemeBackColor
        bfilterCurrent.ForeColor = Common.ThemeBackColor
        bfilterNext.ForeColor = Common.ThemeBackColor
        bfilterPrevious.ForeColor = Common.ThemeBackColor
        Button6.ForeColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor

        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today

        initdate = Convert.ToDateTime(working_date)
        loadData()
    End Sub


    Private Sub bfilterPrevious_Click(sender As Object, e As EventArgs) Handles bfilterPrevious.Click
        initdate = initdate.AddDays(-1)
        loadData()
    End Sub

    Private Sub bfilterNext_Click(sender As Object, e As EventArgs) Handles bfilterNext.Click
        initdate = initdate.AddDays(1)
        loadData()
    End Sub

    Private Sub bfilterCurrent_Click(sender As Object, e As EventArgs) Handles bfilterCurrent.Click
        ' Skips the reload when already on the working date, comparing dates only so that time
        ' parts are ignored.
        If initdate.Date = Convert.ToDateTime(working_date).Date Then Return
        initdate = Convert.ToDateTime(working_date)
        loadData()
    End Sub

    Private Sub ImgStatusUpdate(key As String, status As Boolean, Optional val As Double = 0)
        Dim success_img = Common.SafeImageFromFile("icons/good.jpg")
        Dim error_img = Common.SafeImageFromFile("icons/bad.jpg")

        ' The search includes nested child controls, so key "Sales" finds a control named "PSales"
        ' anywhere on the form.
        Dim pbcontrol = Me.Controls.Find("P" & key, True)

        If pbcontrol.Length > 0 AndAlso TypeOf (pbcontrol(0)) Is PictureBox Then
            Dim pb = DirectCast(pbcontrol(0), PictureBox)
            pb.Image = IIf(status, success_img, error_img)
            pb.Visible = True


            ' Only positive values get a tooltip, rounded to no decimals; zero or negative clears
            ' any tooltip left from an earlier call.
            If val > 0 Then
                Dim tp = statusToolTip

                tp.SetToolTip(pb, FormatNumber(val, 0))
            Else
                statusToolTip.SetToolTip(pb, Nothing)
            End If


        End If

    End Sub

End Class
