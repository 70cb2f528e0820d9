' Records one voucher as two linked entries, one for each of two accounts, and can also update or
' delete such a pair. Load sets up the two account pickers from the Account* properties. When
' AccountEditId is set, LoadDataforEditDelete fills the form from the two stored transaction rows
' and keeps their IDs in Account_TranId1/2. Button1_Click checks the input, turns the single
' amount into a credit/debit pair for each account according to AccountStrType, and passes both
' entries to _db.Voucher with the action that setParam chose. The update and delete calls use
' those stored IDs, so they rely on Load having run with a positive AccountEditId.
Imports galrelin.helper.dbcontroller
Imports galrelin.helper.common
Imports MetroFramework


''' <summary>
''' Voucher entry form. The caller sets the Account* properties and calls setParam before showing
''' it, because frmVouchersInput_Load reads those values.
''' </summary>
Public Class frmVouchersInput

    ''' <summary>
    ''' Set to True only after a new voucher is saved and confirmed. Button3 sets it back to False,
    ''' and update or delete leave it as it is.
    ''' </summary>
    Public SaveStatusForReopenForm As Boolean = False
    ''' <summary>
    ''' Read only in Load: the fields ending in 1 go to CtlAccountPicker1 and those ending in 2 go
    ''' to CtlAccountPicker2.
    ''' </summary>
    Private ListType1 As String = Nothing
    Private ListType2 As String = Nothing
    ''' <summary>
    ''' Description prefixes: TextBox1_KeyPress puts Text1 before the second picker's account name
    ''' in TextBox3, and Text2 before the first picker's account name in TextBox2.
    ''' </summary>
    Private Text1 As String = Nothing
    Private Text2 As String = Nothing
    Private Title1 As String = Nothing
    Private Title2 As String = Nothing
    ''' <summary>
    ''' When set, Load presets the matching picker to this account and disables it.
    ''' </summary>
    Private Account_Id1 As String = Nothing
    Private Account_Id2 As String = Nothing
    ''' <summary>
    ''' LoadDataforEditDelete uses Edit_id as the t.ID of the row for the second picker's side and
    ''' Edit_DocNo as the t.ID of the row for the first picker's side, unless the جنرل swap changes
    ''' them over.
    ''' </summary>
    Private Edit_id As String
    Private Edit_DocNo As String
    ''' <summary>
    ''' Stored row IDs filled by LoadDataforEditDelete; update and delete pass them as the entry
    ''' IDs, and they stay Nothing for a new voucher.
    ''' </summary>
    Private Account_TranId1 As String = Nothing
    Private Account_TranId2 As String = Nothing
    ''' <summary>
    ''' Chooses the credit/debit mapping in Button1_Click and the amount column in
    ''' LoadDataforEditDelete. It is separate from VoucherType, which only drives the layout in
    ''' Load.
    ''' </summary>
    Private strType As String = Nothing
    ''' <summary>
    ''' Holds the type passed to setParam. Button1_Click compares it case-sensitively against "New",
    ''' "update" and "Delete", so any other spelling makes Button1 do nothing after validation.
    ''' </summary>
    Private btnStatus As String
    Private id As String = Nothing
    Private VoucherType As String = Nothing

    ''' <summary>
    ''' Sets the action, the caption and the layout mode. In Delete mode every input is locked, so
    ''' the loaded values are sent back unchanged. Load runs later and overwrites Button1.ForeColor
    ''' with the theme colour.
    ''' </summary>
    Sub setParam(ByVal type As String, title As String, VoucherType As String, ByVal ref_id As Integer)
        btnStatus = type
        Me.Text = title
        Me.VoucherType = VoucherType
        id = ref_id
        If Not type = "New" Then
            If ref_id > 0 Then

            End If
        End If


        If type = "update" Then

            Button1.Text = "تبدیل کریں"
            Button1.ForeColor = Color.Green

        End If

        If type = "New" Then

            Button1.Text = "محفوظ کریں"
            Button1.ForeColor = Color.Blue
        End If

        If type = "Delete" Then

            Button1.Text = "ڈیلیٹ کریں"
            Button1.ForeColor = Color.Red

            CtlAccountPicker1.Enabled = False
            CtlAccountPicker2.Enabled = False
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            RadioButton3.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Applies the theme, sets up both pickers, switches to the single-account layout for "نوٹ",
    ''' and loads the stored rows only when Val(Edit_id) is positive; an empty or Nothing id gives 0
    ''' and skips the load.
    ''' </summary>
    Private Sub frmVouchersInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()

        Button1.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor

        Label1.ForeColor = Common.ThemeBackColor
        Label2.ForeColor = Common.ThemeBackColor
        Label3.ForeColor = Common.ThemeBackColor

        Label4.BackColor = Common.ThemeBackColor
        Label5.BackColor = Common.ThemeBackColor
        Label6.BackColor = Common.ThemeBackColor
        Label7.BackColor = Common.ThemeBackColor
        Label8.BackColor = Common.ThemeBackColor
        Label9.BackColor = Common.ThemeBackColor

        RadioButton1.ForeColor = Common.ThemeBackColor
        RadioButton2.ForeColor = Common.ThemeBackColor
        RadioButton3.ForeColor = Common.ThemeBackColor


        CtlAccountPicker2.MyParent = Me
        CtlAccountPicker1.MyParent = Me

        CtlAccountPicker2.ListType = ListType2
        CtlAccountPicker2.MyTitle = Title2
        CtlAccountPicker2.ShowAccountBalance = True
        ' A preset account can't be changed by the user, because the picker is disabled.
        If Not String.IsNullOrEmpty(Account_Id2) Then
            CtlAccountPicker2.id = Account_Id2
            CtlAccountPicker2.Enabled = False
        End If

        CtlAccountPicker1.ListType = ListType1
        CtlAccountPicker1.MyTitle = Title1
        CtlAccountPicker1.ShowAccountBalance = True
        If Not String.IsNullOrEmpty(Account_Id1) Then
            CtlAccountPicker1.id = Account_Id1
            CtlAccountPicker1.Enabled = False
        End If

        ' In "نوٹ" mode the first picker and TextBox3 are hidden; Button1_Click later copies
        ' TextBox2 into TextBox3, so both entries carry the same description.
        If VoucherType = "نوٹ" Then
            CtlAccountPicker1.Visible = False
            Label6.Visible = False
            Label5.Visible = False
            Label4.Visible = False
            Label3.Visible = False
            TextBox3.Visible = False
            Panel1.Visible = True
            Label2.Text = "وجہ اندارج (تفصیل، آپ یہ اندارج کیوںکر رہے ہیں)"
        End If

        If Val(Edit_id) > 0 Then
            LoadDataforEditDelete()

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        SaveStatusForReopenForm = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each of these properties only stores a backing field, and Load reads them, so values set
    ''' after the form has loaded don't reach the pickers.
    ''' </summary>
    Public Property AccountListType1() As String
        Get
            Return ListType1
        End Get
        Set(ByVal value As String)
            ListType1 = value
        End Set
    End Property

    Public Property AccountListType2() As String
        Get
            Return ListType2
        End Get
        Set(ByVal value As String)
            ListType2 = value
        End Set
    End Property

    Public Property AccountStrType() As String
        Get
            Return strType
        End Get
        Set(ByVal value As String)
            strType = value
        End Set
    End Property

    Public Property AccountText1() As String
        Get
            Return Text1
        End Get
        Set(ByVal value As String)
            Text1 = value
        End Set
    End Property

    Public Property AccountText2() As String
        Get
            Return Text2
        End Get
        Set(ByVal value As String)
            Text2 = value
        End Set
    End Property

    Public Property AccountTitle1() As String
        Get
            Return Title1
        End Get
        Set(ByVal value As String)
            Title1 = value
        End Set
    End Property

    Public Property AccountTitle2() As String
        Get
            Return Title2
        End Get
        Set(ByVal value As String)
            Title2 = value
        End Set
    End Property

    Public Property AccountId1() As String
        Get
            Return Account_Id1
        End Get
        Set(ByVal value As String)
            Account_Id1 = value
        End Set
    End Property

    Public Property AccountId2() As String
        Get
            Return Account_Id2
        End Get
        Set(ByVal value As String)
            Account_Id2 = value
        End Set
    End Property

    Public Property AccountEditId() As String
        Get
            Return Edit_id
        End Get
        Set(ByVal value As String)
            Edit_id = value
        End Set
    End Property

    Public Property AccountEditDocNo() As String
        Get
            Return Edit_DocNo
        End Get
        Set(ByVal value As String)
            Edit_DocNo = value
        End Set
    End Property

    ''' <summary>
    ''' Only '.', backspace and the digits 0–9 get through; every other key is marked handled.
    ''' Repeated dots are not blocked here, so "1.2.3" can be typed and is then rejected by TryParse
    ''' in Button1_Click.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        Select Case KeyAscii
            Case 46
            Case 8
            Case 48 To 57
            Case Else
                KeyAscii = 0
        End Select
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Runs on every key press, whether the key is accepted or not. A description of zero or
        ' one character is replaced with its prefix plus the opposite picker's account name, so
        ' typing the amount fills in both descriptions.
        If Len(TextBox2.Text) <= 1 Then
            TextBox2.Text = Text2 + " " + CtlAccountPicker1.account_name
        End If

        If Len(TextBox3.Text) <= 1 Then
            TextBox3.Text = Text1 + " " + CtlAccountPicker2.account_name
        End If
    End Sub

    ''' <summary>
    ''' Checks both pickers, then the amount and descriptions, then builds the two entries and calls
    ''' _db.Voucher with the action from btnStatus. The first failed check shows a message and
    ''' stops.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Credit2 As Double
        Dim Credit1 As Double
        Dim Debit2 As Double
        Dim Debit1 As Double
        Dim Amount As Double

        ' A picker id whose Val is 0 or less counts as not selected; the second account is checked
        ' before the first.
        If Val(CtlAccountPicker2.id) <= 0 Then
            MetroMessageBox.Show(Me, "دوسرا کھاتہ سلیکٹ کریں", "کھاتہ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If

        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroMessageBox.Show(Me, "پہلا کھاتہ سلیکٹ کریں", "کھاتہ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If
        ' The amount must parse as a Double and be at least 1. For example, "0.5" fails because
        ' Val gives 0.5, and "12x" fails TryParse even though Val gives 12. With RadioButton3
        ' checked, the amount and TextBox3 checks are skipped.
        If RadioButton3.Checked = False Then
            If Val(TextBox1.Text) < 1 OrElse Not Double.TryParse(TextBox1.Text, Amount) Then
                MetroMessageBox.Show(Me, "رقم کا درست اندراج کریں", "رقم کا اندراج", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If

            If Len(TextBox2.Text) < 3 Then
                MetroMessageBox.Show(Me, "کھاتہ کی تفصیل کا اندراج کریں", "کھاتہ تفصیل", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If

            If Len(TextBox3.Text) < 3 Then
                MetroMessageBox.Show(Me, "کھاتہ کی تفصیل کا اندراج کریں", "کھاتہ تفصیل", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If
        Else
            If Len(TextBox2.Text) < 3 Then
                MetroMessageBox.Show(Me, "کھاتہ کی تفصیل کا اندراج کریں", "کھاتہ تفصیل", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If
            TextBox3.Text = TextBox2.Text
        End If

        ' Maps one amount to two entries. With 500 under "جنرل", entry 2 gets Credit 500 and entry
        ' 1 gets Debit 500; under "وصولی" both are credits and under "ادائیگی" both are debits.
        ' Any strType not listed leaves all four values at zero.
        Select Case strType
            Case "وصولی"
                Credit2 = TextBox1.Text
                Debit2 = 0
                Credit1 = TextBox1.Text
                Debit1 = 0

            Case "ادائیگی"
                Credit2 = 0
                Debit2 = TextBox1.Text
                Credit1 = 0
                Debit1 = TextBox1.Text

            Case "جنرل", "اخراجات", "تنخواہ"
                Credit2 = TextBox1.Text
                Debit2 = 0
                Credit1 = 0
                Debit1 = TextBox1.Text
            ' RadioButton1 credits the second account and debits the first, RadioButton2 does the
            ' reverse, and RadioButton3 zeroes everything. If none of them is checked, all four
            ' values stay zero.
            Case "نوٹ"
                If RadioButton1.Checked = True Then
                    Credit2 = TextBox1.Text
                    Debit2 = 0
                    Credit1 = 0
                    Debit1 = TextBox1.Text
                End If
                If RadioButton2.Checked = True Then
                    Credit2 = 0
                    Debit2 = TextBox1.Text
                    Credit1 = TextBox1.Text
                    Debit1 = 0

                End If

                If RadioButton3.Checked = True Then
                    Credit2 = 0
                    Debit2 = 0
                    Credit1 = 0
                    Debit1 = 0

                End If
                TextBox3.Text = TextBox2.Text
        End Select


        ' A new voucher passes ID 0 for both entries, today's date, and the strType.
        If btnStatus = "New" Then
            Dim LastRowInserted As Integer = _db.Voucher("new", Now.Date.ToString("yyyy-MM-dd"), strType, "",
                                                         New VoucherEntry(0, Val(CtlAccountPicker2.id), TextBox2.Text, Credit2, Debit2),
                                                         New VoucherEntry(0, Val(CtlAccountPicker1.id), TextBox3.Text, Credit1, Debit1))

            ' A failed insert returns 0, and its error is in the error log.
            If LastRowInserted = 0 Then
                MetroMessageBox.Show(Me, "اندراج محفوظ نہیں ہوا۔ دوبارہ کوشش کریں", strType, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                Exit Sub
            End If
            ' The second account is shown with LastRowInserted and the first with the next number.
            ' The OK result converts to True, so the form closes with DialogResult.OK.
            If MetroMessageBox.Show(Me, CtlAccountPicker2.account_name + " کے کھاتہ کا اندراج نمبر " + LastRowInserted.ToString + vbLf + CtlAccountPicker1.account_name + " کا اندراج نمبر " + (LastRowInserted + 1).ToString, "محفوظ ہو چکا ہے۔ اندراج نمبر نوٹ کر لیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True) Then
                SaveStatusForReopenForm = True
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If

        ' Update sends the stored row IDs with today's date and the recomputed credit/debit
        ' values.
        If btnStatus = "update" Then
            Dim result As Integer
            result = _db.Voucher("update", Now.Date.ToString("yyyy-MM-dd"), strType, "",
                                    New VoucherEntry(Account_TranId2, Val(CtlAccountPicker2.id), TextBox2.Text, Credit2, Debit2),
                                    New VoucherEntry(Account_TranId1, Val(CtlAccountPicker1.id), TextBox3.Text, Credit1, Debit1))

            If MetroMessageBox.Show(Me, CtlAccountPicker1.account_name + " کے کھاتہ کا اندراج نمبر " + Account_TranId1 + vbLf + CtlAccountPicker2.account_name + " کا اندراج نمبر " + Account_TranId2, "تبدیل ہو چکا ہے۔ اندراج نمبر نوٹ کر لیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True) Then

                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        End If

        ' Delete sends the same shape of entries as update, built from the locked controls that
        ' LoadDataforEditDelete filled.
        If btnStatus = "Delete" Then
            Dim result As Integer
            result = _db.Voucher("delete", Now.Date.ToString("yyyy-MM-dd"), strType, "",
                                    New VoucherEntry(Account_TranId2, Val(CtlAccountPicker2.id), TextBox2.Text, Credit2, Debit2),
                                    New VoucherEntry(Account_TranId1, Val(CtlAccountPicker1.id), TextBox3.Text, Credit1, Debit1))

            If MetroMessageBox.Show(Me, CtlAccountPicker1.account_name + " کے کھاتہ کا اندراج نمبر " + Account_TranId1 + vbLf + CtlAccountPicker2.account_name + " کا اندراج نمبر " + Account_TranId2, "ڈیلیٹ ہو چکا ہے۔ اندراج نمبر نوٹ کر لیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True) Then

                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the two transaction rows by ID, decides which row belongs to which picker, and
    ''' restores the accounts, descriptions, amount and, for "نوٹ", the radio choice.
    ''' </summary>
    Private Sub LoadDataforEditDelete()

        Dim sql As String = "SELECT t.eDate, t.ID, t.DocNo, t.AccID, a.AcTitle, t.PayDesc, t.Debit, t.Credit, t.Type FROM tblAccounts a INNER JOIN tblTransactionAC t ON a.ID = t.AccID WHERE t.ID="
        ' Val keeps only the leading number, so only digits are appended to the query; Edit_DocNo
        ' is matched against t.ID, not against DocNo.
        Dim sql2 As String = sql & Val(Edit_id).ToString()
        Dim sql1 As String = sql & Val(Edit_DocNo).ToString()

        Dim view2 As DataView = _db.SQLtoDataView(sql2, Nothing)
        Dim view1 As DataView = _db.SQLtoDataView(sql1, Nothing)

        ' Both rows must exist; otherwise a message is shown and the fields keep what Load set.
        ' Because `And` is not short-circuiting, both counts are always read.
        If view2.Count > 0 And view1.Count > 0 Then
            Dim viewtemp As DataView

            ' For "جنرل", the two rows swap sides when the Edit_DocNo row holds a debit greater
            ' than zero.
            If strType = "جنرل" Then
                If Val(view1.Item(0)("Debit").ToString) > 0 Then
                    viewtemp = view1
                    view1 = view2
                    view2 = viewtemp
                End If
            End If

            Account_TranId1 = view1.Item(0)("ID").ToString
            CtlAccountPicker1.id = view1.Item(0)("AccID").ToString
            CtlAccountPicker1.account_name = view1.Item(0)("AcTitle").ToString
            TextBox3.Text = view1.Item(0)("PayDesc").ToString

            Account_TranId2 = view2.Item(0)("ID").ToString
            CtlAccountPicker2.id = view2.Item(0)("AccID").ToString
            CtlAccountPicker2.account_name = view2.Item(0)("AcTitle").ToString
            TextBox2.Text = view2.Item(0)("PayDesc").ToString

            ' Which column refills TextBox1 depends on strType; every case reads from the second
            ' picker's row.
            Select Case strType
                Case "وصولی"
                    TextBox1.Text = view2.Item(0)("Debit").ToString
                Case "ادائیگی"
                    TextBox1.Text = view2.Item(0)("Credit").ToString
                Case "جنرل", "اخراجات", "تنخواہ"
                    TextBox1.Text = view2.Item(0)("Debit").ToString
                Case "نوٹ"
                    ' A credit selects RadioButton2 and a debit selects RadioButton1; if both are
                    ' positive, the debit is applied last and wins. When neither is positive,
                    ' RadioButton3 is checked.
                    If Val(view2.Item(0)("Credit").ToString) > 0 Then
                        TextBox1.Text = view2.Item(0)("Credit").ToString
                        RadioButton2.Checked = True
                    End If
                    If Val(view2.Item(0)("Debit").ToString) > 0 Then
                        TextBox1.Text = view2.Item(0)("Debit").ToString
                        RadioButton1.Checked = True
                    End If
                    If Val(view2.Item(0)("Credit").ToString) <= 0 And Val(view2.Item(0)("Debit").ToString) <= 0 Then
                        TextBox1.Text = view2.Item(0)("Debit").ToString
                        RadioButton3.Checked = True
                    End If
            End Select

        Else
            MetroMessageBox.Show(Me, "ریکارڈ موجود نہیں۔ دوبارہ کوشش کریں", strType, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
        End If

    End Sub

End Class
