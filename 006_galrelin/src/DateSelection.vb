''' <summary>
''' Confirms the current date as the working date: on load it applies the shared theme and shows
''' today's date, and on confirmation it stores today in yyyy-MM-dd form in both working_date
''' copies.
''' </summary>
Public Class DateSelection

    Private Sub DateSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        Me.MetroButton1.Style = helper.common.Common.Style
        Me.MetroButton2.Style = helper.common.Common.Style
        Me.Label1.ForeColor = helper.common.Common.ThemeBackColor
        Dim date1 As DateTime
        date1 = Convert.ToDateTime(working_date)
        Me.Label1.Text = Now.Date.ToString("dd/MM/yyyy")
        Me.MetroButton1.Focus()
    End Sub

    Private Sub MetroButton2_Click(sender As Object, e As EventArgs) Handles MetroButton2.Click
        Me.Close()
    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        Dim date1 As DateTime
        date1 = Now.Date
        ' Time is dropped by Now.Date, so only the day is stored.
        working_date = date1.ToString("yyyy-MM-dd")
        fvmarket.fvMarket.working_date = working_date
        ' On a modal form this closes the dialog and returns Yes to the caller.
        Me.DialogResult = DialogResult.Yes
    End Sub
End Class
