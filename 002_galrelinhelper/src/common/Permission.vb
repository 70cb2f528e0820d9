Namespace common
Public Class Permission
    Private value As String = ""
    Private id As Integer = 0


    ' Not used currently instead we are using "int id" for the inline referance of data tbl
    Private _ref As String = ""
    Private _user As Integer = 0

    ''' <summary>
    ''' The right a screen goes on to check (_new, _delete), passed instead of a user id: the
    ''' current user is checked.
    ''' </summary>
    Public Enum EFlags
        AENew_ = 1
        AEDelete_ = 3
    End Enum

    ' ref is taken as Object (callers pass a form's Tag), so that a flag picks one of these
    ' overloads instead of narrowing into the user id.
    Sub New(ByVal ref As Object, ByVal level As enumPermissionLevel.enumPermissionLevel)
        Me.New(ref, 0)
    End Sub
    Sub New(ByVal ref As Object, ByVal level As EFlags)
        Me.New(ref, 0)
    End Sub

    Sub New(ByVal ref As Object, Optional user As Integer = 0)
        ' A user of zero or less falls back to the id of the currently selected database user.
        user = IIf(user > 0, user, Common._selected_db_user.id)

        _ref = ref
        _user = user
        ' Single quotes in ref are doubled so the key stays inside its SQL string literal.
        Dim q As String = "SELECT [id],[value] FROM users_permission WHERE [user]=" & user & " AND [key]='" & Replace(ref, "'", "''") & "'"
        Dim dv As DataView = Common._db.SQLtoDataView(q, Nothing)
        ' With no matching row, value stays empty and id stays 0, so every check below returns
        ' False.
        If dv.Count > 0 Then
            value = dv.Item(0)("value").ToString()
            id = CType(dv.Item(0)("id"), Integer)
        End If
    End Sub
    ''' <summary>
    ''' Each action reads one character of value: 0 open, 1 new, 2 edit, 3 delete, 4 list. Only "A"
    ''' grants; "C" or anything else denies. For example, "AACCA" allows open, new and list.
    ''' </summary>
    Private Function getValue(index As Integer) As Boolean
        If Len(value) > 0 Then
            Return IIf(value.Chars(index) = "C", False, IIf(value.Chars(index) = "A", True, False))
        End If
        Return False
    End Function

    Public Function _id() As Integer
        Return id
    End Function
    Public Function _open(Optional message As Boolean = False) As Boolean
        ' The message flag only adds the denial box; the returned result is the same either way.
        If (message AndAlso Not getValue(0)) Then
            DisplayMessage()
        End If
        Return getValue(0)
    End Function
    Public Function _new(Optional message As Boolean = False) As Boolean
        If (message AndAlso Not getValue(1)) Then
            DisplayMessage()
        End If
        Return getValue(1)
    End Function
    Public Function _edit(Optional message As Boolean = False) As Boolean
        If (message AndAlso Not getValue(2)) Then
            DisplayMessage()
        End If
        Return getValue(2)
    End Function
    Public Function _delete(Optional message As Boolean = False) As Boolean
        If (message AndAlso Not getValue(3)) Then
            DisplayMessage()
        End If
        Return getValue(3)
    End Function
    Public Function _list(Optional message As Boolean = False) As Boolean
        If (message AndAlso Not getValue(4)) Then
            DisplayMessage()
        End If
        Return getValue(4)
    End Function
    ' The list right without the denial box.
    Public ReadOnly Property List As Boolean
        Get
            Return _list(False)
        End Get
    End Property
    ' Printing a report needs the list right; a refusal shows the denial box.
    Public Function ReportPrint() As Boolean
        Return _list(True)
    End Function
    Public Sub DisplayMessage()
        MetroFramework.MetroMessageBox.Show(Common._midParent,
            "آپ کو یہ آپشن استعمال کرنے کی اجازت نہیں ہے۔" & vbCrLf &
            "پروگرام ایڈمن سے رابط کریں۔" & vbCrLf &
            "شکریہ", "اجازت نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
    End Sub
End Class
End Namespace
