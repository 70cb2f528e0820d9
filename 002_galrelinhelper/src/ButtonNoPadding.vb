' Button that paints its own caption, centred inside the client area shrunk by 2 pixels on every
' side. The Text override keeps the caption in its own field, so OnPaint can blank it while the
' base class draws the button face.
Imports System.Drawing
Imports System.Windows.Forms

Public Class ButtonNoPadding
    Inherits Button

    Private _textCurrent As String
    Private _Text As String

    <System.ComponentModel.Category("Appearance")>
    Public Overrides Property Text() As String
        Get
            Return _Text
        End Get
        Set(value As String)
            ' Repaints only when the caption actually changes.
            If value <> _Text Then
                _Text = value
                Invalidate()
            End If
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        _textCurrent = Text
        ' Base painting reads the overridden Text, so clearing the field first makes it draw the
        ' face without a caption.
        _Text = String.Empty
        MyBase.OnPaint(e)
        _Text = _textCurrent

        Using brush = New SolidBrush(ForeColor)
            Using format = New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                e.Graphics.DrawString(Text, Font, brush, Rectangle.Inflate(ClientRectangle, -2, -2), format)
            End Using
        End Using
    End Sub
End Class
