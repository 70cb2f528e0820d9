' Dialog that asks for a typed quantity and a choice from a combo box, then returns to its caller.
' Enter moves focus from the text box to the combo box and then to the OK button, so the form can
' be filled in without a mouse.
Imports galrelin.helper

Public Class frmGroupAndQtyLimit
    Private Sub frmGroupAndQtyLimit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyBase.StyleManager = common.Common.StyleManager()
        Button1.ForeColor = common.Common.ThemeBackColor
        Button3.ForeColor = common.Common.ThemeBackColor
        ComboBox1.Style = common.Common.Style
        ' Selects the first entry only when the combo box shows no text, so any preset text is
        ' kept.
        If Len(Trim(ComboBox1.Text)) <= 0 Then ComboBox1.SelectedIndex = 0

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Setting OK before closing tells a ShowDialog caller to read the values; Button3 closes
        ' without setting it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Asc("."), Keys.Back
            Case Keys.Enter
                ComboBox1.Focus()
            Case 48 To 57
            Case Else
                ' Zero marks any key other than a digit, period, backspace or Enter, so the check
                ' below drops it.
                KeyAscii = 0
        End Select
        If KeyAscii = 0 Then e.Handled = True
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        Select Case KeyAscii
            Case Keys.Enter
                Button1.Focus()
        End Select
    End Sub
End Class
