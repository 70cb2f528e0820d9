' Shows a themed pop-up notice whose height grows with its title and message text. It slides in
' from the right edge of the primary screen's working area to the bottom-right corner. It closes
' on a click, or when Timer1's countdown in ProgressValue runs out.
Imports MetroFramework
Imports MetroFramework.Drawing
Imports galrelin.helper.common

Public Class NotifyUI
    Dim ProgressValue As Integer = 100

  Private Sub NotifyUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.Visible = False
    Me.Theme = common.Common.Theme
    Me.Style = common.Common.Style
    MetroProgressSpinner1.Theme = Me.Theme
    MetroProgressSpinner1.Style = Me.Style

        Title.ForeColor = helper.common.Common.ThemeBackColor

    ' Base height is 135, plus 35 for a non-blank title and 60 for a non-blank message, so with
    ' both the height is 135 + 35 + 60 = 230.
    Me.Height = 135
        If Len(Trim(Title.Text)) > 0 Then
            Me.Height += 35
            MetroProgressSpinner1.Visible = True
        End If

        If Len(Trim(Message.Text)) > 0 Then
            Me.Height += 60
            MetroProgressSpinner1.Visible = True
        End If


        Dim postx As Integer = Screen.PrimaryScreen.WorkingArea.Width
        ' posty keeps the bottom edge on the bottom of the working area. postx moves left one
        ' pixel per pass until the form's right edge lines up with the screen edge.
        Dim posty As Integer = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        While postx <> (Screen.PrimaryScreen.WorkingArea.Width - Me.Width)
            postx -= 1
            Me.Location = New Point(postx, posty)
        End While
    End Sub

  Private Sub NotifyUI_MouseClick(sender As Object, e As MouseEventArgs) Handles MyBase.MouseClick, Message.Click, Title.Click, PictureBox1.Click
        MeClose()
    End Sub

  Private Sub MeClose()
    Me.Close()
    Me.Dispose()
  End Sub

  Private Sub NotifyUI_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    Me.Show()
        Dim postx As Integer = Screen.PrimaryScreen.WorkingArea.Width
        Dim posty As Integer = Screen.PrimaryScreen.WorkingArea.Height - Me.Height - 0
        ' This target leaves a 5-pixel gap at the right edge, unlike the position set during Load.
        While postx <> (Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5)
            postx -= 1
            Me.Location = New Point(postx, posty)
        End While
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        MetroProgressSpinner1.Value = ProgressValue
        ProgressValue -= 1
        ' Starting from 100, the spinner shows 100 down to 2, and the form closes on the 99th
        ' tick.
        If ProgressValue <= 1 Then
            MeClose()
        End If
    End Sub

End Class
