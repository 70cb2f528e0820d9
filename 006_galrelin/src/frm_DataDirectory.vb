''' <summary>
''' First run, or a damaged UserCache.dat: asks for the data folder and the vendor login, saves them
''' with DefaultObject.SaveObject and goes on to the start form.
''' </summary>
Public Class frm_DataDirectory

    ''' <summary>
    ''' The message and the saved path and user are shown, but txtPass is not filled, so the
    ''' password must be typed again.
    ''' </summary>
    Private Sub frm_DataDirectory_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        MetroButton1.Style = helper.common.Common.Style
        MetroButton2.Style = helper.common.Common.Style
        Label1.Text = default_object.message
        txtPath.Text = default_object.Data_path
        txtUser.Text = default_object.Username
    End Sub

    Private Sub MetroButton2_Click(sender As Object, e As EventArgs) Handles MetroButton2.Click
        Dim folder As New FolderBrowserDialog
        If folder.ShowDialog(Me) = DialogResult.OK Then
            txtPath.Text = folder.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The path must not be blank, and both the user name and the password must be given. The
    ''' password is not trimmed, so spaces count as input.
    ''' </summary>
    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        If Len(Trim(txtPath.Text)) = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "ڈرائیو کا بتائیں جہاں ڈیٹا محفوظ کرنا ہے", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Len(Trim(txtUser.Text)) = 0 Or Len(txtPass.Text) = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اپنے لاگ ان کا اندراج کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' The folder is created before anything is saved. If it already exists, nothing changes.
        ' An invalid path raises an exception, and default_object is then left unchanged.
        IO.Directory.CreateDirectory(Trim(txtPath.Text))
        default_object.Data_path = Trim(txtPath.Text)
        default_object.Username = Trim(txtUser.Text)
        default_object.Password = txtPass.Text
        default_object.SaveObject(default_object)
        helper.common.Common.database_path = default_object.Data_path
        setAppColorTheme()
        ' The form is only hidden, and the start form takes over.
        Me.Hide()
        StartForm.Show()
    End Sub
End Class
