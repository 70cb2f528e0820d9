' The MDI child in which Report.ShowView previews a report (Crystal viewer or PDF in WebView2).
Namespace Viewer
Public Class ReportView
    ' The temp PDF shown in WebView21 (PDF view mode); it is deleted when the form closes.
    Private pdf_path As String = Nothing

    Public Sub setPDFPath(ByVal path As String)
        pdf_path = path
    End Sub

    Private Sub ReportView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = common.Common.StyleManager()
    End Sub

    Private Sub ReportView_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer lets go of the file before it is deleted.
        WebView21.Dispose()
        Try
            If pdf_path IsNot Nothing AndAlso IO.File.Exists(pdf_path) Then
                IO.File.Delete(pdf_path)
            End If
        Catch ex As Exception
            log.log.WriteError(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
