Imports MetroFramework
Imports galrelin.helper
Imports galrelin.helper.dbcontroller
Public Class frm_dbcreate
    Public id As Integer = 0
    ''' <summary>
    ''' Zero or less means the form adds a new list entry; a positive value means it edits the entry
    ''' with that id and also enables delete and status editing.
    ''' </summary>
    Private Sub frm_dbcreate_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Every control takes its theme and style from the shared settings in
        ' helper.common.Common, so the dialog matches the rest of the application.
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        MetroButton1.Style = helper.common.Common.Style
        MetroButton2.Style = helper.common.Common.Style
        MetroButton3.Style = helper.common.Common.Style
        txtDesc.Style = helper.common.Common.Style
        txtName.Style = helper.common.Common.Style
        cmbType.Style = helper.common.Common.Style
        cmbStatus.Style = helper.common.Common.Style

        txtHost.Style = helper.common.Common.Style
        txtUser.Style = helper.common.Common.Style
        txtPass.Style = helper.common.Common.Style

        Panel3.BackColor = helper.common.Common.ThemeBackColor
        MetroToggle1.Theme = helper.common.Common.Theme
        MetroToggle1.Style = helper.common.Common.Style

        FormLogo(BackImage)
        ' The status choice is shown only when editing; new entries keep whatever cmbStatus holds
        ' by default.
        If id > 0 Then
            cmbStatus.Visible = True
            lblStatus.Visible = True
        End If
    End Sub
     
    Private Sub TextBox_LostFocus(sender As Object, e As EventArgs) Handles cmbType.LostFocus, txtName.LostFocus, txtDesc.LostFocus
        ' Spaces are removed, then every character outside ASCII letters, digits and underscore is
        ' dropped, so non-Latin text in the description adds nothing to the name.
        Dim DescUrduProvided As String = System.Text.RegularExpressions.Regex.Replace(Trim(txtDesc.Text).Replace(" ", ""), "[^a-zA-Z_0-9]", "")
        ' Only new entries with an empty name are auto-named; VB treats an empty Text as equal to
        ' Nothing. For example, firm 5 with description "My Shop!" gets db_5_, an upper-case
        ' day-month-year stamp, then _MYSHOP.
        If id <= 0 And txtName.Text = Nothing Then
            txtName.Text = "db_" & selected_firm.id & "_" & (Format(Now, "ddMMMyyyy")).ToUpper & "_" & DescUrduProvided.ToUpper
        End If

    End Sub

    Private Sub MetroButton2_Click(sender As Object, e As EventArgs) Handles MetroButton2.Click
        ' Each check shows an error and stops at the first failure, so nothing is created or
        ' written until all fields pass.
        If Len(txtDesc.Text) < 3 Then
            MetroMessageBox.Show(Me, "تفصیل لکھیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Len(txtName.Text) < 3 Then
            MetroMessageBox.Show(Me, "کھاتہ فائیل کا نام لکھیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        ' Host, user and password are required only when the type is not "Local".
        If cmbType.Text <> "Local" Then
            If Len(txtHost.Text) < 3 Then
                MetroMessageBox.Show(Me, "سرور کا ایڈریس درست نہیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                Exit Sub
            End If
            If Len(txtUser.Text) < 3 Then
                MetroMessageBox.Show(Me, "سرور کا ستعمال کندہ درست نہیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                Exit Sub
            End If
            If Len(txtPass.Text) < 3 Then
                MetroMessageBox.Show(Me, "سرور کا پاس ورڈ درست نہیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                Exit Sub
            End If


        End If


        Dim _ownerfirm_ID As String = "-"
        ' With the toggle off, the entry belongs to the selected firm; with it on, the owner stays
        ' "-".
        If Not MetroToggle1.Checked Then _ownerfirm_ID = selected_firm.id

        Dim dbinfo As New DataBaseInfo With {.ref = Trim(txtDesc.Text), .name = Trim(txtName.Text), .type = Trim(cmbType.Text), .status = Trim(cmbStatus.Text), .db_host = Trim(txtHost.Text), .db_user = Trim(txtUser.Text), .db_pass = Trim(txtPass.Text), .owner = Trim(_ownerfirm_ID), .id = Convert.ToString(id)}
        ' Declared as Object, so the calls on dbc are late-bound and resolved at run time.
        Dim dbc As Object = New dbConnectionController()

        If id <= 0 Then
            If dbinfo.type = "Local" Then
                ' A local database is created only for new Local entries, never on edit.
                dbc.CreateLocalDb(dbinfo.name)
            End If
        End If

        ' A second controller built from the entered details is used to test the connection.
        dbc = New dbConnectionController(dbinfo)

        ' A failed test forces the status to Inactive; the rows below read cmbStatus again, so the
        ' saved status reflects the test.
        If dbc.SelectedDataDBTest = False Then
            cmbStatus.Text = "Inactive"
        End If
        Dim dt As DataTable = helper.common.Common.xmlTableLoad(helper.common.Common.user_databaselist_file_path, False)


        ' A list file with no rows and no columns is replaced by the default list, which is used
        ' only for its columns, so the new row gets the expected schema.
        If dt.Rows.Count() <= 0 And dt.Columns.Count <= 0 Then
            dt = helper.common.Common.xmlTableLoad("DefaultDatabaseList", True)
            dt.Rows.Clear()
        Else
            dt.DefaultView.Sort = "id ASC"
        End If


        If id > 0 Then
            ' The id is matched as a string; if no row matches, nothing is written but the dialog
            ' still returns OK.
            Dim dr As DataRow = dt.Select("id = '" & Convert.ToString(id) & "'").FirstOrDefault
            If dr IsNot Nothing Then
                dr("ref") = Trim(txtDesc.Text)
                dr("name") = Trim(txtName.Text)
                dr("type") = Trim(cmbType.Text)
                dr("status") = Trim(cmbStatus.Text)
                dr("db_host") = Trim(txtHost.Text)
                dr("db_user") = Trim(txtUser.Text)
                dr("db_pass") = Trim(txtPass.Text)
                dr("owner") = Trim(_ownerfirm_ID)

                common.Common.xmlTableWrite(common.Common.user_databaselist_file_path, dt, False)
            End If
            Me.DialogResult = DialogResult.OK
            Me.Dispose()
            Exit Sub
        End If

        Dim recid As Integer
        If dt.Rows.Count > 0 Then
            ' The new id is one more than the id in the last row of dt.Rows, for example 4 gives
            ' 5; an empty table starts at 1.
            recid = dt.Rows(dt.Rows.Count - 1)("id") + 1
        Else
            recid = 1
        End If

        Dim dr_add = dt.NewRow()
        dr_add("ref") = Trim(txtDesc.Text)
        dr_add("name") = Trim(txtName.Text)
        dr_add("type") = Trim(cmbType.Text)
        dr_add("status") = Trim(cmbStatus.Text)
        dr_add("db_host") = Trim(txtHost.Text)
        dr_add("db_user") = Trim(txtUser.Text)
        dr_add("db_pass") = Trim(txtPass.Text)
        dr_add("owner") = Trim(_ownerfirm_ID)

        dr_add("id") = recid
        dt.Rows.Add(dr_add)
        common.Common.xmlTableWrite(common.Common.user_databaselist_file_path, dt, False)

        Me.DialogResult = DialogResult.OK
        Me.Dispose()
    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        Me.Close()
    End Sub
 
    Private Sub frm_dbcreate_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closing always reports OK, so the caller gets OK even after the close button.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub MetroButton3_Click(sender As Object, e As EventArgs) Handles MetroButton3.Click
        Dim result As Integer = MetroMessageBox.Show(Me, "کیا آپ اس فائیل کو ڈلیٹ کرنا چاہتے ہیں؟", "فائیل ڈلیٹ", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, True)
        If result = DialogResult.OK Then
            If id > 0 Then
                Dim dt As DataTable = helper.common.Common.xmlTableLoad(helper.common.Common.user_databaselist_file_path, False)

                'Delete file from structure
                For i = 0 To dt.Rows.Count - 1
                    Try
                        Dim row As DataRow = dt.Rows(i)
                        ' Each row whose ID equals the form's id is removed; any error on a row is
                        ' logged and the loop moves on to the next index.
                        If row("ID") = id Then dt.Rows.Remove(row)
                    Catch ex As Exception
                        log.log.WriteError(ex.ToString)
                    End Try
                Next
                ' Pending changes are accepted before the table is written back to the list file.
                dt.AcceptChanges()
                common.Common.xmlTableWrite(common.Common.user_databaselist_file_path, dt, False)


                Me.Close()
            End If
        End If
    End Sub

    Private Sub MetroLabel2_Click(sender As Object, e As EventArgs) Handles MetroLabel2.Click
        ' Clicking the label switches whether the name can be typed in or keeps the generated one.
        If txtName.Enabled = True Then
            txtName.Enabled = False
        Else
            txtName.Enabled = True
        End If
    End Sub
End Class
