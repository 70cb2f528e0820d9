' Stand-in for Notification.Wpf.Base: text settings of a notification (kept only; the WinForms popup does not use the WPF values).
Namespace Notification.Wpf.Base

    Public Class TextContentSettings
        Public Property FontFamily As System.Windows.Media.FontFamily
        Public Property FontSize As Double
        Public Property HorizontalAlignment As System.Windows.HorizontalAlignment
        Public Property TextAlignment As System.Windows.TextAlignment
        Public Property VerticalTextAlignment As System.Windows.VerticalAlignment
    End Class

End Namespace
