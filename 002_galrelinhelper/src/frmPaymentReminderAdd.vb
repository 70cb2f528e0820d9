' Dialog that creates or edits one row of tblTaskReminders. A caller may preset the date, the
' account or an existing reminder id before showing it. Load then applies the preset account and
' limits dates only for new reminders. Saving validates the input and runs an INSERT or an UPDATE
' depending on ReminderId, then returns DialogResult.OK.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.Control
Imports galrelin.helper.common

Public Class frmPaymentReminderAdd
    Dim aId As Integer = 0
    Dim ReminderId As Integer = 0

    Public Sub setDate(d As DateTime)
        dtp1.Value = d
    End Sub

    Public Sub loadId(AccId As Integer)
        ' Zero or negative ids are ignored, leaving no preset account.
        If AccId > 0 Then aId = AccId
    End Sub

    ''' <summary>
    ''' Fills the form from the row with this id and sets ReminderId only if the row exists, which
    ''' switches saving to UPDATE.
    ''' </summary>
    Public Sub EditReminder(id As Integer)
        Dim sql As String = "SELECT * FROM tblTaskReminders a WHERE id =" & id & ";"
        Dim dt1 As DataView = _db.SQLtoDataView(sql, Nothing)
        If dt1.Count > 0 Then
            ReminderId = id
            aId = dt1(0).Item("AccID").ToString
            dtp1.Value = dt1(0).Item("eDate").ToString
            TextBox1.Text = dt1(0).Item("Comment").ToString
            ' An unknown type code leaves every radio button as it was.
            Select Case dt1(0).Item("Type").ToString
                Case "REC"
                    RadioButton1.Checked = True
                Case "PAY"
                    RadioButton2.Checked = True
                Case "OTH"
                    RadioButton3.Checked = True
            End Select
        End If
    End Sub

    Private Sub frmPaymentReminderAdd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = Common.StyleManager
        Button1.ForeColor = ThemeBackColor
        Button3.ForeColor = ThemeBackColor
        Label3.ForeColor = ThemeBackColor
        Label4.ForeColor = ThemeBackColor
        Label5.ForeColor = ThemeBackColor
        RadioButton1.ForeColor = ThemeBackColor
        RadioButton2.ForeColor = ThemeBackColor
        RadioButton3.ForeColor = ThemeBackColor
        dtp1.CalendarTitleBackColor = ThemeBackColor
        dtp1.ShowCheckBox = False
        CtlAccountPicker2.MyParent = Me
        CtlAccountPicker2.ListType = "Payroll Payable Receivable PayableReceivable"
        CtlAccountPicker2.MyTitle = "وعدہ/یاداشت کھاتہ دار"
        CtlAccountPicker2.ShowAccountBalance = True
        If aId > 0 Then CtlAccountPicker2.id = aId
        ' Edited reminders skip the lower limit, so their stored date is shown as is. Saving still
        ' rejects past dates.
        If ReminderId <= 0 Then dtp1.MinDate = Today()
    End Sub

    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp1.ValueChanged
        If dtp1.Checked = False Then
            TextBox1.Enabled = False
        Else
            TextBox1.Enabled = True
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Val gives 0 for an empty or non-numeric picker id, which counts as no account.
        Dim AccId As Integer = Val(Trim(CtlAccountPicker2.id))

        ' Defaults to Yes, so a save with an account chosen needs no confirmation.
        Dim rt As DialogResult = DialogResult.Yes

        If Now.Date > dtp1.Value.Date Then
            MetroFramework.MetroMessageBox.Show(Me, "آپ پرانی تاریخ میں اندارج نہیں کر سکتے", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Rejects the input only when both the account and the comment are missing.
        If AccId = 0 And Len(Trim(TextBox1.Text)) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "آپ نے  کھاتہ کا انتخاب نہیں کیا اور نہ کوئی تفصیل لکھی ہے۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Example: account 0 and comment "x" asks for confirmation. Answering No saves nothing and
        ' leaves the form open.
        If AccId = 0 Then rt = MetroFramework.MetroMessageBox.Show(Me, "کیا آپ کھاتہ کا انتخاب نہیں کرنا چاہتے؟", "نوٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If rt = DialogResult.Yes Then
            Dim sql As String = "INSERT INTO tblTaskReminders(Type,AccID,eDate,Comment) VALUES(@1,@2,@3,@4)"
            ' ReminderId is positive only after EditReminder found a row.
            If ReminderId > 0 Then
                sql = "UPDATE tblTaskReminders SET Type=@1,AccID=@2,eDate=@3,Comment=@4 WHERE id=" & Val(ReminderId)
            End If
            Dim cmd As SqlCommand = _db.getConnectionCommand(sql)
            ' Maps the radio buttons to REC, PAY or OTH. With none checked, an empty string is
            ' stored.
            cmd.Parameters.AddWithValue("@1", IIf(RadioButton1.Checked, "REC", IIf(RadioButton2.Checked, "PAY", IIf(RadioButton3.Checked, "OTH", ""))))
            cmd.Parameters.AddWithValue("@2", AccId)
            ' Stores the date as yyyy-MM-dd text and drops the time of day.
            cmd.Parameters.AddWithValue("@3", dtp1.Value.Date.ToString("yyyy-MM-dd"))
            cmd.Parameters.AddWithValue("@4", Trim(TextBox1.Text))
            If _db.ExecuteConnectionCommand(cmd) Then
                If MetroFramework.MetroMessageBox.Show(Me, "وعدہ/یاداشت محفوظ ہو گیا۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Warning) Then
                    ' OK tells the caller that a row was written.
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            End If
        End If

    End Sub

End Class
