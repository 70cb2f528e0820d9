' Shows one permission row as a label and five MetroFramework checkboxes, each of which can be
' enabled or disabled and checked or unchecked, with every state mirrored in a backing field. The
' five states travel as a five-letter code that setValue reads and getValue builds. When any
' checkbox changes, the shared handler updates the matching Check field. If a positive user number
' is set and UpdateDB is true, it also stores the code in users_permission under the Ref key,
' updating the existing row or inserting a new one.
Imports MetroFramework.Controls

Public Class Control_Permission_Item
    Private _user As Integer
    Private _id, _text, _tag As String
    ''' <summary>
    ''' _boxN holds whether checkbox N is enabled and _checkN whether it is checked, and getValue
    ''' reads both.
    ''' </summary>
    Private _box1, _box2, _box3, _box4, _box5, _check1, _check2, _check3, _check4, _check5, _updatedb As Boolean

    Public Property User() As Integer
        Get
            Return _user
        End Get
        Set(ByVal value As Integer)
            _user = value
        End Set
    End Property

    Public Property Id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property Label() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
            Label1.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Ref is saved as the [key] column when the permission row is written.
    ''' </summary>
    Public Property Ref() As String
        Get
            Return _tag
        End Get
        Set(ByVal value As String)
            _tag = value
        End Set
    End Property

    ''' <summary>
    ''' A disabled box always encodes as "C" in getValue, whatever its check state.
    ''' </summary>
    Public Property Box1() As Boolean
        Get
            Return _box1
        End Get
        Set(ByVal value As Boolean)
            _box1 = value
            CheckBox1.Enabled = value
        End Set
    End Property

    Public Property Box2() As Boolean
        Get
            Return _box2
        End Get
        Set(ByVal value As Boolean)
            _box2 = value
            CheckBox2.Enabled = value
        End Set
    End Property

    Public Property Box3() As Boolean
        Get
            Return _box3
        End Get
        Set(ByVal value As Boolean)
            _box3 = value
            CheckBox3.Enabled = value
        End Set
    End Property

    Public Property Box4() As Boolean
        Get
            Return _box4
        End Get
        Set(ByVal value As Boolean)
            _box4 = value
            CheckBox4.Enabled = value
        End Set
    End Property

    Public Property Box5() As Boolean
        Get
            Return _box5
        End Get
        Set(ByVal value As Boolean)
            _box5 = value
            CheckBox5.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' Each Check setter pushes the value onto its checkbox, which can raise CheckedChanged and so
    ''' a database write if UpdateDB is already true.
    ''' </summary>
    Public Property Check1() As Boolean
        Get
            Return _check1
        End Get
        Set(ByVal value As Boolean)
            _check1 = value
            CheckBox1.Checked = value
        End Set
    End Property
    Public Property Check2() As Boolean
        Get
            Return _check2
        End Get
        Set(ByVal value As Boolean)
            _check2 = value
            CheckBox2.Checked = value
        End Set
    End Property
    Public Property Check3() As Boolean
        Get
            Return _check3
        End Get
        Set(ByVal value As Boolean)
            _check3 = value
            CheckBox3.Checked = value
        End Set
    End Property
    Public Property Check4() As Boolean
        Get
            Return _check4
        End Get
        Set(ByVal value As Boolean)
            _check4 = value
            CheckBox4.Checked = value
        End Set
    End Property
    Public Property Check5() As Boolean
        Get
            Return _check5
        End Get
        Set(ByVal value As Boolean)
            _check5 = value
            CheckBox5.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' UpdateDB gates the database writes in the CheckedChanged handler, so values can be loaded
    ''' while it is false without saving them.
    ''' </summary>
    Public Property UpdateDB() As Boolean
        Get
            Return _updatedb
        End Get
        Set(ByVal value As Boolean)
            _updatedb = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the shared theme and style from common onto the control and each checkbox, and paints
    ''' Label8 with the theme back colour.
    ''' </summary>
    Private Sub Control_Permission_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Theme = common.Theme
        Style = common.Style


        CheckBox1.Theme = common.Theme
        CheckBox2.Theme = common.Theme
        CheckBox3.Theme = common.Theme
        CheckBox4.Theme = common.Theme
        CheckBox5.Theme = common.Theme

        CheckBox1.Style = common.Style
        CheckBox2.Style = common.Style
        CheckBox3.Style = common.Style
        CheckBox4.Style = common.Style
        CheckBox5.Style = common.Style

        Label8.BackColor = common.ThemeBackColor
    End Sub

    ''' <summary>
    ''' The first five characters map "A" to checked and any other letter, including "B" and "C", to
    ''' unchecked, and the enabled states are left untouched. For example, "ACBAA" gives checked,
    ''' unchecked, unchecked, checked, checked. A string shorter than five characters throws
    ''' IndexOutOfRangeException at the first missing index.
    ''' </summary>
    Public Sub setValue(value As String)
        Dim d = value.ToCharArray
        Check1 = IIf(d(0) = "C", False, IIf(d(0) = "A", True, False))
        Check2 = IIf(d(1) = "C", False, IIf(d(1) = "A", True, False))
        Check3 = IIf(d(2) = "C", False, IIf(d(2) = "A", True, False))
        Check4 = IIf(d(3) = "C", False, IIf(d(3) = "A", True, False))
        Check5 = IIf(d(4) = "C", False, IIf(d(4) = "A", True, False))
    End Sub

    ''' <summary>
    ''' For each box the code letter is "C" when it is disabled, otherwise "A" when checked and "B"
    ''' when unchecked. For example, if box 3 is disabled and only boxes 1 and 5 are checked, the
    ''' result is "ABCBA". String concatenation treats the initial Nothing as empty.
    ''' </summary>
    Public Function getValue() As String
        Dim t As String = Nothing
        t += IIf(Box1 = True, IIf(Check1 = True, "A", "B"), "C")
        t += IIf(Box2 = True, IIf(Check2 = True, "A", "B"), "C")
        t += IIf(Box3 = True, IIf(Check3 = True, "A", "B"), "C")
        t += IIf(Box4 = True, IIf(Check4 = True, "A", "B"), "C")
        t += IIf(Box5 = True, IIf(Check5 = True, "A", "B"), "C")
        Return t
    End Function


    ''' <summary>
    ''' One handler serves all five checkboxes and picks the Check property to update from the
    ''' sender's control name.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged
        Dim kh As MetroCheckBox = sender
        Select Case kh.Name
            Case "CheckBox1"
                Check1 = IIf(kh.Checked, True, False)
            Case "CheckBox2"
                Check2 = IIf(kh.Checked, True, False)
            Case "CheckBox3"
                Check3 = IIf(kh.Checked, True, False)
            Case "CheckBox4"
                Check4 = IIf(kh.Checked, True, False)
            Case "CheckBox5"
                Check5 = IIf(kh.Checked, True, False)
        End Select

        If _user > 0 And UpdateDB Then
            ' Single quotes are doubled so the key stays inside the quoted SQL literal.
            Dim key As String = Replace(Ref, "'", "''")
            Dim sq As String = "SELECT [id],[value] FROM users_permission WHERE [user]=" & _user & " AND [key]='" & key & "'"
            Dim dataView = common._db.SQLtoDataView(sq, Nothing)
            ' If a row already exists for this user and key, the first match gets the new code;
            ' otherwise a new row is inserted.
            If dataView.Count > 0 Then
                common._db.RawExecuteCommand("UPDATE users_permission SET [value]='" & getValue() & "' WHERE [id]=" & dataView(0)("id"), False)
            Else
                common._db.RawExecuteCommand("INSERT INTO users_permission ([user],[key],[value])  VALUES(" & _user & ",'" & key & "','" & getValue() & "');", False)
            End If
        End If
    End Sub
End Class
