''' <summary>
''' A list row that shows two digits in Label1 and Label2 and two texts in Label3 and Label4, with a
''' close button built in code. Each property setter stores its value and copies it straight onto
''' its label or panel, so the fields and the controls stay in step. Hovering the row or any child
''' tints it with HoverColor, and leaving restores the colours. A label double-click or a close
''' click writes an action string into CloseBtn.Tag, built from ObjectRef, and raises
''' OnClickItemList with CloseBtn as sender, so listeners read the action from the sender's Tag.
''' </summary>
Public Class Control_SampleListItem

    Private Sub Control_SampleListItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CloseBtn.FlatStyle = FlatStyle.Flat
        ' CloseBtn already exists from its field initialiser. Load only styles it, places it at
        ' 5,18 as an 18 by 18 square and adds it to Controls.
        CloseBtn.Font = New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        CloseBtn.Location = New Point(5, 18)
        CloseBtn.Margin = New Padding(0)
        CloseBtn.RightToLeft = RightToLeft.Yes
        CloseBtn.Size = New Size(18, 18)
        CloseBtn.TextAlign = ContentAlignment.MiddleCenter
        CloseBtn.Text = "X"

        Me.Controls.Add(CloseBtn)
        CloseBtn.Visible = True
        ' The designer controls are added in the constructor, before Load, so without BringToFront
        ' they could cover the button.
        CloseBtn.BringToFront()
    End Sub
    ''' <summary>
    ''' Moving from the row onto a child raises the row's MouseLeave and then the child's
    ''' MouseEnter, so wiring every child keeps the tint while the pointer stays inside.
    ''' </summary>
    Private Sub Control_SampleListItem_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave, Label1.MouseLeave, Label3.MouseLeave, Label4.MouseLeave, Label2.MouseLeave, CloseBtn.MouseLeave
        ' Label2 goes back to BackColorSmallDigit, or White when none is set. Label1 is never
        ' recoloured on hover.
        Me.BackColor = Color.Transparent
        Label3.BackColor = Color.Transparent
        Label4.BackColor = Color.Transparent
        Label2.BackColor = If(_BackColorSmallDigit.IsEmpty, Color.White, _BackColorSmallDigit)
    End Sub
    Private Sub Control_SampleListItem_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter, Label1.MouseEnter, Label3.MouseEnter, Label4.MouseEnter, Label2.MouseEnter, CloseBtn.MouseEnter

        Me.BackColor = _HoverColor
        Label3.BackColor = _HoverColor
        Label4.BackColor = _HoverColor
        Label2.BackColor = _HoverColor
    End Sub
