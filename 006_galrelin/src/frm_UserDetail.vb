''' <summary>
''' A form for adding or editing one user's full name, login name and password. Callers set Id,
''' Fullname and Username before showing it, and the name setters also fill the text boxes. On save,
''' the inputs are checked for length and the login name for clashes with other rows. The row is
''' then inserted or updated, and the form closes with DialogResult.OK.
''' </summary>
Public Class frm_UserDetail
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' A value of zero or below makes the save an INSERT, and a positive value updates that row.
    ''' </summary>
    Private _id As Integer
    Public Property Id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Private _fullname As String
    Public Property Fullname() As String
        Get
            Return _fullname
        End Get
        Set(ByVal value As String)
            _fullname = value
            ' Writing to the text box here means a value set before the form is shown appears when
            ' it opens.
            txtUserFull.Text = value

        End Set
    End Property
    Private _username As String
    Public Property Username() As String
        Get
            Return _username
        End Get
        Set(ByVal value As String)
            _username = value
            txtUser.Text = value
            ' Only the exact value "admin" locks both name boxes, and the password box stays
            ' editable.
            If (_username = "admin") Then
                txtUser.Enabled = False
                txtUserFull.Enabled = False
            End If
        End Set
    End Property

    Private Sub frm_UserDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = galrelin.helper.common.Common.Theme
        Me.Style = galrelin.helper.common.Common.Style
        txtUserFull.Style = galrelin.helper.common.Common.Style
        txtUser.Style = galrelin.helper.common.Common.Style
        txtPass.Style = galrelin.helper.common.Common.Style
        Button1.ForeColor = galrelin.helper.common.Common.ThemeBackColor
        Button5.ForeColor = galrelin.helper.common.Common.ThemeBackColor
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Each field needs at least three characters, and only the login name is trimmed before it
        ' is measured. The first check that fails shows its message and stops the save.
        If Len(txtUserFull.Text) < 3 Then
            MetroFramework.MetroMessageBox.Show(Me, "مکمل نام کا درست اندراج کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        ElseIf Len(Trim(txtUser.Text)) < 3 Then
            MetroFramework.MetroMessageBox.Show(Me, "استعمال کنندہ کا درست اندراج کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        ElseIf Len(txtPass.Text) < 3 Then
            MetroFramework.MetroMessageBox.Show(Me, "کوڈ/پاس ورڈ کا درست اندراج کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        Else
            ' Single quotes are doubled so the name stays inside the SQL literal, so O'Neil
            ' becomes O''Neil.
            Dim dv = db.SQLtoDataView("SELECT * FROM users where username=N'" + Replace(Trim(txtUser.Text), "'", "''") + "' AND id<>" & _id, Nothing)
            ' A login name taken by any other row blocks the save. The row being edited
            ' (_id above zero) may keep its own name.
            If (dv.Count > 0) Then
                MetroFramework.MetroMessageBox.Show(Me, "استعمال کنندہ کا اندارج پہلے سے موجود ہے تبدیل کریں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Else
                ' Both statements take the same three parameters, so only the SQL text depends on
                ' _id.
                Dim ePrefix As String = If(_id > 0, "UPDATE users SET [name]=@1,[username]=@2,[password]=@3 Where id=" & _id, "INSERT INTO users([name],[username],[password]) VALUES(@1,@2,@3)")
                Dim cm = db.getConnectionCommand(ePrefix)
                cm.Parameters.AddWithValue("@1", txtUserFull.Text)
                cm.Parameters.AddWithValue("@2", Trim(txtUser.Text.ToLower))
                ' The password is trimmed and lowercased, then passed through Common's Encrypt
                ' before it is stored.
                cm.Parameters.AddWithValue("@3", galrelin.helper.common.Common.EncryptDecrypt.Encrypt(Trim(txtPass.Text.ToLower)))
                If (db.ExecuteConnectionCommand(cm)) Then

                    Dim msg = If(_id > 0, "ریکارڈ تبدیل ہو گیا ہے", "ریکارڈ محفوظ ہو گیا ہے")
                    ' If ExecuteConnectionCommand returns False, nothing is shown here and the
                    ' form stays open.
                    If (MetroFramework.MetroMessageBox.Show(Me, msg, "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True) <> 0) Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub
End Class
