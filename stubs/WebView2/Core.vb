' Stand-in for Microsoft.Web.WebView2.Core: the browser environment objects the WebView2 control is set up with (no browser engine).
Imports System.Threading.Tasks

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2Environment
        ''' <summary>
        ''' The user data folder is created, as a browser environment would; nothing else is set up.
        ''' </summary>
        Public Shared Function CreateAsync(Optional ByVal browserExecutableFolder As String = Nothing, Optional ByVal userDataFolder As String = Nothing, Optional ByVal options As CoreWebView2EnvironmentOptions = Nothing) As Task(Of CoreWebView2Environment)
            If Not String.IsNullOrEmpty(userDataFolder) Then
                IO.Directory.CreateDirectory(userDataFolder)
            End If
            Return Task.FromResult(New CoreWebView2Environment)
        End Function
    End Class

    Public Class CoreWebView2EnvironmentOptions
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
    End Class

End Namespace
