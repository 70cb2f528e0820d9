' Add, change or delete one tblaccounts row for frmAccounts.
Public Class frmAccountsCreate
    ''' <summary>
    ''' Holds the mode given to setParam ("New", "Edit" or "Delete"). Button1_Click and
    ''' ComboBox1_SelectedIndexChanged branch on it, so setParam must run before the form is shown.
    ''' </summary>
    Private btnStatus As String = Nothing
    ''' <summary>
    ''' Stays 0 for New until Button1_Click stores the computed number in it. Load reads a row only
    ''' when this is above 0.
    ''' </summary>
    Private id As Integer = 0
    ''' <summary>
    ''' Filled only by setCategory. Load uses it only when id is 0, so it has no effect on Edit or
    ''' Delete.
    ''' </summary>
    Private category As String = Nothing
    ''' <summary>
    ''' The title as loaded from the row. Edit compares the trimmed new title against it to decide
    ''' whether a rename row is written.
    ''' </summary>
    Private OldTitle As String = Nothing

    ''' <summary>
    ''' type is "New", "Edit" or "Delete". New passes 0 as ref_id; Edit and Delete pass the account
    ''' id. Load reads these values, so this runs before ShowDialog.
    ''' </summary>
    Sub setParam(ByVal type As String, title As String, ByVal ref_id As String)
        btnStatus = type
        Me.Text = title
        ' Val reads the leading number, so "20005" gives 20005. A non-numeric ref_id gives 0, and
        ' then Load reads no row.
        id = Val(ref_id)

        If type = "New" Then
            Button1.Text = "محفوظ کریں"
            Button1.ForeColor = Color.Blue
        End If

        ' The account type is fixed by the id range, so it is not changed on edit.
        If type = "Edit" Then
            Button1.Text = "تبدیل کریں"
            Button1.ForeColor = Color.Green
            ComboBox1.Enabled = False
        End If

        ' Delete locks every field except TextBox1, so the record shown is exactly the one that
        ' gets deleted.
        If type = "Delete" Then
            Button1.Text = "ڈیلیٹ کریں"
            Button1.ForeColor = Color.Red
            ComboBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox4.Enabled = False
            TextBox5.Enabled = False
            TextBox6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Preselects an account type by its title, e.g. the last one saved in the New loop.
    ''' </summary>
    Sub setCategory(ByVal title As String)
        category = title
    End Sub

    Private Sub frmAccountsCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        Label1.ForeColor = helper.common.Common.ThemeBackColor
        Label2.ForeColor = helper.common.Common.ThemeBackColor

        ComboBox1.Items.Clear()
        ' The type list comes from the title column of the AccountDefinition table, in the order
        ' its rows are read.
        Dim dt As DataTable = helper.common.Common.xmlTableLoad("AccountDefinition", True)
        For Each r As DataRowView In New DataView(dt)
            ComboBox1.Items.Add(CStr(r.Item("title")))
        Next

        ' Edit and Delete load the stored row. New only preselects a type, if setCategory gave
        ' one.
        If id > 0 Then
            Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT * FROM tblaccounts WHERE ID=@1")
            cmd.Parameters.AddWithValue("@1", id)
            Dim dv As DataView = _db.SQLtoDataView(cmd)
            If dv.Count > 0 Then
                TextBox1.Text = dv(0)("ID").ToString
                ' Setting SelectedIndex raises SelectedIndexChanged, but btnStatus is not "New"
                ' here, so TextBox1 keeps the loaded id. A Type that is not in the list gives -1.
                ' An Edit save then stops at the type check in Button1_Click, because the box is
                ' disabled.
                ComboBox1.SelectedIndex = ComboBox1.FindStringExact(dv(0)("Type").ToString)
                OldTitle = dv(0)("AcTitle").ToString
                TextBox2.Text = OldTitle
                TextBox3.Text = dv(0)("Address").ToString
                TextBox4.Text = dv(0)("City").ToString
                TextBox5.Text = dv(0)("PhoneNo").ToString
                TextBox6.Text = dv(0)("MobileNo").ToString
            Else
                MetroFramework.MetroMessageBox.Show(Me, "ریکارڈ موجود نہیں۔ دوبارہ کوشش کریں", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                ' With the row missing, nothing can be saved or deleted from this form.
                Button1.Enabled = False
            End If
        ElseIf Len(category) > 0 Then
            ' Setting the index raises SelectedIndexChanged, which fills TextBox1 with the next
            ' free number of that type for preview. Len of Nothing is 0, so without setCategory
            ' nothing is preselected.
            ComboBox1.SelectedIndex = ComboBox1.FindStringExact(category)
        End If
    End Sub

    ''' <summary>
    ''' The next id of a type is the highest id inside its AccountDefinition qry1 range plus one,
    ''' or the range start plus one while the range is empty: "id BETWEEN 20000 AND 29999" gives
    ''' 20001, then 20002.
    ''' </summary>
    Private Function NewAccountId() As Integer
        ' Looks up the qry1 value of the selected type, matched on its title.
        Dim qry1 As String = helper.common.Common.AccountTypeParameter(ComboBox1.Text, "title", "qry1")
        ' A type without a range yields 0 as the new id.
        If Len(qry1) = 0 Then Return 0
        ' qry1 is placed as written into the WHERE clause. TOP 1 with ORDER BY id DESC returns the
        ' highest id already in the range.
        Dim dv As DataView = _db.SQLtoDataView("SELECT TOP 1 id FROM tblaccounts WHERE " & qry1 & " ORDER BY id DESC", Nothing)
        If dv.Count > 0 Then
            Return Val(dv(0)("id").ToString) + 1
        End If
        Return Val(System.Text.RegularExpressions.Regex.Match(qry1, "\d+").Value) + 1
    End Function

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If btnStatus = "New" Then
            ' Only a preview: Button1_Click computes the number again at save time. An account of
            ' the same type added in between would make the saved number differ from the one
            ' shown.
            TextBox1.Text = NewAccountId()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If btnStatus = "Delete" Then
            ' Accounts have no IsDeleted column: one with live ledger rows, other than its rename rows, is kept.
            Dim cmdTran As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT TOP 1 id FROM tblTransactionAC WHERE AccID=@1 AND Coalesce(IsDeleted, 0) = 0 AND Type<>@2")
            cmdTran.Parameters.AddWithValue("@1", id)
            ' The same Type text that Edit writes for rename rows, so those rows alone do not
            ' block a delete.
            cmdTran.Parameters.AddWithValue("@2", "نام تبدیلی")
            Dim dvTran As DataView = _db.SQLtoDataView(cmdTran)
            If dvTran.Count > 0 Then
                MetroFramework.MetroMessageBox.Show(Me, "اس کھاتہ میں اندراج موجود ہیں۔ یہ کھاتہ ڈیلیٹ نہیں ہو سکتا", "ڈیلیٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If
            Dim cmdDelete As SqlClient.SqlCommand = _db.getConnectionCommand("DELETE FROM tblaccounts WHERE ID=@1")
            cmdDelete.Parameters.AddWithValue("@1", id)
            ' Its rename rows go with it, so a later account given this number starts with none.
            Dim cmdDeleteRenames As SqlClient.SqlCommand = _db.getConnectionCommand("DELETE FROM tblTransactionAC WHERE AccID=@1 AND Type=@2")
            cmdDeleteRenames.Parameters.AddWithValue("@1", id)
            cmdDeleteRenames.Parameters.AddWithValue("@2", "نام تبدیلی")
            ' The rename rows are removed first, then the account row. When the call returns
            ' False, the form stays open.
            If _db.ExecuteConnectionCommand(New List(Of SqlClient.SqlCommand) From {cmdDeleteRenames, cmdDelete}) Then
                MetroFramework.MetroMessageBox.Show(Me, "کھاتہ نمبر " & id & " " & TextBox2.Text, "ڈیلیٹ ہو چکا ہے", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
            ' Delete never reaches the validation or the save code below.
            Exit Sub
        End If

        ' These checks apply to New and Edit only.
        If ComboBox1.SelectedIndex < 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "کھاتہ کی قسم سلیکٹ کریں", "کھاتہ کی قسم", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If
        ' The trimmed title needs at least two characters: "A" is refused, "AB" passes.
        If Len(Trim(TextBox2.Text)) < 2 Then
            MetroFramework.MetroMessageBox.Show(Me, "کھاتہ کے نام کا اندراج کریں", "کھاتہ کا نام", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If

        ' AcTitleEng holds the roman spelling of the title, which the account searches also match.
        Dim TitleEng As String = helper.common.Common.UrduConversion.toRoman(Trim(TextBox2.Text))

        If btnStatus = "New" Then
            ' The number is taken fresh here rather than from TextBox1; see the preview note in
            ' ComboBox1_SelectedIndexChanged.
            id = NewAccountId()
            ' Type stores the selected title text, which Load later matches with FindStringExact.
            ' Type1, Type2 and obalance start at 0.
            Dim cmdNew As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblaccounts(ID,AcTitle,AcTitleEng,Type,Address,City,PhoneNo,MobileNo,Type1,Type2,obalance) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,0,0,0)")
            cmdNew.Parameters.AddWithValue("@1", id)
            cmdNew.Parameters.AddWithValue("@2", Trim(TextBox2.Text))
            cmdNew.Parameters.AddWithValue("@3", TitleEng)
            cmdNew.Parameters.AddWithValue("@4", ComboBox1.Text)
            cmdNew.Parameters.AddWithValue("@5", Trim(TextBox3.Text))
            cmdNew.Parameters.AddWithValue("@6", Trim(TextBox4.Text))
            cmdNew.Parameters.AddWithValue("@7", Trim(TextBox5.Text))
            cmdNew.Parameters.AddWithValue("@8", Trim(TextBox6.Text))
            If _db.ExecuteConnectionCommand(cmdNew) Then
                MetroFramework.MetroMessageBox.Show(Me, Trim(TextBox2.Text) & " کا کھاتہ نمبر " & id, "محفوظ ہو چکا ہے۔ کھاتہ نمبر نوٹ کر لیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If

        If btnStatus = "Edit" Then
            ' Type is left out because the account type is fixed on edit.
            Dim cmdEdit As SqlClient.SqlCommand = _db.getConnectionCommand("UPDATE tblaccounts SET AcTitle=@1,AcTitleEng=@2,Address=@3,City=@4,PhoneNo=@5,MobileNo=@6 WHERE ID=@7")
            cmdEdit.Parameters.AddWithValue("@1", Trim(TextBox2.Text))
            cmdEdit.Parameters.AddWithValue("@2", TitleEng)
            cmdEdit.Parameters.AddWithValue("@3", Trim(TextBox3.Text))
            cmdEdit.Parameters.AddWithValue("@4", Trim(TextBox4.Text))
            cmdEdit.Parameters.AddWithValue("@5", Trim(TextBox5.Text))
            cmdEdit.Parameters.AddWithValue("@6", Trim(TextBox6.Text))
            cmdEdit.Parameters.AddWithValue("@7", id)
            If _db.ExecuteConnectionCommand(cmdEdit) Then
                ' A rename leaves a zero-amount ledger row "پرانا نام <old title>", which the
                ' renamed-accounts list of frmAccounts prints.
                If Trim(TextBox2.Text) <> OldTitle Then
                    _db.VoucherSingelEntry("new", Now.Date, "نام تبدیلی", "", New helper.dbcontroller.VoucherEntry(0, id, "پرانا نام " & OldTitle, 0, 0))
                End If
                MetroFramework.MetroMessageBox.Show(Me, Trim(TextBox2.Text) & " کا کھاتہ نمبر " & id, "تبدیل ہو چکا ہے", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
End Class
