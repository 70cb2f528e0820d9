' Stand-in for MetroFramework: MetroForm, an ordinary WinForms Form with the Metro style properties and a coloured header bar.
Imports MetroFramework.Components
Imports MetroFramework.Drawing

Namespace MetroFramework.Forms

    Public Enum BackLocation
        TopLeft = 0
        TopRight = 1
    End Enum

    Public Class MetroForm
        Inherits Form

        Private _style As MetroColorStyle = MetroColorStyle.Default
        Private _styleManager As MetroStyleManager
        Private _displayHeader As Boolean = True
        Private _backImage As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        ' Mono's Form.Dispose detaches a form from its owner even from the finalizer thread, where
        ' laying out an owner whose fonts are already finalized throws and ends the process. A
        ' closed dialog that was never disposed is therefore let go of without that, and the
        ' message boxes a form owned are disposed when it closes.
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            For Each owned As Form In OwnedForms
                If Not owned.Visible Then owned.Dispose()
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Public Property Style As MetroColorStyle
            Get
                Return _style
            End Get
            Set(value As MetroColorStyle)
                _style = value
                Invalidate()
            End Set
        End Property

        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default

        ' A form takes its colour style and theme from the style manager it is given.
        Public Property StyleManager As MetroStyleManager
            Get
                Return _styleManager
            End Get
            Set(value As MetroStyleManager)
                _styleManager = value
                If value IsNot Nothing Then
                    Theme = value.Theme
                    Style = value.Style
                End If
            End Set
        End Property

        Public Property Movable As Boolean = True
        Public Property Resizable As Boolean = True

        Public Property DisplayHeader As Boolean
            Get
                Return _displayHeader
            End Get
            Set(value As Boolean)
                _displayHeader = value
                Invalidate()
            End Set
        End Property

        ' Drawn in the header area, at BackLocation, no larger than BackMaxSize.
        Public Property BackImage As Image
            Get
                Return _backImage
            End Get
            Set(value As Image)
                _backImage = value
                Invalidate()
            End Set
        End Property

        Public Property BackImagePadding As Padding = Padding.Empty
        Public Property BackMaxSize As Integer = 50
        Public Property BackLocation As BackLocation = BackLocation.TopLeft

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Back image: scaled down to BackMaxSize, placed at BackLocation inside BackImagePadding.
            Dim img As Rectangle = Rectangle.Empty
            If _backImage IsNot Nothing AndAlso BackMaxSize > 0 Then
                Dim w As Integer = _backImage.Width
                Dim h As Integer = _backImage.Height
                If w > BackMaxSize OrElse h > BackMaxSize Then
                    Dim f As Double = BackMaxSize / Math.Max(w, h)
                    w = CInt(w * f)
                    h = CInt(h * f)
                End If
                Dim x As Integer = BackImagePadding.Left
                If BackLocation = BackLocation.TopRight Then x = ClientSize.Width - w - BackImagePadding.Right
                img = New Rectangle(x, BackImagePadding.Top, w, h)
                e.Graphics.DrawImage(_backImage, img)
            End If
            If Not _displayHeader Then Return
            Using b As New SolidBrush(MetroPaint.StyleColor(_style))
                e.Graphics.FillRectangle(b, 0, 0, ClientSize.Width, 5)
            End Using
            ' The title goes in the header strip the designers leave free with Padding.Top.
            If Padding.Top > 20 AndAlso Not String.IsNullOrEmpty(Text) Then
                Dim area As New Rectangle(20, 5, ClientSize.Width - 40, Padding.Top - 5)
                If Not img.IsEmpty AndAlso img.Top < area.Bottom Then
                    If BackLocation = BackLocation.TopRight Then
                        area.Width = Math.Max(0, img.Left - 10 - area.Left)
                    Else
                        area.Width = Math.Max(0, area.Right - img.Right - 10)
                        area.X = img.Right + 10
                    End If
                End If
                Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
                If RightToLeft = RightToLeft.Yes Then flags = flags Or TextFormatFlags.Right Or TextFormatFlags.RightToLeft
                Using f As New Font(Font.FontFamily, 14.0F)
                    TextRenderer.DrawText(e.Graphics, Text, f, area, ForeColor, flags)
                End Using
            End If
        End Sub
    End Class

End Namespace
