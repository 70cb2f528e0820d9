<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPurchaseBillDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchaseBillDetails))
        Me.C1FlexGridClassic1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.btnPurchaseComm1 = New System.Windows.Forms.Button()
        Me.TextBox100 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox102 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox108 = New System.Windows.Forms.TextBox()
        Me.TextBox107 = New System.Windows.Forms.TextBox()
        Me.TextBox106 = New System.Windows.Forms.TextBox()
        Me.TextBox105 = New System.Windows.Forms.TextBox()
        Me.TextBox103 = New System.Windows.Forms.TextBox()
        Me.TextBox104 = New System.Windows.Forms.TextBox()
        Me.lblPurchaseExpence4 = New System.Windows.Forms.Label()
        Me.lblPurchaseExpence1 = New System.Windows.Forms.Label()
        Me.lblPurchaseExpence2 = New System.Windows.Forms.Label()
        Me.lblPurchaseExpence3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox101 = New System.Windows.Forms.TextBox()
        Me.lblPurchaseCommType = New System.Windows.Forms.Label()
        Me.btnPurchaseComm2 = New System.Windows.Forms.Button()
        Me.TextBox111 = New System.Windows.Forms.TextBox()
        Me.TextBox112 = New System.Windows.Forms.TextBox()
        Me.lblPurchaseComm_rType = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FlexAccountRef = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.btnPurchaseComm4 = New System.Windows.Forms.Button()
        Me.btnPurchaseComm3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AdvInstallmentNumber = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CtlAccountPickerSmall1 = New galrelin.helper.ctlAccountPickerSmall()
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlexAccountRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1FlexGridClassic1
        '
        Me.C1FlexGridClassic1.BackColorSel = System.Drawing.Color.YellowGreen
        Me.C1FlexGridClassic1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.C1FlexGridClassic1.CellButtonPicture = CType(resources.GetObject("C1FlexGridClassic1.CellButtonPicture"), System.Drawing.Image)
        Me.C1FlexGridClassic1.ColumnInfo = "10,0,0,0,0,170,Columns:"
        Me.C1FlexGridClassic1.ExtendLastCol = True
        Me.C1FlexGridClassic1.FixedCols = 0
        Me.C1FlexGridClassic1.FixedRows = 0
        Me.C1FlexGridClassic1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic1.GridColor = System.Drawing.Color.Black
        Me.C1FlexGridClassic1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.C1FlexGridClassic1.GridLines = C1.Win.C1FlexGrid.Classic.GridStyleSettings.flexGridInset
        Me.C1FlexGridClassic1.Location = New System.Drawing.Point(8, 97)
        Me.C1FlexGridClassic1.Name = "C1FlexGridClassic1"
        Me.C1FlexGridClassic1.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic1.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic1.OutlineCol = -1
        Me.C1FlexGridClassic1.RowHeightMax = 28
        Me.C1FlexGridClassic1.RowHeightMin = 28
        Me.C1FlexGridClassic1.Rows = 5
        Me.C1FlexGridClassic1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGridClassic1.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.C1FlexGridClassic1.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.C1FlexGridClassic1.Size = New System.Drawing.Size(461, 390)
        Me.C1FlexGridClassic1.StyleInfo = resources.GetString("C1FlexGridClassic1.StyleInfo")
        Me.C1FlexGridClassic1.TabIndex = 3
        Me.C1FlexGridClassic1.TreeColor = System.Drawing.Color.DarkGray
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(3, 482)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 27)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "نوٹ:"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(479, 390)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(80, 27)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "---"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNote
        '
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNote.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(8, 503)
        Me.txtNote.MaxLength = 50
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(461, 35)
        Me.txtNote.TabIndex = 40
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Teal
        Me.Label16.Location = New System.Drawing.Point(479, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(80, 26)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "کل کچی رقم"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(479, 419)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(61, 27)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "بل کی کل رقم "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(479, 362)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(80, 27)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "کل خرید اخراجات"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.YellowGreen
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(479, 145)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(80, 27)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "کل نگ/تعداد"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.White
        Me.TextBox21.Location = New System.Drawing.Point(558, 145)
        Me.TextBox21.MaxLength = 50
        Me.TextBox21.Multiline = True
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(125, 27)
        Me.TextBox21.TabIndex = 21
        Me.TextBox21.WordWrap = False
        '
        'btnPurchaseComm1
        '
        Me.btnPurchaseComm1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaseComm1.Image = CType(resources.GetObject("btnPurchaseComm1.Image"), System.Drawing.Image)
        Me.btnPurchaseComm1.Location = New System.Drawing.Point(523, 64)
        Me.btnPurchaseComm1.Name = "btnPurchaseComm1"
        Me.btnPurchaseComm1.Size = New System.Drawing.Size(15, 26)
        Me.btnPurchaseComm1.TabIndex = 12
        Me.btnPurchaseComm1.UseVisualStyleBackColor = True
        '
        'TextBox100
        '
        Me.TextBox100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox100.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox100.Location = New System.Drawing.Point(537, 64)
        Me.TextBox100.MaxLength = 5
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(50, 26)
        Me.TextBox100.TabIndex = 13
        Me.TextBox100.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox100.WordWrap = False
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox22.Location = New System.Drawing.Point(558, 390)
        Me.TextBox22.MaxLength = 50
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(125, 27)
        Me.TextBox22.TabIndex = 32
        Me.TextBox22.WordWrap = False
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.Color.YellowGreen
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox24.Location = New System.Drawing.Point(479, 445)
        Me.TextBox24.MaxLength = 50
        Me.TextBox24.Multiline = True
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(204, 42)
        Me.TextBox24.TabIndex = 33
        Me.TextBox24.WordWrap = False
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.Color.DodgerBlue
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.White
        Me.TextBox23.Location = New System.Drawing.Point(558, 362)
        Me.TextBox23.MaxLength = 50
        Me.TextBox23.Multiline = True
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(125, 27)
        Me.TextBox23.TabIndex = 31
        Me.TextBox23.WordWrap = False
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox20.Location = New System.Drawing.Point(558, 118)
        Me.TextBox20.MaxLength = 50
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(125, 26)
        Me.TextBox20.TabIndex = 20
        Me.TextBox20.WordWrap = False
        '
        'TextBox102
        '
        Me.TextBox102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox102.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox102.Location = New System.Drawing.Point(558, 173)
        Me.TextBox102.MaxLength = 10
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(125, 26)
        Me.TextBox102.TabIndex = 22
        Me.TextBox102.WordWrap = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(479, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(80, 26)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "گاڑی نمبر"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox108
        '
        Me.TextBox108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox108.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox108.Location = New System.Drawing.Point(558, 335)
        Me.TextBox108.MaxLength = 10
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(125, 26)
        Me.TextBox108.TabIndex = 30
        Me.TextBox108.Tag = ""
        Me.TextBox108.WordWrap = False
        '
        'TextBox107
        '
        Me.TextBox107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox107.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox107.Location = New System.Drawing.Point(558, 308)
        Me.TextBox107.MaxLength = 10
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(125, 26)
        Me.TextBox107.TabIndex = 29
        Me.TextBox107.WordWrap = False
        '
        'TextBox106
        '
        Me.TextBox106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox106.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox106.Location = New System.Drawing.Point(558, 281)
        Me.TextBox106.MaxLength = 10
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(125, 26)
        Me.TextBox106.TabIndex = 28
        Me.TextBox106.WordWrap = False
        '
        'TextBox105
        '
        Me.TextBox105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox105.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox105.Location = New System.Drawing.Point(558, 254)
        Me.TextBox105.MaxLength = 10
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(125, 26)
        Me.TextBox105.TabIndex = 26
        Me.TextBox105.WordWrap = False
        '
        'TextBox103
        '
        Me.TextBox103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox103.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox103.Location = New System.Drawing.Point(558, 200)
        Me.TextBox103.MaxLength = 10
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(125, 26)
        Me.TextBox103.TabIndex = 23
        Me.TextBox103.WordWrap = False
        '
        'TextBox104
        '
        Me.TextBox104.BackColor = System.Drawing.Color.DeepPink
        Me.TextBox104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox104.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox104.ForeColor = System.Drawing.Color.White
        Me.TextBox104.Location = New System.Drawing.Point(558, 227)
        Me.TextBox104.MaxLength = 10
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(125, 26)
        Me.TextBox104.TabIndex = 24
        Me.TextBox104.WordWrap = False
        '
        'lblPurchaseExpence4
        '
        Me.lblPurchaseExpence4.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseExpence4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseExpence4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseExpence4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseExpence4.Location = New System.Drawing.Point(479, 335)
        Me.lblPurchaseExpence4.Name = "lblPurchaseExpence4"
        Me.lblPurchaseExpence4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseExpence4.Size = New System.Drawing.Size(80, 26)
        Me.lblPurchaseExpence4.TabIndex = 35
        Me.lblPurchaseExpence4.Text = "دیگر خرچ"
        Me.lblPurchaseExpence4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseExpence1
        '
        Me.lblPurchaseExpence1.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseExpence1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseExpence1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseExpence1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseExpence1.Location = New System.Drawing.Point(479, 254)
        Me.lblPurchaseExpence1.Name = "lblPurchaseExpence1"
        Me.lblPurchaseExpence1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseExpence1.Size = New System.Drawing.Size(80, 26)
        Me.lblPurchaseExpence1.TabIndex = 29
        Me.lblPurchaseExpence1.Text = "منشیانہ"
        Me.lblPurchaseExpence1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseExpence2
        '
        Me.lblPurchaseExpence2.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseExpence2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseExpence2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseExpence2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseExpence2.Location = New System.Drawing.Point(479, 281)
        Me.lblPurchaseExpence2.Name = "lblPurchaseExpence2"
        Me.lblPurchaseExpence2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseExpence2.Size = New System.Drawing.Size(80, 26)
        Me.lblPurchaseExpence2.TabIndex = 31
        Me.lblPurchaseExpence2.Text = "ڈاک ٹیلفون"
        Me.lblPurchaseExpence2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseExpence3
        '
        Me.lblPurchaseExpence3.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseExpence3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseExpence3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseExpence3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseExpence3.Location = New System.Drawing.Point(479, 308)
        Me.lblPurchaseExpence3.Name = "lblPurchaseExpence3"
        Me.lblPurchaseExpence3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseExpence3.Size = New System.Drawing.Size(80, 26)
        Me.lblPurchaseExpence3.TabIndex = 33
        Me.lblPurchaseExpence3.Text = "مزدوری ومارکیٹ"
        Me.lblPurchaseExpence3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(479, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(80, 26)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "کرایہ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.DeepPink
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(479, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(80, 26)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "نقد رقم"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox101
        '
        Me.TextBox101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox101.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox101.Location = New System.Drawing.Point(585, 64)
        Me.TextBox101.MaxLength = 10
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(98, 26)
        Me.TextBox101.TabIndex = 14
        Me.TextBox101.WordWrap = False
        '
        'lblPurchaseCommType
        '
        Me.lblPurchaseCommType.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseCommType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseCommType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseCommType.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseCommType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPurchaseCommType.Location = New System.Drawing.Point(479, 64)
        Me.lblPurchaseCommType.Name = "lblPurchaseCommType"
        Me.lblPurchaseCommType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseCommType.Size = New System.Drawing.Size(108, 26)
        Me.lblPurchaseCommType.TabIndex = 15
        Me.lblPurchaseCommType.Text = "کمیشن"
        Me.lblPurchaseCommType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPurchaseComm2
        '
        Me.btnPurchaseComm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaseComm2.Image = CType(resources.GetObject("btnPurchaseComm2.Image"), System.Drawing.Image)
        Me.btnPurchaseComm2.Location = New System.Drawing.Point(523, 91)
        Me.btnPurchaseComm2.Name = "btnPurchaseComm2"
        Me.btnPurchaseComm2.Size = New System.Drawing.Size(15, 26)
        Me.btnPurchaseComm2.TabIndex = 15
        Me.btnPurchaseComm2.UseVisualStyleBackColor = True
        '
        'TextBox111
        '
        Me.TextBox111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox111.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox111.Location = New System.Drawing.Point(537, 91)
        Me.TextBox111.MaxLength = 5
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Size = New System.Drawing.Size(50, 26)
        Me.TextBox111.TabIndex = 16
        Me.TextBox111.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox111.WordWrap = False
        '
        'TextBox112
        '
        Me.TextBox112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox112.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox112.Location = New System.Drawing.Point(585, 91)
        Me.TextBox112.MaxLength = 10
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(98, 26)
        Me.TextBox112.TabIndex = 17
        Me.TextBox112.WordWrap = False
        '
        'lblPurchaseComm_rType
        '
        Me.lblPurchaseComm_rType.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseComm_rType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPurchaseComm_rType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPurchaseComm_rType.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchaseComm_rType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPurchaseComm_rType.Location = New System.Drawing.Point(479, 91)
        Me.lblPurchaseComm_rType.Name = "lblPurchaseComm_rType"
        Me.lblPurchaseComm_rType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPurchaseComm_rType.Size = New System.Drawing.Size(108, 26)
        Me.lblPurchaseComm_rType.TabIndex = 19
        Me.lblPurchaseComm_rType.Text = "واپسی"
        Me.lblPurchaseComm_rType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(122, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 27)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "بل کے اوپر نام"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(108, 78)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "بل مال"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Red
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(593, 492)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 46)
        Me.Button3.TabIndex = 42
        Me.Button3.Text = "فارم کلوز"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(479, 492)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 46)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "محفوظ"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(124, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 27)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "زمیندار/بوپاری"
        '
        'FlexAccountRef
        '
        Me.FlexAccountRef.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.flexResizeNone
        Me.FlexAccountRef.BackColorBkg = System.Drawing.Color.White
        Me.FlexAccountRef.BackColorFixed = System.Drawing.Color.White
        Me.FlexAccountRef.BackColorSel = System.Drawing.Color.White
        Me.FlexAccountRef.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.FlexAccountRef.CellButtonPicture = CType(resources.GetObject("FlexAccountRef.CellButtonPicture"), System.Drawing.Image)
        Me.FlexAccountRef.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.FlexAccountRef.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.FlexAccountRef.ExtendLastCol = True
        Me.FlexAccountRef.FixedCols = 0
        Me.FlexAccountRef.FixedRows = 0
        Me.FlexAccountRef.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Heavy
        Me.FlexAccountRef.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlexAccountRef.ForeColorSel = System.Drawing.SystemColors.ControlText
        Me.FlexAccountRef.GridColor = System.Drawing.Color.Black
        Me.FlexAccountRef.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.FlexAccountRef.Location = New System.Drawing.Point(185, 66)
        Me.FlexAccountRef.Margin = New System.Windows.Forms.Padding(0)
        Me.FlexAccountRef.Name = "FlexAccountRef"
        Me.FlexAccountRef.NodeClosedPicture = Nothing
        Me.FlexAccountRef.NodeOpenPicture = Nothing
        Me.FlexAccountRef.OutlineCol = -1
        Me.FlexAccountRef.RowHeightMax = 28
        Me.FlexAccountRef.RowHeightMin = 28
        Me.FlexAccountRef.Rows = 1
        Me.FlexAccountRef.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FlexAccountRef.Size = New System.Drawing.Size(196, 28)
        Me.FlexAccountRef.StyleInfo = resources.GetString("FlexAccountRef.StyleInfo")
        Me.FlexAccountRef.TabIndex = 2
        Me.FlexAccountRef.TreeColor = System.Drawing.Color.DarkGray
        '
        'btnPurchaseComm4
        '
        Me.btnPurchaseComm4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaseComm4.Image = CType(resources.GetObject("btnPurchaseComm4.Image"), System.Drawing.Image)
        Me.btnPurchaseComm4.Location = New System.Drawing.Point(544, 281)
        Me.btnPurchaseComm4.Name = "btnPurchaseComm4"
        Me.btnPurchaseComm4.Size = New System.Drawing.Size(15, 26)
        Me.btnPurchaseComm4.TabIndex = 27
        Me.btnPurchaseComm4.UseVisualStyleBackColor = True
        '
        'btnPurchaseComm3
        '
        Me.btnPurchaseComm3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPurchaseComm3.Image = CType(resources.GetObject("btnPurchaseComm3.Image"), System.Drawing.Image)
        Me.btnPurchaseComm3.Location = New System.Drawing.Point(544, 254)
        Me.btnPurchaseComm3.Name = "btnPurchaseComm3"
        Me.btnPurchaseComm3.Size = New System.Drawing.Size(15, 26)
        Me.btnPurchaseComm3.TabIndex = 25
        Me.btnPurchaseComm3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(8, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(108, 27)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "15776"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AdvInstallmentNumber
        '
        Me.AdvInstallmentNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AdvInstallmentNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdvInstallmentNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdvInstallmentNumber.Location = New System.Drawing.Point(617, 37)
        Me.AdvInstallmentNumber.MaxLength = 5
        Me.AdvInstallmentNumber.Name = "AdvInstallmentNumber"
        Me.AdvInstallmentNumber.Size = New System.Drawing.Size(36, 26)
        Me.AdvInstallmentNumber.TabIndex = 10
        Me.AdvInstallmentNumber.Tag = ""
        Me.AdvInstallmentNumber.Text = "9"
        Me.AdvInstallmentNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AdvInstallmentNumber.Visible = False
        Me.AdvInstallmentNumber.WordWrap = False
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Tomato
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(395, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 58)
        Me.Button2.TabIndex = 57
        Me.Button2.Text = "نئی لائن"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dtp1
        '
        Me.dtp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp1.CalendarTitleBackColor = System.Drawing.Color.Chocolate
        Me.dtp1.CustomFormat = "dd/MM/yyyy"
        Me.dtp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp1.Location = New System.Drawing.Point(523, 10)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(130, 26)
        Me.dtp1.TabIndex = 59
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(479, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(108, 26)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "تاریخ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtlAccountPickerSmall1
        '
        Me.CtlAccountPickerSmall1.account_name = ""
        Me.CtlAccountPickerSmall1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPickerSmall1.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPickerSmall1.id = ""
        Me.CtlAccountPickerSmall1.ListType = "Cash Payable"
        Me.CtlAccountPickerSmall1.LoadDataWithBalance = 0
        Me.CtlAccountPickerSmall1.Location = New System.Drawing.Point(131, 36)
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
        'frmPurchaseBillDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 548)
        Me.Controls.Add(Me.AdvInstallmentNumber)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox112)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox101)
        Me.Controls.Add(Me.btnPurchaseComm4)
        Me.Controls.Add(Me.btnPurchaseComm3)
        Me.Controls.Add(Me.FlexAccountRef)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox103)
        Me.Controls.Add(Me.TextBox104)
        Me.Controls.Add(Me.TextBox107)
        Me.Controls.Add(Me.TextBox108)
        Me.Controls.Add(Me.TextBox102)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.CtlAccountPickerSmall1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPurchaseExpence3)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblPurchaseExpence4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.btnPurchaseComm2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox111)
        Me.Controls.Add(Me.btnPurchaseComm1)
        Me.Controls.Add(Me.TextBox100)
        Me.Controls.Add(Me.lblPurchaseComm_rType)
        Me.Controls.Add(Me.lblPurchaseCommType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1FlexGridClassic1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblPurchaseExpence2)
        Me.Controls.Add(Me.lblPurchaseExpence1)
        Me.Controls.Add(Me.TextBox105)
        Me.Controls.Add(Me.TextBox106)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPurchaseBillDetails"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlexAccountRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FlexGridClassic1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents Label9 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtNote As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents btnPurchaseComm1 As Button
    Friend WithEvents TextBox100 As TextBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox102 As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBox108 As TextBox
    Friend WithEvents TextBox107 As TextBox
    Friend WithEvents TextBox106 As TextBox
    Friend WithEvents TextBox105 As TextBox
    Friend WithEvents TextBox103 As TextBox
    Friend WithEvents TextBox104 As TextBox
    Friend WithEvents lblPurchaseExpence4 As Label
    Friend WithEvents lblPurchaseExpence1 As Label
    Friend WithEvents lblPurchaseExpence2 As Label
    Friend WithEvents lblPurchaseExpence3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox101 As TextBox
    Friend WithEvents lblPurchaseCommType As Label
    Friend WithEvents btnPurchaseComm2 As Button
    Friend WithEvents TextBox111 As TextBox
    Friend WithEvents TextBox112 As TextBox
    Friend WithEvents lblPurchaseComm_rType As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents CtlAccountPickerSmall1 As galrelin.helper.ctlAccountPickerSmall
    Friend WithEvents Label2 As Label
    Friend WithEvents FlexAccountRef As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents btnPurchaseComm4 As Button
    Friend WithEvents btnPurchaseComm3 As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents AdvInstallmentNumber As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents dtp1 As DateTimePicker
    Friend WithEvents Label10 As Label
End Class
