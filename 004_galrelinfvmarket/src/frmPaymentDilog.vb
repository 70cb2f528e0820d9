' Asks the amount paid when a purchase bill is saved.
''' <summary>
''' The caller writes the bill's final amount into BillAmount and, on update, the amount already
''' paid into TextBox1, and reads TextBox1 back after OK. Closing without Select leaves the
''' caller's amount as it was.
''' </summary>
Public Class frmPaymentDilog
    Private Sub frmPaymentDilog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyBase.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        TextBox1.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty box means nothing was paid; the caller reads it with Val as 0.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Asc("."), Keys.Back
            Case Keys.Enter
                Button1.Focus()
            ' Codes 48 to 57 are the digits 0 to 9.
            Case 48 To 57
            Case Else
                KeyAscii = 0
        End Select
        If KeyAscii = 0 Then e.Handled = True
    End Sub
End Class
