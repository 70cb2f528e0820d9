''' <summary>
''' Adds, changes or deletes one tblproducts row for frmItem (setParam, then ShowDialog = OK after a save).
''' </summary>
Public Class frmItemCreate
    ''' <summary>
    ''' "New", "Update" or "Delete", as frmItem passes it.
    ''' </summary>
    Private mode As String = "New"
    ''' <summary>
    ''' The row being changed or deleted; 0 for a new item.
    ''' </summary>
    Private ItemId As Integer = 0

    Public Sub setParam(ByVal type As String, ByVal title As String, ByVal sId As String)
        mode = type
        Me.Text = title
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        If mode <> "New" Then
            ItemId = Val(sId)
            Dim cmd As SqlClient.SqlCommand = common.Common._db.getConnectionCommand("SELECT * FROM tblproducts WHERE ID=@1")
            cmd.Parameters.AddWithValue("@1", ItemId)
            Dim dt As New DataTable
            Try
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            Catch ex As Exception
                log.log.WriteError(ex.ToString)
            End Try
            If dt.Rows.Count > 0 Then
                Dim r As DataRow = dt.Rows(0)
                TextBox1.Text = r("ID").ToString
                TextBox2.Text = r("pTitle").ToString
                TextBox3.Text = r("Packing").ToString
                TextBox4.Text = r("pGroup").ToString
                RadioButton1.Checked = (Val(r("CommType").ToString) <> 2)
                RadioButton2.Checked = (Val(r("CommType").ToString) = 2)
                CheckBox1.Checked = (Val(r("ScommType").ToString) = 1)
                TextBox5.Text = r("ScommNet").ToString
                TextBox6.Text = r("ScommCr").ToString
                TextBox7.Text = r("PurcComm").ToString
                TextBox8.Text = r("SaleComm").ToString
                ' Amount types 1 to 3 are the list positions 0 to 2.
                If Val(r("PAmountType").ToString) >= 1 And Val(r("PAmountType").ToString) <= 3 Then ComboBox1.SelectedIndex = Val(r("PAmountType").ToString) - 1
                If Val(r("SAmountType").ToString) >= 1 And Val(r("SAmountType").ToString) <= 3 Then ComboBox2.SelectedIndex = Val(r("SAmountType").ToString) - 1
                TextBox9.Text = r("Dexp").ToString
                TextBox10.Text = r("smarketfee").ToString
            Else
                ItemId = 0
            End If
        End If
        If mode = "Delete" Then
            Panel1.Enabled = False
            For Each c As Control In Me.Controls
                If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then c.Enabled = False
            Next
            Button1.Text = "ڈیلیٹ"
        End If
    End Sub

    Private Sub frmItemCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = common.Common.StyleManager
        Button1.ForeColor = common.Common.ThemeBackColor
        For Each c As Control In Me.Controls
            If TypeOf c Is Label Then c.ForeColor = common.Common.ThemeBackColor
        Next
        RadioButton1.ForeColor = common.Common.ThemeBackColor
        RadioButton2.ForeColor = common.Common.ThemeBackColor
        CheckBox1.ForeColor = common.Common.ThemeBackColor
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If mode = "Delete" Then
            DeleteItem()
        Else
            SaveItem()
        End If
    End Sub

    Private Sub SaveItem()
        If mode <> "New" And ItemId <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "ریکارڈ موجود نہیں۔ دوبارہ کوشش کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Len(Trim(TextBox2.Text)) < 2 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کے نام کا درست اندراج کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            TextBox2.Focus()
            Exit Sub
        End If
        For Each t As TextBox In {TextBox5, TextBox6, TextBox7, TextBox8, TextBox10}
            If Trim(t.Text) <> "" And Not IsNumeric(Trim(t.Text)) Then
                MetroFramework.MetroMessageBox.Show(Me, "رقم کا درست اندراج کریں", "رقم کا اندراج", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                t.Focus()
                Exit Sub
            End If
        Next

        ' The same name and packing may not be entered twice.
        Dim chk As SqlClient.SqlCommand = common.Common._db.getConnectionCommand("SELECT COUNT(*) FROM tblproducts WHERE pTitle=@1 AND Coalesce(Packing,N'')=@2 AND ID<>@3")
        chk.Parameters.AddWithValue("@1", Trim(TextBox2.Text))
        chk.Parameters.AddWithValue("@2", Trim(TextBox3.Text))
        chk.Parameters.AddWithValue("@3", ItemId)
        If common.Common._db.ExecuteConnectionCommand(chk, True) > 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کا اندارج پہلے سے موجود ہے تبدیل کریں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        Dim sql As String = "UPDATE tblproducts SET pTitle=@1,Packing=@2,pGroup=@3,CommType=@4,ScommType=@5,ScommNet=@6,ScommCr=@7,PurcComm=@8,SaleComm=@9,PAmountType=@10,SAmountType=@11,Dexp=@12,smarketfee=@13 WHERE ID=@0"
        If mode = "New" Then
            ' The next code is the highest code plus one, or 1 for the first item.
            Dim dv As DataView = common.Common._db.SQLtoDataView("SELECT TOP 1 ID FROM tblproducts ORDER BY ID DESC")
            ItemId = If(dv.Count > 0, Val(dv(0).Item("ID").ToString) + 1, 1)
            sql = "INSERT INTO tblproducts(ID,pTitle,Packing,pGroup,CommType,ScommType,ScommNet,ScommCr,PurcComm,SaleComm,PAmountType,SAmountType,Dexp,smarketfee) VALUES(@0,@1,@2,@3,@4,@5,@6,@7,@8,@9,@10,@11,@12,@13)"
        End If
        Dim cmd As SqlClient.SqlCommand = common.Common._db.getConnectionCommand(sql)
        cmd.Parameters.AddWithValue("@0", ItemId)
        cmd.Parameters.AddWithValue("@1", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@2", Trim(TextBox3.Text))
        cmd.Parameters.AddWithValue("@3", Trim(TextBox4.Text))
        cmd.Parameters.AddWithValue("@4", IIf(RadioButton2.Checked, 2, 1))
        cmd.Parameters.AddWithValue("@5", IIf(CheckBox1.Checked, 1, 0))
        cmd.Parameters.AddWithValue("@6", Val(Trim(TextBox5.Text)))
        cmd.Parameters.AddWithValue("@7", Val(Trim(TextBox6.Text)))
        cmd.Parameters.AddWithValue("@8", Val(Trim(TextBox7.Text)))
        cmd.Parameters.AddWithValue("@9", Val(Trim(TextBox8.Text)))
        cmd.Parameters.AddWithValue("@10", ComboBox1.SelectedIndex + 1)
        cmd.Parameters.AddWithValue("@11", ComboBox2.SelectedIndex + 1)
        cmd.Parameters.AddWithValue("@12", Trim(TextBox9.Text))
        cmd.Parameters.AddWithValue("@13", Val(Trim(TextBox10.Text)))
        If common.Common._db.ExecuteConnectionCommand(cmd) Then
            Dim msg As String = If(mode = "New", "اشیاء نمبر " & ItemId & vbLf & "ریکارڈ محفوظ ہو گیا ہے", "ریکارڈ تبدیل ہو گیا ہے")
            MetroFramework.MetroMessageBox.Show(Me, msg, "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        ElseIf mode = "New" Then
            ItemId = 0
        End If
    End Sub

    Private Sub DeleteItem()
        If ItemId <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "ریکارڈ موجود نہیں۔ دوبارہ کوشش کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If MetroFramework.MetroMessageBox.Show(Me, "کیا آپ اشیاء نمبر " & ItemId & " ڈیلیٹ کرنا چاہتے ہیں ", "ڈیلیٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, True) <> DialogResult.Yes Then Exit Sub
        Dim cmd As SqlClient.SqlCommand = common.Common._db.getConnectionCommand("DELETE FROM tblproducts WHERE ID=@1")
        cmd.Parameters.AddWithValue("@1", ItemId)
        If common.Common._db.ExecuteConnectionCommand(cmd) Then
            MetroFramework.MetroMessageBox.Show(Me, "ریکارڈ ڈلیٹ ہو گیا ہے۔ ", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, True)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub
End Class
