' Picks the sale number an extra purchase-bill line belongs to.
''' <summary>
''' The caller fills ComboBox1 with the bill's sale numbers and reads ComboBox1.Text after OK.
''' </summary>
Public Class frmPurchaseBillNewLine
    Private Sub frmPurchaseBillNewLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyBase.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        ComboBox1.Style = helper.common.Common.Style
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A line with no sale number could not be checked against its sale, so none is returned.
        If Val(ComboBox1.Text) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "فروخت نمبر کا انتخاب کریں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        Select Case KeyAscii
            Case Keys.Enter
                Button1.Focus()
        End Select
    End Sub
End Class
