''' <summary>
''' Shown when the main window is disposed: the message loop belongs to the hidden start form, so
''' this ends the program.
''' </summary>
Public Class frm_AppClose

    Private Sub frm_AppClose_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FlushMemoery()
        Application.Exit()
    End Sub
End Class
