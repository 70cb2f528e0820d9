' Stand-in for Microsoft.Web.WebView2.WinForms: a control that shows the address it is given (no browser engine).
Imports System.ComponentModel
Imports System.Threading.Tasks
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.WinForms

    Public Class CoreWebView2CreationProperties
    End Class

    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _address As New Label
        Private _source As Uri
        Private _navigationPending As Boolean = False

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As CoreWebView2CreationProperties
        ''' <summary>
        ''' ZoomFactor is only stored and changes nothing shown, unlike the real control.
        ''' </summary>
        Public Property ZoomFactor As Double = 1.0

        Public Sub New()
            _address.Dock = DockStyle.Fill
            _address.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(_address)
        End Sub

        Public Property DefaultBackgroundColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property

        ''' <summary>
        ''' Shows the address and raises NavigationCompleted afterwards on the UI thread (once the
        ''' control has a window, if it has none yet).
        ''' </summary>
        Public Property Source As Uri
            Get
                Return _source
            End Get
            Set(ByVal value As Uri)
                _source = value
                _address.Text = If(value Is Nothing, "", value.ToString())
                If IsHandleCreated Then
                    BeginInvoke(New MethodInvoker(AddressOf RaiseNavigationCompleted))
                Else
                    _navigationPending = True
                End If
            End Set
        End Property

        ''' <summary>
        ''' Completes at once and ignores environment; no CoreWebView2 is created, while the real
        ''' control starts its browser here.
        ''' </summary>
        Public Function EnsureCoreWebView2Async(Optional ByVal environment As CoreWebView2Environment = Nothing) As Task
            Return Task.FromResult(True)
        End Function

        ''' <summary>
        ''' No page runs here; the result is the JSON of an undefined value.
        ''' </summary>
        Public Function ExecuteScriptAsync(ByVal javaScript As String) As Task(Of String)
            Return Task.FromResult("null")
        End Function

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _navigationPending Then
                BeginInvoke(New MethodInvoker(AddressOf RaiseNavigationCompleted))
            End If
        End Sub

        Private Sub RaiseNavigationCompleted()
            _navigationPending = False
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
