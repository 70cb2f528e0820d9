' Records a daily sale sheet in which one vendor's single item is sold to many buyers, and
' creates, updates or soft-deletes it. Rows are typed into the flex grid. AfterEdit expands codes,
' fills default commission and market fee, and calls SaleCalculationLogic. That method runs
' RowCalculation on every row, sums the cash and credit totals, and builds a price-grouped summary
' grid. Button1_Click validates the sheet, prepares the shared sql0–sql4 strings from the current
' id, and hands one LongRunningTask routine to a wait dialog. Update and delete snapshot the
' ledger rows before and after the change so UserLogEntry can log the differences. LoadData either
' refills the form from the database or resets it for a new entry.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports MetroFramework
Imports galrelin.helper.common
Public Class frmDailySale
    ''' <summary>
    ''' Document id of the loaded sale. It stays 0 until the view dialog or LoadData sets it, and it
    ''' is spliced into every sql0–sql4 statement.
    ''' </summary>
    Dim id As Integer
    Dim eDate As Date
    ''' <summary>
    ''' Mode that decides what Button1 does. The code sets it to "New", "Update" or "Delete", and
    ''' only those three values are dispatched in Button1_Click.
    ''' </summary>
    Dim btnStatus As String = "New"
    ''' <summary>
    ''' Search popup for buyer accounts. It is created once and added to the form's controls only
    ''' the first time a cell button is clicked.
    ''' </summary>
    Private sale_account_search_box As New helper.ctlAccountSearch()
    ''' <summary>
    ''' Account-type filter shared by the buyer search, FlexGridPickAccount and the ledger query
    ''' built in Button1_Click.
    ''' </summary>
    Private sale_account_list_type As String = "Cash Receivable PayableReceivable"
    Dim SalecommText As String = Common.DefaultRefValue("SalecommText", "")
    ''' <summary>
    ''' Divisor that converts quantities to rate units for items whose SAmountType is 3. It is used
    ''' both in RowCalculation and in the market fee formula.
    ''' </summary>
    Dim TotalKgInMun As String = Common.DefaultRefValue("TotalKgInMun", "")
    Dim sRoundValue As Integer = Val(Common.DefaultRefValue("sRoundValue", ""))
    ''' <summary>
    ''' When this setting is 1, grid column 7 holds a per-row market fee; otherwise that column is
    ''' hidden.
    ''' </summary>
    Dim sMarketfee As Boolean = IIf(Val(Common.DefaultRefValue("sMarketfee", "")) = 1, True, False)
    ''' <summary>
    ''' When this setting is 1, grid column 8 holds a per-row Boolean flag, and every row's received
    ''' amount is forced to 0.
    ''' </summary>
    Dim SaleAsSupply As Boolean = IIf(Val(Common.DefaultRefValue("SaleAsSupply", "")) = 1, True, False)
    ''' <summary>
    ''' Text searched for a buyer's city in AfterEdit; a substring match ticks the column 8 flag.
    ''' </summary>
    Dim SaleAsSupplyGroupName As String = Common.DefaultRefValue("sale_as_supply_group%", "")
    ''' <summary>
    ''' Holds the vendor account id read by LoadData, not a name. Button1_Click and
    ''' LongRunningTaskUpdate compare it with the picker to detect a changed vendor.
    ''' </summary>
    Dim oldSaleVenderName As String = Nothing
    ''' <summary>
    ''' Item SAmountType captured just before saving and passed to SaveAghraiRecord.
    ''' </summary>
    Dim SaleCommType As String = Nothing
    ''' <summary>
    ''' Type value used to find and tag this form's rows in tblTransactionAC and tbltranlog.
    ''' </summary>
    Dim strType As String = "فروخت"
    ''' <summary>
    ''' One line of the summary grid: total quantity and amount for all rows that share the same
    ''' price.
    ''' </summary>
    Private Class PurchaseRow
        Property Qty As Double
        Property Price As Double
        Property Amount As Double
    End Class

    Public ObjPu As PurchaseObject = New PurchaseObject()
    ''' <summary>
    ''' Backing list bound to MetroGrid1. SaleCalculationLogic clears and refills it on every
    ''' recalculation.
    ''' </summary>
    Private PurchaseRowViewList As List(Of PurchaseRow) = New List(Of PurchaseRow)()


    ''' <summary>
    ''' Applies the theme, names the default group and builds the grid. The group label comes from
    ''' setting key "NoteBookNameGroup" followed by default_group_number, so a default of 3 reads
    ''' "NoteBookNameGroup3".
    ''' </summary>
    Private Sub frmDailySale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()

        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        CheckBox1.StyleManager = Common.StyleManager()

        lblGroup.ForeColor = Common.ThemeBackColor
        lblQtyLimit.ForeColor = Common.ThemeBackColor
        CheckBox1.ForeColor = Common.ThemeBackColor

        Label4.BackColor = Common.ThemeBackColor
        lblqty.BackColor = Common.ThemeBackColor
        lbltotamt.BackColor = Common.ThemeBackColor
        lblTotalSaleComm.BackColor = Common.ThemeBackColor
        Label5.BackColor = Common.ThemeBackColor
        lblTotalAmount.BackColor = Common.ThemeBackColor

        Label8.BackColor = Common.ThemeBackColor


        If btnStatus = "New" Then Button1.Text = "محفوظ"
        lblGroup.Text = Common.DefaultRefValue("NoteBookNameGroup" & Trim(Common.DefaultRefValue("default_group_number", "")), "")
        Init()
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the list of saved sales. On OK it switches the form to the returned action, unlocks or
    ''' locks editing to match, and loads that record.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim dlg As frmDailySaleView = New frmDailySaleView
        dlg.Tag = Me.Tag
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            btnStatus = dlg.action_type
            id = dlg.ref_id
            If (btnStatus = "Update") Then
                Button1.Text = "تبدیل"
                CtlItemPickerSmall1.Enabled = True
                CtlAccountPickerSmall1.Enabled = True
                C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
                CheckBox1.Enabled = True
                MetroButton1.Enabled = True

            End If

            If (btnStatus = "Delete") Then
                Button1.Text = "ڈیلیٹ"
                CtlItemPickerSmall1.Enabled = False
                CtlAccountPickerSmall1.Enabled = False
                C1FlexGridClassic1.Editable = False
                CheckBox1.Enabled = False
                MetroButton1.Enabled = False
            End If

            ' The purchase-bill checkbox can be changed only while entering a new sale; for update
            ' and delete it keeps the state LoadData derives.
            If (btnStatus = "New") Then
                CheckBox1.Enabled = True
            Else
                CheckBox1.Enabled = False
            End If
            LoadData(id)
        End If
    End Sub

    ''' <summary>
    ''' Moves focus through the header in entry order, from account to item and then to the group
    ''' button.
    ''' </summary>
    Private Sub CtlAccountPickerSmall1_RowLoadedAndAccepted() Handles CtlAccountPickerSmall1.RowLoadedAndAccepted
        CtlItemPickerSmall1.Focus()
    End Sub

    Private Sub CtlItemPickerSmall1_RowLoadedAndAccepted() Handles CtlItemPickerSmall1.RowLoadedAndAccepted
        MetroButton1.Focus()
    End Sub

    ''' <summary>
    ''' Lets the user pick one of six configured group names and an optional quantity limit.
    ''' Button1_Click later requires the total quantity to equal that limit when it is above 0.
    ''' </summary>
    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        Dim dlg As frmGroupAndQtyLimit = New frmGroupAndQtyLimit()
        dlg.ComboBox1.Items.Clear()
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup1", ""))
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup2", ""))
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup3", ""))
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup4", ""))
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup5", ""))
        dlg.ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup6", ""))

        dlg.ComboBox1.Text = lblGroup.Text
        dlg.TextBox1.Text = lblQtyLimit.Text
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            lblGroup.Text = dlg.ComboBox1.Text
            lblQtyLimit.Text = dlg.TextBox1.Text
            C1FlexGridClassic1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resets the grid to one header row and one empty entry row and sets up its columns. It also
    ''' clears the summary labels and applies the permission on the purchase-bill checkbox. Columns
    ''' are 0 code, 1 buyer, 2 quantity, 3 rate, 4 commission, 5 line total, 6 received, 7 market
    ''' fee and 8 flag.
    ''' </summary>
    Private Sub Init()
        Dim coloums As Integer = 9
        With C1FlexGridClassic1
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .Rows = 2
            .Cols = coloums
            .FixedRows = 1
            .FixedCols = 0
            .RowHeightMax = 28
            .RowHeightMin = 28
            .AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
            'Set the Column Width
            .ColWidth(0) = (60) * (C1FlexGridClassic1.Width / 700)
            .ColWidth(1) = (190) * (C1FlexGridClassic1.Width / 700)
            .ColWidth(2) = 60
            .ColWidth(3) = 80
            .ColWidth(4) = 60
            .ColWidth(5) = (100) * (C1FlexGridClassic1.Width / 700)
            .ColWidth(6) = 60

            'Set the Column Header Text
            .TextMatrix(0, 0) = "کوڈ"
            .TextMatrix(0, 1) = "خرید دار"
            ' The quantity and rate headers stay blank here because RowCalculation writes them
            ' from the selected item's SAmountType.
            .TextMatrix(0, 2) = Nothing
            .TextMatrix(0, 3) = Nothing
            .TextMatrix(0, 4) = SalecommText
            .TextMatrix(0, 5) = "کل رقم"
            .TextMatrix(0, 6) = "وصول رقم"


            'Set the  Column Center Aligned
            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            'Set the  Column Left Aligned
            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(6) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter


            ' A combo list of "..." gives the buyer column a cell button, which raises
            ' CellButtonClick to open the account search.
            .ColComboList(1) = "..."

            .TextMatrix(1, 0) = Nothing
            .TextMatrix(1, 1) = Nothing
            .TextMatrix(1, 2) = Nothing
            .TextMatrix(1, 3) = Nothing
            .TextMatrix(1, 4) = Nothing
            .TextMatrix(1, 5) = Nothing
            .TextMatrix(1, 6) = Nothing

            If (sMarketfee) Then
                .TextMatrix(0, 7) = "مارکیٹ"
                .ColWidth(7) = 60
                .FixedAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(7) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            Else
                .ColHidden(7) = True
            End If

            If (SaleAsSupply) Then
                .TextMatrix(0, 8) = "لوڈ ہوا"
                .ColWidth(8) = 30
                .ColDataType(8) = GetType(Boolean)
            Else
                .ColHidden(8) = True
            End If
            .BackColorSel = Common.ThemeBackColor
        End With

        CtlAccountPickerSmall1.ListType = "Cash Payable"

        CtlAccountPickerSmall1.Enabled = True
        CtlItemPickerSmall1.Enabled = True


        lblnetSale.Text = Nothing
        lblcSale.Text = Nothing
        lblnQty.Text = Nothing
        lblcQty.Text = Nothing
        lblqty.Text = Nothing
        lblrecAmt.Text = Nothing
        lblNetSaleComm.Text = Nothing
        lblNetSaleComm.Text = Nothing
        lblCreditSaleComm.Text = Nothing
        lbltotamt.Text = Nothing


        If (btnStatus = "New") Then
            CheckBox1.Enabled = True
        Else
            CheckBox1.Enabled = False
        End If

        ' Without edit permission on this key, the purchase-bill checkbox stays disabled even for
        ' a new sale.
        Dim p As Permission = New Permission("_formkhareed", 0)
        Dim has_permission As Boolean = p._edit(False)
        If (Not has_permission) Then
            CheckBox1.Enabled = False
        End If
        ' The one-shot timer moves focus to the account picker after loading finishes, then
        ' switches itself off.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        CtlAccountPickerSmall1.Focus()
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Buyer rows need a vendor and an item first, because commission and amounts depend on the
    ''' item. Otherwise focus is sent back to the missing picker. The search box is centred in the
    ''' client area and bound to this grid so it can write the picked account into it.
    ''' </summary>
    Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick
        If (Val(CtlAccountPickerSmall1.id) <= 0) Then
            CtlAccountPickerSmall1.Focus()
            Exit Sub
        End If

        If (Val(CtlItemPickerSmall1.id) <= 0) Then
            CtlItemPickerSmall1.Focus()
            Exit Sub
        End If

        If Not Me.Controls.Contains(sale_account_search_box) Then Me.Controls.Add(sale_account_search_box)
        sale_account_search_box.SetBounds((Me.ClientSize.Width - sale_account_search_box.Width) / 2, (Me.ClientSize.Height - sale_account_search_box.Height) / 2, 0, 0, BoundsSpecified.Location)
        With sale_account_search_box
            .AxVsFlexGrid = C1FlexGridClassic1
            .ListType = sale_account_list_type
            .DataLoad(0)
        End With

    End Sub

    Private Sub C1FlexGridClassic1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.BeforeEdit

    End Sub

    ''' <summary>
    ''' Runs after each cell edit. It expands the typed code, fills defaults, recalculates totals,
    ''' moves the cursor to the next logical cell and grows the grid. As with the cell button,
    ''' nothing happens until both pickers hold ids.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        If (Val(CtlAccountPickerSmall1.id) <= 0) Then
            CtlAccountPickerSmall1.Focus()
            Exit Sub
        End If

        If (Val(CtlItemPickerSmall1.id) <= 0) Then
            CtlItemPickerSmall1.Focus()
            Exit Sub
        End If

        If e.Col = 0 Then
            Dim lastZerro As String = Nothing

            ' Short codes are padded into full account codes. "00" becomes 10001, "7" becomes
            ' 50007 and "123" becomes 50123. Leading zeros are lost through Val, so "07" becomes
            ' 5007. Codes of five or more characters keep their numeric value.
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 2 And Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = "00" Then lastZerro = "10001"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 1 And Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))) > 0 Then lastZerro = "5000"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 2 And Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))) > 0 Then lastZerro = "500"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 3 And Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))) > 0 Then lastZerro = "50"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 4 And Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))) > 0 Then lastZerro = "5"

            C1FlexGridClassic1.TextMatrix(e.Row, 0) = lastZerro & IIf(Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))) = 0, "", Val(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))))
            ' Resolves the code in column 0 against the buyer account list. If it ends up as 0
            ' (for example "0" or an unknown code), columns 0–6 of the row are blanked.
            Common.FlexGridPickAccount(C1FlexGridClassic1, sale_account_list_type, 0, New Label)
            If Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 0 Then
                C1FlexGridClassic1.TextMatrix(e.Row, 0) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 1) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 2) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 3) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 5) = Nothing
                C1FlexGridClassic1.TextMatrix(e.Row, 6) = Nothing

            End If
        End If


        ' Default commission is filled only while column 4 is empty, so a value the user typed
        ' survives later edits. Code 10001 takes the item's ScommNet and every other code takes
        ' ScommCr.
        If Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And C1FlexGridClassic1.TextMatrix(e.Row, 4) = Nothing And (e.Col = 0 Or e.Col = 1 Or e.Col = 2) Then
            If (Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = "10001") Then
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = FormatNumber(CtlItemPickerSmall1.item.ScommNet, 0)
            Else
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = FormatNumber(CtlItemPickerSmall1.item.ScommCr, 0)
            End If
        End If

        If SaleAsSupply Then
            If e.Col >= 2 Then
                Dim saleAsSupplyValue As String = C1FlexGridClassic1.TextMatrix(e.Row, 8)
                Dim saleAsSupplyFlag As Boolean = False
                ' A cell that already holds True or False is left alone. Only an empty or
                ' unparseable flag triggers the city lookup, so the user can untick it without the
                ' lookup re-ticking it.
                If Not Boolean.TryParse(saleAsSupplyValue, saleAsSupplyFlag) Then
                    Dim dv As DataView = New DataView()
                    dv = _db.SQLtoDataView("SELECT city FROM tblaccounts where id=" & Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)), Nothing)
                    If dv.Count > 0 Then
                        If Len(Trim(dv(0)("city").ToString())) > 0 Then
                            If SaleAsSupplyGroupName.Contains(Trim(dv(0)("city").ToString())) Then
                                C1FlexGridClassic1.TextMatrix(e.Row, 8) = True
                            End If
                        End If
                    End If

                End If
            End If
        End If

        If (sMarketfee) Then
            ' Market fee is computed only when column 7 is left at 0 or below. For type 3 items
            ' the fee applies per rate unit. With fee 20, quantity 120 and TotalKgInMun 40, that
            ' gives 20 × 3 = 60; other types multiply by the quantity itself.
            If e.Col = 7 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 7)) <= 0 Then
                Dim total_market_fee As Double = 0
                If (CDbl(CtlItemPickerSmall1.item.SAmountType) = 3) Then
                    total_market_fee = CtlItemPickerSmall1.item.smarketfee * (Val(C1FlexGridClassic1.TextMatrix(e.Row, 2)) / TotalKgInMun)
                Else
                    total_market_fee = CtlItemPickerSmall1.item.smarketfee * Val(C1FlexGridClassic1.TextMatrix(e.Row, 2))
                End If
                C1FlexGridClassic1.TextMatrix(e.Row, 7) = FormatNumber(total_market_fee, 0)
            End If
        End If


        ' Cursor flow goes code or name to quantity, quantity to rate, rate to commission, and
        ' commission to received. The received column moves on to market fee only when that column
        ' is enabled.
        If e.Col = 0 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then C1FlexGridClassic1.Col = 2
        If e.Col = 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then C1FlexGridClassic1.Col = 2
        If e.Col = 2 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 2)) > 0 Then C1FlexGridClassic1.Col = 3
        If e.Col = 3 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then C1FlexGridClassic1.Col = 4
        If e.Col = 4 Then C1FlexGridClassic1.Col = 6
        If e.Col = 6 And sMarketfee Then C1FlexGridClassic1.Col = 7

        ' Totals are recalculated on every edit so the labels and the summary grid always match
        ' the grid contents.
        SaleCalculationLogic()

        ' Without a market fee column, finishing the received cell jumps to the first cell of the
        ' next row, if one exists.
        If e.Col = 6 And Not sMarketfee And C1FlexGridClassic1.Rows - 1 > e.Row Then
            C1FlexGridClassic1.Row = e.Row + 1
            C1FlexGridClassic1.Col = 0
        End If

        If e.Col = 7 Then
            C1FlexGridClassic1.Row = e.Row + 1
            C1FlexGridClassic1.Col = 0
        End If

        ' A new empty row is appended only when the last row has a code, a quantity and a rate, so
        ' the grid always ends with one blank entry row.
        If C1FlexGridClassic1.Rows = e.Row + 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 2)) > 0 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then
            C1FlexGridClassic1.Rows = C1FlexGridClassic1.Rows + 1
        End If

    End Sub

    ''' <summary>
    ''' Computes one grid row and returns its figures. It also writes the line total into column 5
    ''' and the quantity and rate headers for the item's type. Rows whose code is 0 or blank return
    ''' an empty record, which the caller skips.
    ''' </summary>
    Private Function RowCalculation(ByVal ax As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic, ByVal row As Integer) As SaleObject.SaleSingleRowDetails
        Dim output As SaleObject.SaleSingleRowDetails = New SaleObject.SaleSingleRowDetails
        Dim id As Double = Val(ax.TextMatrix(row, 0))


        If id > 0.0 Then
            output.id = id
            output.name = ax.TextMatrix(row, 1)

            Dim Quantity As Double = Val(ax.TextMatrix(row, 2))
            Dim rate As Double = Val(ax.TextMatrix(row, 3))
            Dim CommValue As Double = Val(ax.TextMatrix(row, 4))

            Dim TotalComm As Double = 0.0
            Dim total As Double = 0.0

            Dim TitleForPrice As String = ""
            Dim TitleForQty As String = ""

            Dim itemCommType As Integer = CtlItemPickerSmall1.item.CommType
            ' SAmountType 1 takes column 3 as the amount itself. Commission is either quantity ×
            ' value (CommType 1) or a percentage of that amount.
            Select Case CtlItemPickerSmall1.item.SAmountType
                Case 1
                    TitleForPrice = "رقم"
                    TitleForQty = "تعداد"
                    TotalComm = IIf(itemCommType = 1, Quantity * CommValue, rate * CommValue / 100)
                    total = IIf(itemCommType = 1, rate, rate)
                ' Type 2 multiplies quantity by rate, so quantity 10 at rate 50 gives 500. With a
                ' 2 percent commission that is 10. When ScommType is set, code 10001 switches to
                ' per-unit commission and other codes to percentage commission, whatever CommType
                ' says.
                Case 2
                    TitleForPrice = "قیمت"
                    TitleForQty = "تعداد"
                    TotalComm = IIf(itemCommType = 1, Quantity * CommValue, Quantity * rate * CommValue / 100)
                    total = IIf(itemCommType = 1, Quantity * rate, Quantity * rate)

                    If (CtlItemPickerSmall1.item.ScommType = True) Then
                        If id = 10001 Then
                            TotalComm = Quantity * CommValue
                            total = Quantity * rate
                        Else
                            TotalComm = Quantity * rate * CommValue / 100
                            total = Quantity * rate
                        End If
                    End If
                ' Type 3 treats the rate as the price per TotalKgInMun of quantity. Quantity 80 at
                ' rate 4000 with a divisor of 40 gives 8000; a 2 percent commission then adds 160,
                ' and column 5 shows 8160.
                Case 3
                    TitleForPrice = "فی من"
                    TitleForQty = "کلو"
                    If itemCommType = 1 Then
                        TotalComm = CommValue * (Quantity / TotalKgInMun)
                        total = Quantity * (rate / TotalKgInMun)
                    Else
                        Dim Totalrate As Double = Quantity * (rate / TotalKgInMun)
                        TotalComm = Totalrate * CommValue / 100
                        total = Totalrate
                    End If
            End Select

            lblTotalComm.Text = SalecommText
            ax.TextMatrix(0, 3) = TitleForPrice
            ax.TextMatrix(0, 2) = TitleForQty
            lblQtytext.Text = TitleForQty

            ax.TextMatrix(row, 5) = FormatNumber(total + TotalComm, 0)
            ' Code 10001 is booked into the cash totals and every other code into the credit
            ' totals. The combined Total, Qty and commission fields are filled for both so the
            ' caller can sum them directly.
            If id = 10001 Then
                output.Amount.CashAmount = total
                output.Amount.CashComm = TotalComm
                output.Amount.CashQty = Quantity

                output.Amount.Total = total
                output.Amount.TotalComm = TotalComm
                output.Amount.Commission = CommValue
                output.Amount.Price = rate
                output.Amount.Qty = Quantity

            Else
                output.Amount.CreditAmount = total
                output.Amount.CreditComm = TotalComm
                output.Amount.CreditQty = Quantity

                output.Amount.Total = total
                output.Amount.TotalComm = TotalComm
                output.Amount.Commission = CommValue
                output.Amount.Price = rate
                output.Amount.Qty = Quantity

            End If
            output.Amount.RecivedAmount = Val(ax.TextMatrix(row, 6))

            output.TitleForPrice = TitleForPrice
            output.TitleForQty = TitleForQty

            If sMarketfee Then
                output.Amount.MarketFee = Val(ax.TextMatrix(row, 7))
            End If

            ' With this mode on, the received amount is zeroed in both the result and the grid for
            ' every row, whether or not the row is flagged.
            If SaleAsSupply Then
                output.SaleAsSupply = IIf(ax.TextMatrix(row, 8) = "True", True, False)
                output.Amount.RecivedAmount = 0
                ax.TextMatrix(row, 6) = 0
            End If

        End If

        Return output
    End Function

    ''' <summary>
    ''' Sums every grid row into one SaleObject and refreshes the summary grid and labels. It
    ''' returns the object that the save routines pass to SaveAghraiRecord.
    ''' </summary>
    Private Function SaleCalculationLogic() As SaleObject
        Dim r As New SaleObject

        Dim hashedSaleData As Dictionary(Of Double, PurchaseRow) = New Dictionary(Of Double, PurchaseRow)()

        For i As Integer = 1 To C1FlexGridClassic1.Rows - 1
            Dim ssr As SaleObject.SaleSingleRowDetails = RowCalculation(C1FlexGridClassic1, i)
            If Val(ssr.id) > 0.0 Then

                r.Rows.Add(ssr)
                r.Amount.CashAmount += ssr.Amount.CashAmount
                r.Amount.CreditAmount += ssr.Amount.CreditAmount

                r.Amount.Total += ssr.Amount.Total
                r.Amount.CashComm += ssr.Amount.CashComm
                r.Amount.CreditComm += ssr.Amount.CreditComm
                r.Amount.TotalComm += ssr.Amount.TotalComm
                r.Amount.CashQty += ssr.Amount.CashQty
                r.Amount.CreditQty += ssr.Amount.CreditQty
                r.Amount.Qty += ssr.Amount.Qty
                r.Amount.RecivedAmount += ssr.Amount.RecivedAmount
                r.Amount.MarketFee += ssr.Amount.MarketFee

                Dim prchaseR As PurchaseRow = New PurchaseRow()
                prchaseR.Price = ssr.Amount.Price
                prchaseR.Qty = ssr.Amount.Qty
                prchaseR.Amount = ssr.Amount.Total
                ' Rows are grouped by price. Two rows at price 500 with quantities 3 and 4 become
                ' one summary line of quantity 7 and amount 3500. PurchaseRow is a class, so the
                ' entry in the dictionary is updated in place.
                If (hashedSaleData.ContainsKey(ssr.Amount.Price)) Then
                    Dim obj As PurchaseRow = hashedSaleData(ssr.Amount.Price)
                    obj.Qty += prchaseR.Qty
                    obj.Amount += prchaseR.Amount
                    hashedSaleData(ssr.Amount.Price) = obj
                Else
                    hashedSaleData.Add(ssr.Amount.Price, prchaseR)
                End If
            End If

        Next

        PurchaseRowViewList.Clear()
        For Each kvp As KeyValuePair(Of Double, PurchaseRow) In hashedSaleData
            PurchaseRowViewList.Add(kvp.Value)
        Next

        ' The data source is cleared first so the grid rebinds to the refilled list; setting the
        ' same list again would not show the changes.
        MetroGrid1.DataSource = Nothing
        With MetroGrid1
            .DataSource = PurchaseRowViewList
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            ' Headers and widths are set by position, which depends on the generated columns
            ' following the Qty, Price, Amount declaration order of PurchaseRow.
            .Columns(0).HeaderCell.Value = "تعداد/مقدار"
            .Columns(1).HeaderCell.Value = "قیمت"
            .Columns(2).HeaderCell.Value = "کل رقم"
            .Columns(0).Width = 80
            .Columns(1).Width = 80
            .Columns(2).Width = 100

            .Columns(0).DefaultCellStyle.Format = "N0"
            .Columns(1).DefaultCellStyle.Format = "N0"
            .Columns(2).DefaultCellStyle.Format = "N0"
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .StyleManager = Common.StyleManager()
        End With

        If (CDbl(CtlItemPickerSmall1.item.SAmountType) = 3) Then

            ' Splits a type 3 quantity into whole units and a remainder. With 130 and a divisor of
            ' 40, that shows 3 and 10.
            Dim q As Double = Val(lblqty.Text) Mod TotalKgInMun
            Dim m As Integer = CInt(Math.Floor(Val(lblqty.Text) / TotalKgInMun))
            lblQty1.Text = CStr(m) & " من  " & CStr(q) & " کلو"
            lblQty1.BringToFront()
        End If

        lblnQty.Text = r.Amount.CashQty
        lblcQty.Text = r.Amount.CreditQty
        lblqty.Text = r.Amount.Qty


        lblnetSale.Text = FormatNumber(r.Amount.CashAmount, 0)
        lblcSale.Text = FormatNumber(r.Amount.CreditAmount, 0)
        lbltotamt.Text = FormatNumber(r.Amount.Total, 0)
        lblNetSaleComm.Text = FormatNumber(r.Amount.CashComm, 0)
        lblCreditSaleComm.Text = FormatNumber(r.Amount.CreditComm, 0)
        lblTotalSaleComm.Text = FormatNumber(r.Amount.TotalComm, 0)
        lblTotalAmount.Text = FormatNumber(r.Amount.Total + r.Amount.TotalComm, 0)

        lblrecAmt.Text = FormatNumber(r.Amount.RecivedAmount, 0)
        If r.Amount.MarketFee > 0 Then
            lblTotalMarketFee.Text = FormatNumber(r.Amount.MarketFee, 0)
        End If

        Return r
    End Function


    ''' <summary>
    ''' Validates the sheet and builds the shared SQL, then runs the routine that matches btnStatus
    ''' inside the wait dialog. The checks cover both pickers, a positive total and quantity,
    ''' confirmation of a changed vendor and an exact match with any quantity limit.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If (Val(CtlAccountPickerSmall1.id) <= 0) Then
            MetroMessageBox.Show(MdiParent, "فروخت کندہ کا اندراج کریں۔ ", "کھاتہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        If (Val(CtlItemPickerSmall1.id) <= 0) Then
            MetroMessageBox.Show(MdiParent, "اشیاء کا اندراج کریں ", "اشیاء", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        If (Val(lbltotamt.Text)) <= 0 Then
            MetroMessageBox.Show(MdiParent, "آپ نے کوئی بھی مال فروخت نہیں کیا۔ ", "رقم", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        If Val(lblqty.Text) <= 0 Then
            MetroMessageBox.Show(MdiParent, "تعداد یا مقدار درست نہیں ہے۔ ", "تعداد", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If


        If Not String.IsNullOrEmpty(oldSaleVenderName) And oldSaleVenderName <> CtlAccountPickerSmall1.id Then
            Dim diaResult As DialogResult = MetroMessageBox.Show(MdiParent, "آپ نے فروخت کنندہ کا نام تبدیل کر دیا ہے۔ " & vbCrLf & " کیا نیا نام درست ہے آپ تبدیل کرنا چاہتے ہیں ؟", "نوٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Error, True)
            If (diaResult = DialogResult.No) Then
                Exit Sub
            End If
        End If

        ' A limit of 0 or blank turns the check off. Otherwise the summed quantity must equal the
        ' limit exactly, so 99 against a limit of 100 blocks the save.
        If Val(lblQtyLimit.Text) > 0 Then
            If Val(lblqty.Text) <> Val(lblQtyLimit.Text) Then
                MetroMessageBox.Show(MdiParent, "تعداد یا مقدار درست نہیں ہے۔ ", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                Exit Sub
            End If
        End If
        ' The button is disabled to stop a second submission. LoadData(0) re-enables it after
        ' success, and so does a declined delete confirmation.
        Button1.Enabled = False


        SaleCommType = CtlItemPickerSmall1.item.SAmountType
        ' The account filter is rewritten from id to AccId so it applies to tblTransactionAC
        ' columns.
        Dim tempSaleAccountListType As String = Common.AccountListTypeFilter(sale_account_list_type).Replace("id", "AccId")

        ' sql0 keeps a {0} placeholder that the task routines fill with "old" or "new".
        ' UserLogEntry uses that status column to tell before rows from after rows. sql1–sql4
        ' soft-delete the ledger, detail and supply rows and reset SaleStatus for this id.
        sql0 = "SELECT [ID],[eDate],[DocNo],[Type],[AccID],[PayDesc],[Debit],[Credit],'{0}' as status FROM tblTransactionAC WHERE Coalesce(IsDeleted, 0) = 0 AND (" & tempSaleAccountListType & ") AND Type=N'" & strType & "' and DocNo=" & id & " ORDER BY id;"
        sql1 = "UPDATE tblTransactionAC SET IsDeleted=1 WHERE Type=N'" & strType & "' and DocNo=" & id & ";"
        sql2 = "UPDATE tblsaledetails SET IsDeleted=1 WHERE sKey=" & id & ";"
        sql3 = "UPDATE tblsale_as_supply SET IsDeleted=1 WHERE sKey=" & id & ";"
        sql4 = "UPDATE tblSalePurchaseTran SET SaleStatus=NULL WHERE ID=" & id & ";"

        If btnStatus = "Delete" Then
            Dim p As Permission = New Permission(Me.Tag, 0)
            Dim has_permission = p._delete(True)
            If Not has_permission Then Exit Sub
            Dim resultQ As DialogResult = MetroMessageBox.Show(MdiParent, "کیا آپ اندراج نمبر " & id & " ڈیلیٹ کرنا چاہتے ہیں ", "ڈیلیٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, True)
            If resultQ = DialogResult.Yes Then
                ' The DoWorkEventHandler signature matches BackgroundWorker's DoWork, so the task
                ' is run by the wait dialog rather than called directly.
                Dim detele As DoWorkEventHandler = AddressOf LongRunningTaskDelete
                Common.ShowWaitDialog(Me, detele)
            Else
                Button1.Enabled = True
            End If
        ElseIf btnStatus = "Update" Then
            Dim p As Permission = New Permission(Me.Tag, 0)
            Dim has_permission = p._edit(True)
            If Not has_permission Then Exit Sub
            Dim edit As DoWorkEventHandler = AddressOf LongRunningTaskUpdate
            Common.ShowWaitDialog(Me, edit)
        ElseIf btnStatus = "New" Then
            Dim p As Permission = New Permission(Me.Tag, 0)
            Dim has_permission = p._new(True)
            If Not has_permission Then Exit Sub
            Dim insert As DoWorkEventHandler = AddressOf LongRunningTaskNew
            Common.ShowWaitDialog(Me, insert)
        End If

    End Sub
    ''' <summary>
    ''' Statements shared between Button1_Click and the task routines. They are rebuilt from the
    ''' current id on each click, before any task runs.
    ''' </summary>
    Dim sql0 As String, sql1 As String, sql2 As String, sql3 As String, sql4 As String
    ''' <summary>
    ''' Soft-deletes the whole sale and logs it. The body runs on the form's thread through Invoke.
    ''' The ledger rows are read before the update because sql0 filters on IsDeleted = 0, so
    ''' afterwards it would return nothing to log.
    ''' </summary>
    Private Sub LongRunningTaskDelete(ByVal sender As Object,
                                   ByVal e As DoWorkEventArgs)
        Invoke(Sub()
                   'log - start
                   Dim oldTable = _db.SQLtoDataTables(String.Format(sql0, "old"), Nothing)
                   Dim cmd As SqlCommand = _db.getConnectionCommand(sql1 & sql2 & sql3 & sql4)
                   _db.ExecuteConnectionCommand(cmd)
                   UserLogEntry("Delete", id, eDate, strType, oldTable, New DataTable)
                   LoadData(0)
               End Sub)

    End Sub

    ''' <summary>
    ''' Replaces the saved sale with the current grid. It snapshots the ledger rows, soft-deletes
    ''' the existing ledger, detail and supply rows, and queues SaveAghraiRecord's commands to write
    ''' them again. The after snapshot and the log run only if execution succeeds. sql4 is left out,
    ''' so SaleStatus on the header is kept.
    ''' </summary>
    Private Sub LongRunningTaskUpdate(ByVal sender As Object,
                                   ByVal e As DoWorkEventArgs)

        'log - start
        Dim oldTable = _db.SQLtoDataTables(String.Format(sql0, "old"), Nothing)

        Dim sqlList As List(Of SqlCommand) = New List(Of SqlCommand)()
        Dim cmd As SqlCommand = _db.getConnectionCommand(sql1 & sql2 & sql3)
        sqlList.Add(cmd)

        sqlList.AddRange(SaveAghraiRecord(id, strType, lblGroup.Text, CtlAccountPickerSmall1.id, CtlAccountPickerSmall1.account_name, CtlItemPickerSmall1.item, SaleCalculationLogic(), eDate, SaleCommType))
        If _db.ExecuteConnectionCommand(sqlList) Then
            Dim newTable = _db.SQLtoDataTables(String.Format(sql0, "new"), Nothing)
            UserLogEntry("Update", id, eDate, strType, oldTable, newTable)

            Invoke(Sub()
                       ' The linked purchase bill is opened as id + 1, the record right after this
                       ' sale. If the vendor changed, that record is pointed at the new vendor
                       ' first, and the dialog's close and cancel buttons are hidden so it must be
                       ' confirmed.
                       If CheckBox1.Checked = True Then


                           Dim dialog As frmPurchaseBillDetails = New frmPurchaseBillDetails
                           dialog.id = id + 1
                           dialog.btnStatus = "Update"
                           If Not String.IsNullOrEmpty(oldSaleVenderName) And oldSaleVenderName <> CtlAccountPickerSmall1.id Then
                               Dim u = "UPDATE tblSalePurchaseTran SET vId=" & Val(CtlAccountPickerSmall1.id) & " WHERE id=" & (id + 1) & ";"
                               _db.RawExecuteCommand(u, True)
                               dialog.ControlBox = False
                               dialog.Button3.Visible = False
                               dialog.Button1.Width = 204
                           End If
                           dialog.VenderId = CtlAccountPickerSmall1.id
                           If dialog.ShowDialog(Me) = DialogResult.OK Then
                           Else
                           End If
                       Else
                           MetroMessageBox.Show(MdiParent, "اندراج نمبر " & id & vbLf & " اندراج نمبر کو نوٹ فرمالیں", "اندراج", MessageBoxButtons.OK, MessageBoxIcon.Information, True)

                       End If
                       LoadData(0)

                   End Sub)

        End If
    End Sub

    ''' <summary>
    ''' Creates a new sale. It takes a fresh id from SalePurchaseTranNewID, inserts the header row
    ''' dated working_date, and queues the detail commands only if that insert succeeds. After a
    ''' successful save, the user either opens a purchase bill tied to the sale or is shown the
    ''' entry number.
    ''' </summary>
    Private Sub LongRunningTaskNew(ByVal sender As Object,
                                   ByVal e As DoWorkEventArgs)
        Dim salePurchaseTranId As Long
        Dim cmd2 As SqlCommand = _db.getConnectionCommand("INSERT INTO tblSalePurchaseTran(id,eDate) VALUES(@1,@2)")
        salePurchaseTranId = _db.SalePurchaseTranNewID()
        cmd2.Parameters.AddWithValue("@1", salePurchaseTranId)
        cmd2.Parameters.AddWithValue("@2", working_date)

        If (_db.ExecuteConnectionCommand(cmd2)) Then
            Dim sqlList As List(Of SqlCommand) = New List(Of SqlCommand)
            sqlList.AddRange(SaveAghraiRecord(salePurchaseTranId, strType, lblGroup.Text, CtlAccountPickerSmall1.id, CtlAccountPickerSmall1.account_name, CtlItemPickerSmall1.item, SaleCalculationLogic(), working_date, SaleCommType))
            If (_db.ExecuteConnectionCommand(sqlList)) Then
                Invoke(Sub()
                           If CheckBox1.Checked = True Then
                               Dim dialog As frmPurchaseBillDetails = New frmPurchaseBillDetails
                               dialog.NewWithSaleId = salePurchaseTranId
                               dialog.VenderId = CtlAccountPickerSmall1.id
                               dialog.btnStatus = "NewWithSale"
                               dialog.BillType = "fix"
                               ' The bill number is shown only when the purchase dialog returns
                               ' OK; otherwise just the sale number is reported.
                               If dialog.ShowDialog(Me) = DialogResult.OK Then
                                   MetroMessageBox.Show(MdiParent, "اندراج نمبر " & salePurchaseTranId & vbLf & "بل نمبر " & dialog.id & vbLf & "  اندراج نمبر کو نوٹ فرمالیں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
                                   dialog.Dispose()
                               Else
                                   SaveMessageShow(salePurchaseTranId)
                               End If
                           Else
                               SaveMessageShow(salePurchaseTranId)
                           End If
                           LoadData(0)
                       End Sub)
            End If
        End If
    End Sub

    Public Sub SaveMessageShow(ByVal tblSalePurchaseTranID As Long)
        MetroMessageBox.Show(MdiParent, "اندراج نمبر " & tblSalePurchaseTranID & vbLf & "  فروخت اندراج نمبر کو نوٹ فرمالیں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
    End Sub


    ''' <summary>
    ''' With an id above 0, refills the header pickers, group, date and grid rows from the saved
    ''' sale. With 0, it clears the form back to new-entry mode through Init. Either way the totals
    ''' are recomputed at the end.
    ''' </summary>
    Private Sub LoadData(ByVal id As Long)
        If (id > 0) Then
            Dim saleDetailSql = "Select spt.ID, sd.CustomerID, a.AcTitle, sd.Qty, sd.Rate, " &
                           " sd.Comm,  sd.CommAmount, sd.TotlaAmount, sd.RecivedAmount, sd.btkey, sd.smarketfee,sd.SaleAsSupply " &
                           "From tblsaledetails sd Inner Join tblsalepurchasetran spt " &
                           "On sd.sKey = spt.ID Inner Join tblaccounts a On sd.CustomerID = a.ID Where spt.ID = " & id & " AND Coalesce(sd.IsDeleted, 0) = 0 ORDER BY sd.id;"

            Dim tranSql = "Select tblsalepurchasetran.eDate, tblsalepurchasetran.vID, tblaccounts.AcTitle, " &
            "tblsalepurchasetran.iID, tblproducts.pTitle, tblproducts.Packing, " &
            "tblsalepurchasetran.netSaleAmount, tblsalepurchasetran.creditSaleAmount, " &
            "tblsalepurchasetran.SaleCommType, tblsalepurchasetran.NetSaleComm, " &
            "tblsalepurchasetran.creditSaleComm, tblsalepurchasetran.SaleQty, " &
            "tblsalepurchasetran.RecivedAmount, tblsalepurchasetran.TotalSaleAmount, " &
            "tblsalepurchasetran.NetSaleVenderName, tblsalepurchasetran.PurchaseCommType, " &
            "tblsalepurchasetran.PurchaseComm, tblsalepurchasetran.PurchaseCommAmount, " &
            "tblsalepurchasetran.PurchaseComm_r, tblsalepurchasetran.PurchaseCommAmount_r, " &
            "tblsalepurchasetran.PurchaseAmount, tblsalepurchasetran.PurchaseQty, " &
            "tblsalepurchasetran.AmountDefrenceSale_Purchase, " &
            "tblsalepurchasetran.TotalPurchaseExpence, " &
            "tblsalepurchasetran.TotalPurchaseAmount, tblsalepurchasetran.ID, tblsalepurchasetran.EntryGroup, tblsalepurchasetran.pNote " &
            "From tblsalepurchasetran " &
            "Inner Join tblaccounts On tblsalepurchasetran.vID = tblaccounts.ID " &
            "Inner Join tblproducts On tblsalepurchasetran.iID = tblproducts.ID " &
            "Where tblsalepurchasetran.ID =" & id

            Dim dv As DataView = _db.SQLtoDataView(saleDetailSql, Nothing)
            Dim dv2 As DataView = _db.SQLtoDataView(tranSql, Nothing)
            Dim oldSaleCommType As String
            If (dv2.Count > 0) Then
                CtlAccountPickerSmall1.id = dv2(0)("vID").ToString()
                oldSaleVenderName = CtlAccountPickerSmall1.id
                CtlAccountPickerSmall1.account_name = dv2(0)("AcTitle").ToString()
                CtlItemPickerSmall1.id = dv2(0)("iID").ToString()
                CtlItemPickerSmall1.item_name = dv2(0)("pTitle").ToString()
                lblGroup.Text = dv2(0)("EntryGroup").ToString()
                oldSaleCommType = dv2(0)("SaleCommType").ToString()
                eDate = CDate(dv2(0)("eDate").ToString()).ToString("yyyy-MM-dd")
            End If

            If (dv.Count > 0) Then
                With C1FlexGridClassic1
                    ' The grid is cut back to the header row and grown one row per saved detail,
                    ' so the row count matches the stored details exactly.
                    .Rows = 1
                    For x As Integer = 0 To dv.Count - 1
                        .Rows += 1
                        .TextMatrix(x + 1, 0) = dv.Item(x)("CustomerID").ToString()
                        .TextMatrix(x + 1, 1) = dv.Item(x)("AcTitle").ToString()
                        .TextMatrix(x + 1, 2) = Val(dv.Item(x)("Qty").ToString())
                        .TextMatrix(x + 1, 3) = Val(dv.Item(x)("Rate").ToString())
                        .TextMatrix(x + 1, 4) = Val(dv.Item(x)("Comm").ToString())
                        .TextMatrix(x + 1, 5) = Val(dv.Item(x)("TotlaAmount").ToString())
                        .TextMatrix(x + 1, 6) = Val(dv.Item(x)("RecivedAmount").ToString())
                        If (sMarketfee) Then
                            .TextMatrix(x + 1, 7) = Val(dv.Item(x)("smarketfee").ToString())
                        Else
                            .TextMatrix(x + 1, 7) = 0
                        End If

                        If (SaleAsSupply) Then
                            .TextMatrix(x + 1, 8) = IIf(Val(dv.Item(x)("SaleAsSupply").ToString()) = 1, True, False)
                        End If

                    Next
                    ' Warns when the item's current SAmountType differs from the one stored with
                    ' the sale. SaleCalculationLogic will recompute amounts under the current
                    ' type.
                    If Val(Trim(oldSaleCommType)) <> Val(Trim(CtlItemPickerSmall1.item.SAmountType)) Then
                        MetroMessageBox.Show(MdiParent, "موجودہ اشیاء کے ریٹ اندارج اور محفوظ اشیاء کے ریٹ اندارج میں فرق ہے۔ فروخت کی رقم تبدیل ہو جائے گئی ", "ریٹ کے اندارج میں فرق", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                    End If

                End With
            End If

            ' Reads this record and the next one. LEAD places the next record's purchase quantity
            ' and amount on the first row. When both match this sale's quantity and total as
            ' strings, a linked purchase bill is taken to exist and the checkbox is ticked.
            Dim salePurchaseTran As String = "SELECT TOP 2 id,SaleQty,TotalSaleAmount,LEAD(PurchaseQty) OVER ( ORDER BY ID ) AS PurchaseQty,LEAD(PurchaseAmount) OVER ( ORDER BY ID ) AS PurchaseAmount FROM tblsalepurchasetran where id>={0};"

            Dim dv3 As DataView = _db.SQLtoDataView(String.Format(salePurchaseTran, id), Nothing)

            If dv3.Count > 0 Then
                If dv3(0)("SaleQty").ToString() = dv3(0)("PurchaseQty").ToString() And dv3(0)("TotalSaleAmount").ToString() = dv3(0)("PurchaseAmount").ToString() Then
                    CheckBox1.Checked = True
                End If
            End If

            C1FlexGridClassic1.Focus()

        Else
            CheckBox1.Enabled = True
            CheckBox1.Checked = False
            MetroButton1.Enabled = True
            Button1.Enabled = True
            CtlItemPickerSmall1.Enabled = True
            CtlAccountPickerSmall1.Enabled = True

            CtlAccountPickerSmall1.id = Nothing
            CtlAccountPickerSmall1.account_name = Nothing
            CtlItemPickerSmall1.id = Nothing
            CtlItemPickerSmall1.item_name = Nothing
            lblQtyLimit.Text = 0
            C1FlexGridClassic1.Rows = 1
            C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            btnStatus = "New"
            Button1.Text = "محفوظ"
            Init()
        End If
        SaleCalculationLogic()
    End Sub

    ''' <summary>
    ''' Writes audit rows to tbltranlog for an update or delete, stamped with the first user whose
    ''' login flag is 1. Each entry gets a header row with eID 0, followed by one row per affected
    ''' ledger line.
    ''' </summary>
    Private Sub UserLogEntry(ByVal type As String,
                            ByVal saleId As Integer,
                            ByVal eDate As Date,
                            ByVal StrType As String,
                            ByVal old_rows As DataTable,
                            ByVal new_rows As DataTable)

        Dim dv As DataView = _db.SQLtoDataView("SELECT users.id FROM users where login=1;", Nothing)
        Dim login_user_id As String = dv(0)("id").ToString()
        If type = "Update" Then

            Dim old_rows_count As Integer = old_rows.Rows.Count
            Dim new_rows_count As Integer = new_rows.Rows.Count

            ' Old and new ledger rows that agree on account, description, debit and credit count
            ' as unchanged, and both of their IDs are excluded. After the merge, the rows left in
            ' the combined table are the ones that differ.
            Dim joinedRows = From iex In old_rows
                             Join idb In new_rows
                             On iex("AccId") Equals idb("AccId") And iex("PayDesc") Equals idb("PayDesc") And iex("Debit") Equals idb("Debit") And iex("Credit") Equals idb("Credit")
                             Select iex, idb
            Dim exist As List(Of Integer) = New List(Of Integer)
            For Each r In joinedRows
                exist.Add(r.idb("ID").ToString())
                exist.Add(r.iex("ID").ToString())
            Next
            old_rows.Merge(new_rows, False)
            Dim existIds As Integer() = exist.ToArray()
            Dim ChangedRows = From iex In old_rows Where Not existIds.Contains(Integer.Parse(iex("ID").ToString()))
            If (ChangedRows.Count > 0) Then
                Dim sqlList As List(Of SqlCommand) = New List(Of SqlCommand)
                Dim sql0 As String = "INSERT INTO tbltranlog (eID,eDate,DocNo,Type,AccID,PayDesc,OldValue,NewValue,UserId) VALUES (@eID,@eDate,@DocNo,@Type,@AccID, @PayDesc,@OldValue,@NewValue,@UserId)"
                Dim PayDesc As String = CtlAccountPickerSmall1.account_name & " - فروخت نمبر میں تبدیلی - "
                ' The header description notes a removed buyer when rows shrank and an added buyer
                ' when rows grew; equal counts add neither note.
                If (old_rows_count > new_rows_count) Then PayDesc = PayDesc & "پرانے ریکارڈ میں نام ختم کیا گیا۔"
                If (new_rows_count > old_rows_count) Then PayDesc = PayDesc & "نیا نام ڈالا گیا۔"
                Dim cmd0 As SqlCommand = _db.getConnectionCommand(sql0)
                cmd0.Parameters.AddWithValue("@eID", 0)
                cmd0.Parameters.AddWithValue("@eDate", eDate)
                cmd0.Parameters.AddWithValue("@DocNo", saleId)
                cmd0.Parameters.AddWithValue("@Type", StrType)
                cmd0.Parameters.AddWithValue("@AccID", 0)
                cmd0.Parameters.AddWithValue("@PayDesc", PayDesc)
                cmd0.Parameters.AddWithValue("@OldValue", 0)
                cmd0.Parameters.AddWithValue("@NewValue", 0)
                cmd0.Parameters.AddWithValue("@UserId", login_user_id)
                sqlList.Add(cmd0)
                For Each r In ChangedRows

                    Dim OldValue As String
                    Dim NewValue As String
                    ' A removed row logs Debit + Credit as its old value against 0, and an added
                    ' row the reverse. An unmatched old row with Debit 500 and Credit 0 logs 500 →
                    ' 0.
                    If r("status").ToString().Equals("old") Then
                        OldValue = Integer.Parse(r("Debit").ToString()) + Integer.Parse(r("Credit").ToString())
                        NewValue = 0
                    End If

                    If r("status").ToString().Equals("new") Then
                        OldValue = 0
                        NewValue = Integer.Parse(r("Debit").ToString()) + Integer.Parse(r("Credit").ToString())
                    End If

                    Dim cmd As SqlCommand = _db.getConnectionCommand(sql0)
                    cmd.Parameters.AddWithValue("@eID", r("ID").ToString())
                    cmd.Parameters.AddWithValue("@eDate", eDate)
                    cmd.Parameters.AddWithValue("@DocNo", saleId)
                    cmd.Parameters.AddWithValue("@Type", StrType)
                    cmd.Parameters.AddWithValue("@AccID", r("AccId").ToString())
                    cmd.Parameters.AddWithValue("@PayDesc", r("PayDesc").ToString())
                    cmd.Parameters.AddWithValue("@OldValue", OldValue)
                    cmd.Parameters.AddWithValue("@NewValue", NewValue)
                    cmd.Parameters.AddWithValue("@UserId", login_user_id)
                    sqlList.Add(cmd)
                Next
                _db.ExecuteConnectionCommand(sqlList)
            End If

        ElseIf type = "Delete" Then

            ' A delete logs a header row and then every ledger row that existed, each with its
            ' Debit + Credit as the old value, 0 as the new value and IsDeleted set. Nothing is
            ' logged when the sale had no ledger rows.
            If (old_rows.Rows.Count > 0) Then
                Dim sqlList As List(Of SqlCommand) = New List(Of SqlCommand)
                Dim sql As String = "INSERT INTO tbltranlog (eID,eDate,DocNo,Type,AccID,PayDesc,OldValue,NewValue,UserId,IsDeleted) VALUES (@eID,@eDate,@DocNo,@Type,@AccID, @PayDesc,@OldValue,@NewValue,@UserId,@IsDeleted)"

                Dim cmd As SqlCommand = _db.getConnectionCommand(sql)
                cmd.Parameters.AddWithValue("@eID", 0)
                cmd.Parameters.AddWithValue("@eDate", eDate)
                cmd.Parameters.AddWithValue("@DocNo", saleId)
                cmd.Parameters.AddWithValue("@Type", StrType)
                cmd.Parameters.AddWithValue("@AccID", 0)
                cmd.Parameters.AddWithValue("@PayDesc", CtlAccountPickerSmall1.account_name & " - فروخت نمبر مکمل ڈلیٹ ہوا۔")
                cmd.Parameters.AddWithValue("@OldValue", 0)
                cmd.Parameters.AddWithValue("@NewValue", 0)
                cmd.Parameters.AddWithValue("@UserId", login_user_id)
                cmd.Parameters.AddWithValue("@IsDeleted", 1)
                sqlList.Add(cmd)


                For Each dr In old_rows.Rows
                    Dim OldValue As String = Integer.Parse(dr("Debit").ToString()) + Integer.Parse(dr("Credit").ToString())

                    Dim cmd2 As SqlCommand = _db.getConnectionCommand(sql)
                    cmd2.Parameters.AddWithValue("@eID", dr("ID").ToString())
                    cmd2.Parameters.AddWithValue("@eDate", eDate)
                    cmd2.Parameters.AddWithValue("@DocNo", saleId)
                    cmd2.Parameters.AddWithValue("@Type", StrType)
                    cmd2.Parameters.AddWithValue("@AccID", dr("AccId").ToString())
                    cmd2.Parameters.AddWithValue("@PayDesc", dr("PayDesc").ToString())
                    cmd2.Parameters.AddWithValue("@OldValue", OldValue)
                    cmd2.Parameters.AddWithValue("@NewValue", 0)
                    cmd2.Parameters.AddWithValue("@UserId", login_user_id)
                    cmd2.Parameters.AddWithValue("@IsDeleted", 1)
                    sqlList.Add(cmd2)
                Next

                _db.ExecuteConnectionCommand(sqlList)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Per-sale totals split into cash (code 10001) and credit parts, with combined amount,
    ''' commission, quantity, received amount and market fee alongside.
    ''' </summary>
    Public Structure SaleAmountTotalObject
        Public CashAmount As Double
        Public CreditAmount As Double
        Public Total As Double
        Public CashComm As Double
        Public CreditComm As Double
        Public TotalComm As Double
        Public CashQty As Double
        Public CreditQty As Double
        Public Qty As Double
        Public RecivedAmount As Double
        Public MarketFee As Double
    End Structure
End Class
