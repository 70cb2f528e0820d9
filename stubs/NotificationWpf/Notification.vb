' Stand-in for Notification.Wpf: shows a notification's title and message in a small WinForms popup (WPF does not run here).
Namespace Notification.Wpf

    Public Enum NotificationType
        Information
    End Enum

    Public Class NotificationContent
        Public Property Title As String
        Public Property Message As String
        Public Property Type As NotificationType
        Public Property CloseOnClick As Boolean
        Public Property TitleTextSettings As Base.TextContentSettings
        Public Property MessageTextSettings As Base.TextContentSettings
        Public Property Image As Classes.NotificationImage
    End Class

    Public Class NotificationManager
        ''' <summary>
        ''' The argument (a WPF dispatcher in the original) is not needed by the WinForms popup.
        ''' </summary>
        Public Sub New(ByVal dispatcher As Object)
        End Sub

        ''' <summary>
        ''' Shows the popup at the bottom right of the screen. It closes after expirationTime
        ''' (5 seconds when not given) or, when closeOnClick is set, on a click.
        ''' </summary>
        Public Sub Show(ByVal content As Object, Optional ByVal areaName As String = "", Optional ByVal expirationTime As TimeSpan? = Nothing,
                        Optional ByVal onClick As Action = Nothing, Optional ByVal onClose As Action = Nothing,
                        Optional ByVal closeOnClick As Boolean = True, Optional ByVal topMost As Boolean = True)
            ' areaName and the content's Type are ignored, so every popup looks the same, where
            ' Notification.Wpf shows it in the named area and styles it by type.
            Dim title As String = ""
            Dim message As String
            Dim notification As NotificationContent = TryCast(content, NotificationContent)
            If notification IsNot Nothing Then
                title = notification.Title
                message = notification.Message
                closeOnClick = closeOnClick OrElse notification.CloseOnClick
            Else
                message = Convert.ToString(content)
            End If

            Dim popup As New NotificationPopup(title, message)
            popup.TopMost = topMost
            Dim timer As New Timer
            timer.Interval = CInt(Math.Min(Int32.MaxValue, Math.Max(1, If(expirationTime, TimeSpan.FromSeconds(5)).TotalMilliseconds)))
            AddHandler timer.Tick, Sub() popup.Close()
            AddHandler popup.Clicked, Sub()
                                          If onClick IsNot Nothing Then onClick()
                                          If closeOnClick Then popup.Close()
                                      End Sub
            AddHandler popup.FormClosed, Sub()
                                             timer.Dispose()
                                             If onClose IsNot Nothing Then onClose()
                                         End Sub
            popup.Show()
            timer.Start()
        End Sub
    End Class

    Friend Class NotificationPopup
        Inherits Form

        Public Event Clicked()

        Public Sub New(ByVal title As String, ByVal message As String)
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            BackColor = Color.FromArgb(45, 45, 48)
            ForeColor = Color.White
            Padding = New Padding(10)
            Size = New Size(360, 100)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            ' Every popup takes the same spot, so popups shown together overlap, whereas
            ' Notification.Wpf stacks them.
            Location = New Point(area.Right - Width - 10, area.Bottom - Height - 10)

            Dim messageLabel As New Label With {.Text = message, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.TopRight}
            Dim titleLabel As New Label With {.Text = title, .Dock = DockStyle.Top, .Height = 28, .TextAlign = ContentAlignment.MiddleRight}
            titleLabel.Font = New Font(Font.FontFamily, 11, FontStyle.Bold)
            Controls.Add(messageLabel)
            Controls.Add(titleLabel)
            AddHandler Click, Sub() RaiseEvent Clicked()
            AddHandler messageLabel.Click, Sub() RaiseEvent Clicked()
            AddHandler titleLabel.Click, Sub() RaiseEvent Clicked()
        End Sub

        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

End Namespace
