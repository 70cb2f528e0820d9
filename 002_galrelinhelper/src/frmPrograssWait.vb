''' <summary>
''' On load the form copies the shared Common theme and style to itself and its spinner, and each
''' Timer1 tick shows a counter, starting at 1, in Label2.
''' </summary>
Public Class frmPrograssWait
    Private i As Integer = 1
    Private Sub frmPrograssWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = common.Common.Theme
        Me.Style = common.Common.Style
        Me.MetroProgressSpinner1.Theme = Me.Theme
        Me.MetroProgressSpinner1.Style = Me.Style
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label2.Text = i
        i += 1
    End Sub
End Class
