' Stand-in for Notification.Wpf.Classes: the image of a notification (kept only; the WinForms popup shows no image).
Namespace Notification.Wpf.Classes

    Public Class NotificationImage
        Public Property Source As System.Windows.Media.ImageSource
        Public Property Position As Integer
    End Class

End Namespace
