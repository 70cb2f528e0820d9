' Offers a choice between two account report modes: each button stores its code in ReportType and
' sets DialogResult to OK, which closes the form when shown with ShowDialog, so the caller reads
' ReportType afterwards.
Imports MetroFramework.Forms
Imports galrelin.helper.common

Public Class frmAccountsListPrint
    ''' <summary>
    ''' Stays Nothing unless a button was clicked, so it is meaningful only when the dialog result
    ''' is OK.
    ''' </summary>
    Public Property ReportType As String

    Private Sub frmAccountsListPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReportType = "ALL"
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ReportType = "NAMECHANGE"
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
