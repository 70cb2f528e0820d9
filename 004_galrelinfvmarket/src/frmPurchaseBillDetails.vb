' Creates, updates or soft-deletes a purchase bill whose item lines are tied to earlier sale
' records, keeping a shared PurchaseObject (Obj) in step with the item grid and the charge text
' boxes. Choosing a vendor leads to a set of sale ids. getSaleRecord and SetSaleReference then
' fill the grid, ItemSaleAmountAndQtyCheck totals the linked sales, and PurchaseBalanceCalculate
' rebuilds Obj's lines, commission, expenses and final amount. Button1_Click checks the bill again
' and writes it through SavePurchaseRecord or soft-delete statements, logging ledger differences
' on update through UserLogEntry. TextBoxCalculationEnable holds recalculation off while code
' itself fills the boxes.
Imports C1.Win.C1FlexGrid
Imports galrelin.helper
Imports galrelin.helper.common
Imports System.Data.SqlClient

Public Class frmPurchaseBillDetails
    ''' <summary>
    ''' Bill being edited or deleted; 0 means a new bill. Load runs Load_Data only when it is
    ''' positive, and the save statements use it as DocNo, pKey and PurchaseID.
    ''' ItemSaleAmountAndQtyCheck excludes it, so this bill's own saved lines are not counted as
    ''' purchases made on other bills.
    ''' </summary>
    Public id As Long = 0
    ''' <summary>
    ''' Single sale id supplied by the caller for NewWithSale mode, where the accepted-vendor
    ''' handler wraps it in a sale reference. After a successful insert, the new bill id is written
    ''' back to id before the form closes with OK, so the caller can read it.
    ''' </summary>
    Public NewWithSaleId As Long = 0
    ''' <summary>
    ''' Mode string compared with New, NewWithSale, Update and Delete. It chooses the save branch in
    ''' Button1_Click and decides which controls stay enabled. NewWithSale is switched to New once
    ''' its sale line has been loaded.
    ''' </summary>
    Public btnStatus As String = "New"
    ''' <summary>
    ''' When True, AfterEdit restores code, name and amount cells to their earlier text, and the
    ''' grid has no item search button and no visible sale-id column. When False, those columns are
    ''' open and a completed last row adds a new one. InitDataOnSaleLoad sets it from BillType.
    ''' </summary>
    Public BillTypeFix As Boolean = True
    ''' <summary>
    ''' Value returned by the sale selection dialog; only the text fix is tested, and that value
    ''' also shows Button2 for adding lines.
    ''' </summary>
    Public BillType As String = Nothing
    ''' <summary>
    ''' Items of type fvMarket.BillSaleReferenceObject whose SaleId values are joined with commas
    ''' and passed to getSaleRecord.
    ''' </summary>
    Public SelectedSaleItemList As New ArrayList

    ''' <summary>
    ''' Stays False until the end of Load and is turned off during AfterEdit, so text written by
    ''' code into the charge boxes does not re-run PurchaseBalanceCalculate through
    ''' ExpenceTextChanged midway.
    ''' </summary>
    Private TextBoxCalculationEnable As Boolean = False
    ''' <summary>
    ''' Amount paid with the bill, read from the stored header. On update the payment dialog is
    ''' offered only when it is above 0, and a new bill starts from 0.
    ''' </summary>
    Private PayAmount As Double = 0

    ''' <summary>
    ''' The search controls are created once with the form and added to Controls on first use, so
    ''' later clicks reuse the same instance.
    ''' </summary>
    Dim farmer_sub_ref As New ctlAccountRefSearch
    Dim item_search_box As New ctlItemSearch

    ''' <summary>
    ''' Manual mode means the commission amount is typed directly (TextBox101, or TextBox112 for the
    ''' return pair) and the percent box is hidden. Otherwise the amount is the bill amount times
    ''' the percent over 100.
    ''' </summary>
    Dim PurchaseCommManual As Boolean = False
    Dim PurchaseCommReturnManual As Boolean = False

    ''' <summary>
    ''' Cell text captured in BeforeEdit so that AfterEdit can put it back on fixed bills.
    ''' </summary>
    Dim TempItemListGridCellValue As String = Nothing

    ''' <summary>
    ''' Vendor preset by the caller. When positive, Load sets the picker to it and the
    ''' accepted-vendor handler skips the sale selection dialog.
    ''' </summary>
    Public VenderId As Integer = 0
    ''' <summary>
    ''' Shared bill model. ItemSaleAmountAndQtyCheck sets SaleAmount, PurchaseBalanceCalculate
    ''' rebuilds everything else, and Button1_Click hands it to SavePurchaseRecord, so it always
    ''' reflects the last calculation that ran.
    ''' </summary>
    Public Obj As New PurchaseObject
    ''' <summary>
    ''' Read once from settings. The value asVender shows the vendor-rate buttons and makes
    ''' PurchaseCommRefresh fetch rates from the account; Load_Data replaces it with the type stored
    ''' on the bill.
    ''' </summary>
    Private PurchaseCommType As String = Common.DefaultRefValue("gPurchaseCommType", "")
    ''' <summary>
    ''' These flags are on only when the setting parses to exactly 1. When on, TextBox105 and
    ''' TextBox106 are recomputed from the total quantity and the matching rate buttons are shown.
    ''' </summary>
    Private public_l_charges As Boolean = IIf(Val(Common.DefaultRefValue("l_charges", "")) = 1, True, False)
    Private public_m_charges As Boolean = IIf(Val(Common.DefaultRefValue("m_charges", "")) = 1, True, False)

    ''' <summary>
    ''' Numeric default copied into TextBox107 when the form loads.
    ''' </summary>
    Private public_d_charges As Integer = Val(Common.DefaultRefValue("d_charges", ""))

    ''' <summary>
    ''' Payment dialog at save time for new bills, skipped for account 10001.
    ''' </summary>
    Private BillSaveTime_Payment As Boolean = IIf(Val(Common.DefaultRefValue("BillSaveTime_Payment", "")) = 1, True, False)
    ''' <summary>
    ''' Auto print after a new bill is saved; the configured text plus a dot is passed to
    ''' SingleBillPrint.
    ''' </summary>
    Private BillSaveTime_Auto_Print As Boolean = IIf(Val(Common.DefaultRefValue("BillSaveTime_Auto_Print", "")) = 1, True, False)
    Private BillSaveTime_Auto_PrintBillNo As String = Common.DefaultRefValue("BillSaveTime_Auto_PrintBillNo", "")
    Private Purc_Net_Account As Integer = Val(Common.DefaultRefValue("Purc_Net_Account", ""))
    ''' <summary>
    ''' Enables the advance installment box beside TextBox108 in the accepted-vendor handler.
    ''' </summary>
    Private BillAdvRecivedAmount As Boolean = IIf(Val(Common.DefaultRefValue("BillAdvRecivedAmount", "")) = 1, True, False)

    ''' <summary>
    ''' Button2 asks its question only until the user answers Yes. The answer and the distinct sale
    ''' ids gathered from Obj.Rows are kept here for later clicks.
    ''' </summary>
    Private NewLineFirstTimeMessage As Boolean = True
    Private NewLineResult As Windows.Forms.DialogResult
    Private NewLineSaleIdsList As New List(Of String)

    ''' <summary>
    ''' Divisor for price type 3 in PurchaseBalanceCalculate: with rate 2000, quantity 80 and a
    ''' setting of 40, the amount is 2000 × 80 / 40 = 4000.
    ''' </summary>
    Private TotalKgInMun As String = Common.DefaultRefValue("TotalKgInMun", "")

    ''' <summary>
    ''' Styles the form, sets the date from working_date, builds the empty grid and shows charge
    ''' buttons by setting, then loads a saved bill when id is positive. TextBoxCalculationEnable is
    ''' set True only at the end, so text assigned during loading does not trigger recalculation.
    ''' </summary>
    Private Sub frmPurchaseBillDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        Label1.ForeColor = Common.ThemeBackColor
        Label3.ForeColor = Common.ThemeBackColor

        Label17.BackColor = Common.ThemeBackColor
        TextBox21.BackColor = Common.ThemeBackColor
        TextBox24.BackColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        Dim CLD As DateTime = Convert.ToDateTime(working_date)
        dtp1.Value = CLD


        Button2.Visible = False
        PopulateItemViewGrid()

        ' One editable cell whose ... combo list shows a cell button that opens the sub-account
        ' search; its text is saved as NetSaleVenderName.
        With FlexAccountRef
            .Rows = 1
            .Cols = 1
            .FixedRows = 0
            .FixedCols = 0

            .ColWidth(0) = 100

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter

            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            .ColComboList(0) = "..."
        End With

        lblPurchaseExpence1.Text = Common.DefaultRefValue("Bill_Expence_1_Caption", "")
        lblPurchaseExpence2.Text = Common.DefaultRefValue("Bill_Expence_2_Caption", "")
        lblPurchaseExpence3.Text = Common.DefaultRefValue("Bill_Expence_3_Caption", "")
        lblPurchaseExpence4.Text = Common.DefaultRefValue("Bill_Expence_4_Caption", "")

        CtlAccountPickerSmall1.ListType = "Cash Payable"
        CtlAccountPickerSmall1.Focus()
        btnPurchaseComm1.Visible = False
        btnPurchaseComm2.Visible = False
        btnPurchaseComm3.Visible = False
        btnPurchaseComm4.Visible = False
        TextBox105.Enabled = True
        TextBox106.Enabled = True
        If public_l_charges = True Then
            btnPurchaseComm3.Visible = True
        End If
        If public_m_charges = True Then
            btnPurchaseComm4.Visible = True
        End If
        TextBox107.Text = public_d_charges
        If PurchaseCommType = "asVender" Then
            btnPurchaseComm1.Visible = True
            btnPurchaseComm2.Visible = True
        Else
            btnPurchaseComm1.Visible = False
            btnPurchaseComm2.Visible = False
        End If

        ' Label3 shows the bill number only for an existing bill.
        If id > 0 Then
            Label3.Text = id
            Label3.Visible = True
        Else
            Label3.Visible = False
        End If

        If id > 0 Then
            Load_Data(id)
            C1FlexGridClassic1.Focus()
        End If
        ' Presetting the picker id lets the accepted-vendor handler take its VenderId > 0
        ' branches, which load the caller's sale list instead of asking the user for one.
        If VenderId > 0 And btnStatus = "New" Then
            CtlAccountPickerSmall1.id = VenderId
        End If
        If VenderId > 0 And NewWithSaleId > 0 And btnStatus = "NewWithSale" Then
            CtlAccountPickerSmall1.id = VenderId
        End If
        TextBoxCalculationEnable = True
    End Sub

    ''' <summary>
    ''' Returns one row per item and rate across the given sale ids, with the contributing sale ids
    ''' joined by commas and the earliest sale date. An empty or blank list is replaced by 0 so the
    ''' IN clause always has a value, and every id passes through SafeIdList before reaching the SQL
    ''' text.
    ''' </summary>
    Public Function getSaleRecord(ByVal SaleIds As String) As DataView
        If Len(Trim(SaleIds)) <= 0 Then SaleIds = "0"
        ' For price types 2 and 3 the rate is a per-unit rate and is kept as it is. For type 1 the
        ' rates in the group are summed, since PurchaseBalanceCalculate copies a type 1 rate
        ' straight into the line amount.
        Dim sqlText As String = "SELECT s.iID as Item," &
                                "concat(p.pTitle ,N'،',p.Packing) as ItemName," &
                                "p.PAmountType," &
                                "sum(sd.qty) as Qty," &
                                "CASE WHEN p.PAmountType=2  then CAST(sd.Rate as int) WHEN p.PAmountType=1  then CAST(sum(sd.Rate) as int) WHEN p.PAmountType=3  then CAST(sd.Rate as int) END as Rate, STRING_AGG(CONVERT(NVarChar(MAX),s.id),',') as id,MIN(s.eDate) as eDate " &
                                "FROM tblsalepurchasetran s " &
                                "LEFT JOIN tblsaledetails sd ON sd.sKey =s.id " &
                                "LEFT JOIN tblproducts p ON p.id =s.iID " &
                                "WHERE Coalesce(sd.IsDeleted,0) = 0 AND Coalesce(s.IsDeleted,0) = 0 AND s.id in (" & SafeIdList(SaleIds) & ") GROUP BY s.iID,p.pTitle,p.Packing,p.PAmountType,Rate ORDER BY s.iID,sd.Rate DESC;"
        Return _db.SQLtoDataView(sqlText, Nothing)
    End Function

    ''' <summary>
    ''' Turns each comma-separated part into a whole number with Val and CLng, so text that does not
    ''' start with digits becomes 0 and the result holds only numbers and commas; for example 5, 7,x
    ''' becomes 5,7,0.
    ''' </summary>
    Private Function SafeIdList(ByVal ids As String) As String
        Dim cleanIds As New List(Of String)
        For Each part As String In Split(ids, ",")
            cleanIds.Add(CLng(Val(part)).ToString())
        Next
        Return String.Join(",", cleanIds)
    End Function

    ''' <summary>
    ''' Totals per distinct sale-id text. Item and vendor come from the sale records, and
    ''' PurchaseItemId and Item come from the first grid row with that text. PurchaseQty sums this
    ''' bill's rows plus what other bills already bought.
    ''' </summary>
    Private Structure SaleDetails
        Dim SaleItemId As Integer
        Dim PurchaseItemId As Integer
        Dim Item As String
        Dim SaleVendor As Integer
        Dim SaleQty As Double
        Dim PurchaseQty As Double
        Dim SaleAmount As Long
    End Structure

    ''' <summary>
    ''' Keyed by the raw text of grid column 5, so 3,4 and 4,3 are separate entries; it is cleared
    ''' at the start of each check.
    ''' </summary>
    Dim SaleRecords As New Dictionary(Of String, SaleDetails)

    ''' <summary>
    ''' Appends one grid row per sale group after the existing rows, setting column 8 to 0 to mark a
    ''' line not yet saved. It then collects every sale id seen for each item code and writes that
    ''' combined list into column 5 of every row with that code, existing rows included. For
    ''' example, item 12 from sale 3 at rate 50 and from sale 4 at rate 45 gives two rows that both
    ''' carry 3,4.
    ''' </summary>
    Public Sub SetSaleReference(ByVal dv As DataView)
        Dim row_start As Integer = C1FlexGridClassic1.Rows
        Dim row_ref As New Dictionary(Of String, String)
        If dv.Count > 0 Then
            For Each data As System.Data.DataRowView In dv
                With C1FlexGridClassic1
                    .Rows += 1
                    .TextMatrix(row_start, 0) = data("Item").ToString()
                    .TextMatrix(row_start, 1) = data("ItemName").ToString()
                    .TextMatrix(row_start, 2) = data("Qty").ToString()
                    .TextMatrix(row_start, 3) = data("Rate").ToString()
                    .TextMatrix(row_start, 5) = data("id").ToString()
                    .TextMatrix(row_start, 6) = data("eDate").ToString()
                    .TextMatrix(row_start, 7) = data("PAmountType").ToString()
                    .TextMatrix(row_start, 8) = 0
                End With
                row_start += 1
                ' A repeated item code merges its sale ids into the existing entry, and Distinct
                ' drops the duplicates.
                If row_ref.ContainsKey(data("Item").ToString()) Then
                    Dim OldStr As String = row_ref.Item(data("Item").ToString())
                    OldStr &= "," & data("id").ToString()
                    Dim ar As String() = OldStr.Split(",")
                    ar = ar.Select(Function(v) v).Distinct().OrderBy(Function(v) OldStr).ToArray()
                    row_ref.Item(data("Item").ToString()) = String.Join(",", ar.ToArray())
                Else
                    row_ref.Add(data("Item").ToString(), data("id").ToString())
                End If
            Next

            For i As Integer = 1 To C1FlexGridClassic1.Rows - 1
                If row_ref.ContainsKey(C1FlexGridClassic1.TextMatrix(i, 0)) Then
                    Dim SaleStr As String = row_ref.Item(C1FlexGridClassic1.TextMatrix(i, 0))
                    C1FlexGridClassic1.TextMatrix(i, 5) = SaleStr
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Columns are 0 item code, 1 name, 2 quantity, 3 rate, 4 amount, 5 sale ids, 6 sale date, 7
    ''' price type and 8 saved detail id. Columns 5 to 8 are hidden, except that a bill that is not
    ''' fixed reveals column 5. rows counts the header, so 1 leaves only the header and 2 adds one
    ''' empty entry line.
    ''' </summary>
    Public Sub PopulateItemViewGrid(Optional rows As Integer = 1)
        With C1FlexGridClassic1
            .Rows = rows
            .Cols = 9
            .FixedRows = 1
            .FixedCols = 0

            .ColWidth(0) = 40
            .ColWidth(1) = 100
            .ColWidth(2) = 60
            .ColWidth(3) = 60
            .ColWidth(4) = 80
            .ColWidth(5) = 80

            .TextMatrix(0, 0) = "کوڈ"
            .TextMatrix(0, 1) = "اشیا"
            .TextMatrix(0, 2) = "تعداد/مقدار"
            .TextMatrix(0, 3) = "قیمت/رقم"
            .TextMatrix(0, 4) = "کل رقم"
            .TextMatrix(0, 5) = "فروخت نمبر"
            .TextMatrix(0, 6) = "فروخت تاریخ"

            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter

            .ColDataType(6) = GetType(System.DateTime)

            .ColHidden(5) = True
            .ColHidden(6) = True
            .ColHidden(7) = True
            .ColHidden(8) = True


            .ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll

            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            ' Only open bills get the ... button in column 1 that opens the item search.
            If BillTypeFix = False Then
                .ColComboList(1) = "..."
                .ColHidden(5) = False
            End If
            .ScrollBars = ScrollBars.Vertical
            .BackColorSel = Common.ThemeBackColor
        End With
    End Sub

    ''' <summary>
    ''' Works only after a vendor is chosen, loading that vendor's sub-accounts into a search
    ''' control centred on the form. SetBounds with BoundsSpecified.Location moves the control
    ''' without changing its size.
    ''' </summary>
    Private Sub FlexAccountRef_CellButtonClick(sender As Object, e As RowColEventArgs) Handles FlexAccountRef.CellButtonClick
        If Val(CtlAccountPickerSmall1.id) > 0 Then
            If Not Controls.Contains(farmer_sub_ref) Then
                Controls.Add(farmer_sub_ref)
            End If
            farmer_sub_ref.SetBounds((ClientSize.Width - farmer_sub_ref.Width) / 2, (ClientSize.Height - farmer_sub_ref.Height) / 2, 0, 0, BoundsSpecified.Location)
            With farmer_sub_ref
                .BringToFront()
                .AxVsFlexGrid = FlexAccountRef
                .DataLoad(CInt(CtlAccountPickerSmall1.id))
            End With

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the chosen bill type, loads the selected sales into it, checks them
    ''' and recalculates. A fixed bill starts with the header only; an open bill keeps one blank
    ''' line above the appended sale lines.
    ''' </summary>
    Private Sub InitDataOnSaleLoad()
        BillTypeFix = IIf(BillType = "fix", True, False)
        PopulateItemViewGrid(IIf(BillType = "fix", 1, 2))
        Dim SaleListArr As New ArrayList
        For Each elem As fvMarket.BillSaleReferenceObject In SelectedSaleItemList
            SaleListArr.Add(elem.SaleId)
        Next
        SetSaleReference(getSaleRecord(Join(SaleListArr.ToArray(), ",")))
        ItemSaleAmountAndQtyCheck()
        Call PurchaseBalanceCalculate()
        C1FlexGridClassic1.Focus()
    End Sub

    ''' <summary>
    ''' Runs when a vendor is accepted in the picker. With no preset vendor on a new bill it asks
    ''' the user to pick remaining sales; with a preset vendor it loads the caller's list; in
    ''' NewWithSale mode it turns the single NewWithSaleId into the list. Afterwards it adjusts
    ''' captions and locks by mode and, when the setting is on, prepares the advance installment
    ''' number.
    ''' </summary>
    Private Sub CtlAccountPickerSmall1_RowLoadedAndAccepted() Handles CtlAccountPickerSmall1.RowLoadedAndAccepted
        Dim SaleObj As New fvMarket.BillSaleReferenceObject
        If Val(CtlAccountPickerSmall1.id) > 0 And VenderId <= 0 And btnStatus = "New" Then
            PurchaseCommRefresh()
            Dim frm As New frmSaleRemainingForBill
            frm.fullView = False
            frm.VenderId = CtlAccountPickerSmall1.id
            frm.Label13.Text = CtlAccountPickerSmall1.account_name
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                BillType = frm.BillType
                If BillType = "fix" Then
                    Button2.Visible = True
                End If
                SelectedSaleItemList = frm.SelectedSaleItemList
                frm.Dispose()
                InitDataOnSaleLoad()
            Else
                ' Any result other than OK clears the picker, so no vendor is left chosen without
                ' sale lines.
                CtlAccountPickerSmall1.id = Nothing
            End If
        ElseIf Val(CtlAccountPickerSmall1.id) > 0 And VenderId > 0 And btnStatus = "New" Then
            PurchaseCommRefresh()
            InitDataOnSaleLoad()
        ElseIf Val(CtlAccountPickerSmall1.id) > 0 And VenderId > 0 And NewWithSaleId > 0 And btnStatus = "NewWithSale" Then
            ' Switched to New first so the caption section below and the later save follow the
            ' new-bill path; the picker is then locked to the caller's vendor.
            btnStatus = "New"
            PurchaseCommRefresh()
            Button2.Visible = True
            CtlAccountPickerSmall1.Enabled = False
            SaleObj.SaleId = NewWithSaleId
            SelectedSaleItemList.Add(SaleObj)
            InitDataOnSaleLoad()
        End If

        If btnStatus = "New" Then Button1.Text = "محفوظ"
        If btnStatus = "Update" Then
            Button1.Text = "تبدیل"
            Button2.Visible = True
            CtlAccountPickerSmall1.Enabled = False
        End If

        ' Delete mode locks every input, so the bill is shown as saved and only the delete button
        ' acts.
        If btnStatus = "Delete" Then
            Button1.Text = "ڈیلیٹ"
            C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
            CtlAccountPickerSmall1.Enabled = False
            FlexAccountRef.Enabled = False
            TextBox100.Enabled = False
            TextBox101.Enabled = False
            TextBox111.Enabled = False
            TextBox112.Enabled = False
            TextBox102.Enabled = False
            txtNote.Enabled = False
            TextBox103.Enabled = False
            TextBox104.Enabled = False
            TextBox105.Enabled = False
            TextBox106.Enabled = False
            TextBox107.Enabled = False
            TextBox108.Enabled = False
            AdvInstallmentNumber.Enabled = False
            dtp1.Enabled = False
            btnPurchaseComm1.Enabled = False
            btnPurchaseComm2.Enabled = False
            btnPurchaseComm3.Enabled = False
            btnPurchaseComm4.Enabled = False
        End If
        'Advance received
        If BillAdvRecivedAmount = True Then
            ' Account 10001 gets no installment box, matching its exclusion from the payment
            ' prompt on save.
            If Val(CtlAccountPickerSmall1.id) = 10001 Then
                AdvInstallmentNumber.Visible = False
            Else
                AdvInstallmentNumber.Visible = True
                ' The installment box is placed at a fixed spot, and TextBox108 is narrowed and
                ' shifted right by its width so that both fit where TextBox108 was.
                AdvInstallmentNumber.Location = New Point(558, 335)
                TextBox108.Width = TextBox108.Width - AdvInstallmentNumber.Width + 1
                TextBox108.Left = TextBox108.Left + AdvInstallmentNumber.Width - 1
                If Val(CtlAccountPickerSmall1.id) > 0 Then
                    If btnStatus = "New" Then
                        ' The next installment number is the account's stored count plus 1, with
                        ' an empty value counting as 0; for example, a stored 4 gives 5.
                        Dim dv_a As DataView = _db.SQLtoDataView("SELECT AdvanceRecivedNo FROM tblAccounts WHERE id=" & Val(CtlAccountPickerSmall1.id), Nothing)
                        If dv_a.Count > 0 Then
                            Dim AdvanceRecivedNoCount As Integer = IIf(Not String.IsNullOrEmpty(dv_a(0)("AdvanceRecivedNo").ToString()), dv_a(0)("AdvanceRecivedNo").ToString(), 0)
                            AdvInstallmentNumber.Text = AdvanceRecivedNoCount + 1
                            ' TextBox108 is pre-filled with the MicsExpense of the vendor's latest
                            ' non-deleted purchase, which is the one with the highest id and
                            ' PurchaseStatus YES.
                            Dim dv As DataView = _db.SQLtoDataView("SELECT  TOP 1 e.MicsExpense as val FROM tblsalepurchasetran t LEFT JOIN tblpurchaseexpence e ON (e.PurchaseID=t.ID) where (Coalesce(t.IsDeleted, 0) = 0) AND t.PurchaseStatus ='YES' AND t.vID=" & Val(CtlAccountPickerSmall1.id) & " order by t.id DESC;", Nothing)
                            If dv.Count > 0 Then
                                TextBox108.Text = IIf(Not String.IsNullOrEmpty(dv(0)("val").ToString()), dv(0)("val").ToString(), 0)
                            End If
                        End If
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only column 1 has a cell button, and only on open bills, so this opens the item search over
    ''' the grid from that column.
    ''' </summary>
    Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick
        If e.Col = 1 Then
            item_search_box.SetBounds((ClientSize.Width - item_search_box.Width) / 2, (ClientSize.Height - item_search_box.Height) / 2, 0, 0, BoundsSpecified.Location)
            If Not Controls.Contains(item_search_box) Then
                Controls.Add(item_search_box)
            End If
            With item_search_box
                .AxVsFlexGrid = C1FlexGridClassic1
                .DataLoad(0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' When the cursor leaves column 0 or 1, the price type of the item returned by
    ''' Common.FlexGridPickItem is written into column 7 of the row just left. That value decides
    ''' the amount formula in PurchaseBalanceCalculate.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterRowColChange(sender As Object, e As RangeEventArgs) Handles C1FlexGridClassic1.AfterRowColChange
        If e.OldRange.c1 = 0 Or e.OldRange.c1 = 1 Then
            Dim p As Common.StructureItem
            p = Common.FlexGridPickItem(C1FlexGridClassic1, Nothing)
            C1FlexGridClassic1.TextMatrix(e.OldRange.r1, 7) = p.PAmountType
        End If
    End Sub

    Private Sub C1FlexGridClassic1_BeforeEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.BeforeEdit
        TempItemListGridCellValue = C1FlexGridClassic1.TextMatrix(e.Row, e.Col)
    End Sub

    ''' <summary>
    ''' Without a vendor the edit is ignored and focus goes back to the picker. Otherwise, fixed
    ''' bills have code, name and amount edits undone, and open bills gain a row once the last row
    ''' is complete. The cursor moves from code to quantity to rate to the next row's code, and then
    ''' the check and recalculation run with text-driven recalculation held off.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        If Val(CtlAccountPickerSmall1.id) <= 0 Then
            CtlAccountPickerSmall1.Focus()
        Else
            TextBoxCalculationEnable = False

            With C1FlexGridClassic1

                If TempItemListGridCellValue IsNot Nothing And (e.Col = 0 Or e.Col = 1 Or e.Col = 4) And BillTypeFix = True Then
                    .TextMatrix(e.Row, e.Col) = TempItemListGridCellValue
                    TempItemListGridCellValue = Nothing
                End If

                ' Column 4 is computed only later in this handler, so unless the amount was typed,
                ' the row is added on the next edit after the last row became complete.
                If BillTypeFix = False And .Rows = (e.Row + 1) And Val(.TextMatrix(e.Row, 2)) > 0 And Val(.TextMatrix(e.Row, 3)) > 0 And Val(.TextMatrix(e.Row, 4)) > 0 Then
                    .Rows = .Rows + 1
                End If

                If e.Col = 0 And Val(.TextMatrix(e.Row, 0)) > 0 Then
                    .Col = 2
                End If
                If e.Col = 2 And Val(.TextMatrix(e.Row, 2)) > 0 Then
                    .Col = 3
                End If
                ' The cursor moves to the next row only when one exists; on the last row it stays
                ' where it is.
                If e.Col = 3 And Val(.TextMatrix(e.Row, 3)) > 0 And .Rows > (e.Row + 1) Then
                    .Row = e.Row + 1
                    .Col = 0
                End If
            End With
            ItemSaleAmountAndQtyCheck()
            PurchaseBalanceCalculate()
            TextBoxCalculationEnable = True
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads a saved bill from three queries: the header with its vendor account, the detail lines
    ''' each with its linked sale ids joined by commas, and the expense row. The form is filled only
    ''' when all three return rows; otherwise an error message is shown. It runs from Load while
    ''' TextBoxCalculationEnable is still False, so the box assignments here do not recalculate.
    ''' </summary>
    Private Sub Load_Data(ByVal pid As Long)
        Dim sqlPurchaseTran As String = "" &
            "SELECT tr.eDate,tr.ID, tr.vID, a.AcTitle, tr.NetSaleVenderName,tr.PurchaseCommType, tr.PurchaseComm, tr.PurchaseCommAmount, " &
            "tr.PurchaseAmount, tr.PurchaseQty,tr.AmountDefrenceSale_Purchase, tr.TotalPurchaseExpence, tr.TotalPurchaseAmount, " &
            " tr.pNote, tr.PurchaseComm_r, tr.PurchaseCommAmount_r,tr.PayAmount From tblsalepurchasetran tr Inner Join tblaccounts a On tr.vID = a.ID " &
            "Where tr.ID =" & pid
        Dim sqlPurchaseDetails As String = "" &
            "SELECT pd.ID,max(pd.pKey) as pKey,pd.Qty as Qty,cast(pd.Rate as int) as Rate,cast(pd.Amount as int) as Amount,pd.ItemID," &
            "concat(p.pTitle ,N'،',p.Packing) as ItemName,p.PAmountType,STRING_AGG(CONVERT(NVarChar(MAX),pdsl.SaleID),',') as SaleID,MAX(pd.eDate) as eDate " &
            "From tblpurchasedetails pd " &
            "LEFT JOIN tblproducts p On pd.ItemID = p.ID " &
            "LEFT JOIN tblpurchasedetails_sl pdsl ON pdsl.pdKey=pd.ID " &
            "Where (Coalesce(pd.IsDeleted, 0) = 0) AND pd.pKey=" & pid & " " &
            "GROUP BY pd.ID,pd.Qty,pd.Rate,pd.Amount,pd.ItemID,p.pTitle ,p.Packing,p.PAmountType;"
        Dim sqlPurchaseExpence As String = "" &
            "SELECT InstallmentNo,MicsExpense,LabourExpence,TelePhonePostExpence,AccountantFee,NetPayAmount,VehicleRent,VehicleNumber,PurchaseID " &
            "From tblpurchaseexpence Where (Coalesce(IsDeleted, 0) = 0) AND PurchaseID =" & pid
        Dim dv As DataView = _db.SQLtoDataView(sqlPurchaseTran, Nothing)
        Dim dvd As DataView = _db.SQLtoDataView(sqlPurchaseDetails, Nothing)
        Dim dve As DataView = _db.SQLtoDataView(sqlPurchaseExpence, Nothing)


        If dv.Count > 0 And dve.Count > 0 And dvd.Count > 0 Then
            ' The stored date is reduced to its date part through a string round trip before it
            ' goes to the picker.
            Dim date_str As DateTime = CType(dv(0)("eDate").ToString(), DateTime).ToString("yyyy-MM-dd")
            Dim eDateTime As DateTime = CType(date_str, DateTime)
            dtp1.Value = eDateTime
            CtlAccountPickerSmall1.id = dv(0)("vID").ToString()


            FlexAccountRef.TextMatrix(0, 0) = dv(0)("NetSaleVenderName").ToString()

            PurchaseCommType = dv(0)("PurchaseCommType").ToString()

            ' A stored 0 percent with a positive amount means the commission was typed by hand, so
            ' manual mode is restored with the percent box hidden. For example, PurchaseComm 0 and
            ' PurchaseCommAmount 500 gives manual mode with 500 shown.
            If Val(dv(0)("PurchaseComm").ToString()) = 0 And Val(dv(0)("PurchaseCommAmount").ToString()) > 0 Then
                TextBox100.Visible = False
                btnPurchaseComm1.Visible = False
                PurchaseCommManual = True
                TextBox100.Text = 0
                TextBox101.Text = Val(dv(0)("PurchaseCommAmount").ToString())

            Else
                TextBox100.Visible = True
                btnPurchaseComm1.Visible = True
                PurchaseCommManual = False
                TextBox100.Text = Val(dv(0)("PurchaseComm").ToString())
                TextBox101.Text = Val(dv(0)("PurchaseCommAmount").ToString())
            End If


            'واپس
            If Val(dv(0)("PurchaseComm_r").ToString()) = 0 And Val(dv(0)("PurchaseCommAmount_r").ToString()) > 0 Then
                ' The return commission follows the same rule, using PurchaseComm_r and
                ' PurchaseCommAmount_r.
                TextBox111.Visible = False
                btnPurchaseComm2.Visible = False
                PurchaseCommReturnManual = True
                TextBox111.Text = 0
                TextBox112.Text = Val(dv(0)("PurchaseCommAmount_r").ToString())

            Else
                TextBox111.Visible = True
                btnPurchaseComm2.Visible = True
                PurchaseCommReturnManual = False
                TextBox111.Text = Val(dv(0)("PurchaseComm_r").ToString())
                TextBox112.Text = Val(dv(0)("PurchaseCommAmount_r").ToString())
            End If

            PayAmount = Val(dv(0)("PayAmount").ToString())
            txtNote.Text = dv(0)("pNote").ToString()
            AdvInstallmentNumber.Text = Val(dve(0)("InstallmentNo").ToString())

            Dim i As Integer = 0
            With C1FlexGridClassic1
                ' The grid is cut back to the header and refilled. Column 8 keeps each saved
                ' detail ID, which PurchaseBalanceCalculate passes on as pdID.
                .Rows = 1
                For Each dvdRow As DataRowView In dvd
                    .Rows += 1
                    i = .Rows - 1
                    .TextMatrix(i, 0) = dvdRow("ItemID").ToString()
                    .TextMatrix(i, 1) = dvdRow("ItemName").ToString()
                    .TextMatrix(i, 2) = dvdRow("Qty").ToString()
                    .TextMatrix(i, 3) = dvdRow("Rate").ToString()
                    .TextMatrix(i, 4) = dvdRow("Amount").ToString()
                    .TextMatrix(i, 5) = dvdRow("SaleID").ToString()
                    .TextMatrix(i, 6) = dvdRow("eDate").ToString()
                    .TextMatrix(i, 7) = dvdRow("PAmountType").ToString()
                    .TextMatrix(i, 8) = dvdRow("ID").ToString()

                Next
            End With

            ' Called after the commission boxes are filled, so it keeps the stored percentages and
            ' fetches vendor charge rates only when TextBox105 or TextBox106 is not above 0.
            PurchaseCommRefresh()

            ' TextBox105 to TextBox108, which are read later as Expence1 to Expence4, receive
            ' AccountantFee, TelePhonePostExpence, LabourExpence and MicsExpense in that order.
            TextBox102.Text = dve(0)("VehicleNumber").ToString()
            TextBox103.Text = Val(dve(0)("VehicleRent").ToString())
            TextBox104.Text = Val(dve(0)("NetPayAmount").ToString())
            TextBox105.Text = Val(dve(0)("AccountantFee").ToString())
            TextBox106.Text = Val(dve(0)("TelePhonePostExpence").ToString())
            TextBox107.Text = Val(dve(0)("LabourExpence").ToString())
            TextBox108.Text = Val(dve(0)("MicsExpense").ToString())
            ItemSaleAmountAndQtyCheck()
            Call PurchaseBalanceCalculate()
            C1FlexGridClassic1.Focus()
        Else
            MetroFramework.MetroMessageBox.Show(Me, "بل نمبر کا ریکارڈ ٹھیک محفوظ نہیں ہوا۔ جس وجہ سے مسلہ ہے۔بل نمبر کے ڈیٹا کو درست کروائیں۔ ", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves the commission, return commission, expense and installment boxes.
    ''' PurchaseBalanceCalculate itself writes TextBox101, TextBox112, TextBox105 and TextBox106, so
    ''' while the flag is on those writes come back here and run the calculation again.
    ''' </summary>
    Private Sub ExpenceTextChanged(sender As Object, e As EventArgs) Handles TextBox100.TextChanged, TextBox108.TextChanged, TextBox107.TextChanged, TextBox106.TextChanged, TextBox105.TextChanged, TextBox104.TextChanged, TextBox103.TextChanged, TextBox101.TextChanged, TextBox111.TextChanged, TextBox112.TextChanged, AdvInstallmentNumber.TextChanged
        If TextBoxCalculationEnable Then PurchaseBalanceCalculate()
    End Sub

    ''' <summary>
    ''' Groups grid rows by their sale-id text and reads each group's sold quantity and net sale
    ''' amount (total less commission). It adds what other bills already bought from those sales,
    ''' then checks item and vendor, and, when qtychk is True, that purchased quantity equals sold
    ''' quantity. Each failed check shows a message and makes the result False. Obj.SaleAmount
    ''' becomes net sales less amounts billed elsewhere; for example, 50000 sold with 19000 billed
    ''' elsewhere adds 31000.
    ''' </summary>
    Private Function ItemSaleAmountAndQtyCheck(Optional qtychk As Boolean = False) As Boolean
        ItemSaleAmountAndQtyCheck = True
        SaleRecords.Clear()
        With C1FlexGridClassic1
            For i As Integer = 1 To C1FlexGridClassic1.Rows - 1
                ' An empty sale-id cell becomes "0", which the test then skips.
                Dim SaleIds As String = IIf(Not String.IsNullOrEmpty(.TextMatrix(i, 5)), .TextMatrix(i, 5), 0)
                If Val(SaleIds) > 0 Then
                    ' Totals are grouped by vendor and item, and the first returned row supplies
                    ' the item and vendor that are compared below.
                    Dim sqlSaleDetails As String = "SELECT t.vID,t.iID,sum(sd.qty) as Qty,sum(sd.TotlaAmount)-sum(sd.CommAmount) as TotalSale FROM tblsalepurchasetran t LEFT JOIN tblsaledetails sd ON(t.id=sd.skey) WHERE Coalesce(sd.IsDeleted,0) = 0 AND Coalesce(t.IsDeleted,0) = 0 AND t.id IN ({0}) GROUP BY t.vID,t.iID;"
                    sqlSaleDetails = String.Format(sqlSaleDetails, SafeIdList(.TextMatrix(i, 5)))
                    Dim dv As DataView = _db.SQLtoDataView(sqlSaleDetails, Nothing)
                    If dv.Count > 0 Then
                        ' A later row with the same sale-id text re-reads the same totals and only
                        ' adds its quantity; item and name stay those of the first row.
                        If SaleRecords.ContainsKey(.TextMatrix(i, 5)) Then
                            Dim detail As SaleDetails = SaleRecords.Item(.TextMatrix(i, 5))
                            detail.SaleQty = Val(dv(0)("Qty").ToString())
                            detail.SaleAmount = Val(dv(0)("TotalSale").ToString())
                            detail.PurchaseQty += Val(.TextMatrix(i, 2))
                            SaleRecords.Item(.TextMatrix(i, 5)) = detail
                        Else
                            Dim detail As New SaleDetails()
                            detail.SaleItemId = Val(dv(0)("iID").ToString())
                            detail.PurchaseItemId = Val(.TextMatrix(i, 0))
                            detail.Item = .TextMatrix(i, 1)
                            detail.SaleVendor = Val(dv(0)("vID").ToString())
                            detail.SaleQty = Val(dv(0)("Qty").ToString())
                            detail.SaleAmount = Val(dv(0)("TotalSale").ToString())
                            detail.PurchaseQty += Val(.TextMatrix(i, 2))
                            SaleRecords.Add(.TextMatrix(i, 5), detail)
                        End If
                    End If
                End If
            Next
        End With
        Obj.SaleAmount = 0
        For Each itm As KeyValuePair(Of String, SaleDetails) In SaleRecords
            Dim newObj As SaleDetails = itm.Value
            Dim PurchaseAmount As Double = 0
            Dim sqlPurchaseDetails As String = "SELECT sum(pd.qty) as Qty,sum(pd.Amount) as Amount FROM tblpurchasedetails pd " &
                                                "LEFT JOIN tblpurchasedetails_sl pds ON ( pds.pdkey=pd.id)" &
                                                " WHERE Coalesce(pd.IsDeleted,0) = 0 AND pds.SaleID IN ({0}) AND pd.ItemID={1} AND pd.pKey NOT IN ({2});"
            ' pKey NOT IN leaves out this bill's own saved lines; for a new bill, id is 0.
            sqlPurchaseDetails = String.Format(sqlPurchaseDetails, SafeIdList(itm.Key), newObj.SaleItemId, id)
            Dim dv As DataView = _db.SQLtoDataView(sqlPurchaseDetails, Nothing)
            If dv.Count > 0 Then
                newObj.PurchaseQty += Val(dv(0)("Qty").ToString())
                PurchaseAmount = Val(dv(0)("Amount").ToString())
            End If
            ' Item and vendor mismatches are reported on every call, while the quantity test runs
            ' only when qtychk is True, as it is from Button1_Click. For example, 60 on this bill
            ' plus 40 on other bills against 100 sold passes.
            If newObj.SaleItemId <> newObj.PurchaseItemId Then
                MetroFramework.MetroMessageBox.Show(Me, newObj.Item & " - نہیں بلکہ  - " & newObj.SaleItemId & " کوڈ کی اشیاء ہوئی ہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ItemSaleAmountAndQtyCheck = False
            End If
            If newObj.SaleVendor <> Val(CtlAccountPickerSmall1.id) Then
                MetroFramework.MetroMessageBox.Show(Me, newObj.Item & " - " & CtlAccountPickerSmall1.account_name & " -  کے کھاتہ سے فروخت نہیں ہوا۔ درست اندراج کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ItemSaleAmountAndQtyCheck = False
            End If
            If qtychk Then
                If newObj.PurchaseQty <> newObj.SaleQty Then
                    MetroFramework.MetroMessageBox.Show(Me, newObj.Item & " -  بل کی تعدا/مقدار فروخت سے زیادہ ہے اس لئے بل میں تعداد/مقدار درست کریں", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ItemSaleAmountAndQtyCheck = False
                End If
            End If
            Obj.SaleAmount += newObj.SaleAmount - PurchaseAmount
        Next
        Return ItemSaleAmountAndQtyCheck
    End Function

    ''' <summary>
    ''' Rebuilds Obj from the grid and the boxes and shows the totals. Lines with no quantity and no
    ''' rate are blanked, and amounts follow the price type in column 7. Only lines with a positive
    ''' amount enter Obj.Rows and the totals. Commission, expenses and the final amount are then
    ''' derived, and zero commission amounts are shown as empty boxes.
    ''' </summary>
    Private Sub PurchaseBalanceCalculate()
        With C1FlexGridClassic1
            Obj.Rows.Clear()
            Obj.Amount = 0
            Obj.TotalQty = 0
            For i As Integer = 1 To C1FlexGridClassic1.Rows - 1
                If Val(.TextMatrix(i, 2)) = 0 And Val(.TextMatrix(i, 3)) = 0 Then
                    .TextMatrix(i, 2) = Nothing
                    .TextMatrix(i, 3) = Nothing
                    .TextMatrix(i, 4) = Nothing
                End If
                ' Type 1 takes the rate as the amount, type 2 multiplies rate by quantity (10 at
                ' 250 gives 2500), and type 3 scales by TotalKgInMun. A row with no type keeps
                ' whatever amount column 4 already holds.
                If Val(C1FlexGridClassic1.TextMatrix(i, 7)) > 0 Then
                    Select Case C1FlexGridClassic1.TextMatrix(i, 7)
                        Case 1
                            .TextMatrix(i, 4) = Val(.TextMatrix(i, 3))
                        Case 2
                            .TextMatrix(i, 4) = Val(.TextMatrix(i, 3)) * Val(.TextMatrix(i, 2))
                        Case 3
                            .TextMatrix(i, 4) = Val(.TextMatrix(i, 3)) * (Val(.TextMatrix(i, 2)) / TotalKgInMun)
                    End Select
                End If

                If Val(.TextMatrix(i, 4)) > 0 Then
                    Obj.Amount += Val(.TextMatrix(i, 4))
                    Obj.TotalQty += Val(.TextMatrix(i, 2))
                    ' A missing sale id or detail id becomes 0 in the row object; a detail id of 0
                    ' marks a line that has not been saved before.
                    Dim saleIds As String = IIf(Not String.IsNullOrEmpty(.TextMatrix(i, 5)), .TextMatrix(i, 5), 0)
                    Dim pdID As Integer = IIf(Not String.IsNullOrEmpty(.TextMatrix(i, 8)), .TextMatrix(i, 8), 0)
                    Obj.Rows.Add(
                        New PurchaseObject.PurchaseRowItemDetails(
                        .TextMatrix(i, 0),
                        .TextMatrix(i, 1),
                        .TextMatrix(i, 2),
                        .TextMatrix(i, 3),
                        .TextMatrix(i, 4),
                        saleIds,
                        .TextMatrix(i, 6),
                        .TextMatrix(i, 7),
                          pdID)
                    )
                End If
            Next
        End With
        ' Percent mode recomputes the amount from the current bill total, while manual mode takes
        ' the typed amount as it is.
        If PurchaseCommReturnManual = False Then
            Obj.Commission.PercentageReturn = Val(TextBox111.Text)
            Obj.Commission.AmountReturn = Obj.Amount * Obj.Commission.PercentageReturn / 100
        Else
            Obj.Commission.AmountReturn = Val(TextBox112.Text)
        End If

        If PurchaseCommManual = False Then
            Obj.Commission.Percentage = Val(TextBox100.Text)
            Obj.Commission.Amount = Obj.Amount * Obj.Commission.Percentage / 100
        Else
            Obj.Commission.Amount = Val(TextBox101.Text)
        End If

        Obj.VendorId = CtlAccountPickerSmall1.id
        Obj.VendorName = CtlAccountPickerSmall1.account_name
        Obj.NetSaleVenderName = FlexAccountRef.TextMatrix(0, 0)
        Obj.PurchaseCommType = PurchaseCommType
        Obj.Note = txtNote.Text
        Obj.VehicleNumber = TextBox102.Text
        Obj.VehicleRent = Val(TextBox103.Text)
        Obj.NetPayAmount = Val(TextBox104.Text)
        Obj.Expenses.Expence1 = Val(TextBox105.Text)
        Obj.Expenses.Expence2 = Val(TextBox106.Text)
        Obj.Expenses.Expence3 = Val(TextBox107.Text)
        Obj.Expenses.Expence4 = Val(TextBox108.Text)
        Obj.AdvanceRecivedAmount = Val(TextBox108.Text)
        Obj.AdvanceRecivedNo = Val(AdvInstallmentNumber.Text)

        ' The final amount subtracts expenses and the purchase commission, not the return
        ' commission. For example, amount 100000, a 2 percent commission of 2000, expenses 1500 +
        ' 500 and rent 3000 give 100000 − (5000 + 2000) = 93000. SaleDifference changes only when
        ' linked sales gave a positive sale amount; otherwise it keeps its earlier value.
        Obj.TotalExpence = Obj.Expenses.Expence1 + Obj.Expenses.Expence2 + Obj.Expenses.Expence3 + Obj.Expenses.Expence4 + Obj.VehicleRent + Obj.NetPayAmount
        Obj.FinalAmount = Obj.Amount - (Obj.TotalExpence + Obj.Commission.Amount)
        If Obj.SaleAmount > 0 Then Obj.SaleDifference = Obj.SaleAmount - Obj.Amount

        TextBox101.Text = IIf(Obj.Commission.Amount = 0, "", Obj.Commission.Amount)
        TextBox112.Text = IIf(Obj.Commission.AmountReturn = 0, "", Obj.Commission.AmountReturn)
        TextBox20.Text = FormatNumber(Obj.Amount, 0)
        TextBox21.Text = Obj.TotalQty
        TextBox22.Text = FormatNumber(Obj.SaleDifference, 0)
        TextBox23.Text = FormatNumber(Obj.TotalExpence, 0)
        TextBox24.Text = FormatNumber(Obj.FinalAmount, 0)
        ' Per-unit charges are multiplied by total quantity, for example 120 × 5 = 600. Obj
        ' already read these boxes above, so the new values reach Obj.Expenses on the next run,
        ' which the TextChanged handler starts when recalculation is on.
        If public_l_charges = True Then
            TextBox105.Text = (TextBox21.Text * l_charges)
        End If
        If public_m_charges = True Then
            TextBox106.Text = (TextBox21.Text * m_charges)
        End If
    End Sub

    ''' <summary>
    ''' Per-unit charge rates from the vendor account. They stay 0 until PurchaseCommRefresh finds a
    ''' positive value, and then they keep it.
    ''' </summary>
    Dim l_charges As Double = 0
    Dim m_charges As Double = 0

    ''' <summary>
    ''' Double-clicking the caption toggles manual commission. PurchaseCommManualAuto then clears
    ''' both percent boxes, so the refresh refills the non-manual ones from the vendor.
    ''' </summary>
    Private Sub lblPurchaseCommType_DoubleClick(sender As Object, e As EventArgs) Handles lblPurchaseCommType.DoubleClick
        If PurchaseCommManual = False Then
            PurchaseCommManual = True
        Else
            PurchaseCommManual = False
        End If
        PurchaseCommManualAuto()
    End Sub

    Private Sub lblPurchaseComm_rType_DoubleClick(sender As Object, e As EventArgs) Handles lblPurchaseComm_rType.DoubleClick
        If PurchaseCommReturnManual = False Then
            PurchaseCommReturnManual = True
        Else
            PurchaseCommReturnManual = False
        End If
        PurchaseCommManualAuto()
    End Sub

    ''' <summary>
    ''' Shows or hides each percent box and its rate button by mode, and empties both percent boxes
    ''' in every case, since PurchaseCommRefresh fills a percent box only when it is empty.
    ''' </summary>
    Private Sub PurchaseCommManualAuto()
        If PurchaseCommManual = False Then
            TextBox100.Visible = True
            btnPurchaseComm1.Visible = True
            TextBox100.Text = Nothing
        Else
            TextBox100.Visible = False
            btnPurchaseComm1.Visible = False
            TextBox100.Text = Nothing
        End If
        If PurchaseCommReturnManual = False Then
            TextBox111.Visible = True
            btnPurchaseComm2.Visible = True
            TextBox111.Text = Nothing
        Else
            TextBox111.Visible = False
            btnPurchaseComm2.Visible = False
            TextBox111.Text = Nothing
        End If
        PurchaseCommRefresh()
    End Sub

    ''' <summary>
    ''' Shared by all four rate buttons and active only with asVender. After the vendor-rate form
    ''' returns OK, button 1 or 2 empties its percent box so the refresh loads the new rate. Buttons
    ''' 3 and 4 rely on the refresh re-reading charge rates while their boxes are not above 0.
    ''' </summary>
    Private Sub btnPurchaseComm_Click(sender As Object, e As EventArgs) Handles btnPurchaseComm4.Click, btnPurchaseComm3.Click, btnPurchaseComm2.Click, btnPurchaseComm1.Click
        If PurchaseCommType = "asVender" Then
            Dim frm As New frmPurchaseVenderRate
            If Val(CtlAccountPickerSmall1.id) > 0 Then
                frm.AccountId = CtlAccountPickerSmall1.id
            End If
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim btn As Button = sender
                If btn.Name = "btnPurchaseComm1" Then
                    TextBox100.Text = Nothing
                End If
                If btn.Name = "btnPurchaseComm2" Then
                    TextBox111.Text = Nothing
                End If
                PurchaseCommRefresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fetches the vendor's commission, return commission and charge rates, filling a percent box
    ''' only when it is empty and in non-manual mode, so loaded or typed percentages survive. Charge
    ''' rates are taken only when their setting is on and the box is not above 0, and a non-positive
    ''' account value keeps the earlier rate. Without a vendor, or outside asVender, nothing
    ''' happens, including the closing recalculation.
    ''' </summary>
    Private Sub PurchaseCommRefresh()
        If Val(CtlAccountPickerSmall1.id) <= 0 Then Exit Sub
        If PurchaseCommType = "asVender" Then
            Dim sqlscript As String = "SELECT CONVERT(DECIMAL(4,2),cRate) as cRate,CONVERT(DECIMAL(4,2),rcRate) as rcRate,CONVERT(DECIMAL(4,2),l_charges) as l_charges,CONVERT(DECIMAL(4,2),m_charges) as m_charges FROM tblAccounts where ID=" & Val(CtlAccountPickerSmall1.id)
            Dim VenderList As DataView = _db.SQLtoDataView(sqlscript, Nothing)
            If VenderList.Count > 0 Then
                If PurchaseCommManual = False And (TextBox100.Text = Nothing) Then
                    Dim val_rate As String = IIf(VenderList(0)("cRate").ToString() = Nothing, 0, VenderList(0)("cRate").ToString())
                    TextBox100.Text = val_rate
                End If
                If PurchaseCommReturnManual = False And (TextBox111.Text = Nothing) Then
                    Dim val_rate As String = IIf(VenderList(0)("rcRate").ToString() = Nothing, 0, VenderList(0)("rcRate").ToString())
                    TextBox111.Text = val_rate
                End If
                If public_l_charges = True And Val(TextBox105.Text) <= 0 Then
                    l_charges = IIf(Val(Trim(VenderList(0)("l_charges").ToString())) > 0, Val(VenderList(0)("l_charges").ToString()), l_charges)
                End If
                If public_m_charges = True And Val(TextBox106.Text) <= 0 Then
                    m_charges = IIf(Val(Trim(VenderList(0)("m_charges").ToString())) > 0, Val(VenderList(0)("m_charges").ToString()), m_charges)
                End If
            End If
            VenderList.Dispose()
            Call PurchaseBalanceCalculate()
        End If
    End Sub

    ''' <summary>
    ''' Validates the vendor, the total quantity from the last calculation and, with the quantity
    ''' test, the linked sales, then asks to confirm the final amount unless deleting. The
    ''' statements built below soft-delete the bill's detail lines, expense row and ledger entries
    ''' of this type, and detach the linked sales. For delete only, they also mark the header
    ''' deleted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Obj.NetSaleVenderName = FlexAccountRef.TextMatrix(0, 0)
        Obj.Note = txtNote.Text
        Obj.VehicleNumber = TextBox102.Text

        If Val(CtlAccountPickerSmall1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "زمیندار/بوپاری کا اندراج کریں۔ ", "کھاتہ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf Val(TextBox21.Text) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "تعداد یا مقدار درست نہیں ہے۔ ", "تعداد", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf ItemSaleAmountAndQtyCheck(True) = True Then
            Dim cmd_list As List(Of SqlClient.SqlCommand)
            Dim tran_type As String
            Dim AccID As String
            Dim sqlCommand As SqlClient.SqlCommand
            Dim old_rows As DataTable, new_rows As DataTable
            Dim sqlSelect As String, sqlDeletePurchaseDetails As String, sqlDeletePurchaseExpence As String
            Dim sqlDeleteTransactionAc As String, sqlDeleteSalePurchaseTran As String, sqlUpdatePurchaseTranID As String
            If btnStatus <> "Delete" Then
                Dim bill_total As DialogResult = MetroFramework.MetroMessageBox.Show(Me, "بل کی کل رقم چیک کر لیں۔" & Obj.FinalAmount &
                vbLf & "کیا آپ بل کو محفوظ کرنا چاہتے ہیں ؟", "بل", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If bill_total = Windows.Forms.DialogResult.No Then Exit Sub
            End If

            cmd_list = New List(Of System.Data.SqlClient.SqlCommand)
            tran_type = "خرید"
            ' The account filter is built for an id column and renamed to AccId so it can filter
            ' tblTransactionAC. The {0} in sqlSelect later becomes old or new to tag the snapshot
            ' rows.
            AccID = Common.AccountListTypeFilter("Cash Payable Expense CommonFix").Replace("id", "AccId")

            sqlSelect =
            "SELECT [ID],[eDate],[DocNo],[Type],[AccID],[PayDesc],[Debit],[Credit],'{0}' as status " &
            "FROM tblTransactionAC WHERE Coalesce(IsDeleted, 0) = 0 AND (" & AccID & ") AND Type=N'" & tran_type & "' and DocNo=" & id & " " &
            "ORDER BY id;"

            sqlDeletePurchaseDetails = "UPDATE tblpurchasedetails SET IsDeleted=1 WHERE pKey=" & id & ";"
            sqlDeletePurchaseExpence = "UPDATE tblpurchaseexpence SET IsDeleted=1 WHERE PurchaseID=" & id & ";"
            sqlDeleteTransactionAc = "UPDATE tblTransactionAC SET IsDeleted=1 WHERE Type=N'" & tran_type & "' and DocNo=" & id & ";"
            sqlUpdatePurchaseTranID = "UPDATE tblSalePurchaseTran SET PurchaseID=NULL WHERE PurchaseID=" & id & ";"
            sqlDeleteSalePurchaseTran = "UPDATE tblSalePurchaseTran SET IsDeleted=1 WHERE ID=" & id & ";"

            ' Delete needs the delete permission and a second confirmation, then runs all five
            ' statements as one command.
            If btnStatus = "Delete" And id > 0 Then
                If New Permission("_formkhareed", 0)._delete(True) = False Then
                    Exit Sub
                End If
                Dim del As DialogResult = MetroFramework.MetroMessageBox.Show(Me, "کیا آپ بل نمبر " & id & " ڈیلیٹ کرنا چاہتے ہیں ", "ڈیلیٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If del = Windows.Forms.DialogResult.Yes Then

                    sqlCommand = _db.getConnectionCommand(sqlDeletePurchaseDetails &
                                                          sqlDeletePurchaseExpence &
                                                          sqlDeleteTransactionAc &
                                                          sqlUpdatePurchaseTranID &
                                                          sqlDeleteSalePurchaseTran)
                    _db.ExecuteConnectionCommand(sqlCommand)
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If


            ElseIf btnStatus = "Update" And id > 0 Then
                If New Permission("_formkhareed", 0)._edit(True) = False Then
                    Exit Sub
                End If

                ' Update offers the payment dialog only when the bill already had a payment,
                ' starting from the stored amount.
                If Me.PayAmount > 0 Then
                    Dim fpayB As New frmPaymentDilog
                    fpayB.BillAmount.Text = FormatNumber(TextBox24.Text, 0)
                    fpayB.TextBox1.Text = Me.PayAmount
                    If fpayB.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        Me.PayAmount = Val(fpayB.TextBox1.Text)
                    End If
                End If

                ' Ledger rows are read before and after the rewrite so that UserLogEntry can log
                ' only what changed.
                old_rows = _db.SQLtoDataTables(String.Format(sqlSelect, "old"), Nothing) 'Call Before Update


                ' The header row is kept while its children are soft-deleted, and
                ' SavePurchaseRecord writes the bill again under the same id, all in one command
                ' list.
                sqlCommand = _db.getConnectionCommand(sqlDeletePurchaseDetails & sqlDeletePurchaseExpence & sqlDeleteTransactionAc & sqlUpdatePurchaseTranID)

                cmd_list.Add(sqlCommand)
                cmd_list.AddRange(SavePurchaseRecord(btnStatus, id, dtp1.Value.Date.ToString("yyyy-MM-dd"), tran_type, Obj, Me.PayAmount))
                If _db.ExecuteConnectionCommand(cmd_list) = True Then
                    new_rows = _db.SQLtoDataTables(String.Format(sqlSelect, "new"), Nothing) 'Call After Update
                    UserLogEntry("Update", id, dtp1.Value.Date.ToString("yyyy-MM-dd"), tran_type, old_rows, new_rows)
                    MetroFramework.MetroMessageBox.Show(MdiParent, "بل نمبر " & id & vbLf & " بل نمبر کو نوٹ فرمالیں", "بل", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DialogResult = DialogResult.OK
                    Me.Close()

                End If


            ElseIf btnStatus = "New" Then
                If New Permission("_formkhareed", 0)._new(True) = False Then
                    Exit Sub
                End If
                ' A new bill starts with no payment. It asks for one only when the setting is on
                ' and the vendor is not account 10001.
                Me.PayAmount = 0
                If Me.BillSaveTime_Payment = True And Obj.VendorId <> 10001 Then
                    Dim fpayB As New frmPaymentDilog
                    fpayB.BillAmount.Text = FormatNumber(TextBox24.Text, 0)
                    If fpayB.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        Me.PayAmount = Val(fpayB.TextBox1.Text)
                    End If
                End If

                ' The header is inserted alone first, with an id from SalePurchaseTranNewID, and
                ' SavePurchaseRecord runs only after that insert succeeds.
                sqlCommand = _db.getConnectionCommand("INSERT INTO tblSalePurchaseTran(id,eDate) VALUES(@1,@2)")
                Dim NewSalePurchaseID As Long = _db.SalePurchaseTranNewID()
                sqlCommand.Parameters.AddWithValue("@1", NewSalePurchaseID)
                sqlCommand.Parameters.AddWithValue("@2", dtp1.Value.Date.ToString("yyyy-MM-dd"))
                If _db.ExecuteConnectionCommand(sqlCommand) = True Then
                    cmd_list = SavePurchaseRecord(btnStatus, NewSalePurchaseID, dtp1.Value.Date.ToString("yyyy-MM-dd"), tran_type, Obj, Me.PayAmount)
                    If _db.ExecuteConnectionCommand(cmd_list) = True Then
                        ' In NewWithSale mode the new id is handed back through id with no message
                        ' and no print. Otherwise the bill number is shown, and the bill is
                        ' printed when auto print is on.
                        If Me.NewWithSaleId > 0 Then
                            Me.id = NewSalePurchaseID
                            Me.DialogResult = DialogResult.OK
                            Me.Close()
                        Else
                            MetroFramework.MetroMessageBox.Show(MdiParent, "بل نمبر " & NewSalePurchaseID & vbLf & " بل نمبر کو نوٹ فرمالیں", "بل", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            If Me.BillSaveTime_Auto_Print = True Then
                                SingleBillPrint(NewSalePurchaseID, Trim(Me.BillSaveTime_Auto_PrintBillNo) & ".", True, Nothing)
                            End If
                            Me.DialogResult = DialogResult.OK
                            Me.Close()
                        End If
                    End If

                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds a line linked to one of the bill's sale ids. The first click asks once and collects
    ''' distinct sale ids from Obj.Rows, so only lines with a positive amount at the last
    ''' calculation count. Answering No keeps the question for the next click; answering Yes is
    ''' remembered.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If NewLineFirstTimeMessage = True Then
            NewLineResult = MetroFramework.MetroMessageBox.Show(Me, "تعداد فروخت نمبر کے مطابق ہو۔" & vbNewLine & " کیا آپ تفصیل کی نئی لائن شامل کرنا چاہتے ہیں؟", "نوٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            For Each elem As PurchaseObject.PurchaseRowItemDetails In Obj.Rows
                NewLineSaleIdsList.Add(elem.SaleId)
            Next
            NewLineSaleIdsList = NewLineSaleIdsList.Distinct().ToList()
        End If
        If NewLineResult = Windows.Forms.DialogResult.Yes Then
            NewLineFirstTimeMessage = False
            Dim frm As New frmPurchaseBillNewLine
            frm.ComboBox1.Items.Clear()
            frm.ComboBox1.Items.AddRange(NewLineSaleIdsList.ToArray())
            If frm.ComboBox1.Items.Count > 0 Then
                frm.ComboBox1.SelectedIndex = 0
            End If

            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The chosen sale-id text goes to column 5 and the first matching sale's item code
                ' to column 0. Moving the cursor from column 0 to column 2 lets AfterRowColChange
                ' fill the price type.
                Dim sqlSaleDetails As String = "SELECT t.iID FROM tblsalepurchasetran t WHERE Coalesce(t.IsDeleted,0) = 0 AND t.id IN ({0});"
                sqlSaleDetails = String.Format(sqlSaleDetails, SafeIdList(frm.ComboBox1.Text))
                Dim dv As DataView = _db.SQLtoDataView(sqlSaleDetails, Nothing)
                If dv.Count > 0 Then
                    With Me.C1FlexGridClassic1
                        .Rows += 1
                        .TextMatrix(.Rows - 1, 5) = Trim(frm.ComboBox1.Text)
                        .TextMatrix(.Rows - 1, 0) = dv(0)("iID").ToString()
                        .Row = .Rows - 1
                        .Focus()
                        .Col = 0
                        .Col = 2
                    End With
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes change log rows for a bill's ledger entries, credited to the user whose row has
    ''' login=1. On Update, old and new rows equal in AccId, PayDesc, Debit and Credit cancel out.
    ''' Each remaining row is logged with Debit plus Credit as its old or new value, under one
    ''' caption row with eID 0; for example, a credit of 5000 changed to 5200 logs old 5000 and new
    ''' 5200. On Delete, every old row is logged with IsDeleted 1.
    ''' </summary>
    Private Sub UserLogEntry(ByVal type As String, ByVal saleId As Integer, ByVal eDate As DateTime, ByVal StrType As String, ByVal old_rows As DataTable, ByVal new_rows As DataTable)
        'Start User name
        Dim dv_login As DataView = _db.SQLtoDataView("SELECT users.id FROM users where login=1;", Nothing)
        Dim userId As String = dv_login(0)("id").ToString()
        'End User name
        If type = "Update" Then

            Dim oldCount As Integer = old_rows.Rows.Count
            Dim newCount As Integer = new_rows.Rows.Count
            Dim AccountIds As New List(Of Integer)
            Dim combinedIds As Integer()
            ' The join pairs unchanged entries, and both IDs of each pair go into the exclusion
            ' list.
            Dim oldAcc = From iex In old_rows Join idb In new_rows On iex("AccId") Equals idb("AccId") And iex("PayDesc") Equals idb("PayDesc") And iex("Debit") Equals idb("Debit") And iex("Credit") Equals idb("Credit")
            For Each acc In oldAcc
                AccountIds.Add(acc.idb("ID").ToString()) 'new id
                AccountIds.Add(acc.iex("ID").ToString()) 'old id
            Next
            ' Merging puts both snapshots into one table so that a single scan finds the unmatched
            ' rows of either side, which are told apart by their status column.
            old_rows.Merge(new_rows)
            combinedIds = AccountIds.ToArray()
            Dim allrecod = From cb In old_rows Where (Not combinedIds.Contains(Int32.Parse(cb("ID").ToString())))
            ' Fetch the count of returned values
            If allrecod.Count > 0 Then
                Dim addLog As New List(Of SqlCommand)
                Dim sqlAddLog As String = "INSERT INTO tbltranlog (eID,eDate,DocNo,Type,AccID,PayDesc,OldValue,NewValue,UserId) VALUES (@eID,@eDate,@DocNo,@Type,@AccID, @PayDesc,@OldValue,@NewValue,@UserId)"

                Dim attachCaption As String = CtlAccountPickerSmall1.account_name & " - بل نمبر میں تبدیلی - "
                Dim cmd1 As SqlCommand = _db.getConnectionCommand(sqlAddLog)

                cmd1.Parameters.AddWithValue("@eID", 0)
                cmd1.Parameters.AddWithValue("@eDate", eDate)
                cmd1.Parameters.AddWithValue("@DocNo", saleId)
                cmd1.Parameters.AddWithValue("@Type", StrType)
                cmd1.Parameters.AddWithValue("@AccID", 0)
                cmd1.Parameters.AddWithValue("@PayDesc", attachCaption)
                cmd1.Parameters.AddWithValue("@OldValue", 0)
                cmd1.Parameters.AddWithValue("@NewValue", 0)
                cmd1.Parameters.AddWithValue("@UserId", userId)
                addLog.Add(cmd1)

                For Each row As DataRow In allrecod
                    Dim oldType As String
                    Dim newType As String
                    If row("status").ToString().Equals("old") Then
                        oldType = Int32.Parse(row("Debit").ToString()) + Int32.Parse(row("Credit").ToString()) 'oldValue
                        newType = 0
                    End If
                    If row("status").ToString().Equals("new") Then
                        oldType = 0
                        newType = Int32.Parse(row("Debit").ToString()) + Int32.Parse(row("Credit").ToString()) 'new value
                    End If
                    Dim cmd As SqlCommand = _db.getConnectionCommand(sqlAddLog)
                    cmd.Parameters.AddWithValue("@eID", row("ID").ToString())
                    cmd.Parameters.AddWithValue("@eDate", eDate)
                    cmd.Parameters.AddWithValue("@DocNo", saleId)
                    cmd.Parameters.AddWithValue("@Type", StrType)
                    cmd.Parameters.AddWithValue("@AccID", row("AccId").ToString())
                    cmd.Parameters.AddWithValue("@PayDesc", row("PayDesc").ToString())
                    cmd.Parameters.AddWithValue("@OldValue", oldType)
                    cmd.Parameters.AddWithValue("@NewValue", newType)
                    cmd.Parameters.AddWithValue("@UserId", userId)
                    addLog.Add(cmd)
                Next
                _db.ExecuteConnectionCommand(addLog)
            End If
        ElseIf type = "Delete" Then
            If old_rows.Rows.Count > 0 Then
                Dim addLog As New List(Of SqlCommand)
                Dim sqlAddLog As String = "INSERT INTO tbltranlog (eID,eDate,DocNo,Type,AccID,PayDesc,OldValue,NewValue,UserId,IsDeleted) VALUES (@eID,@eDate,@DocNo,@Type,@AccID, @PayDesc,@OldValue,@NewValue,@UserId,@IsDeleted)"

                Dim cmd1 As SqlCommand = _db.getConnectionCommand(sqlAddLog)
                cmd1.Parameters.AddWithValue("@eID", 0)
                cmd1.Parameters.AddWithValue("@eDate", eDate)
                cmd1.Parameters.AddWithValue("@DocNo", saleId)
                cmd1.Parameters.AddWithValue("@Type", StrType)
                cmd1.Parameters.AddWithValue("@AccID", 0)
                cmd1.Parameters.AddWithValue("@PayDesc", CtlAccountPickerSmall1.account_name & " - بل نمبر مکمل ڈلیٹ ہوا۔")
                cmd1.Parameters.AddWithValue("@OldValue", 0)
                cmd1.Parameters.AddWithValue("@NewValue", 0)
                cmd1.Parameters.AddWithValue("@UserId", userId)
                cmd1.Parameters.AddWithValue("@IsDeleted", 1)
                addLog.Add(cmd1)
                For Each row In old_rows.Rows
                    Dim oldType As String
                    oldType = Int32.Parse(row("Debit").ToString()) + Int32.Parse(row("Credit").ToString()) 'oldValue
                    Dim cmd As SqlCommand = _db.getConnectionCommand(sqlAddLog)
                    cmd.Parameters.AddWithValue("@eID", row("ID").ToString())
                    cmd.Parameters.AddWithValue("@eDate", eDate)
                    cmd.Parameters.AddWithValue("@DocNo", saleId)
                    cmd.Parameters.AddWithValue("@Type", StrType)
                    cmd.Parameters.AddWithValue("@AccID", row("AccId").ToString())
                    cmd.Parameters.AddWithValue("@PayDesc", row("PayDesc").ToString())
                    cmd.Parameters.AddWithValue("@OldValue", oldType)
                    cmd.Parameters.AddWithValue("@NewValue", 0)
                    cmd.Parameters.AddWithValue("@UserId", userId)
                    cmd.Parameters.AddWithValue("@IsDeleted", 1)
                    addLog.Add(cmd)
                Next
                _db.ExecuteConnectionCommand(addLog)
            End If
        End If

    End Sub

End Class