#Region "Properties"
    Private _HoverColor As Color = Color.LightGray
    Private _BorderColor As Color = Color.Transparent
    Private _BackColorBigDigit As Color
    ''' <summary>
    ''' This stays Color.Empty until BackColorSmallDigit is set, and MouseLeave tests for that.
    ''' </summary>
    Private _BackColorSmallDigit As Color
    Private _ForeColorBigDigit As Color
    Private _ForeColorSmallDigit As Color
    Private _BigDigit As String
    Private _SmallDigit As String
    Private _TextLarge As String
    Private _textSmall As String
    Private _ref As String

    Public Property HoverColor As Color
        Get
            Return _HoverColor
        End Get
        Set(value As Color)
            _HoverColor = value
        End Set
    End Property


    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(value As Color)
            _BorderColor = value
            ' The close button's X shares the border colour, so setting BorderColor recolours
            ' both.
            CloseBtn.ForeColor = value
        End Set
    End Property

    Public Property BackColorBigDigit() As Color
        Get
            Return _BackColorBigDigit

        End Get
        Set(ByVal Value As Color)
            _BackColorBigDigit = Value
            Label1.BackColor = _BackColorBigDigit
            Panel1.BackColor = _BackColorBigDigit
        End Set
    End Property

    Public Property BackColorSmallDigit() As Color
        Get
            Return _BackColorSmallDigit

        End Get
        Set(ByVal Value As Color)
            _BackColorSmallDigit = Value
            Label2.BackColor = _BackColorSmallDigit
        End Set
    End Property

    Public Property ForeColorBigDigit() As Color
        Get
            Return _ForeColorBigDigit

        End Get
        Set(ByVal Value As Color)
            _ForeColorBigDigit = Value
            Label1.ForeColor = _ForeColorBigDigit
        End Set
    End Property
    Public Property ForeColorSmallDigit() As Color
        Get
            Return _ForeColorSmallDigit

        End Get
        Set(ByVal Value As Color)
            _ForeColorSmallDigit = Value
            Label2.ForeColor = _ForeColorSmallDigit
        End Set
    End Property
    Public Property TextBigDigit() As String
        Get
            Return _BigDigit

        End Get
        Set(ByVal Value As String)
            _BigDigit = Value
            Label1.Text = _BigDigit
        End Set
    End Property
    Public Property TextSmallDigit() As String
        Get
            Return _SmallDigit

        End Get
        Set(ByVal Value As String)
            _SmallDigit = Value
            Label2.Text = _SmallDigit
        End Set
    End Property
    Public Property TextLarge() As String
        Get
            Return _TextLarge

        End Get
        Set(ByVal Value As String)
            _TextLarge = Value
            Label3.Text = _TextLarge
        End Set
    End Property
    Public Property TextSmall() As String
        Get
            Return _textSmall

        End Get
        Set(ByVal Value As String)
            _textSmall = Value
            Label4.Text = _textSmall
        End Set
    End Property
    Public Property ObjectRef() As String
        Get
            Return _ref

        End Get
        Set(ByVal Value As String)
            ' This is only stored, and it becomes the prefix of the action string put in
            ' CloseBtn.Tag.
            _ref = Value
        End Set
    End Property

    Private Sub Label_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick, Label2.DoubleClick, Label3.DoubleClick, Label4.DoubleClick
        ' There is no space before EDIT: with ObjectRef "A1" this gives "A1EDIT", while the close
        ' button gives "A1 DELETE", and listeners must match these exact strings.
        CloseBtn.Tag = _ref & "EDIT"
        OnItemListClick(e)
    End Sub
#End Region

#Region "CloseBtn"
    Friend WithEvents CloseBtn As New ButtonNoPadding
    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        CloseBtn.Tag = _ref & " DELETE"
        OnItemListClick(e)
    End Sub
#End Region

#Region "Events"
    Public Delegate Sub ItemListClickHandler(sender As Object, e As EventArgs)
    Public Event OnClickItemList As ItemListClickHandler
    Protected Overridable Sub OnItemListClick(e As EventArgs)
        ' The sender is CloseBtn even for a label double-click, because the action string lives in
        ' its Tag.
        RaiseEvent OnClickItemList(CloseBtn, e)
    End Sub
#End Region

#Region "Hiding"
    Private Sub Label1_TextChanged(sender As Object, e As EventArgs) Handles Label1.TextChanged
        ' Whitespace-only text counts as empty, which hides Label1 and docks Label2 to fill the
        ' row. Nothing here shows Label1 again if text is set later.
        If Len(Trim(Label1.Text)) <= 0 Then
            Label1.Visible = False
            Label2.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub Label2_TextChanged(sender As Object, e As EventArgs) Handles Label2.TextChanged
        ' This mirrors the Label1 case, so if both texts are blank, both labels end up hidden.
        If Len(Trim(Label2.Text)) <= 0 Then
            Label2.Visible = False
            Label1.Dock = DockStyle.Fill
        End If
    End Sub

#End Region

#Region "Painting"
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using PenBorder As New Pen(_BorderColor)
        ' Width and Height less one keep the one-pixel pen's right and bottom edges inside the
        ' control. With the default Transparent border, nothing shows until BorderColor is set.
        e.Graphics.DrawRectangle(PenBorder, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
        End Using
    End Sub
#End Region
End Class
