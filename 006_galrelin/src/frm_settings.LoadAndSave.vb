' Edits the application's stored settings: on load each value is read through DefaultRefValue with
' a fallback and shown in its control, and Button1 turns every control back into a value and
' writes them all at once. The save path appends one statement per setting key, built by
' helper.common.DefaultRefPreparedStatement, to a single SQL string, wraps it in one SqlCommand
' from db and runs it once. Load and save share the key names and most fallbacks, so a key added
' to one handler needs the same key in the other or it is never shown or never written. Saving is
' allowed only for the "admin" database user who also passes the edit permission check; Button3
' closes without writing anything.
Partial Public Class frm_settings
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Shows every stored value that Button1 saves, in the control it is saved from. An empty
    ''' setting shows the value Button1 would save for it.
    ''' </summary>
    Private Sub frm_settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Theme and Style are copied from the shared helper.common.Common values, so the form
        ' takes whatever theme and style are set there when it opens.
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style

        ' On/off settings are stored as 1 or 0. Val turns the stored text into a number, so a
        ' missing or non-numeric value such as "" gives 0 and leaves the box unchecked; only a
        ' value equal to 1 checks it.
        CheckBox15.Checked = IIf(Val(DefaultRefValue("AdminPasswordSecurity", "")) = 1, True, False)
        CheckBox16.Checked = IIf(Val(DefaultRefValue("daily_summery_ask_recalculate", "")) = 1, True, False)
        ' A stored code of 2, 3 or 4 picks the matching button. Any other value, such as the
        ' fallback "1", 0 or 7, falls to Case Else and checks button 1, which matches Button1
        ' saving 1 when no other button is checked.
        Select Case Val(DefaultRefValue("AdminPasswordSecurityCode", "1"))
            Case 2 : AdminPasswordRadioButton2.Checked = True
            Case 3 : AdminPasswordRadioButton3.Checked = True
            Case 4 : AdminPasswordRadioButton4.Checked = True
            Case Else : AdminPasswordRadioButton1.Checked = True
        End Select
        CheckBox14.Checked = IIf(Val(DefaultRefValue("BillAdvRecivedAmount", "")) = 1, True, False)
        CheckBox10.Checked = IIf(Val(DefaultRefValue("ReportDirectPrint", "")) = 1, True, False)
        CheckBox11.Checked = IIf(Val(DefaultRefValue("ReportViewTypePDF", "")) = 1, True, False)
        CheckBox13.Checked = IIf(Val(DefaultRefValue("PaymentDateReminder", "")) = 1, True, False)
        CheckBox12.Checked = IIf(Val(DefaultRefValue("NotProperRecovery", "")) = 1, True, False)
        ' Shown as raw text with an empty fallback, but Button1 stores Val of this box, so "7
        ' days" is saved as 7 and an empty box as 0.
        TextBox8.Text = DefaultRefValue("defalt_lits_prev_days", "")
        ' The fallback 40 is also what Button1 saves when this box does not parse to a positive
        ' number.
        TextBox2.Text = DefaultRefValue("TotalKgInMun", "40")

        ' Each account picker's fallback id is repeated in Button1. For example, an unset
        ' Recived_cash_account shows "10001", and a picker left empty (Val 0) is saved as "10001"
        ' again.
        CtlAccountPicker1.id = DefaultRefValue("Recived_cash_account", "10001")
        CtlAccountPicker2.id = DefaultRefValue("Payment_cash_account", "10001")
        CtlAccountPicker3.id = DefaultRefValue("Wages_account", "80602")
        CtlAccountPicker4.id = DefaultRefValue("CrDrNote_account", "30101")
        TextBox1.Text = DefaultRefValue("SalecommText", "نگیانہ")
        TextBox9.Text = DefaultRefValue("sRoundValue", "")

        CheckBox6.Checked = IIf(Val(DefaultRefValue("custom_group_list", "")) = 1, True, False)
        CheckBox7.Checked = IIf(Val(DefaultRefValue("sale_text_messages", "")) = 1, True, False)
        CheckBox1.Checked = IIf(Val(DefaultRefValue("SaleAsSupply", "")) = 1, True, False)
        ' Combo and group texts are copied as raw text in both directions with no fallback on
        ' save, so clearing one stores an empty value.
        ComboBox1.Text = DefaultRefValue("sale_as_supply_group1", "")
        ComboBox2.Text = DefaultRefValue("sale_as_supply_group2", "")
        ComboBox3.Text = DefaultRefValue("sale_as_supply_group3", "")
        ComboBox4.Text = DefaultRefValue("sale_as_supply_group4", "")

        CtlAccountPicker21.id = DefaultRefValue("Sale_Cash_Account", "80651")
        CtlAccountPicker22.id = DefaultRefValue("Sale_Credit_Account", "80652")
        CtlAccountPicker23.id = DefaultRefValue("Sale_Comm_Cash_Account", "80653")
        CtlAccountPicker24.id = DefaultRefValue("Sale_Comm_Credit_Account", "80654")
        CheckBox2.Checked = IIf(Val(DefaultRefValue("smarketfee", "")) = 1, True, False)
        CtlAccountPicker25.id = DefaultRefValue("smarketfee_account", "80655")

        CtlAccountPicker30.id = DefaultRefValue("bakri_cash_account", "10001")

        ' There is no Case Else, so a stored 0, an empty value or anything outside 1 to 6 leaves
        ' every group box unchecked. Button1 then saves 0 unless the user checks one.
        Select Case Val(DefaultRefValue("default_group_number", ""))
            Case 1 : CheckBoxGroup1.Checked = True
            Case 2 : CheckBoxGroup2.Checked = True
            Case 3 : CheckBoxGroup3.Checked = True
            Case 4 : CheckBoxGroup4.Checked = True
            Case 5 : CheckBoxGroup5.Checked = True
            Case 6 : CheckBoxGroup6.Checked = True
        End Select
        TextBoxGroup1.Text = DefaultRefValue("NoteBookNameGroup1", "")
        TextBoxGroup2.Text = DefaultRefValue("NoteBookNameGroup2", "")
        TextBoxGroup3.Text = DefaultRefValue("NoteBookNameGroup3", "")
        TextBoxGroup4.Text = DefaultRefValue("NoteBookNameGroup4", "")
        TextBoxGroup5.Text = DefaultRefValue("NoteBookNameGroup5", "")
        TextBoxGroup6.Text = DefaultRefValue("NoteBookNameGroup6", "")

        ' Only the exact text "asItem" selects RadioButton1. The fallback "asVender" and any other
        ' stored text select RadioButton2, which Button1 saves back as "asVender".
        If DefaultRefValue("gPurchaseCommType", "asVender") = "asItem" Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        TextBox10.Text = DefaultRefValue("pRoundValue", "")
        TextBox4.Text = DefaultRefValue("Bill_Expence_1_Caption", "مزدوری")
        TextBox5.Text = DefaultRefValue("Bill_Expence_2_Caption", "مارکیٹ فیس")
        TextBox6.Text = DefaultRefValue("Bill_Expence_3_Caption", "ڈاک تار")
        TextBox7.Text = DefaultRefValue("Bill_Expence_4_Caption", "دیگر خرچ")

        CtlAccountPicker6.id = DefaultRefValue("Bill_Vehicle_Rent_Account", "30661")
        CtlAccountPicker7.id = DefaultRefValue("Bill_Expence_1_Account", "80664")
        CtlAccountPicker8.id = DefaultRefValue("Bill_Expence_2_Account", "30662")
        CtlAccountPicker9.id = DefaultRefValue("Bill_Expence_3_Account", "30663")
        CtlAccountPicker10.id = DefaultRefValue("Bill_Expence_4_Account", "30664")
        CtlAccountPicker11.id = DefaultRefValue("Purc_Account", "80662")
        CtlAccountPicker12.id = DefaultRefValue("Purc_Net_Account", "80661")
        CtlAccountPicker13.id = DefaultRefValue("Purc_Commission_Account", "80663")
        CtlAccountPicker14.id = DefaultRefValue("Purc_Rate_def_Account", "80665")
        CtlAccountPicker15.id = DefaultRefValue("Purc_Commission_Return_Account", "80666")

        CheckBox4.Checked = IIf(Val(DefaultRefValue("m_charges", "")) = 1, True, False)
        CheckBox5.Checked = IIf(Val(DefaultRefValue("l_charges", "")) = 1, True, False)
        TextBox11.Text = DefaultRefValue("d_charges", "")

        CheckBox8.Checked = IIf(Val(DefaultRefValue("BillSaveTime_Payment", "")) = 1, True, False)
        CheckBox9.Checked = IIf(Val(DefaultRefValue("BillSaveTime_Auto_Print", "")) = 1, True, False)
        ' Button1 trims this text and keeps at most 28 characters of it, so a longer value shown
        ' here would be shortened on the next save.
        MetroComboBox1.Text = DefaultRefValue("BillSaveTime_Auto_PrintBillNo", "1")

        ' Setting Checked to the value it already has raises no CheckedChanged, so the picker is
        ' set here as well.
        CheckBox2_CheckedChanged(sender, e)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closes without saving, and any edits made on the form are discarded.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The market-fee account can be picked only while the market fee is on.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        CtlAccountPicker25.Enabled = CheckBox2.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The permission is built from the form's Tag. If _edit(True) returns False, the save ends
        ' before anything is written.
        Dim pass As helper.common.Permission = New helper.common.Permission(Me.Tag, 0)
        If Not pass._edit(True) Then Exit Sub
        ' Even with edit permission, only the database user named exactly "admin" may save. Anyone
        ' else gets pass.DisplayMessage, and the handler returns with the form still open.
        If Not helper.common._selected_db_user.username = "admin" Then
            pass.DisplayMessage()
            Exit Sub
        End If


        ' Every setting's statement text is appended here in order, so the whole form is written
        ' by one command rather than one round trip per key.
        Dim sqlcommand As String = ""
        ' Starts at 1, so if no admin-password button is checked the saved code is 1. The tests
        ' run in order and the last checked button wins; for example, buttons 2 and 4 both checked
        ' would give 4.
        Dim tempTop As Integer = 1
        If AdminPasswordRadioButton1.Checked = True Then tempTop = 1
        If AdminPasswordRadioButton2.Checked = True Then tempTop = 2
        If AdminPasswordRadioButton3.Checked = True Then tempTop = 3
        If AdminPasswordRadioButton4.Checked = True Then tempTop = 4


        ' Both IIf branches are constants, so checked stores 1 and unchecked stores 0, which
        ' matches the Val(...) = 1 test in Load.
        sqlcommand += helper.common.DefaultRefPreparedStatement("AdminPasswordSecurity", IIf(CheckBox15.Checked = True, 1, 0))

        sqlcommand += helper.common.DefaultRefPreparedStatement("daily_summery_ask_recalculate", IIf(CheckBox16.Checked = True, 1, 0))

        sqlcommand += helper.common.DefaultRefPreparedStatement("AdminPasswordSecurityCode", tempTop)

        sqlcommand += helper.common.DefaultRefPreparedStatement("BillAdvRecivedAmount", IIf(CheckBox14.Checked = True, 1, 0))

        sqlcommand += helper.common.DefaultRefPreparedStatement("ReportDirectPrint", IIf(CheckBox10.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("ReportViewTypePDF", IIf(CheckBox11.Checked = True, 1, 0))

        sqlcommand += helper.common.DefaultRefPreparedStatement("PaymentDateReminder", IIf(CheckBox13.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("NotProperRecovery", IIf(CheckBox12.Checked = True, 1, 0))
        ' Val keeps only the leading number, so "12abc" saves 12, and empty or non-numeric text
        ' saves 0.
        sqlcommand += helper.common.DefaultRefPreparedStatement("defalt_lits_prev_days", Val(TextBox8.Text))

        ' The test uses Val, but the stored value is the text as typed. "38.5" saves "38.5", while
        ' "", "0" or "-5" fall back to 40.
        sqlcommand += helper.common.DefaultRefPreparedStatement("TotalKgInMun", IIf(Val(TextBox2.Text) > 0, TextBox2.Text, 40))

        ' A picker whose id is empty, zero or non-numeric (Val not above 0) is saved with the same
        ' fallback account Load shows for a missing key, so an account key is never written blank.
        sqlcommand += helper.common.DefaultRefPreparedStatement("Recived_cash_account", IIf(Val(CtlAccountPicker1.id) > 0, CtlAccountPicker1.id, "10001"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Payment_cash_account", IIf(Val(CtlAccountPicker2.id) > 0, CtlAccountPicker2.id, "10001"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Wages_account", IIf(Val(CtlAccountPicker3.id) > 0, CtlAccountPicker3.id, "80602"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("CrDrNote_account", IIf(Val(CtlAccountPicker4.id) > 0, CtlAccountPicker4.id, "30101"))
        ' Only an empty box falls back to the default text. Text made of spaces has a length above
        ' 0 and is saved as it is.
        sqlcommand += helper.common.DefaultRefPreparedStatement("SalecommText", IIf(Len(TextBox1.Text) > 0, TextBox1.Text, "نگیانہ"))
        ' Rounding values are stored as raw text with no check, so whatever is typed, including
        ' nothing, is written.
        sqlcommand += helper.common.DefaultRefPreparedStatement("sRoundValue", TextBox9.Text)

        sqlcommand += helper.common.DefaultRefPreparedStatement("custom_group_list", IIf(CheckBox6.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("sale_text_messages", IIf(CheckBox7.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("SaleAsSupply", IIf(CheckBox1.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("sale_as_supply_group1", ComboBox1.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("sale_as_supply_group2", ComboBox2.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("sale_as_supply_group3", ComboBox3.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("sale_as_supply_group4", ComboBox4.Text)

        sqlcommand += helper.common.DefaultRefPreparedStatement("Sale_Cash_Account", IIf(Val(CtlAccountPicker21.id) > 0, CtlAccountPicker21.id, "80651"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Sale_Credit_Account", IIf(Val(CtlAccountPicker22.id) > 0, CtlAccountPicker22.id, "80652"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Sale_Comm_Cash_Account", IIf(Val(CtlAccountPicker23.id) > 0, CtlAccountPicker23.id, "80653"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Sale_Comm_Credit_Account", IIf(Val(CtlAccountPicker24.id) > 0, CtlAccountPicker24.id, "80654"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("smarketfee", IIf(CheckBox2.Checked = True, 1, 0))
        ' Saved whether or not the market fee is on, because a disabled picker still keeps and
        ' writes its id.
        sqlcommand += helper.common.DefaultRefPreparedStatement("smarketfee_account", IIf(Val(CtlAccountPicker25.id) > 0, CtlAccountPicker25.id, "80655"))

        sqlcommand += helper.common.DefaultRefPreparedStatement("bakri_cash_account", IIf(Val(CtlAccountPicker30.id) > 0, CtlAccountPicker30.id, "10001"))

        ' The Integer starts at 0, so with no group box checked default_group_number is saved as
        ' 0, which Load maps to no box checked.
        Dim tempInt As Integer
        ' These are check boxes tested in order, so if several are checked the highest-numbered
        ' one wins. For example, groups 2 and 5 checked save 5, and the next load checks only
        ' group 5.
        If CheckBoxGroup1.Checked = True Then tempInt = 1
        If CheckBoxGroup2.Checked = True Then tempInt = 2
        If CheckBoxGroup3.Checked = True Then tempInt = 3
        If CheckBoxGroup4.Checked = True Then tempInt = 4
        If CheckBoxGroup5.Checked = True Then tempInt = 5
        If CheckBoxGroup6.Checked = True Then tempInt = 6

        sqlcommand += helper.common.DefaultRefPreparedStatement("default_group_number", tempInt)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup1", TextBoxGroup1.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup2", TextBoxGroup2.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup3", TextBoxGroup3.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup4", TextBoxGroup4.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup5", TextBoxGroup5.Text)
        sqlcommand += helper.common.DefaultRefPreparedStatement("NoteBookNameGroup6", TextBoxGroup6.Text)

        ' There are only two states: RadioButton1 saves "asItem" and anything else saves
        ' "asVender", the same split Load applies.
        sqlcommand += helper.common.DefaultRefPreparedStatement("gPurchaseCommType", IIf(RadioButton1.Checked = True, "asItem", "asVender"))

        sqlcommand += helper.common.DefaultRefPreparedStatement("pRoundValue", TextBox10.Text)
        ' The caption fallbacks are the same texts Load shows for a missing key, so clearing a
        ' caption restores its default on the next save.
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_1_Caption", IIf(Len(TextBox4.Text) > 0, TextBox4.Text, "مزدوری"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_2_Caption", IIf(Len(TextBox5.Text) > 0, TextBox5.Text, "مارکیٹ فیس"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_3_Caption", IIf(Len(TextBox6.Text) > 0, TextBox6.Text, "ڈاک تار"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_4_Caption", IIf(Len(TextBox7.Text) > 0, TextBox7.Text, "دیگر خرچ"))

        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Vehicle_Rent_Account", IIf(Val(CtlAccountPicker6.id) > 0, CtlAccountPicker6.id, "30661"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_1_Account", IIf(Val(CtlAccountPicker7.id) > 0, CtlAccountPicker7.id, "80664"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_2_Account", IIf(Val(CtlAccountPicker8.id) > 0, CtlAccountPicker8.id, "30662"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_3_Account", IIf(Val(CtlAccountPicker9.id) > 0, CtlAccountPicker9.id, "30663"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Bill_Expence_4_Account", IIf(Val(CtlAccountPicker10.id) > 0, CtlAccountPicker10.id, "30664"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Purc_Account", IIf(Val(CtlAccountPicker11.id) > 0, CtlAccountPicker11.id, "80662"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Purc_Net_Account", IIf(Val(CtlAccountPicker12.id) > 0, CtlAccountPicker12.id, "80661"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Purc_Commission_Account", IIf(Val(CtlAccountPicker13.id) > 0, CtlAccountPicker13.id, "80663"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Purc_Rate_def_Account", IIf(Val(CtlAccountPicker14.id) > 0, CtlAccountPicker14.id, "80665"))
        sqlcommand += helper.common.DefaultRefPreparedStatement("Purc_Commission_Return_Account", IIf(Val(CtlAccountPicker15.id) > 0, CtlAccountPicker15.id, "80666"))

        sqlcommand += helper.common.DefaultRefPreparedStatement("m_charges", IIf(CheckBox4.Checked = True, 1, 0))
        sqlcommand += helper.common.DefaultRefPreparedStatement("l_charges", IIf(CheckBox5.Checked = True, 1, 0))
        ' Like the previous-days box, this is stored as Val of the text, so an empty box saves 0
        ' and "15 Rs" saves 15.
        sqlcommand += helper.common.DefaultRefPreparedStatement("d_charges", Val(TextBox11.Text))

        sqlcommand += helper.common.DefaultRefPreparedStatement("BillSaveTime_Payment", IIf(CheckBox8.Checked = True, 1, 0))

        sqlcommand += helper.common.DefaultRefPreparedStatement("BillSaveTime_Auto_Print", IIf(CheckBox9.Checked = True, 1, 0))

        Dim sBill As String
        ' The trimmed text is used when it is 28 characters or fewer; for example, " 3 " is saved
        ' as "3".
        sBill = helper.common.DefaultRefPreparedStatement("BillSaveTime_Auto_PrintBillNo", Trim(MetroComboBox1.Text))
        ' Length is counted after trimming, and longer text is cut to the first 28 characters of
        ' the box's text as entered. For example, a 35-character entry keeps only its first 28.
        If Len(Trim(MetroComboBox1.Text)) > 28 Then
            sBill = helper.common.DefaultRefPreparedStatement("BillSaveTime_Auto_PrintBillNo", MetroComboBox1.Text.Substring(0, 28))
        End If
        sqlcommand += sBill

        ' db.getConnectionCommand wraps the whole concatenated string in one SqlCommand, so all
        ' keys go to the server together in a single execution.
        Dim mycommand As SqlClient.SqlCommand = db.getConnectionCommand(sqlcommand)

        ' The form closes only when ExecuteConnectionCommand returns True. On False it stays open
        ' with every entry intact so the user can try again.
        If db.ExecuteConnectionCommand(mycommand) Then
            Me.Close()
        End If

    End Sub

End Class
