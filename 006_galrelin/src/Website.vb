' A docked MetroForm with a WebView2 page and a close button (opened by DynamicMenu._formeKisan).
Public Class Website

    Private Sub Website_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        MetroButton1.BackColor = helper.common.Common.ThemeBackColor
    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        Me.Close()
    End Sub
End Class
