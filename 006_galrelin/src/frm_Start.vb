''' <summary>
''' The start form: signs in with the vendor account (offline from the saved GlobalConfig.dat),
''' chooses the firm and its data file, logs the database user in, confirms the working date and
''' opens the main window.
''' </summary>
Public Class frm_Start
    ''' <summary>
    ''' This is the table read from DatabaseList.dat. Its DefaultView is filtered per firm and bound
    ''' to gridDb, and it is read again after each create or edit.
    ''' </summary>
    Private data_files As New DataTable

    Private Sub frm_Start_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        For Each btn As MetroFramework.Controls.MetroButton In {btnSignIn, btnNewDb, btnEditDb, btnLogin, btnContact}
            btn.Style = helper.common.Common.Style
        Next
        ' The vendor login saved by frm_DataDirectory fills the sign-in boxes.
        txtLogin.Text = default_object.Username
        txtPassword.Text = default_object.Password
    End Sub

    Private Async Sub btnSignIn_Click(sender As Object, e As EventArgs) Handles btnSignIn.Click
        If Len(Trim(txtLogin.Text)) = 0 Or Len(txtPassword.Text) = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اپنے لاگ ان کا اندراج کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' The user folder is the data path plus the trimmed, lowercased login. It is set before
        ' the user object is fetched or loaded.
        helper.common.Common.user_path_id = helper.common.Common.database_path & "\" & Trim(txtLogin.Text).ToLower
        Dim store As New helper.http.objResponse
        Dim user As helper.Objects.User
        ' Online, a failed post or a false status shows the server's message (empty when nothing
        ' came back) and stops. On success, the user is saved with last_seen set, which is what
        ' the offline branch loads next time.
        If IsInternetConnected() Then
            Dim body = Newtonsoft.Json.JsonConvert.SerializeObject(New With {.username = Trim(txtLogin.Text), .password = txtPassword.Text})
            Dim result = Await New helper.http.BaseClient(current_user_object).Post("user/login", body)
            If result Is Nothing OrElse Not result.status Then
                MetroFramework.MetroMessageBox.Show(Me, If(result Is Nothing, "", result.message), "لاگ ان درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                Exit Sub
            End If
            user = store.getUserObject(result.source)
            user.last_seen = Now.ToString()
            store.SaveUserObject(user)
        Else
            user = store.LoadUserObject()
        End If
        ' A user with no firms cannot go on. Offline, this happens when no saved user has firms.
        If user.firms Is Nothing OrElse user.firms.Length = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اپنا انٹرنیٹ آن کریں۔", "انٹر نیٹ کا مسلہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' current_user_object is replaced only after the checks pass.
        current_user_object = user
        helper.common.Common.user_databaselist_file_path = helper.common.Common.user_path_id & "\DatabaseList.dat"
        cmbFirm.Items.Clear()
        For Each f As helper.Objects.Firm In user.firms
            cmbFirm.Items.Add(f.firm)
        Next
        cmbFirm.Enabled = True
        ' Items.Clear leaves the index at -1, so setting 0 always raises SelectedIndexChanged and
        ' loads the first firm.
        cmbFirm.SelectedIndex = 0
    End Sub

    Private Sub cmbFirm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFirm.SelectedIndexChanged
        If cmbFirm.SelectedIndex < 0 Then Exit Sub
        selected_firm = current_user_object.firms(cmbFirm.SelectedIndex)
        ' Days since the firm's newest backup file; none counts as no reminder.
        last_backup_days_count = 0
        If selected_firm.files IsNot Nothing AndAlso selected_firm.files.Length > 0 Then
            ' CDate reads each timestamp, Max takes the newest, and Days keeps whole days, so a
            ' backup 3 days and 20 hours old counts as 3.
            last_backup_days_count = (Now - selected_firm.files.Max(Function(f) CDate(f.timestamp))).Days
        End If
        btnNewDb.Enabled = True
        btnEditDb.Enabled = True
        btnLogin.Enabled = True
        LoadDataFiles()
    End Sub

    ''' <summary>
    ''' The user's data files of this firm, and those shared by every firm (owner "-").
    ''' </summary>
    Private Sub LoadDataFiles()
        ' Without an owner column the filter is skipped and every row is listed. With firm id 7
        ' the filter is "owner = '7' OR owner = '-'".
        data_files = helper.common.Common.xmlTableLoad(helper.common.Common.user_databaselist_file_path, False)
        If data_files.Columns.Contains("owner") Then
            data_files.DefaultView.RowFilter = "owner = '" & selected_firm.id & "' OR owner = '-'"
        End If
        gridDb.DataSource = data_files.DefaultView
        For Each col As DataGridViewColumn In gridDb.Columns
            ' Host, user and password columns stay bound but hidden, so the edit and login buttons
            ' can still read them from the row.
            col.Visible = col.Name = "ref" Or col.Name = "name" Or col.Name = "status"
        Next
    End Sub

    ''' <summary>
    ''' The list is reloaded however the dialog was closed.
    ''' </summary>
    Private Sub btnNewDb_Click(sender As Object, e As EventArgs) Handles btnNewDb.Click
        Dim obj As New frm_dbcreate
        obj.ShowDialog(Me)
        LoadDataFiles()
    End Sub

    Private Sub btnEditDb_Click(sender As Object, e As EventArgs) Handles btnEditDb.Click
        If gridDb.CurrentRow Is Nothing Then Exit Sub
        ' Every column of the row is copied into the edit dialog, and an owner of "-" turns the
        ' shared toggle on.
        Dim row As DataRowView = gridDb.CurrentRow.DataBoundItem
        Dim obj As New frm_dbcreate With {.id = CInt(row("id"))}
        obj.txtDesc.Text = row("ref").ToString()
        obj.txtName.Text = row("name").ToString()
        obj.cmbType.Text = row("type").ToString()
        obj.cmbStatus.Text = row("status").ToString()
        obj.txtHost.Text = row("db_host").ToString()
        obj.txtUser.Text = row("db_user").ToString()
        obj.txtPass.Text = row("db_pass").ToString()
        obj.MetroToggle1.Checked = row("owner").ToString() = "-"
        obj.ShowDialog(Me)
        LoadDataFiles()
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        If gridDb.CurrentRow Is Nothing Then
            MetroFramework.MetroMessageBox.Show(Me, "کھاتہ فائیل منتخب کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        Dim row As DataRowView = gridDb.CurrentRow.DataBoundItem
        Dim info As New helper.dbcontroller.DataBaseInfo With {.id = row("id").ToString(), .ref = row("ref").ToString(), .name = row("name").ToString(), .type = row("type").ToString(), .status = row("status").ToString(), .db_host = row("db_host").ToString(), .db_user = row("db_user").ToString(), .db_pass = row("db_pass").ToString(), .owner = row("owner").ToString()}
        db = New helper.dbcontroller.dbConnectionController(info)
        ' A file that fails the connection test stops the login before any user query runs.
        If Not db.SelectedDataDBTest() Then
            MetroFramework.MetroMessageBox.Show(Me, "کھاتہ فائیل نہیں کھل سکی", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' Codes are compared the way frm_UserDetail stores them: trimmed, lowercased, encrypted.
        Dim cm = db.getConnectionCommand("SELECT id, name, username FROM users WHERE username=@1 AND password=@2")
        cm.Parameters.AddWithValue("@1", Trim(txtUser.Text.ToLower))
        cm.Parameters.AddWithValue("@2", helper.common.Common.EncryptDecrypt.Encrypt(Trim(txtCode.Text.ToLower)))
        Dim users As New DataTable
        Call New SqlClient.SqlDataAdapter(cm).Fill(users)
        ' A missing attempts file counts as 0, so the first failure writes "1". Each later failure
        ' overwrites the file with the next count.
        If users.Rows.Count = 0 Then
            Dim attempts_file = helper.common.Common.AppData & "\" & ".wrong_login_atempts"
            Dim attempts As Integer = 0
            If IO.File.Exists(attempts_file) Then attempts = Val(My.Computer.FileSystem.ReadAllText(attempts_file))
            My.Computer.FileSystem.WriteAllText(attempts_file, (attempts + 1).ToString(), False)
            MetroFramework.MetroMessageBox.Show(Me, "استعمال کنندہ یا کوڈ درست نہیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        selected_db_user = New helper.common.Common.db_user With {.id = users.Rows(0)("id").ToString(), .name = users.Rows(0)("name").ToString(), .username = users.Rows(0)("username").ToString()}
        helper.common.Common._selected_db_user = selected_db_user
        ' One UPDATE sets login to 1 for this user and to 0 for every other user.
        Dim login = db.getConnectionCommand("UPDATE users SET login = CASE WHEN id=@1 THEN 1 ELSE 0 END")
        login.Parameters.AddWithValue("@1", CInt(selected_db_user.id))
        db.ExecuteConnectionCommand(login)

        ' Anything but Yes from the date dialog keeps the start form open, even though the user is
        ' already logged in. Otherwise the start form is only hidden, so it stays alive behind the
        ' main window.
        If New DateSelection().ShowDialog(Me) <> DialogResult.Yes Then Exit Sub
        Dim main_window As New MDIParent
        main_window.Show()
        Me.Hide()
    End Sub

    Private Sub btnContact_Click(sender As Object, e As EventArgs) Handles btnContact.Click
        Dim obj As New frm_contact
        obj.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Closing the start form ends the whole program, including any hidden windows.
    ''' </summary>
    Private Sub frm_Start_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub
End Class
