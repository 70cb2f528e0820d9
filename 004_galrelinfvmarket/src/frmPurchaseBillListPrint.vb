' Dialog that asks which bill listing to print; each button stores its choice in ReportType and
' returns OK, which closes the modal form.
Imports galrelin.helper.common

Public Class frmPurchaseBillListPrint
    ''' <summary>
    ''' Set only by the buttons, so it stays Nothing if the dialog closes another way; callers
    ''' should check for OK first.
    ''' </summary>
    Property ReportType As String


    Private Sub frmPurchaseBillListPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportType = "ONE"
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ReportType = "ALL"
        DialogResult = DialogResult.OK
    End Sub
End Class
