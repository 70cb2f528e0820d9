' Shows a daily sale list of customer accounts in a grid, lets the user flag accounts in column 6,
' and prints one of several report layouts. Settings are read once into fields when the form is
' created and restore the list type, order and option checkboxes on load, and UpdateValue writes
' them back on each handled control change. Choosing a list type or an area fills the grid through
' AccountListDailySaleSummary and PopulateGrid, and ticking column 6 writes Type2 to tblAccounts
' and logs the change. The print button runs LongRunningTask under a wait dialog. That task
' rebuilds tblsalesummery from fvMarket.AghraiReportData, packing one to three accounts per table
' row, then picks a report layout on the UI thread from the checkbox combination, and ReportView
' is shared by most layouts.
Imports galrelin.helper
Imports galrelin.helper.common
Imports galrelin.helper.Viewer

Public Class frm_rpt_DailySaleSummary
    ''' <summary>
    ''' Each flag field turns a stored setting into a Boolean through Val: "1" gives True, while an
    ''' empty or missing value gives Val 0 and so False. These fields are set only here, when the
    ''' form instance is created; UpdateValue writes the settings store but never these fields.
    ''' </summary>
    Dim SaleAsSupply As Boolean = IIf(Val(Common.DefaultRefValue("SaleAsSupply", "")) = 1, True, False)
    Dim SaleAsSupplyGroupName As String = Common.DefaultRefValue("sale_as_supply_group%", "")
    ''' <summary>
    ''' When custom_group_list is set, Load fills ComboBox2, and listing or printing requires a
    ''' group text of at least two characters.
    ''' </summary>
    Dim custom_group_list As Boolean = IIf(Val(Common.DefaultRefValue("custom_group_list", "")) = 1, True, False)
    ''' <summary>
    ''' Header text for grid column 3, taken from settings.
    ''' </summary>
    Dim SalecommText As String = (Common.DefaultRefValue("SalecommText", ""))

    ''' <summary>
    ''' These three flags restore CheckBox1, CheckBox3 and CheckBox2 on load.
    ''' </summary>
    Dim ItemMarkedList As Boolean = IIf(Val(Common.DefaultRefValue("DailySale_ItemMarkedList", "")) = 1, True, False)
    Dim ItemCityGroupList As Boolean = IIf(Val(Common.DefaultRefValue("DailySale_ItemCityGroupList", "")) = 1, True, False)
    Dim ItemWithZeroBalance As Boolean = IIf(Val(Common.DefaultRefValue("DailySale_ItemWithZeroBalance", "")) = 1, True, False)

    ''' <summary>
    ''' ItemListType and ItemListOrder hold the stored words ALL/SPECIAL/CITY and NAME/CODE/BALANCE.
    ''' Load checks the matching radio button, and an unrecognised value leaves that group
    ''' unchecked.
    ''' </summary>
    Dim ItemListType As String = Common.DefaultRefValue("DailySale_ListType", "")
    Dim ItemListOrder As String = Common.DefaultRefValue("DailySale_ListOrder", "")
    Dim custom_group_name As String = Common.DefaultRefValue("custom_group_name", "")
    Dim City_Name As String = Common.DefaultRefValue("DailySale_City_Name", "")
    Dim DailySale_SheetFontBold As Boolean = IIf(Val(Common.DefaultRefValue("DailySale_SheetFontBold", "")) = 1, True, False)
    ''' <summary>
    ''' Holds the area value sent to the settings store: a single trimmed city name, or for a
    ''' multi-area pick a comma-joined list of B!name! tokens. The caption field keeps the plain
    ''' names for the report heading. Both start empty, so UpdateValue saves an empty area until
    ''' ComboBox1 sets one.
    ''' </summary>
    Dim DailySale_City_Name As String = ""
    Dim DailySale_City_Name_Caption As String = ""
    ''' <summary>
    ''' Save value in DefaultRefValue
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UpdateValue(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton4.CheckedChanged, RadioButton3.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, CheckBox7.CheckedChanged, ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged, CheckBox12.CheckedChanged
        ' Builds one batch by appending a statement per setting from DefaultRefPreparedStatement
        ' and runs it as a single command, so every handled control change rewrites all nine
        ' settings together. Radio choices map to words: RadioButton3 checked saves CITY, and with
        ' neither 2 nor 3 checked ALL is saved. Checkboxes save 1 or 0.
        Dim sql As String = ""
        sql += Common.DefaultRefPreparedStatement("DailySale_City_Name", DailySale_City_Name)
        sql += Common.DefaultRefPreparedStatement("custom_group_name", Trim(ComboBox2.Text))
        sql += Common.DefaultRefPreparedStatement("DailySale_ListType", IIf(RadioButton2.Checked, "SPECIAL", IIf(RadioButton3.Checked, "CITY", "ALL")))
        sql += Common.DefaultRefPreparedStatement("DailySale_ListOrder", IIf(RadioButton5.Checked, "CODE", IIf(RadioButton6.Checked, "BALANCE", "NAME")))
        sql += Common.DefaultRefPreparedStatement("DailySale_ItemMarkedList", IIf(CheckBox1.Checked, 1, 0))
        sql += Common.DefaultRefPreparedStatement("DailySale_ItemWithZeroBalance", IIf(CheckBox2.Checked, 1, 0))
        sql += Common.DefaultRefPreparedStatement("DailySale_ItemCityGroupList", IIf(CheckBox3.Checked, 1, 0))
        sql += Common.DefaultRefPreparedStatement("DailySale_SheetFontBold", IIf(CheckBox7.Checked, 1, 0))
        ' The last-recovery setting is 1 when any one of CheckBox8 to CheckBox12 is checked, and 0
        ' only when all five are clear.
        sql += Common.DefaultRefPreparedStatement("DailySale_with_LastRecovery", IIf(CheckBox8.Checked, 1, IIf(CheckBox9.Checked, 1, IIf(CheckBox10.Checked, 1, IIf(CheckBox11.Checked, 1, IIf(CheckBox12.Checked, 1, 0))))))

        Dim cmd = _db.getConnectionCommand(sql)
        _db.ExecuteConnectionCommand(cmd)
    End Sub
    ''' <summary>
    ''' Restoring the radio buttons and checkboxes below raises their change handlers, so loading
    ''' also writes the settings back through UpdateValue and can fill the grid through
    ''' ListRadioButton_CheckedChanged.
    ''' </summary>
    Private Sub frm_rpt_DailySaleSummary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = Common.Theme
        Me.Style = Common.Style
        Me.ComboBox1.Style = Common.Style
        Me.ComboBox2.Style = Common.Style
        Me.Button1.ForeColor = Common.ThemeBackColor
        Me.Button2.BackColor = Common.ThemeBackColor
        Me.Button3.ForeColor = Common.ThemeBackColor
        Me.Label2.BackColor = Common.ThemeBackColor
        Me.Label4.BackColor = Common.ThemeBackColor
        Me.Label3.BackColor = Common.ThemeBackColor
        Me.Label5.BackColor = Common.ThemeBackColor
        'Customize headers
        With C1FlexGridClassic1
            ' One fixed header row and seven columns. PopulateGrid fills columns 0 to 5 with code,
            ' title, address with city, the column-3 value, sale amount and balance. Column 6 is a
            ' Boolean checkbox with no header text, and AfterEdit writes it back.
            .Rows = 1
            .Cols = 7
            .FixedRows = 1
            .FixedCols = 0
            .ColWidth(0) = 50
            .ColWidth(1) = 150
            .ColWidth(2) = 230
            .ColWidth(3) = 60
            .ColWidth(4) = 90
            .ColWidth(5) = 100
            .ColWidth(6) = 50
            .ColFormat(3) = 6
            .ColFormat(4) = 6
            .ColFormat(5) = 6

            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

            .TextMatrix(0, 0) = "کوڈ نمبر"
            .TextMatrix(0, 1) = "کھاتہ کا نام"
            .TextMatrix(0, 2) = "ایڈریس و شہر"
            .TextMatrix(0, 3) = SalecommText
            .TextMatrix(0, 4) = "فروخت رقم"
            .TextMatrix(0, 5) = "میزان"
            .ColDataType(6) = GetType(Boolean)
            .BackColorSel = Common.ThemeBackColor
        End With

        If custom_group_list Then
            _customer_group_list.Enabled = True
            ComboBox2.Items.Clear()
            Dim dv As DataView
            ' Each distinct address of accounts whose type matches the literal in the query
            ' becomes a group choice; the chosen text is passed as the group to
            ' AccountListDailySaleSummary. An empty result leaves ComboBox2 empty.
            dv = _db.SQLtoDataView("SELECT distinct address FROM tblaccounts where type=N'خرید کنندہ'", Nothing)
            If dv.Count > 0 Then
                For d = 0 To dv.Count - 1
                    ComboBox2.Items.Add(dv(d)("address").ToString)
                Next
            End If
        Else
            _customer_group_list.Enabled = False
        End If

        'panel 
        If ItemListType = "ALL" Then RadioButton1.Checked = True
        If ItemListType = "SPECIAL" Then RadioButton2.Checked = True
        If ItemListType = "CITY" Then RadioButton3.Checked = True

        If ItemListOrder = "NAME" Then RadioButton4.Checked = True
        If ItemListOrder = "CODE" Then RadioButton5.Checked = True
        If ItemListOrder = "BALANCE" Then RadioButton6.Checked = True

        ' Only these four checkboxes are restored from settings here.
        CheckBox1.Checked = ItemMarkedList 'List
        CheckBox2.Checked = ItemWithZeroBalance 'List
        CheckBox3.Checked = ItemCityGroupList 'Report

        CheckBox7.Checked = DailySale_SheetFontBold
    End Sub
    ''' <summary>
    ''' 1) Populate the datagrid according to above queries
    ''' 2) Add counter according to above queries
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ListRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged, RadioButton3.CheckedChanged

        ' Handles all three list-type buttons, so one switch can raise it both for the button
        ' being cleared and for the one being set. Each run acts only on whichever button is
        ' checked at that moment. With groups enabled and fewer than two characters in ComboBox2,
        ' it warns and stops before touching the grid.
        If custom_group_list And Len(ComboBox2.Text) < 2 Then
            MetroFramework.MetroMessageBox.Show(MdiParent, "درجہ بندی کا انتخاب کریں۔ شکریہ", "خرید کنندہ کی درجہ بندی", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If

        ' ALL: the grid is read-only, and the area box and CheckBox1 are cleared and disabled. The
        ' mode string depends on CheckBox3: SaleCustomerwise1 when city-wise is ticked,
        ' SaleCustomerwise otherwise.
        If RadioButton1.Checked Then
            C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            ComboBox1.Enabled = False
            ComboBox1.Text = Nothing
            CheckBox1.Enabled = False
            CheckBox1.Checked = False
            If CheckBox3.Checked Then 'city wise
                ' Given the guard above, this test is true whenever groups are enabled, so it only
                ' chooses between the group-filtered call and the call with False and Nothing in
                ' place of the group.
                If custom_group_list And Len(ComboBox2.Text) >= 2 Then
                    PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise1", custom_group_list, ComboBox2.Text, Nothing, False))
                Else
                    PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise1", False, Nothing, Nothing, False))
                End If
            Else
                If custom_group_list And Len(ComboBox2.Text) >= 2 Then
                    PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise", custom_group_list, ComboBox2.Text, Nothing, False))
                Else
                    PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise", False, Nothing, Nothing, False))
                End If
            End If
        End If

        ' SPECIAL: the grid becomes editable so column 6 can be ticked, and CheckBox1 is enabled.
        ' The list always uses SaleCustomerwise, whatever CheckBox3 says.
        If RadioButton2.Checked Then
            C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            ComboBox1.Enabled = False
            ComboBox1.Text = Nothing
            CheckBox1.Enabled = True
            CheckBox1.Checked = False
            If custom_group_list And Len(ComboBox2.Text) >= 2 Then
                PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise", custom_group_list, ComboBox2.Text, Nothing, False))
            Else
                PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCustomerwise", False, Nothing, Nothing, False))
            End If
        End If

        ' CITY: the grid is made editable but not refilled here; it is refilled once an area is
        ' chosen in ComboBox1. The area list holds the distinct non-empty cities of accounts with
        ' IDs from 50000 to 59999, sorted, headed by the entry that opens the multi-area pick
        ' dialog. With no cities the list stays empty and that entry is missing too.
        If RadioButton3.Checked Then
            C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            ComboBox1.Enabled = True
            ComboBox1.Text = Nothing
            CheckBox1.Enabled = True
            CheckBox1.Checked = False
            Dim dv As DataView
            dv = _db.SQLtoDataView("SELECT DISTINCT City FROM tblAccounts where city<>N'' AND id BETWEEN 50000 AND 59999 ORDER BY City", Nothing)
            ComboBox1.Items.Clear()
            If dv.Count > 0 Then
                ComboBox1.Items.Add("ایک سے زیادہ علاقہ کا انتخاب")
                For Each item As DataRowView In dv
                    Dim row As DataRow = item.Row
                    ComboBox1.Items.Add(row("City").ToString)
                Next
            End If
        Else
            ' Leaving CITY disables the area list and empties it.
            ComboBox1.Enabled = False
            ComboBox1.Items.Clear()
        End If
        RCount() 'Update counter On datagrid
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The multi-area entry opens the pick dialog. Cancel leaves the stored area unchanged, but
        ' the grid is still refilled below.
        If ComboBox1.Text.Equals("ایک سے زیادہ علاقہ کا انتخاب") Then
            Using p As New frmCityPickListForDailySaleReport
            If p.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim separator = ","
                ' Each picked name is trimmed, wrapped as B!name! and joined by commas: picking X
                ' and Y gives "B!X!,B!Y!", 9 characters.
                Dim strs As String = String.Join(separator, p.SelectedItemList.ToArray.Select(Function(item) "B!" & Trim(CStr(item)) & "!"))
                ' A token string of 100 characters or more is refused. Both area fields are
                ' cleared, a warning is shown, and the method exits without saving or refilling
                ' the grid.
                If Len(strs) >= 100 Then

                    DailySale_City_Name = ""
                    DailySale_City_Name_Caption = ""
                    MetroFramework.MetroMessageBox.Show(MdiParent, "منتخب علاقہ جات کی تعداد زیادہ ہے ۔ ان کو کم کریں۔", "ایک سے زیادہ علاقہ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
                    Exit Sub
                End If
                ' The caption joins the untrimmed names for the report heading; the token string
                ' is what gets saved as the area.
                Dim strs2 As String = String.Join(",", p.SelectedItemList.ToArray)
                DailySale_City_Name_Caption = strs2
                DailySale_City_Name = strs
                Dim cmd = _db.getConnectionCommand(Common.DefaultRefPreparedStatement("DailySale_City_Name", DailySale_City_Name))
                _db.ExecuteConnectionCommand(cmd)
            End If
            End Using
        Else
            ' A single area is saved as its trimmed text, so an empty text saves an empty area.
            DailySale_City_Name = Trim(ComboBox1.Text)
            Dim cmd = _db.getConnectionCommand(Common.DefaultRefPreparedStatement("DailySale_City_Name", DailySale_City_Name))
            _db.ExecuteConnectionCommand(cmd)
        End If

        ' Both branches list with the SaleCitywise mode. Unlike the radio handler, nothing above
        ' checks the group here, so the group is passed only when groups are enabled and at least
        ' two characters long.
        If custom_group_list And Len(ComboBox2.Text) >= 2 Then
            PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCitywise", custom_group_list, ComboBox2.Text, Nothing, False))
        Else
            PopulateGrid(AccountListDailySaleSummary(working_date, "SaleCitywise", False, Nothing, Nothing, False))
        End If
        RCount() 'Update counter On datagrid
    End Sub
    ''' <summary>
    ''' Fill the grid with the daily sale list of the accounts
    ''' </summary>
    ''' <param name="data"></param>
    ''' <remarks></remarks>
    Private Sub PopulateGrid(data As Common.fvMarketDailyReportData)
        ' Resizes the grid to one header row plus one row per record, so an empty list leaves only
        ' the header and any earlier rows are dropped. View row d lands in grid row d+1.
        Dim dv As DataView = New DataView(data.AgraiList)
        Dim rowCount As Integer = dv.Count
        C1FlexGridClassic1.Rows = rowCount + 1
        For d = 0 To rowCount - 1
            C1FlexGridClassic1.TextMatrix(d + 1, 0) = dv(d)("AccID").ToString
            C1FlexGridClassic1.TextMatrix(d + 1, 1) = dv(d)("AcTitle").ToString
            C1FlexGridClassic1.TextMatrix(d + 1, 2) = dv(d)("Address").ToString & " " & dv(d)("City").ToString
            C1FlexGridClassic1.TextMatrix(d + 1, 3) = dv(d)("Comm").ToString
            C1FlexGridClassic1.TextMatrix(d + 1, 4) = dv(d)("SaleAmount").ToString
            C1FlexGridClassic1.TextMatrix(d + 1, 5) = dv(d)("PrevBalance").ToString
            'Record addetional info about Item
            C1FlexGridClassic1.SetUserData(d + 1, 3, dv(d)("SaleDescription").ToString)
            ' Column 6 is ticked only when Type2 reads as the number 1; any other value, empty
            ' included, leaves the box unticked.
            C1FlexGridClassic1.TextMatrix(d + 1, 6) = IIf(Val(dv(d)("Type2").ToString) = 1, True, False)
        Next
    End Sub
#Region "Grid MouseEnterCell MouseLeaveCell && GetUserData"
    ''' <summary>
    ''' MouseEnterCell & GetUserData Read addetional data about product and show as tooltip
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridClassic1_MouseEnterCell(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.MouseEnterCell
        Dim userData As String
        ' The header row is skipped. For any data row, the tooltip shows the description stored on
        ' column 3, whichever column the pointer entered.
        If e.Row >= 1 Then
            Dim aData As Object = C1FlexGridClassic1.GetUserData(e.Row, 3)
            userData = aData.ToString()
            ToolTip1.SetToolTip(C1FlexGridClassic1, userData)
        End If
    End Sub
#End Region

#Region "MEnu Options"
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PaymentReminder()
    End Sub
#End Region

    Private Sub C1FlexGridClassic1_DoubleClick(sender As Object, e As EventArgs) Handles C1FlexGridClassic1.DoubleClick
        PaymentReminder()
    End Sub

    'Button
    Private Sub PaymentReminder()
        'tend reminder
        With C1FlexGridClassic1
            ' Both Button2 and a grid double-click come here. The current grid row is used, header
            ' excluded. Column 0 must hold a value CInt can convert, and that account ID is passed
            ' to the reminder popup with this form as owner.
            If .Row > 0 Then
                Dim AccID = CInt(.TextMatrix(.Row, 0))
                Common.DailyTaskReminderPopup(AccID, Me)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reset tooltip
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridClassic1_MouseLeaveCell(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.MouseLeaveCell
        ' Clearing the tooltip text stops the last description from showing after the pointer
        ' leaves a cell.
        ToolTip1.SetToolTip(C1FlexGridClassic1, "")
    End Sub
    ''' <summary>
    ''' Force select colum 6 as move upward and downward
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridClassic1_RowColChange(sender As Object, e As EventArgs) Handles C1FlexGridClassic1.RowColChange
        ' Whatever cell is clicked or reached by arrow keys, the cursor moves to column 6, so
        ' keyboard edits always land on the flag checkbox that AfterEdit handles.
        C1FlexGridClassic1.Col = 6
    End Sub
    ''' <summary>
    ''' Update Checkbox status to Book
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        ' Acts only on edits in column 6 of rows whose column-0 code parses as a positive integer.
        ' The tick becomes 1 or 0, which is written to Type2 of the matching tblAccounts row; a
        ' log line is then added and the counters refreshed.
        Dim newstatus As Integer = 0
        If e.Col = 6 And Int32.Parse(C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0)) > 0 Then
            If CBool(C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 6)) Then newstatus = 1 Else newstatus = 0

            ' Type2 is the same column PopulateGrid reads to set the tick, so a refill shows the
            ' saved state.
            _db.RawExecuteCommand("UPDATE tblAccounts SET Type2=" & newstatus & " WHERE ID=" & C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0), False)
            ' newstatus goes into a Boolean parameter, so 1 logs the account as added and 0 as
            ' removed.
            UserLogEntry(C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0), C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 1), newstatus)
            RCount()
        End If

    End Sub
    ''' <summary>
    ''' Count according to selected item And Marked items
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RCount()
        'Count
        Label4.Text = Nothing
        ' The labels double as counters: cleared text reads as 0 through Val, and each match adds
        ' one. A row counts only when column 0 holds a positive number, and Label5 counts those
        ' rows with column 6 ticked. For example, three coded rows with two ticked give "---- 3
        ' ----" and "---- 2 ----". With no coded rows both labels stay empty and show "----
        ' ----".
        Label5.Text = Nothing
        Dim d As Integer
        For d = 1 To C1FlexGridClassic1.Rows - 1
            If Val(C1FlexGridClassic1.TextMatrix(d, 0)) > 0 Then
                Label4.Text = Val(Label4.Text) + 1
                If CBool(C1FlexGridClassic1.TextMatrix(d, 6)) = True Then
                    Label5.Text = Val(Label5.Text) + 1
                End If
            End If
        Next
        Label4.Text = "---- " & Label4.Text & " ----"
        Label5.Text = "---- " & Label5.Text & " ----"
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by most layouts. The main report gets only rows with a description and a positive
    ''' sale. The subreport gets the whole tblsalesummery table as LongRunningTask left it, and the
    ''' parameters carry the totals for the page.
    ''' </summary>
    Private Sub ReportView(dataset As Common.fvMarketDailyReportData, report As String, TotalPrevBalance As Double, Optional RecordSelectionFormula As String = Nothing, Optional SubReportRecordSelectionFormula As String = Nothing)
        Dim TotalExtraBalance As Double = 0
        Dim NormaldataView As DataView = New DataView(dataset.AgraiList)
        Dim dataView As DataView = New DataView(dataset.AgraiList)
        ' ExtraBalance sums SaleAmount over accounts with no previous balance and a positive sale.
        ' Rows (balance 0, sale 500), (0, 300) and (200, 100) give 800.
        NormaldataView.RowFilter = "prevBalance=0 AND SaleAmount>0"
        For d = 0 To NormaldataView.Count - 1
            TotalExtraBalance += Val(NormaldataView(d)("SaleAmount").ToString)
        Next

        ' Loaded under the name fvAghraiSubReport and handed to the subreport unfiltered unless a
        ' formula is given.
        Dim Dt = _db.SQLtoDataTables("SELECT * FROM tblsalesummery;", "fvAghraiSubReport")
        dataView.RowFilter = ""
        dataView.RowFilter = "IsNull(SaleDescription,'')<>'' AND IsNull(SaleAmount,0)>0"

        Dim r As New galrelin.helper.Viewer.Report("fvAghrai", Me.Text, report) With {
               .selected_firm = _db.selected_firm}
        r.Parameters(dataView, RecordSelectionFormula)
        r.SubReportParameters(Dt, SubReportRecordSelectionFormula)
        ' proDesc carries the heading built in LongRunningTask, and PrintDayName is derived from
        ' the dataset's edate through UrduDayName.
        r.SetParameterValue("proDesc", dataset.ref)
        r.SetParameterValue("PrevBalance", TotalPrevBalance)
        r.SetParameterValue("recivedAmountTotal", dataset.Recived)
        r.SetParameterValue("NetSaleAmount", dataset.NetSaleAmount)
        r.SetParameterValue("ExtraBalance", TotalExtraBalance)
        r.SetParameterValue("PrintDayName", Common.UrduDayName(dataset.edate))
        r.ShowView(False, False)
    End Sub

    Private Sub GenerateReport(sender As Object, e As EventArgs) Handles Button3.Click
        ' Stops without a message when the tag-based permission denies printing. The CITY list
        ' needs an area chosen, and groups need at least two characters of group text, before the
        ' background task starts.
        If New Permission(Me.Tag).ReportPrint() = False Then Exit Sub
        If RadioButton3.Checked And Trim(ComboBox1.Text) = "" Then
            MetroFramework.MetroMessageBox.Show(MdiParent, "مخصوص علاقہ کا انتخاب کریں", "مخصوص علاقہ جات", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If
        If custom_group_list And Len(ComboBox2.Text) < 2 Then
            MetroFramework.MetroMessageBox.Show(MdiParent, "درجہ بندی کا انتخاب کریں۔ شکریہ", "خرید کنندہ کی درجہ بندی", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If

        ' LongRunningTask runs under the wait dialog. It reads the area and group text and
        ' opens its reports through Invoke.
        Dim del As New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        Common.ShowWaitDialog(Me, del)
    End Sub
#Region "Report Condition"
    ''' <summary>
    ''' Keeps the two-column layouts CheckBox4, 5, 6 and 9 mutually exclusive. Ticking one unticks
    ''' the other three and disables and clears CheckBox7; ticking 4, 6 or 9 also disables and
    ''' clears CheckBox3. Unticking re-enables those options and clears them. Unticking a partner in
    ''' code raises this handler again for that box, so its Else branch runs as well.
    ''' </summary>
    Private Sub CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox9.CheckedChanged, CheckBox8.CheckedChanged
        Dim ctrlName As String = DirectCast(sender, CheckBox).Name
        Select Case ctrlName
            Case "CheckBox4" 'دو کالم رپورٹ صرف بقایا جات کے ساتھ
                If CheckBox4.Checked Then
                    CheckBox3.Enabled = False
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = False
                    CheckBox7.Checked = False

                    CheckBox5.Checked = False
                    CheckBox6.Checked = False
                    CheckBox9.Checked = False
                Else
                    CheckBox3.Enabled = True
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = True
                    CheckBox7.Checked = False
                End If
            Case "CheckBox5" 'دو کالم رپورٹ تازہ اگرائی کے ساتھ
                If CheckBox5.Checked Then
                    CheckBox7.Enabled = False
                    CheckBox7.Checked = False

                    CheckBox4.Checked = False
                    CheckBox6.Checked = False
                    CheckBox9.Checked = False
                Else
                    CheckBox7.Enabled = True
                    CheckBox7.Checked = False
                End If
            Case "CheckBox6" 'دوکالمی تازہ اور بقایا جات(خصوصی)
                If CheckBox6.Checked Then
                    CheckBox3.Enabled = False 'city wise
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = False 'print font bold
                    CheckBox7.Checked = False

                    CheckBox5.Checked = False
                    CheckBox4.Checked = False
                    CheckBox9.Checked = False
                Else
                    CheckBox3.Enabled = True 'city wise
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = True 'print font bold
                    CheckBox7.Checked = False

                End If

            Case "CheckBox9" 'دوکالمی تازہ اور بقایا جات(خصوصی) فون/بقایا
                If CheckBox9.Checked Then
                    CheckBox3.Enabled = False 'city wise
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = False 'print font bold
                    CheckBox7.Checked = False

                    CheckBox5.Checked = False
                    CheckBox4.Checked = False
                    CheckBox6.Checked = False
                Else
                    CheckBox3.Enabled = True 'city wise
                    CheckBox3.Checked = False
                    CheckBox7.Enabled = True 'print font bold
                    CheckBox7.Checked = False

                End If
            ' Ticking CheckBox8 disables and clears CheckBox7, CheckBox6 and CheckBox9 and unticks
            ' CheckBox4 and CheckBox5. Unticking it re-enables 7, 6 and 9. It then ticks and
            ' unticks 4 and 5 in turn, which runs their branches above, so both end unticked.
            Case "CheckBox8" 'فون نمبر اور آخری وصولی کی تاریخ 
                If CheckBox8.Checked Then
                    CheckBox7.Enabled = False 'print font bold
                    CheckBox7.Checked = False
                    CheckBox6.Enabled = False
                    CheckBox6.Checked = False
                    CheckBox9.Enabled = False
                    CheckBox9.Checked = False
                    CheckBox5.Checked = False
                    CheckBox5.Checked = False
                    CheckBox4.Checked = False
                    CheckBox4.Checked = False
                Else
                    CheckBox7.Enabled = True 'print font bold
                    CheckBox7.Checked = False
                    CheckBox6.Enabled = True
                    CheckBox6.Checked = False
                    CheckBox9.Enabled = True
                    CheckBox9.Checked = False
                    CheckBox5.Checked = True
                    CheckBox5.Checked = False
                    CheckBox4.Checked = True
                    CheckBox4.Checked = False

                End If
        End Select
    End Sub
#End Region

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' A new group makes the current list stale, so all three list-type buttons are cleared.
        ' The grid is not refilled until a list type is chosen again.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
    End Sub
    ''' <summary>
    ''' Runs on the wait dialog's worker. It fetches the day's report data, rebuilds tblsalesummery
    ''' in the shape the chosen layout expects, and sums the previous balances of what it wrote
    ''' before the report is opened.
    ''' </summary>
    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        'tblSaleSummery -- Temp Table
        Dim fld As String = "AcTitle"

        If ItemListOrder = "NAME" Then fld = "AcTitle"
        If ItemListOrder = "CODE" Then fld = "AccID"
        If ItemListOrder = "BALANCE" Then fld = "PrevBalance"

        Dim cityname As String = Nothing
        Dim areaList As Boolean = False
        Dim groupName As String = Nothing
        Invoke(Sub()
                   cityname = ComboBox1.Text
                   ' For a multi-area pick, the heading uses the plain names kept in the caption
                   ' field instead of the list entry text.
                   If ComboBox1.Text.Equals("ایک سے زیادہ علاقہ کا انتخاب") Then cityname = DailySale_City_Name_Caption
                   areaList = RadioButton3.Checked
                   groupName = ComboBox2.Text
               End Sub)
        Dim AgraiData As Common.fvMarketDailyReportData
        ' The returned data supplies the list rows, plus Recived, NetSaleAmount and edate, which
        ' are used as report parameters.
        AgraiData = fvMarket.AghraiReportData()
        ' The heading is the working dataset's ref, then "  -  ", then the area only for the CITY
        ' list, a space, and the group only when groups are enabled. IIf with Nothing adds an
        ' empty string in place of a missing part.
        AgraiData.ref = _db.CurrentWorkingDataset.ref & "  -  " & IIf(areaList, cityname, Nothing) & " " & IIf(custom_group_list, groupName, Nothing)

        Dim dv As New DataView(AgraiData.AgraiList)
        'Fill tblsalesummery
        _db.RawExecuteCommand("TRUNCATE TABLE tblsalesummery;", False)
        ' CheckBox4, 8 and 9 pack accounts two per table row, with no filter. With five accounts
        ' SaveRow runs for indices 0, 2 and 4, and the last row has only slot 1 filled.
        If CheckBox4.Checked Or CheckBox8.Checked Or CheckBox9.Checked Then
            dv.RowFilter = Nothing
            If dv.Count > 0 Then
                For c = 0 To dv.Count() - 1 Step 2
                    Dim aRow As New AghraiMultiColumn
                    aRow.setColumn(1, dv(c))
                    If Not (c + 1 > dv.Count - 1) Then aRow.setColumn(2, dv(c + 1))
                    aRow.SaveRow(c)
                Next
            End If
            'with Extra balance/ without extra balance
        ElseIf CheckBox10.Checked Or CheckBox11.Checked Or CheckBox12.Checked Then
            dv.RowFilter = Nothing
            If dv.Count > 0 Then
                For c = 0 To dv.Count() - 1
                    Dim aRow As New AghraiMultiColumn
                    aRow.setColumn(1, dv(c))
                    aRow.SaveRow(c)
                Next
            End If
        Else
            ' Otherwise only accounts with no description and no positive sale are written, unless
            ' CheckBox6 clears the filter. CheckBox5 or 6 packs two per row; any other case packs
            ' three, so seven accounts give rows at 0, 3 and 6, the last with one slot filled.
            Dim filter As String = "IsNull(SaleDescription,'')='' AND IsNull(SaleAmount,0)<=0"
            If CheckBox3.Checked Then filter = "IsNull(SaleDescription,'')='' AND IsNull(SaleAmount,0)<=0"
            If CheckBox6.Checked Then filter = ""
            Dim dv1 As DataView = dv
            dv1.RowFilter = filter
            If dv1.Count > 0 Then
                If CheckBox5.Checked Or CheckBox6.Checked Then
                    For c = 0 To dv1.Count() - 1 Step 2
                        Dim aRow As New AghraiMultiColumn
                        aRow.setColumn(1, dv1(c))
                        If Not (c + 1 > dv1.Count - 1) Then aRow.setColumn(2, dv1(c + 1))
                        aRow.SaveRow(c)
                    Next
                Else
                    For c = 0 To dv1.Count() - 1 Step 3
                        Dim aRow As New AghraiMultiColumn
                        aRow.setColumn(1, dv1(c))
                        If Not (c + 1 > dv1.Count - 1) Then aRow.setColumn(2, dv1(c + 1))
                        If Not (c + 2 > dv1.Count - 1) Then aRow.setColumn(3, dv1(c + 2))
                        aRow.SaveRow(c)
                    Next
                End If
            End If
        End If

        Dim RecordSelectionFormula As String = Nothing
        Dim TotalPrevBalance As Double = 0

        Dim prevValue As DataView
        prevValue = New DataView
        ' Empty slots are saved as 0 (AghraiMultiColumn), so no column sums to NULL; with no rows
        ' prevTotal is NULL and Val returns 0. The total covers only the accounts this run wrote
        ' into the table.
        prevValue = _db.SQLtoDataView("SELECT Sum(PrevBalance1)+Sum(PrevBalance2)+Sum(PrevBalance3) AS prevTotal FROM tblsalesummery", Nothing)
        If prevValue.Count > 0 Then TotalPrevBalance = Val(prevValue(0)("prevTotal").ToString)

        'For GUI
        Invoke(Sub()
                   ' The first matching branch wins, so the order sets priority among checkbox
                   ' combinations. CheckBox4 alone prints city_wise_sale_4 straight from the whole
                   ' tblsalesummery table, without the description filter or subreport that
                   ' ReportView adds.
                   If CheckBox4.Checked And Not CheckBox5.Checked And Not CheckBox6.Checked Then
                       Dim r As New galrelin.helper.Viewer.Report("fvAghrai", Me.Text, "city_wise_sale_4") With {
                                               .selected_firm = _db.selected_firm}
                       r.Parameters(_db.SQLtoDataView("SELECT * FROM tblsalesummery;", Nothing), RecordSelectionFormula)
                       r.SetParameterValue("proDesc", AgraiData.ref)
                       r.SetParameterValue("PrevBalance", TotalPrevBalance)
                       r.SetParameterValue("PrintDayName", Common.UrduDayName(AgraiData.edate))
                       r.ShowView(False, False)
                   ElseIf Not CheckBox4.Checked And CheckBox5.Checked And Not CheckBox6.Checked Then
                       If CheckBox3.Checked Then
                           ReportView(AgraiData, "city_wise_sale_6", TotalPrevBalance, Nothing, Nothing)
                       Else
                           ReportView(AgraiData, "city_wise_sale_7", TotalPrevBalance, Nothing, Nothing)
                       End If
                   ElseIf Not CheckBox4.Checked And Not CheckBox5.Checked And Not CheckBox9.Checked And CheckBox6.Checked Then
                       ReportView(AgraiData, "city_wise_sale_8", TotalPrevBalance, Nothing, Nothing)
                   ElseIf Not CheckBox4.Checked And Not CheckBox5.Checked And Not CheckBox6.Checked And CheckBox9.Checked Then
                       ReportView(AgraiData, "city_wise_sale_8a", TotalPrevBalance, Nothing, Nothing)
                   ElseIf CheckBox8.Checked Then
                       If CheckBox3.Checked Then
                           ReportView(AgraiData, "city_wise_sale_9a", TotalPrevBalance, Nothing, Nothing)
                       Else
                           ReportView(AgraiData, "city_wise_sale_9", TotalPrevBalance, Nothing, Nothing)
                       End If
                   ElseIf CheckBox10.Checked Then 'single column without extra balance/ with Extra balance sale phone number

                       ' Address1 of each table row is expected to hold up to four //-separated
                       ' parts. Turning // into dots lets PARSENAME split them, counting from the
                       ' right: 1 address, 2 phone, 3 a date, 4 an amount. For "500//D//P//A", 500
                       ' is the amount, D the date, P the phone and A the address. PARSENAME gives
                       ' NULL for more than four parts, and a dot already inside a part shifts the
                       ' count.
                       Dim mainQuery As String = "SELECT " &
                       "s.AccId1 as AccID, " &
                       "s.AcTitle1 as AcTitle, " &
                       "s.City1 as City, " &
                       "s.PrevBalance1 as Balance, " &
                       "s.SaleAmount1 as SaleAmount," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) <> '{0}' THEN CAST(LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 4))) AS bigint) ELSE NULL END AS lrAmount," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) <> '{0}' THEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) ELSE NULL END AS lrDate," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3)))  = '{0}' THEN CAST(LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 4))) AS bigint) ELSE NULL END AS rAmount," &
                       "[PhoneNumber] = LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 2))), " &
                       "[Address] = LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 1)))" &
                       " FROM tblsalesummery s;"

                       ' Uses the same ExtraBalance total and description filter as ReportView;
                       ' this layout takes the query result as its subreport instead of the raw
                       ' table.
                       Dim TotalExtraBalance As Double = 0
                       Dim NormaldataView As DataView = New DataView(AgraiData.AgraiList)
                       dv = New DataView(AgraiData.AgraiList)
                       NormaldataView.RowFilter = "prevBalance=0 AND SaleAmount>0"
                       For d = 0 To NormaldataView.Count - 1
                           TotalExtraBalance += Val(NormaldataView(d)("SaleAmount").ToString)
                       Next
                       dv.RowFilter = ""
                       dv.RowFilter = "IsNull(SaleDescription,'')<>'' AND IsNull(SaleAmount,0)>0"

                       Dim r As Viewer.Report
                       ' Layout 10 is built first and is replaced by 10a when city-wise is ticked.
                       r = New galrelin.helper.Viewer.Report("fvAghrai", Me.Text, "city_wise_sale_10") With {
                                           .selected_firm = _db.selected_firm}

                       If CheckBox3.Checked Then
                           r = New galrelin.helper.Viewer.Report("fvAghrai", Me.Text, "city_wise_sale_10a") With {
                                           .selected_firm = _db.selected_firm}
                       End If
                       r.Parameters(dv, RecordSelectionFormula)
                       ' String.Format puts working_date into {0}. When the date part differs from
                       ' it, the amount and date go to lrAmount and lrDate; when it matches, the
                       ' amount goes to rAmount instead.
                       r.SubReportParameters(_db.SQLtoDataView(String.Format(mainQuery, working_date), "fvgAgrai_dataset_rpt_10"), RecordSelectionFormula)
                       r.SetParameterValue("proDesc", AgraiData.ref)
                       r.SetParameterValue("PrevBalance", TotalPrevBalance)
                       r.SetParameterValue("recivedAmountTotal", AgraiData.Recived)
                       r.SetParameterValue("NetSaleAmount", AgraiData.NetSaleAmount)
                       r.SetParameterValue("ExtraBalance", TotalExtraBalance)
                       r.SetParameterValue("PrintDayName", Common.UrduDayName(AgraiData.edate))
                       r.ShowView(False, False)
                   ElseIf CheckBox11.Checked Or CheckBox12.Checked Then 'single column with/without payment
                       Dim mainQuery As String = "SELECT " &
                       "s.AccId1 as AccID, " &
                       "s.AcTitle1 as AcTitle, " &
                       "s.City1 as City, " &
                       "s.PrevBalance1 as Balance, " &
                       "s.SaleAmount1 as SaleAmount," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) <> '{0}' THEN CAST(LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 4))) AS bigint) ELSE NULL END AS lrAmount," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) <> '{0}' THEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3))) ELSE NULL END AS lrDate," &
                       "CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3)))  = '{0}' THEN CAST(LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 4))) AS bigint) ELSE NULL END AS rAmount," &
                       "[PhoneNumber] = LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 2))), " &
                       "[Address] = LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 1)))" &
                       " FROM tblsalesummery s "
                       ' CheckBox11 keeps only rows whose date part equals the working date and
                       ' whose amount is above zero; rows yielding NULL fail the test. CheckBox12
                       ' keeps all rows and prints layout 12.
                       If CheckBox11.Checked Then mainQuery += "WHERE (CASE WHEN LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 3)))  = '{0}' THEN CAST(LTRIM(RTRIM(PARSENAME(REPLACE(s.Address1, '//', '.'), 4))) AS bigint) ELSE NULL END)>0"

                       Dim r As New Viewer.Report("fvAghrai", Me.Text, IIf(CheckBox11.Checked, "city_wise_sale_11", "city_wise_sale_12")) With {
                                           .selected_firm = _db.selected_firm}
                       ' Here the query result is the main report data, and no subreport is set.
                       r.Parameters(_db.SQLtoDataView(String.Format(mainQuery, working_date), "fvgAgrai_dataset_rpt_10"), RecordSelectionFormula)
                       r.SetParameterValue("proDesc", AgraiData.ref)
                       r.SetParameterValue("PrevBalance", TotalPrevBalance)
                       r.SetParameterValue("PrintDayName", Common.UrduDayName(AgraiData.edate))
                       r.ShowView(False, False)
                   Else
                       ' No special layout is chosen. CheckBox7 picks the bold layouts, 3 when
                       ' city-wise and 2 otherwise; without it, 5 when city-wise and 1 otherwise.
                       If CheckBox7.Checked Then
                           If CheckBox3.Checked Then
                               ReportView(AgraiData, "city_wise_sale_3", TotalPrevBalance, Nothing, Nothing)
                           Else
                               ReportView(AgraiData, "city_wise_sale_2", TotalPrevBalance, Nothing, Nothing)
                           End If
                       Else
                           If CheckBox3.Checked Then
                               ReportView(AgraiData, "city_wise_sale_5", TotalPrevBalance, Nothing, Nothing)
                           Else
                               ReportView(AgraiData, "city_wise_sale_1", TotalPrevBalance, Nothing, Nothing)
                           End If
                       End If
                   End If
               End Sub)
    End Sub
    'user log entry
    Private Sub UserLogEntry(ByVal AccID As Integer, ByVal title As String, st As Boolean)
        ' The user ID comes from the first users row with login=1, so at least one such row must
        ' exist. The message is the account title followed by one of two fixed phrases chosen by
        ' st.
        Dim dv = _db.SQLtoDataView("SELECT users.id FROM users where login=1;", Nothing)
        Dim UserId As String = dv(0)("id").ToString
        Dim msg As String = title & " اگرائی "
        If st Then
            msg += "میں شامل گیا"
        Else
            msg += "سے نکالا گیا"
        End If
        ' Parameterised insert into the transaction log. The entry ID, document number and old and
        ' new values are all 0, the date is the working date, and the account ID ties the note to
        ' the account.
        Dim sql = "INSERT INTO tbltranlog (eID,eDate,DocNo,Type,AccID,PayDesc,OldValue,NewValue,UserId) VALUES (@eID,@eDate,@DocNo,@Type,@AccID, @PayDesc,@OldValue,@NewValue,@UserId)"
        Dim cmd = _db.getConnectionCommand(sql)
        cmd.Parameters.AddWithValue("@eID", 0)
        cmd.Parameters.AddWithValue("@eDate", working_date)
        cmd.Parameters.AddWithValue("@DocNo", 0)
        cmd.Parameters.AddWithValue("@Type", "نوٹ")
        cmd.Parameters.AddWithValue("@AccID", AccID)
        cmd.Parameters.AddWithValue("@PayDesc", msg)
        cmd.Parameters.AddWithValue("@OldValue", 0)
        cmd.Parameters.AddWithValue("@NewValue", 0)
        cmd.Parameters.AddWithValue("@UserId", UserId)
        _db.ExecuteConnectionCommand(cmd)
    End Sub
End Class
