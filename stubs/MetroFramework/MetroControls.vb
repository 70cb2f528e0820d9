' Stand-in for MetroFramework: the Metro controls, each an ordinary WinForms control carrying the Metro style properties.
Imports MetroFramework.Components
Imports MetroFramework.Drawing

Namespace MetroFramework.Controls

    Public Class MetroUserControl
        Inherits UserControl

        ''' <summary>
        ''' Style and Theme are only stored and the control paints as a plain UserControl, while
        ''' MetroFramework's controls paint themselves with these; the style properties of the other
        ''' controls below are likewise only stored.
        ''' </summary>
        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default
    End Class

    Public Class MetroButton
        Inherits Button

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property FontSize As MetroButtonSize
        Public Property FontWeight As MetroButtonWeight
        Public Property UseSelectable As Boolean
        Public Property UseStyleColors As Boolean
    End Class

    Public Class MetroLabel
        Inherits Label

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property FontSize As MetroLabelSize
        Public Property FontWeight As MetroLabelWeight
        Public Property UseStyleColors As Boolean
    End Class

    Public Class MetroComboBox
        Inherits ComboBox

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property StyleManager As MetroStyleManager
        Public Property FontSize As MetroComboBoxSize
        Public Property FontWeight As MetroComboBoxWeight
        ''' <summary>
        ''' PromptText is only stored; no prompt is drawn in the empty box as MetroFramework's combo
        ''' box does.
        ''' </summary>
        Public Property PromptText As String = ""
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroTextBox
        Inherits TextBox

        ' The side button of a Metro text box; the designers only set its properties.
        Public Class MetroTextButton
            Inherits Button

            Public Property Style As MetroColorStyle = MetroColorStyle.Default
            Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default
            Public Property UseSelectable As Boolean
        End Class

        ''' <summary>
        ''' The side button is never added to Controls, so it never appears, and ShowClearButton and
        ''' the watermark settings change nothing, unlike MetroFramework's text box.
        ''' </summary>
        Private ReadOnly _customButton As New MetroTextButton()

        Public ReadOnly Property CustomButton As MetroTextButton
            Get
                Return _customButton
            End Get
        End Property

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property FontSize As MetroTextBoxSize
        Public Property FontWeight As MetroTextBoxWeight
        Public Property ShowClearButton As Boolean
        Public Property UseSelectable As Boolean
        Public Property WaterMarkColor As Color = Color.Gray
        Public Property WaterMarkFont As Font

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _customButton.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class MetroCheckBox
        Inherits CheckBox

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default
        Public Property StyleManager As MetroStyleManager
        Public Property FontWeight As MetroCheckBoxWeight
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroRadioButton
        Inherits RadioButton

        Public Property StyleManager As MetroStyleManager
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroToggle
        Inherits CheckBox

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default
        Public Property StyleManager As MetroStyleManager
        Public Property UseSelectable As Boolean
    End Class

    Public Class MetroGrid
        Inherits DataGridView

        Public Property StyleManager As MetroStyleManager
    End Class

    ' Drawn as an arc of Value / Maximum in the style colour.
    Public Class MetroProgressSpinner
        Inherits Control

        Private _maximum As Integer = 100
        Private _value As Integer
        Private _style As MetroColorStyle = MetroColorStyle.Default

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(value As Integer)
                _value = value
                Invalidate()
            End Set
        End Property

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
        Public Property StyleManager As MetroStyleManager
        Public Property UseSelectable As Boolean

        ''' <summary>
        ''' Draws a still arc for Value; MetroFramework's spinner animates on its own.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _maximum <= 0 Then Return
            Dim sweep As Single = 360.0F * Math.Max(0, Math.Min(_value, _maximum)) / _maximum
            Dim thick As Integer = Math.Max(2, Math.Min(Width, Height) \ 8)
            Dim r As New Rectangle(thick \ 2, thick \ 2, Width - thick - 1, Height - thick - 1)
            If r.Width <= 0 OrElse r.Height <= 0 OrElse sweep <= 0 Then Return
            Using p As New Pen(MetroPaint.StyleColor(_style), thick)
                e.Graphics.DrawArc(p, r, -90, sweep)
            End Using
        End Sub
    End Class

End Namespace
