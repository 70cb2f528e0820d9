<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDailySale
    Inherits MetroFramework.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDailySale))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1FlexGridClassic1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.lblQtyLimit = New System.Windows.Forms.Label()
        Me.lblGroup = New System.Windows.Forms.Label()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.lblTotalMarketFee = New System.Windows.Forms.Label()
        Me.lblTotalMarketFeeTitle = New System.Windows.Forms.Label()
        Me.lbltotamt = New System.Windows.Forms.Label()
        Me.lblQtytext = New System.Windows.Forms.Label()
        Me.lblTotalComm = New System.Windows.Forms.Label()
        Me.lblQty1 = New System.Windows.Forms.Label()
        Me.lblRecivedAmount = New System.Windows.Forms.Label()
        Me.lblqty = New System.Windows.Forms.Label()
        Me.lblnQty = New System.Windows.Forms.Label()
        Me.lblcQty = New System.Windows.Forms.Label()
        Me.lblrecAmt = New System.Windows.Forms.Label()
        Me.lblCreditSaleComm = New System.Windows.Forms.Label()
        Me.lblNetSaleComm = New System.Windows.Forms.Label()
        Me.lblCreditSaleAmount = New System.Windows.Forms.Label()
        Me.lblnetSaleAmount = New System.Windows.Forms.Label()
        Me.lblnetSale = New System.Windows.Forms.Label()
        Me.lblcSale = New System.Windows.Forms.Label()
        Me.CheckBox1 = New MetroFramework.Controls.MetroCheckBox()
        Me.lblTotalSaleComm = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MetroGrid1 = New MetroFramework.Controls.MetroGrid()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CtlAccountPickerSmall1 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlItemPickerSmall1 = New galrelin.helper.ctlItemPickerSmall()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.MetroGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(15, 471)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(79, 43)
        Me.Button3.TabIndex = 152
        Me.Button3.Text = "فارم کلوز"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(193, 471)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(86, 43)
        Me.Button1.TabIndex = 150
        Me.Button1.Text = "محفوظ"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(98, 471)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 43)
        Me.Button2.TabIndex = 151
        Me.Button2.Text = "فہرست ریکارڈ"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(773, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 27)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "فروخت کنندہ"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(532, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 27)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "اشیاء"
        '
        'C1FlexGridClassic1
        '
        Me.C1FlexGridClassic1.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.flexResizeNone
        Me.C1FlexGridClassic1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1FlexGridClassic1.BackColorSel = System.Drawing.Color.YellowGreen
        Me.C1FlexGridClassic1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridClassic1.CellButtonPicture = CType(resources.GetObject("C1FlexGridClassic1.CellButtonPicture"), System.Drawing.Image)
        Me.C1FlexGridClassic1.ColumnInfo = "10,0,0,0,0,195,Columns:"
        Me.C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.C1FlexGridClassic1.ExtendLastCol = True
        Me.C1FlexGridClassic1.FixedCols = 0
        Me.C1FlexGridClassic1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic1.GridColor = System.Drawing.Color.Black
        Me.C1FlexGridClassic1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.C1FlexGridClassic1.GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridInset
        Me.C1FlexGridClassic1.Location = New System.Drawing.Point(287, 3)
        Me.C1FlexGridClassic1.Margin = New System.Windows.Forms.Padding(0)
        Me.C1FlexGridClassic1.Name = "C1FlexGridClassic1"
        Me.C1FlexGridClassic1.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic1.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic1.OutlineCol = -1
        Me.C1FlexGridClassic1.RowHeightMax = 25
        Me.C1FlexGridClassic1.RowHeightMin = 25
        Me.C1FlexGridClassic1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGridClassic1.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.C1FlexGridClassic1.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.C1FlexGridClassic1.ShowCursor = True
        Me.C1FlexGridClassic1.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGridClassic1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGridClassic1.Size = New System.Drawing.Size(700, 512)
        Me.C1FlexGridClassic1.StyleInfo = resources.GetString("C1FlexGridClassic1.StyleInfo")
        Me.C1FlexGridClassic1.TabIndex = 4
        Me.C1FlexGridClassic1.TreeColor = System.Drawing.Color.DarkGray
        '
        'lblQtyLimit
        '
        Me.lblQtyLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQtyLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtyLimit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblQtyLimit.ForeColor = System.Drawing.Color.Red
        Me.lblQtyLimit.Location = New System.Drawing.Point(6, 4)
        Me.lblQtyLimit.Name = "lblQtyLimit"
        Me.lblQtyLimit.Size = New System.Drawing.Size(39, 27)
        Me.lblQtyLimit.TabIndex = 95
        Me.lblQtyLimit.Text = "0"
        Me.lblQtyLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGroup
        '
        Me.lblGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGroup.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup.ForeColor = System.Drawing.Color.Red
        Me.lblGroup.Location = New System.Drawing.Point(51, 4)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(94, 27)
        Me.lblGroup.TabIndex = 96
        Me.lblGroup.Text = "--"
        Me.lblGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MetroButton1
        '
        Me.MetroButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroButton1.FontWeight = MetroFramework.MetroButtonWeight.Regular
        Me.MetroButton1.Location = New System.Drawing.Point(149, 3)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(127, 28)
        Me.MetroButton1.TabIndex = 3
        Me.MetroButton1.Text = "گروپ اور نگ"
        Me.MetroButton1.UseSelectable = True
        '
        'lblTotalMarketFee
        '
        Me.lblTotalMarketFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMarketFee.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalMarketFee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalMarketFee.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblTotalMarketFee.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalMarketFee.Location = New System.Drawing.Point(15, 437)
        Me.lblTotalMarketFee.Name = "lblTotalMarketFee"
        Me.lblTotalMarketFee.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalMarketFee.Size = New System.Drawing.Size(158, 27)
        Me.lblTotalMarketFee.TabIndex = 49
        Me.lblTotalMarketFee.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalMarketFeeTitle
        '
        Me.lblTotalMarketFeeTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMarketFeeTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalMarketFeeTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalMarketFeeTitle.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMarketFeeTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalMarketFeeTitle.Location = New System.Drawing.Point(172, 437)
        Me.lblTotalMarketFeeTitle.Name = "lblTotalMarketFeeTitle"
        Me.lblTotalMarketFeeTitle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalMarketFeeTitle.Size = New System.Drawing.Size(113, 27)
        Me.lblTotalMarketFeeTitle.TabIndex = 48
        Me.lblTotalMarketFeeTitle.Text = "مارکیٹ"
        Me.lblTotalMarketFeeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltotamt
        '
        Me.lbltotamt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbltotamt.BackColor = System.Drawing.Color.YellowGreen
        Me.lbltotamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbltotamt.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lbltotamt.ForeColor = System.Drawing.Color.Black
        Me.lbltotamt.Location = New System.Drawing.Point(79, 350)
        Me.lbltotamt.Name = "lbltotamt"
        Me.lbltotamt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbltotamt.Size = New System.Drawing.Size(94, 27)
        Me.lbltotamt.TabIndex = 47
        Me.lbltotamt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblQtytext
        '
        Me.lblQtytext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQtytext.BackColor = System.Drawing.Color.Transparent
        Me.lblQtytext.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQtytext.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!)
        Me.lblQtytext.ForeColor = System.Drawing.Color.Black
        Me.lblQtytext.Location = New System.Drawing.Point(172, 272)
        Me.lblQtytext.Name = "lblQtytext"
        Me.lblQtytext.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblQtytext.Size = New System.Drawing.Size(45, 27)
        Me.lblQtytext.TabIndex = 23
        Me.lblQtytext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalComm
        '
        Me.lblTotalComm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalComm.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalComm.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalComm.ForeColor = System.Drawing.Color.Black
        Me.lblTotalComm.Location = New System.Drawing.Point(15, 272)
        Me.lblTotalComm.Name = "lblTotalComm"
        Me.lblTotalComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalComm.Size = New System.Drawing.Size(65, 27)
        Me.lblTotalComm.TabIndex = 27
        Me.lblTotalComm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQty1
        '
        Me.lblQty1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQty1.BackColor = System.Drawing.Color.Transparent
        Me.lblQty1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblQty1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblQty1.Location = New System.Drawing.Point(172, 272)
        Me.lblQty1.Name = "lblQty1"
        Me.lblQty1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblQty1.Size = New System.Drawing.Size(113, 27)
        Me.lblQty1.TabIndex = 46
        Me.lblQty1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblQty1, "مقدار کلو اور من میں")
        '
        'lblRecivedAmount
        '
        Me.lblRecivedAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRecivedAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblRecivedAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRecivedAmount.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecivedAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRecivedAmount.Location = New System.Drawing.Point(172, 411)
        Me.lblRecivedAmount.Name = "lblRecivedAmount"
        Me.lblRecivedAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblRecivedAmount.Size = New System.Drawing.Size(113, 27)
        Me.lblRecivedAmount.TabIndex = 30
        Me.lblRecivedAmount.Text = "وصول رقم"
        Me.lblRecivedAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblqty
        '
        Me.lblqty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblqty.BackColor = System.Drawing.Color.YellowGreen
        Me.lblqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblqty.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblqty.ForeColor = System.Drawing.Color.Black
        Me.lblqty.Location = New System.Drawing.Point(172, 350)
        Me.lblqty.Name = "lblqty"
        Me.lblqty.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblqty.Size = New System.Drawing.Size(45, 27)
        Me.lblqty.TabIndex = 45
        Me.lblqty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblnQty
        '
        Me.lblnQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblnQty.BackColor = System.Drawing.Color.Transparent
        Me.lblnQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblnQty.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblnQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblnQty.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblnQty.Location = New System.Drawing.Point(172, 298)
        Me.lblnQty.Name = "lblnQty"
        Me.lblnQty.Size = New System.Drawing.Size(45, 27)
        Me.lblnQty.TabIndex = 35
        Me.lblnQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcQty
        '
        Me.lblcQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcQty.BackColor = System.Drawing.Color.Transparent
        Me.lblcQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcQty.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblcQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcQty.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblcQty.Location = New System.Drawing.Point(172, 324)
        Me.lblcQty.Name = "lblcQty"
        Me.lblcQty.Size = New System.Drawing.Size(45, 27)
        Me.lblcQty.TabIndex = 36
        Me.lblcQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblrecAmt
        '
        Me.lblrecAmt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblrecAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblrecAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblrecAmt.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblrecAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblrecAmt.Location = New System.Drawing.Point(15, 411)
        Me.lblrecAmt.Name = "lblrecAmt"
        Me.lblrecAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblrecAmt.Size = New System.Drawing.Size(158, 27)
        Me.lblrecAmt.TabIndex = 42
        Me.lblrecAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditSaleComm
        '
        Me.lblCreditSaleComm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCreditSaleComm.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblCreditSaleComm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditSaleComm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditSaleComm.Location = New System.Drawing.Point(15, 324)
        Me.lblCreditSaleComm.Name = "lblCreditSaleComm"
        Me.lblCreditSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCreditSaleComm.Size = New System.Drawing.Size(65, 27)
        Me.lblCreditSaleComm.TabIndex = 39
        Me.lblCreditSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetSaleComm
        '
        Me.lblNetSaleComm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblNetSaleComm.BackColor = System.Drawing.Color.Transparent
        Me.lblNetSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNetSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblNetSaleComm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNetSaleComm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNetSaleComm.Location = New System.Drawing.Point(15, 298)
        Me.lblNetSaleComm.Name = "lblNetSaleComm"
        Me.lblNetSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNetSaleComm.Size = New System.Drawing.Size(65, 27)
        Me.lblNetSaleComm.TabIndex = 40
        Me.lblNetSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditSaleAmount
        '
        Me.lblCreditSaleAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCreditSaleAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditSaleAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSaleAmount.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditSaleAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditSaleAmount.Location = New System.Drawing.Point(216, 324)
        Me.lblCreditSaleAmount.Name = "lblCreditSaleAmount"
        Me.lblCreditSaleAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCreditSaleAmount.Size = New System.Drawing.Size(69, 27)
        Me.lblCreditSaleAmount.TabIndex = 26
        Me.lblCreditSaleAmount.Text = "ادھار"
        Me.lblCreditSaleAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblnetSaleAmount
        '
        Me.lblnetSaleAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblnetSaleAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblnetSaleAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblnetSaleAmount.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnetSaleAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblnetSaleAmount.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblnetSaleAmount.Location = New System.Drawing.Point(216, 298)
        Me.lblnetSaleAmount.Name = "lblnetSaleAmount"
        Me.lblnetSaleAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblnetSaleAmount.Size = New System.Drawing.Size(69, 27)
        Me.lblnetSaleAmount.TabIndex = 22
        Me.lblnetSaleAmount.Text = "نقد"
        Me.lblnetSaleAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblnetSale
        '
        Me.lblnetSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblnetSale.BackColor = System.Drawing.Color.Transparent
        Me.lblnetSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblnetSale.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblnetSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblnetSale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblnetSale.Location = New System.Drawing.Point(79, 298)
        Me.lblnetSale.Name = "lblnetSale"
        Me.lblnetSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblnetSale.Size = New System.Drawing.Size(94, 27)
        Me.lblnetSale.TabIndex = 44
        Me.lblnetSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcSale
        '
        Me.lblcSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcSale.BackColor = System.Drawing.Color.Transparent
        Me.lblcSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcSale.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblcSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblcSale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblcSale.Location = New System.Drawing.Point(79, 324)
        Me.lblcSale.Name = "lblcSale"
        Me.lblcSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblcSale.Size = New System.Drawing.Size(94, 27)
        Me.lblcSale.TabIndex = 43
        Me.lblcSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.FontWeight = MetroFramework.MetroCheckBoxWeight.Regular
        Me.CheckBox1.ForeColor = System.Drawing.Color.Red
        Me.CheckBox1.Location = New System.Drawing.Point(225, -1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(59, 31)
        Me.CheckBox1.Style = MetroFramework.MetroColorStyle.Red
        Me.CheckBox1.TabIndex = 100
        Me.CheckBox1.Text = "بل مال"
        Me.CheckBox1.UseSelectable = True
        '
        'lblTotalSaleComm
        '
        Me.lblTotalSaleComm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalSaleComm.BackColor = System.Drawing.Color.YellowGreen
        Me.lblTotalSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblTotalSaleComm.ForeColor = System.Drawing.Color.Black
        Me.lblTotalSaleComm.Location = New System.Drawing.Point(15, 350)
        Me.lblTotalSaleComm.Name = "lblTotalSaleComm"
        Me.lblTotalSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalSaleComm.Size = New System.Drawing.Size(65, 27)
        Me.lblTotalSaleComm.TabIndex = 52
        Me.lblTotalSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.YellowGreen
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(216, 350)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(69, 27)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "میزان"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(79, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(94, 27)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "رقم"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalAmount.BackColor = System.Drawing.Color.YellowGreen
        Me.lblTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAmount.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.Black
        Me.lblTotalAmount.Location = New System.Drawing.Point(15, 376)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalAmount.Size = New System.Drawing.Size(158, 36)
        Me.lblTotalAmount.TabIndex = 53
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.YellowGreen
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(172, 376)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(113, 36)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "کل اگرائی کی رقم"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.MetroGrid1)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.lblQtytext)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.lblTotalAmount)
        Me.Panel2.Controls.Add(Me.lblCreditSaleComm)
        Me.Panel2.Controls.Add(Me.lblNetSaleComm)
        Me.Panel2.Controls.Add(Me.lblCreditSaleAmount)
        Me.Panel2.Controls.Add(Me.lblcSale)
        Me.Panel2.Controls.Add(Me.lblTotalComm)
        Me.Panel2.Controls.Add(Me.lblcQty)
        Me.Panel2.Controls.Add(Me.lblqty)
        Me.Panel2.Controls.Add(Me.lblnQty)
        Me.Panel2.Controls.Add(Me.lblTotalSaleComm)
        Me.Panel2.Controls.Add(Me.lblnetSale)
        Me.Panel2.Controls.Add(Me.lblTotalMarketFeeTitle)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblrecAmt)
        Me.Panel2.Controls.Add(Me.lblRecivedAmount)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lblnetSaleAmount)
        Me.Panel2.Controls.Add(Me.lblTotalMarketFee)
        Me.Panel2.Controls.Add(Me.lbltotamt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.C1FlexGridClassic1)
        Me.Panel2.Controls.Add(Me.lblQty1)
        Me.Panel2.Location = New System.Drawing.Point(3, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(989, 550)
        Me.Panel2.TabIndex = 100
        '
        'MetroGrid1
        '
        Me.MetroGrid1.AllowUserToAddRows = False
        Me.MetroGrid1.AllowUserToDeleteRows = False
        Me.MetroGrid1.AllowUserToResizeRows = False
        Me.MetroGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MetroGrid1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.MetroGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.MetroGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MetroGrid1.DefaultCellStyle = DataGridViewCellStyle4
        Me.MetroGrid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.MetroGrid1.EnableHeadersVisualStyles = False
        Me.MetroGrid1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MetroGrid1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGrid1.Location = New System.Drawing.Point(16, 29)
        Me.MetroGrid1.MultiSelect = False
        Me.MetroGrid1.Name = "MetroGrid1"
        Me.MetroGrid1.ReadOnly = True
        Me.MetroGrid1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.MetroGrid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.MetroGrid1.RowTemplate.Height = 30
        Me.MetroGrid1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MetroGrid1.ShowCellErrors = False
        Me.MetroGrid1.ShowCellToolTips = False
        Me.MetroGrid1.ShowEditingIcon = False
        Me.MetroGrid1.ShowRowErrors = False
        Me.MetroGrid1.Size = New System.Drawing.Size(268, 238)
        Me.MetroGrid1.TabIndex = 103
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.DeepPink
        Me.Label8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 458)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(270, 10)
        Me.Label8.TabIndex = 136
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(4, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(350, 50)
        Me.Panel3.TabIndex = 101
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblGroup)
        Me.Panel4.Controls.Add(Me.lblQtyLimit)
        Me.Panel4.Controls.Add(Me.MetroButton1)
        Me.Panel4.Controls.Add(Me.CtlAccountPickerSmall1)
        Me.Panel4.Controls.Add(Me.CtlItemPickerSmall1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Location = New System.Drawing.Point(4, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(864, 36)
        Me.Panel4.TabIndex = 102
        '
        'CtlAccountPickerSmall1
        '
        Me.CtlAccountPickerSmall1.account_name = ""
        Me.CtlAccountPickerSmall1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPickerSmall1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPickerSmall1.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPickerSmall1.id = ""
        Me.CtlAccountPickerSmall1.ListType = Nothing
        Me.CtlAccountPickerSmall1.LoadDataWithBalance = 0
        Me.CtlAccountPickerSmall1.Location = New System.Drawing.Point(556, 3)
        Me.CtlAccountPickerSmall1.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPickerSmall1.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPickerSmall1.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPickerSmall1.MyParent = Me
        Me.CtlAccountPickerSmall1.MyTitle = Nothing
        Me.CtlAccountPickerSmall1.Name = "CtlAccountPickerSmall1"
        Me.CtlAccountPickerSmall1.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPickerSmall1.ShowAccountBalance = False
        Me.CtlAccountPickerSmall1.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPickerSmall1.TabIndex = 1
        '
        'CtlItemPickerSmall1
        '
        Me.CtlItemPickerSmall1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlItemPickerSmall1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlItemPickerSmall1.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlItemPickerSmall1.id = ""
        Me.CtlItemPickerSmall1.item_name = ""
        Me.CtlItemPickerSmall1.Location = New System.Drawing.Point(283, 3)
        Me.CtlItemPickerSmall1.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlItemPickerSmall1.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.MyParent = Me
        Me.CtlItemPickerSmall1.Name = "CtlItemPickerSmall1"
        Me.CtlItemPickerSmall1.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlItemPickerSmall1.Size = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'frmDailySale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 600)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(995, 600)
        Me.Movable = False
        Me.Name = "frmDailySale"
        Me.Padding = New System.Windows.Forms.Padding(5, 60, 5, 5)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.MetroGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CtlItemPickerSmall1 As galrelin.helper.ctlItemPickerSmall
    Friend WithEvents CtlAccountPickerSmall1 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGridClassic1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents lblQtyLimit As System.Windows.Forms.Label
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
    Friend WithEvents lblTotalMarketFee As System.Windows.Forms.Label
    Friend WithEvents lblTotalMarketFeeTitle As System.Windows.Forms.Label
    Friend WithEvents lblQty1 As System.Windows.Forms.Label
    Friend WithEvents lblRecivedAmount As System.Windows.Forms.Label
    Friend WithEvents lblqty As System.Windows.Forms.Label
    Friend WithEvents lbltotamt As System.Windows.Forms.Label
    Friend WithEvents lblrecAmt As System.Windows.Forms.Label
    Friend WithEvents lblCreditSaleComm As System.Windows.Forms.Label
    Friend WithEvents lblNetSaleComm As System.Windows.Forms.Label
    Friend WithEvents lblnetSaleAmount As System.Windows.Forms.Label
    Friend WithEvents lblnetSale As System.Windows.Forms.Label
    Friend WithEvents lblnQty As System.Windows.Forms.Label
    Friend WithEvents lblQtytext As System.Windows.Forms.Label
    Friend WithEvents lblcQty As System.Windows.Forms.Label
    Friend WithEvents lblTotalComm As System.Windows.Forms.Label
    Friend WithEvents lblcSale As System.Windows.Forms.Label
    Friend WithEvents lblCreditSaleAmount As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSaleComm As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MetroGrid1 As MetroFramework.Controls.MetroGrid
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
