Partial Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_rpt_DailyReport))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.UsrLog = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.plblTotalAmount = New System.Windows.Forms.PictureBox()
        Me.pCashInHand = New System.Windows.Forms.PictureBox()
        Me.pbDeffAmt = New System.Windows.Forms.PictureBox()
        Me.pbEx4Amt = New System.Windows.Forms.PictureBox()
        Me.pbEx3Amt = New System.Windows.Forms.PictureBox()
        Me.pbEx2Amt = New System.Windows.Forms.PictureBox()
        Me.pbEx1Amt = New System.Windows.Forms.PictureBox()
        Me.pbPayAmt = New System.Windows.Forms.PictureBox()
        Me.pbRentAmt = New System.Windows.Forms.PictureBox()
        Me.plblbCommReAmt = New System.Windows.Forms.PictureBox()
        Me.plblbCommAmt = New System.Windows.Forms.PictureBox()
        Me.plblpAmt = New System.Windows.Forms.PictureBox()
        Me.pExpenses = New System.Windows.Forms.PictureBox()
        Me.pRecived = New System.Windows.Forms.PictureBox()
        Me.pPayments = New System.Windows.Forms.PictureBox()
        Me.pCashInHandLastDay = New System.Windows.Forms.PictureBox()
        Me.plblCreditSale = New System.Windows.Forms.PictureBox()
        Me.plblCreditSaleComm = New System.Windows.Forms.PictureBox()
        Me.plblNetSaleComm = New System.Windows.Forms.PictureBox()
        Me.plblnetSale = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.bfilterCurrent = New System.Windows.Forms.Button()
        Me.bfilterNext = New System.Windows.Forms.Button()
        Me.bfilterPrevious = New System.Windows.Forms.Button()
        Me.CashInHandLastDay = New System.Windows.Forms.Label()
        Me.CashInHand = New System.Windows.Forms.Label()
        Me.Expenses = New System.Windows.Forms.Label()
        Me.Recived = New System.Windows.Forms.Label()
        Me.Payments = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.B11 = New System.Windows.Forms.Button()
        Me.B17 = New System.Windows.Forms.Button()
        Me.B12 = New System.Windows.Forms.Button()
        Me.B16 = New System.Windows.Forms.Button()
        Me.B15 = New System.Windows.Forms.Button()
        Me.B14 = New System.Windows.Forms.Button()
        Me.B13 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Btn8 = New System.Windows.Forms.Button()
        Me.Btn7 = New System.Windows.Forms.Button()
        Me.Btn6 = New System.Windows.Forms.Button()
        Me.Btn5 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Btn1 = New System.Windows.Forms.Button()
        Me.Btn4 = New System.Windows.Forms.Button()
        Me.Btn3 = New System.Windows.Forms.Button()
        Me.Btn9 = New System.Windows.Forms.Button()
        Me.Btn2 = New System.Windows.Forms.Button()
        Me.MetroGrid1 = New MetroFramework.Controls.MetroGrid()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.bDeffAmt = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblpAmt = New System.Windows.Forms.Label()
        Me.bPayAmt = New System.Windows.Forms.Label()
        Me.bRentAmt = New System.Windows.Forms.Label()
        Me.bEx3Amt = New System.Windows.Forms.Label()
        Me.lblbCommReAmt = New System.Windows.Forms.Label()
        Me.bEx2Amt = New System.Windows.Forms.Label()
        Me.bEx1Amt = New System.Windows.Forms.Label()
        Me.bEx4Amt = New System.Windows.Forms.Label()
        Me.bExAmt = New System.Windows.Forms.Label()
        Me.lblbCommAmt = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bEx3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.bEx2 = New System.Windows.Forms.Label()
        Me.bEx1 = New System.Windows.Forms.Label()
        Me.bEx4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTotalComm = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCreditSaleComm = New System.Windows.Forms.Label()
        Me.lblNetSaleComm = New System.Windows.Forms.Label()
        Me.lblCreditSaleAmount = New System.Windows.Forms.Label()
        Me.lblCreditSale = New System.Windows.Forms.Label()
        Me.lblTotalSaleComm = New System.Windows.Forms.Label()
        Me.lblnetSale = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblnetSaleAmount = New System.Windows.Forms.Label()
        Me.lblTotalSale = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.plblpNetAmt = New System.Windows.Forms.PictureBox()
        Me.lblpNetAmt = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.plblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCashInHand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDeffAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEx4Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEx3Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEx2Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEx1Amt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPayAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRentAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblbCommReAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblbCommAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblpAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pRecived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pCashInHandLastDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblCreditSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblCreditSaleComm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblNetSaleComm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblnetSale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MetroGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plblpNetAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.UsrLog)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.dtp2)
        Me.Panel1.Controls.Add(Me.dtp1)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.plblTotalAmount)
        Me.Panel1.Controls.Add(Me.pCashInHand)
        Me.Panel1.Controls.Add(Me.pbDeffAmt)
        Me.Panel1.Controls.Add(Me.pbEx4Amt)
        Me.Panel1.Controls.Add(Me.pbEx3Amt)
        Me.Panel1.Controls.Add(Me.pbEx2Amt)
        Me.Panel1.Controls.Add(Me.pbEx1Amt)
        Me.Panel1.Controls.Add(Me.pbPayAmt)
        Me.Panel1.Controls.Add(Me.pbRentAmt)
        Me.Panel1.Controls.Add(Me.plblbCommReAmt)
        Me.Panel1.Controls.Add(Me.plblbCommAmt)
        Me.Panel1.Controls.Add(Me.plblpAmt)
        Me.Panel1.Controls.Add(Me.pExpenses)
        Me.Panel1.Controls.Add(Me.pRecived)
        Me.Panel1.Controls.Add(Me.pPayments)
        Me.Panel1.Controls.Add(Me.pCashInHandLastDay)
        Me.Panel1.Controls.Add(Me.plblCreditSale)
        Me.Panel1.Controls.Add(Me.plblCreditSaleComm)
        Me.Panel1.Controls.Add(Me.plblNetSaleComm)
        Me.Panel1.Controls.Add(Me.plblnetSale)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.bfilterCurrent)
        Me.Panel1.Controls.Add(Me.bfilterNext)
        Me.Panel1.Controls.Add(Me.bfilterPrevious)
        Me.Panel1.Controls.Add(Me.CashInHandLastDay)
        Me.Panel1.Controls.Add(Me.CashInHand)
        Me.Panel1.Controls.Add(Me.Expenses)
        Me.Panel1.Controls.Add(Me.Recived)
        Me.Panel1.Controls.Add(Me.Payments)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.B11)
        Me.Panel1.Controls.Add(Me.B17)
        Me.Panel1.Controls.Add(Me.B12)
        Me.Panel1.Controls.Add(Me.B16)
        Me.Panel1.Controls.Add(Me.B15)
        Me.Panel1.Controls.Add(Me.B14)
        Me.Panel1.Controls.Add(Me.B13)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Btn8)
        Me.Panel1.Controls.Add(Me.Btn7)
        Me.Panel1.Controls.Add(Me.Btn6)
        Me.Panel1.Controls.Add(Me.Btn5)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Btn1)
        Me.Panel1.Controls.Add(Me.Btn4)
        Me.Panel1.Controls.Add(Me.Btn3)
        Me.Panel1.Controls.Add(Me.Btn9)
        Me.Panel1.Controls.Add(Me.Btn2)
        Me.Panel1.Controls.Add(Me.MetroGrid1)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.bDeffAmt)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lblpAmt)
        Me.Panel1.Controls.Add(Me.bPayAmt)
        Me.Panel1.Controls.Add(Me.bRentAmt)
        Me.Panel1.Controls.Add(Me.bEx3Amt)
        Me.Panel1.Controls.Add(Me.lblbCommReAmt)
        Me.Panel1.Controls.Add(Me.bEx2Amt)
        Me.Panel1.Controls.Add(Me.bEx1Amt)
        Me.Panel1.Controls.Add(Me.bEx4Amt)
        Me.Panel1.Controls.Add(Me.bExAmt)
        Me.Panel1.Controls.Add(Me.lblbCommAmt)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.bEx3)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.bEx2)
        Me.Panel1.Controls.Add(Me.bEx1)
        Me.Panel1.Controls.Add(Me.bEx4)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblTotalComm)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblCreditSaleComm)
        Me.Panel1.Controls.Add(Me.lblNetSaleComm)
        Me.Panel1.Controls.Add(Me.lblCreditSaleAmount)
        Me.Panel1.Controls.Add(Me.lblCreditSale)
        Me.Panel1.Controls.Add(Me.lblTotalSaleComm)
        Me.Panel1.Controls.Add(Me.lblnetSale)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.lblnetSaleAmount)
        Me.Panel1.Controls.Add(Me.lblTotalSale)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.plblpNetAmt)
        Me.Panel1.Controls.Add(Me.lblpNetAmt)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.lblTotalAmount)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Location = New System.Drawing.Point(21, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 570)
        Me.Panel1.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(367, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 32)
        Me.Button4.TabIndex = 226
        Me.Button4.Text = "میزان تازہ"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'UsrLog
        '
        Me.UsrLog.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.UsrLog.BackColor = System.Drawing.Color.YellowGreen
        Me.UsrLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UsrLog.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.UsrLog.ForeColor = System.Drawing.Color.Black
        Me.UsrLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UsrLog.Location = New System.Drawing.Point(24, 422)
        Me.UsrLog.Name = "UsrLog"
        Me.UsrLog.Size = New System.Drawing.Size(141, 40)
        Me.UsrLog.TabIndex = 225
        Me.UsrLog.Tag = "UserActivityLog"
        Me.UsrLog.Text = "استعمال کنندہ کارگزاری"
        Me.UsrLog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UsrLog.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.UsrLog.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button6.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(24, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 32)
        Me.Button6.TabIndex = 224
        Me.Button6.Text = "تفصیل پرنٹ"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = True
        '
        'dtp2
        '
        Me.dtp2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtp2.CalendarTitleBackColor = System.Drawing.Color.Chocolate
        Me.dtp2.CustomFormat = "dd/MM/yyyy"
        Me.dtp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp2.Location = New System.Drawing.Point(115, 9)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(120, 26)
        Me.dtp2.TabIndex = 223
        '
        'dtp1
        '
        Me.dtp1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dtp1.CalendarTitleBackColor = System.Drawing.Color.Chocolate
        Me.dtp1.CustomFormat = "dd/MM/yyyy"
        Me.dtp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp1.Location = New System.Drawing.Point(241, 9)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(120, 26)
        Me.dtp1.TabIndex = 222
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label27.BackColor = System.Drawing.Color.YellowGreen
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label27.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(419, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(2, 325)
        Me.Label27.TabIndex = 214
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label22.BackColor = System.Drawing.Color.Tomato
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(400, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label22.Size = New System.Drawing.Size(2, 325)
        Me.Label22.TabIndex = 213
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'plblTotalAmount
        '
        Me.plblTotalAmount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblTotalAmount.Location = New System.Drawing.Point(437, 299)
        Me.plblTotalAmount.Name = "plblTotalAmount"
        Me.plblTotalAmount.Padding = New System.Windows.Forms.Padding(2)
        Me.plblTotalAmount.Size = New System.Drawing.Size(36, 36)
        Me.plblTotalAmount.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblTotalAmount.TabIndex = 212
        Me.plblTotalAmount.TabStop = False
        Me.plblTotalAmount.Visible = False
        '
        'pCashInHand
        '
        Me.pCashInHand.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pCashInHand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCashInHand.Location = New System.Drawing.Point(437, 153)
        Me.pCashInHand.Name = "pCashInHand"
        Me.pCashInHand.Padding = New System.Windows.Forms.Padding(2)
        Me.pCashInHand.Size = New System.Drawing.Size(36, 36)
        Me.pCashInHand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pCashInHand.TabIndex = 211
        Me.pCashInHand.TabStop = False
        Me.pCashInHand.Visible = False
        '
        'pbDeffAmt
        '
        Me.pbDeffAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbDeffAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbDeffAmt.Location = New System.Drawing.Point(178, 338)
        Me.pbDeffAmt.Name = "pbDeffAmt"
        Me.pbDeffAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbDeffAmt.Size = New System.Drawing.Size(27, 27)
        Me.pbDeffAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbDeffAmt.TabIndex = 210
        Me.pbDeffAmt.TabStop = False
        Me.pbDeffAmt.Visible = False
        '
        'pbEx4Amt
        '
        Me.pbEx4Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbEx4Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEx4Amt.Location = New System.Drawing.Point(178, 277)
        Me.pbEx4Amt.Name = "pbEx4Amt"
        Me.pbEx4Amt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbEx4Amt.Size = New System.Drawing.Size(27, 27)
        Me.pbEx4Amt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbEx4Amt.TabIndex = 209
        Me.pbEx4Amt.TabStop = False
        Me.pbEx4Amt.Visible = False
        '
        'pbEx3Amt
        '
        Me.pbEx3Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbEx3Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEx3Amt.Location = New System.Drawing.Point(178, 251)
        Me.pbEx3Amt.Name = "pbEx3Amt"
        Me.pbEx3Amt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbEx3Amt.Size = New System.Drawing.Size(27, 27)
        Me.pbEx3Amt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbEx3Amt.TabIndex = 208
        Me.pbEx3Amt.TabStop = False
        Me.pbEx3Amt.Visible = False
        '
        'pbEx2Amt
        '
        Me.pbEx2Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbEx2Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEx2Amt.Location = New System.Drawing.Point(178, 225)
        Me.pbEx2Amt.Name = "pbEx2Amt"
        Me.pbEx2Amt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbEx2Amt.Size = New System.Drawing.Size(27, 27)
        Me.pbEx2Amt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbEx2Amt.TabIndex = 207
        Me.pbEx2Amt.TabStop = False
        Me.pbEx2Amt.Visible = False
        '
        'pbEx1Amt
        '
        Me.pbEx1Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbEx1Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbEx1Amt.Location = New System.Drawing.Point(178, 199)
        Me.pbEx1Amt.Name = "pbEx1Amt"
        Me.pbEx1Amt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbEx1Amt.Size = New System.Drawing.Size(27, 27)
        Me.pbEx1Amt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbEx1Amt.TabIndex = 206
        Me.pbEx1Amt.TabStop = False
        Me.pbEx1Amt.Visible = False
        '
        'pbPayAmt
        '
        Me.pbPayAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbPayAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPayAmt.Location = New System.Drawing.Point(178, 173)
        Me.pbPayAmt.Name = "pbPayAmt"
        Me.pbPayAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbPayAmt.Size = New System.Drawing.Size(27, 27)
        Me.pbPayAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPayAmt.TabIndex = 205
        Me.pbPayAmt.TabStop = False
        Me.pbPayAmt.Visible = False
        '
        'pbRentAmt
        '
        Me.pbRentAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pbRentAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbRentAmt.Location = New System.Drawing.Point(178, 147)
        Me.pbRentAmt.Name = "pbRentAmt"
        Me.pbRentAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.pbRentAmt.Size = New System.Drawing.Size(27, 27)
        Me.pbRentAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbRentAmt.TabIndex = 204
        Me.pbRentAmt.TabStop = False
        Me.pbRentAmt.Visible = False
        '
        'plblbCommReAmt
        '
        Me.plblbCommReAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblbCommReAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblbCommReAmt.Location = New System.Drawing.Point(178, 121)
        Me.plblbCommReAmt.Name = "plblbCommReAmt"
        Me.plblbCommReAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.plblbCommReAmt.Size = New System.Drawing.Size(27, 27)
        Me.plblbCommReAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblbCommReAmt.TabIndex = 203
        Me.plblbCommReAmt.TabStop = False
        Me.plblbCommReAmt.Visible = False
        '
        'plblbCommAmt
        '
        Me.plblbCommAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblbCommAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblbCommAmt.Location = New System.Drawing.Point(178, 95)
        Me.plblbCommAmt.Name = "plblbCommAmt"
        Me.plblbCommAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.plblbCommAmt.Size = New System.Drawing.Size(27, 27)
        Me.plblbCommAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblbCommAmt.TabIndex = 202
        Me.plblbCommAmt.TabStop = False
        Me.plblbCommAmt.Visible = False
        '
        'plblpAmt
        '
        Me.plblpAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblpAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblpAmt.Location = New System.Drawing.Point(178, 70)
        Me.plblpAmt.Name = "plblpAmt"
        Me.plblpAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.plblpAmt.Size = New System.Drawing.Size(27, 27)
        Me.plblpAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblpAmt.TabIndex = 200
        Me.plblpAmt.TabStop = False
        Me.plblpAmt.Visible = False
        '
        'pExpenses
        '
        Me.pExpenses.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pExpenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pExpenses.Location = New System.Drawing.Point(437, 122)
        Me.pExpenses.Name = "pExpenses"
        Me.pExpenses.Padding = New System.Windows.Forms.Padding(2)
        Me.pExpenses.Size = New System.Drawing.Size(27, 27)
        Me.pExpenses.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pExpenses.TabIndex = 199
        Me.pExpenses.TabStop = False
        Me.pExpenses.Visible = False
        '
        'pRecived
        '
        Me.pRecived.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pRecived.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pRecived.Location = New System.Drawing.Point(437, 70)
        Me.pRecived.Name = "pRecived"
        Me.pRecived.Padding = New System.Windows.Forms.Padding(2)
        Me.pRecived.Size = New System.Drawing.Size(27, 27)
        Me.pRecived.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pRecived.TabIndex = 198
        Me.pRecived.TabStop = False
        Me.pRecived.Visible = False
        '
        'pPayments
        '
        Me.pPayments.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pPayments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pPayments.Location = New System.Drawing.Point(437, 96)
        Me.pPayments.Name = "pPayments"
        Me.pPayments.Padding = New System.Windows.Forms.Padding(2)
        Me.pPayments.Size = New System.Drawing.Size(27, 27)
        Me.pPayments.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pPayments.TabIndex = 197
        Me.pPayments.TabStop = False
        Me.pPayments.Visible = False
        '
        'pCashInHandLastDay
        '
        Me.pCashInHandLastDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pCashInHandLastDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pCashInHandLastDay.Location = New System.Drawing.Point(437, 44)
        Me.pCashInHandLastDay.Name = "pCashInHandLastDay"
        Me.pCashInHandLastDay.Padding = New System.Windows.Forms.Padding(2)
        Me.pCashInHandLastDay.Size = New System.Drawing.Size(27, 27)
        Me.pCashInHandLastDay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pCashInHandLastDay.TabIndex = 196
        Me.pCashInHandLastDay.TabStop = False
        Me.pCashInHandLastDay.Visible = False
        '
        'plblCreditSale
        '
        Me.plblCreditSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblCreditSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblCreditSale.Location = New System.Drawing.Point(535, 244)
        Me.plblCreditSale.Name = "plblCreditSale"
        Me.plblCreditSale.Padding = New System.Windows.Forms.Padding(2)
        Me.plblCreditSale.Size = New System.Drawing.Size(27, 27)
        Me.plblCreditSale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblCreditSale.TabIndex = 195
        Me.plblCreditSale.TabStop = False
        Me.plblCreditSale.Visible = False
        '
        'plblCreditSaleComm
        '
        Me.plblCreditSaleComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblCreditSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblCreditSaleComm.Location = New System.Drawing.Point(437, 244)
        Me.plblCreditSaleComm.Name = "plblCreditSaleComm"
        Me.plblCreditSaleComm.Padding = New System.Windows.Forms.Padding(2)
        Me.plblCreditSaleComm.Size = New System.Drawing.Size(27, 27)
        Me.plblCreditSaleComm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblCreditSaleComm.TabIndex = 194
        Me.plblCreditSaleComm.TabStop = False
        Me.plblCreditSaleComm.Visible = False
        '
        'plblNetSaleComm
        '
        Me.plblNetSaleComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblNetSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblNetSaleComm.Location = New System.Drawing.Point(437, 218)
        Me.plblNetSaleComm.Name = "plblNetSaleComm"
        Me.plblNetSaleComm.Padding = New System.Windows.Forms.Padding(2)
        Me.plblNetSaleComm.Size = New System.Drawing.Size(27, 27)
        Me.plblNetSaleComm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblNetSaleComm.TabIndex = 193
        Me.plblNetSaleComm.TabStop = False
        Me.plblNetSaleComm.Visible = False
        '
        'plblnetSale
        '
        Me.plblnetSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblnetSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblnetSale.Location = New System.Drawing.Point(535, 218)
        Me.plblnetSale.Name = "plblnetSale"
        Me.plblnetSale.Padding = New System.Windows.Forms.Padding(2)
        Me.plblnetSale.Size = New System.Drawing.Size(27, 27)
        Me.plblnetSale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblnetSale.TabIndex = 192
        Me.plblnetSale.TabStop = False
        Me.plblnetSale.Visible = False
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label26.BackColor = System.Drawing.Color.Maroon
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(437, 338)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label26.Size = New System.Drawing.Size(207, 27)
        Me.Label26.TabIndex = 171
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bfilterCurrent
        '
        Me.bfilterCurrent.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bfilterCurrent.BackColor = System.Drawing.Color.Transparent
        Me.bfilterCurrent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bfilterCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bfilterCurrent.ForeColor = System.Drawing.Color.Red
        Me.bfilterCurrent.Location = New System.Drawing.Point(488, 3)
        Me.bfilterCurrent.Name = "bfilterCurrent"
        Me.bfilterCurrent.Size = New System.Drawing.Size(88, 32)
        Me.bfilterCurrent.TabIndex = 170
        Me.bfilterCurrent.Text = "31-12-2022"
        Me.bfilterCurrent.UseVisualStyleBackColor = False
        '
        'bfilterNext
        '
        Me.bfilterNext.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bfilterNext.BackColor = System.Drawing.Color.Transparent
        Me.bfilterNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bfilterNext.ForeColor = System.Drawing.Color.Red
        Me.bfilterNext.Location = New System.Drawing.Point(438, 3)
        Me.bfilterNext.Name = "bfilterNext"
        Me.bfilterNext.Size = New System.Drawing.Size(51, 32)
        Me.bfilterNext.TabIndex = 169
        Me.bfilterNext.Text = ">"
        Me.bfilterNext.UseVisualStyleBackColor = False
        '
        'bfilterPrevious
        '
        Me.bfilterPrevious.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bfilterPrevious.BackColor = System.Drawing.Color.Transparent
        Me.bfilterPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bfilterPrevious.ForeColor = System.Drawing.Color.Red
        Me.bfilterPrevious.Location = New System.Drawing.Point(575, 3)
        Me.bfilterPrevious.Name = "bfilterPrevious"
        Me.bfilterPrevious.Size = New System.Drawing.Size(51, 32)
        Me.bfilterPrevious.TabIndex = 168
        Me.bfilterPrevious.Text = "<"
        Me.bfilterPrevious.UseVisualStyleBackColor = False
        '
        'CashInHandLastDay
        '
        Me.CashInHandLastDay.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CashInHandLastDay.BackColor = System.Drawing.Color.Transparent
        Me.CashInHandLastDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CashInHandLastDay.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.CashInHandLastDay.ForeColor = System.Drawing.Color.Black
        Me.CashInHandLastDay.Location = New System.Drawing.Point(437, 44)
        Me.CashInHandLastDay.Name = "CashInHandLastDay"
        Me.CashInHandLastDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CashInHandLastDay.Size = New System.Drawing.Size(183, 27)
        Me.CashInHandLastDay.TabIndex = 167
        Me.CashInHandLastDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CashInHand
        '
        Me.CashInHand.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CashInHand.BackColor = System.Drawing.Color.YellowGreen
        Me.CashInHand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CashInHand.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CashInHand.ForeColor = System.Drawing.Color.Black
        Me.CashInHand.Location = New System.Drawing.Point(437, 153)
        Me.CashInHand.Name = "CashInHand"
        Me.CashInHand.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CashInHand.Size = New System.Drawing.Size(183, 36)
        Me.CashInHand.TabIndex = 150
        Me.CashInHand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Expenses
        '
        Me.Expenses.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Expenses.BackColor = System.Drawing.Color.DeepPink
        Me.Expenses.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Expenses.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Expenses.ForeColor = System.Drawing.Color.White
        Me.Expenses.Location = New System.Drawing.Point(437, 122)
        Me.Expenses.Name = "Expenses"
        Me.Expenses.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Expenses.Size = New System.Drawing.Size(183, 27)
        Me.Expenses.TabIndex = 149
        Me.Expenses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Recived
        '
        Me.Recived.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Recived.BackColor = System.Drawing.Color.DodgerBlue
        Me.Recived.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Recived.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Recived.ForeColor = System.Drawing.Color.White
        Me.Recived.Location = New System.Drawing.Point(437, 70)
        Me.Recived.Name = "Recived"
        Me.Recived.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Recived.Size = New System.Drawing.Size(183, 27)
        Me.Recived.TabIndex = 147
        Me.Recived.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Payments
        '
        Me.Payments.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Payments.BackColor = System.Drawing.Color.Tomato
        Me.Payments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Payments.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Payments.ForeColor = System.Drawing.Color.White
        Me.Payments.Location = New System.Drawing.Point(437, 96)
        Me.Payments.Name = "Payments"
        Me.Payments.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Payments.Size = New System.Drawing.Size(183, 27)
        Me.Payments.TabIndex = 145
        Me.Payments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(619, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label23.Size = New System.Drawing.Size(92, 27)
        Me.Label23.TabIndex = 166
        Me.Label23.Text = "بقایا کیش"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(662, 245)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(15, 25)
        Me.Button2.TabIndex = 2
        Me.Button2.Tag = "TodaySaleList"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(662, 219)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(15, 25)
        Me.Button3.TabIndex = 1
        Me.Button3.Tag = "TodayNetSaleList"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button1.BackColor = System.Drawing.Color.BlueViolet
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(24, 212)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 40)
        Me.Button1.TabIndex = 35
        Me.Button1.Tag = "PaymentReminder"
        Me.Button1.Text = "وعدے"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'B11
        '
        Me.B11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B11.BackColor = System.Drawing.Color.White
        Me.B11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B11.Image = CType(resources.GetObject("B11.Image"), System.Drawing.Image)
        Me.B11.Location = New System.Drawing.Point(295, 97)
        Me.B11.Name = "B11"
        Me.B11.Size = New System.Drawing.Size(15, 24)
        Me.B11.TabIndex = 20
        Me.B11.Tag = "PuCommList"
        Me.B11.UseVisualStyleBackColor = False
        '
        'B17
        '
        Me.B17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B17.Image = CType(resources.GetObject("B17.Image"), System.Drawing.Image)
        Me.B17.Location = New System.Drawing.Point(295, 339)
        Me.B17.Name = "B17"
        Me.B17.Size = New System.Drawing.Size(15, 25)
        Me.B17.TabIndex = 26
        Me.B17.Tag = "PuRateDefList"
        Me.B17.UseVisualStyleBackColor = True
        '
        'B12
        '
        Me.B12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B12.Image = CType(resources.GetObject("B12.Image"), System.Drawing.Image)
        Me.B12.Location = New System.Drawing.Point(296, 148)
        Me.B12.Name = "B12"
        Me.B12.Size = New System.Drawing.Size(15, 25)
        Me.B12.TabIndex = 21
        Me.B12.Tag = "PuRentList"
        Me.B12.UseVisualStyleBackColor = True
        '
        'B16
        '
        Me.B16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B16.Image = CType(resources.GetObject("B16.Image"), System.Drawing.Image)
        Me.B16.Location = New System.Drawing.Point(295, 278)
        Me.B16.Name = "B16"
        Me.B16.Size = New System.Drawing.Size(15, 25)
        Me.B16.TabIndex = 25
        Me.B16.Tag = "PuEx4List"
        Me.B16.UseVisualStyleBackColor = True
        '
        'B15
        '
        Me.B15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B15.Image = CType(resources.GetObject("B15.Image"), System.Drawing.Image)
        Me.B15.Location = New System.Drawing.Point(295, 252)
        Me.B15.Name = "B15"
        Me.B15.Size = New System.Drawing.Size(15, 25)
        Me.B15.TabIndex = 24
        Me.B15.Tag = "PuEx3List"
        Me.B15.UseVisualStyleBackColor = True
        '
        'B14
        '
        Me.B14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B14.Image = CType(resources.GetObject("B14.Image"), System.Drawing.Image)
        Me.B14.Location = New System.Drawing.Point(295, 226)
        Me.B14.Name = "B14"
        Me.B14.Size = New System.Drawing.Size(15, 25)
        Me.B14.TabIndex = 23
        Me.B14.Tag = "PuEx2List"
        Me.B14.UseVisualStyleBackColor = True
        '
        'B13
        '
        Me.B13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.B13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B13.Image = CType(resources.GetObject("B13.Image"), System.Drawing.Image)
        Me.B13.Location = New System.Drawing.Point(295, 200)
        Me.B13.Name = "B13"
        Me.B13.Size = New System.Drawing.Size(15, 25)
        Me.B13.TabIndex = 22
        Me.B13.Tag = "PuEx1List"
        Me.B13.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label21.BackColor = System.Drawing.Color.Tomato
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(18, 561)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label21.Size = New System.Drawing.Size(700, 2)
        Me.Label21.TabIndex = 165
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.BackColor = System.Drawing.Color.Tomato
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(716, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label20.Size = New System.Drawing.Size(2, 525)
        Me.Label20.TabIndex = 164
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label18.BackColor = System.Drawing.Color.Tomato
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(18, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label18.Size = New System.Drawing.Size(2, 525)
        Me.Label18.TabIndex = 163
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn8
        '
        Me.Btn8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn8.BackColor = System.Drawing.Color.YellowGreen
        Me.Btn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn8.ForeColor = System.Drawing.Color.Black
        Me.Btn8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn8.Location = New System.Drawing.Point(24, 380)
        Me.Btn8.Name = "Btn8"
        Me.Btn8.Size = New System.Drawing.Size(141, 40)
        Me.Btn8.TabIndex = 39
        Me.Btn8.Tag = "ActiveAccountList"
        Me.Btn8.Text = "زمیدار/بوپاری مال آ رہا ہے"
        Me.Btn8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn8.UseVisualStyleBackColor = False
        '
        'Btn7
        '
        Me.Btn7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn7.BackColor = System.Drawing.Color.YellowGreen
        Me.Btn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn7.ForeColor = System.Drawing.Color.Black
        Me.Btn7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn7.Location = New System.Drawing.Point(24, 338)
        Me.Btn7.Name = "Btn7"
        Me.Btn7.Size = New System.Drawing.Size(141, 40)
        Me.Btn7.TabIndex = 38
        Me.Btn7.Tag = "CreditAccountList"
        Me.Btn7.Text = "زمیدار /بوپاری بنام کھاتہ "
        Me.Btn7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn7.UseVisualStyleBackColor = False
        '
        'Btn6
        '
        Me.Btn6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn6.BackColor = System.Drawing.Color.YellowGreen
        Me.Btn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn6.ForeColor = System.Drawing.Color.Black
        Me.Btn6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn6.Location = New System.Drawing.Point(24, 296)
        Me.Btn6.Name = "Btn6"
        Me.Btn6.Size = New System.Drawing.Size(141, 40)
        Me.Btn6.TabIndex = 37
        Me.Btn6.Tag = "NotProperRecoveryList"
        Me.Btn6.Text = "اگرائی کی وصولی فیصد%"
        Me.Btn6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn6.UseVisualStyleBackColor = False
        '
        'Btn5
        '
        Me.Btn5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn5.BackColor = System.Drawing.Color.YellowGreen
        Me.Btn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn5.ForeColor = System.Drawing.Color.Black
        Me.Btn5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn5.Location = New System.Drawing.Point(24, 254)
        Me.Btn5.Name = "Btn5"
        Me.Btn5.Size = New System.Drawing.Size(141, 40)
        Me.Btn5.TabIndex = 36
        Me.Btn5.Tag = "AgraiList"
        Me.Btn5.Text = "اگرائی"
        Me.Btn5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn5.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label14.BackColor = System.Drawing.Color.Tomato
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(169, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(2, 525)
        Me.Label14.TabIndex = 158
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn1
        '
        Me.Btn1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn1.BackColor = System.Drawing.Color.YellowGreen
        Me.Btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn1.ForeColor = System.Drawing.Color.Black
        Me.Btn1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn1.Location = New System.Drawing.Point(24, 44)
        Me.Btn1.Name = "Btn1"
        Me.Btn1.Size = New System.Drawing.Size(141, 40)
        Me.Btn1.TabIndex = 31
        Me.Btn1.Tag = "CashAccountList"
        Me.Btn1.Text = "نقدی بنک اکاوئنٹ"
        Me.Btn1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn1.UseVisualStyleBackColor = False
        '
        'Btn4
        '
        Me.Btn4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn4.BackColor = System.Drawing.Color.DeepPink
        Me.Btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn4.ForeColor = System.Drawing.Color.Black
        Me.Btn4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn4.Location = New System.Drawing.Point(24, 170)
        Me.Btn4.Name = "Btn4"
        Me.Btn4.Size = New System.Drawing.Size(141, 40)
        Me.Btn4.TabIndex = 34
        Me.Btn4.Tag = "ExpenceList"
        Me.Btn4.Text = "اخراجات"
        Me.Btn4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn4.UseVisualStyleBackColor = False
        '
        'Btn3
        '
        Me.Btn3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn3.BackColor = System.Drawing.Color.Tomato
        Me.Btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn3.ForeColor = System.Drawing.Color.Black
        Me.Btn3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn3.Location = New System.Drawing.Point(24, 128)
        Me.Btn3.Name = "Btn3"
        Me.Btn3.Size = New System.Drawing.Size(141, 40)
        Me.Btn3.TabIndex = 33
        Me.Btn3.Tag = "PaymentsList"
        Me.Btn3.Text = "ادائیگی"
        Me.Btn3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn3.UseVisualStyleBackColor = False
        '
        'Btn9
        '
        Me.Btn9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn9.BackColor = System.Drawing.Color.OrangeRed
        Me.Btn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn9.ForeColor = System.Drawing.Color.Black
        Me.Btn9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn9.Location = New System.Drawing.Point(24, 464)
        Me.Btn9.Name = "Btn9"
        Me.Btn9.Size = New System.Drawing.Size(141, 40)
        Me.Btn9.TabIndex = 50
        Me.Btn9.Text = "فارم کلوز"
        Me.Btn9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn9.UseVisualStyleBackColor = False
        '
        'Btn2
        '
        Me.Btn2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Btn2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Btn2.ForeColor = System.Drawing.Color.Black
        Me.Btn2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn2.Location = New System.Drawing.Point(24, 86)
        Me.Btn2.Name = "Btn2"
        Me.Btn2.Size = New System.Drawing.Size(141, 40)
        Me.Btn2.TabIndex = 23
        Me.Btn2.Tag = "RecivedList"
        Me.Btn2.Text = "وصولی"
        Me.Btn2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn2.UseVisualStyleBackColor = False
        '
        'MetroGrid1
        '
        Me.MetroGrid1.AllowUserToAddRows = False
        Me.MetroGrid1.AllowUserToDeleteRows = False
        Me.MetroGrid1.AllowUserToResizeRows = False
        Me.MetroGrid1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MetroGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGrid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MetroGrid1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.MetroGrid1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGrid1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.MetroGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MetroGrid1.DefaultCellStyle = DataGridViewCellStyle2
        Me.MetroGrid1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.MetroGrid1.EnableHeadersVisualStyles = False
        Me.MetroGrid1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MetroGrid1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGrid1.Location = New System.Drawing.Point(177, 399)
        Me.MetroGrid1.MultiSelect = False
        Me.MetroGrid1.Name = "MetroGrid1"
        Me.MetroGrid1.ReadOnly = True
        Me.MetroGrid1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGrid1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.MetroGrid1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.MetroGrid1.RowTemplate.Height = 30
        Me.MetroGrid1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MetroGrid1.ShowCellErrors = False
        Me.MetroGrid1.ShowCellToolTips = False
        Me.MetroGrid1.ShowEditingIcon = False
        Me.MetroGrid1.ShowRowErrors = False
        Me.MetroGrid1.Size = New System.Drawing.Size(534, 158)
        Me.MetroGrid1.TabIndex = 152
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.BackColor = System.Drawing.Color.YellowGreen
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(619, 153)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(92, 36)
        Me.Label9.TabIndex = 151
        Me.Label9.Text = "پیٹی کیش"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label19.BackColor = System.Drawing.Color.DeepPink
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(619, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label19.Size = New System.Drawing.Size(92, 27)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "اخراجات"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label15.BackColor = System.Drawing.Color.DodgerBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(619, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(92, 27)
        Me.Label15.TabIndex = 146
        Me.Label15.Text = "وصولی"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.BackColor = System.Drawing.Color.Tomato
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(619, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(92, 27)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "ادائیگی/بھگتان"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bDeffAmt
        '
        Me.bDeffAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bDeffAmt.BackColor = System.Drawing.Color.Transparent
        Me.bDeffAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bDeffAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDeffAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDeffAmt.ForeColor = System.Drawing.Color.Black
        Me.bDeffAmt.Location = New System.Drawing.Point(178, 338)
        Me.bDeffAmt.Name = "bDeffAmt"
        Me.bDeffAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bDeffAmt.Size = New System.Drawing.Size(117, 27)
        Me.bDeffAmt.TabIndex = 143
        Me.bDeffAmt.Text = "-"
        Me.bDeffAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(294, 338)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(92, 27)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = "فروخت و خرید فرق"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblpAmt
        '
        Me.lblpAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblpAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblpAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblpAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpAmt.ForeColor = System.Drawing.Color.Teal
        Me.lblpAmt.Location = New System.Drawing.Point(178, 70)
        Me.lblpAmt.Name = "lblpAmt"
        Me.lblpAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblpAmt.Size = New System.Drawing.Size(117, 27)
        Me.lblpAmt.TabIndex = 141
        Me.lblpAmt.Text = "-"
        Me.lblpAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bPayAmt
        '
        Me.bPayAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bPayAmt.BackColor = System.Drawing.Color.DeepPink
        Me.bPayAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bPayAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bPayAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPayAmt.ForeColor = System.Drawing.Color.White
        Me.bPayAmt.Location = New System.Drawing.Point(178, 173)
        Me.bPayAmt.Name = "bPayAmt"
        Me.bPayAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bPayAmt.Size = New System.Drawing.Size(117, 27)
        Me.bPayAmt.TabIndex = 134
        Me.bPayAmt.Text = "-"
        Me.bPayAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bRentAmt
        '
        Me.bRentAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bRentAmt.BackColor = System.Drawing.Color.Transparent
        Me.bRentAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bRentAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRentAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bRentAmt.ForeColor = System.Drawing.Color.Black
        Me.bRentAmt.Location = New System.Drawing.Point(178, 147)
        Me.bRentAmt.Name = "bRentAmt"
        Me.bRentAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bRentAmt.Size = New System.Drawing.Size(117, 27)
        Me.bRentAmt.TabIndex = 133
        Me.bRentAmt.Text = "-"
        Me.bRentAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx3Amt
        '
        Me.bEx3Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx3Amt.BackColor = System.Drawing.Color.Transparent
        Me.bEx3Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx3Amt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx3Amt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx3Amt.ForeColor = System.Drawing.Color.Black
        Me.bEx3Amt.Location = New System.Drawing.Point(178, 251)
        Me.bEx3Amt.Name = "bEx3Amt"
        Me.bEx3Amt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx3Amt.Size = New System.Drawing.Size(117, 27)
        Me.bEx3Amt.TabIndex = 137
        Me.bEx3Amt.Text = "-"
        Me.bEx3Amt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbCommReAmt
        '
        Me.lblbCommReAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblbCommReAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblbCommReAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbCommReAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblbCommReAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbCommReAmt.ForeColor = System.Drawing.Color.Black
        Me.lblbCommReAmt.Location = New System.Drawing.Point(178, 121)
        Me.lblbCommReAmt.Name = "lblbCommReAmt"
        Me.lblbCommReAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblbCommReAmt.Size = New System.Drawing.Size(117, 27)
        Me.lblbCommReAmt.TabIndex = 132
        Me.lblbCommReAmt.Text = "-"
        Me.lblbCommReAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx2Amt
        '
        Me.bEx2Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx2Amt.BackColor = System.Drawing.Color.Transparent
        Me.bEx2Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx2Amt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx2Amt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx2Amt.ForeColor = System.Drawing.Color.Black
        Me.bEx2Amt.Location = New System.Drawing.Point(178, 225)
        Me.bEx2Amt.Name = "bEx2Amt"
        Me.bEx2Amt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx2Amt.Size = New System.Drawing.Size(117, 27)
        Me.bEx2Amt.TabIndex = 136
        Me.bEx2Amt.Text = "-"
        Me.bEx2Amt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx1Amt
        '
        Me.bEx1Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx1Amt.BackColor = System.Drawing.Color.Transparent
        Me.bEx1Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx1Amt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx1Amt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx1Amt.ForeColor = System.Drawing.Color.Black
        Me.bEx1Amt.Location = New System.Drawing.Point(178, 199)
        Me.bEx1Amt.Name = "bEx1Amt"
        Me.bEx1Amt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx1Amt.Size = New System.Drawing.Size(117, 27)
        Me.bEx1Amt.TabIndex = 135
        Me.bEx1Amt.Text = "-"
        Me.bEx1Amt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx4Amt
        '
        Me.bEx4Amt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx4Amt.BackColor = System.Drawing.Color.Transparent
        Me.bEx4Amt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx4Amt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx4Amt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx4Amt.ForeColor = System.Drawing.Color.Black
        Me.bEx4Amt.Location = New System.Drawing.Point(178, 277)
        Me.bEx4Amt.Name = "bEx4Amt"
        Me.bEx4Amt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx4Amt.Size = New System.Drawing.Size(117, 27)
        Me.bEx4Amt.TabIndex = 138
        Me.bEx4Amt.Text = "-"
        Me.bEx4Amt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bExAmt
        '
        Me.bExAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bExAmt.BackColor = System.Drawing.Color.Tomato
        Me.bExAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bExAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bExAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bExAmt.ForeColor = System.Drawing.Color.White
        Me.bExAmt.Location = New System.Drawing.Point(178, 303)
        Me.bExAmt.Name = "bExAmt"
        Me.bExAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bExAmt.Size = New System.Drawing.Size(117, 27)
        Me.bExAmt.TabIndex = 140
        Me.bExAmt.Text = "-"
        Me.bExAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbCommAmt
        '
        Me.lblbCommAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblbCommAmt.BackColor = System.Drawing.Color.White
        Me.lblbCommAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbCommAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbCommAmt.ForeColor = System.Drawing.Color.Black
        Me.lblbCommAmt.Location = New System.Drawing.Point(178, 96)
        Me.lblbCommAmt.Name = "lblbCommAmt"
        Me.lblbCommAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblbCommAmt.Size = New System.Drawing.Size(117, 27)
        Me.lblbCommAmt.TabIndex = 139
        Me.lblbCommAmt.Text = "-"
        Me.lblbCommAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Teal
        Me.Label8.Location = New System.Drawing.Point(294, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(92, 27)
        Me.Label8.TabIndex = 130
        Me.Label8.Text = "مال بل"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.BackColor = System.Drawing.Color.DeepPink
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(294, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(92, 27)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "نقد /موقعہ پر ادا"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(294, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(92, 27)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "کرایہ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx3
        '
        Me.bEx3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx3.BackColor = System.Drawing.Color.Transparent
        Me.bEx3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx3.ForeColor = System.Drawing.Color.Black
        Me.bEx3.Location = New System.Drawing.Point(294, 251)
        Me.bEx3.Name = "bEx3"
        Me.bEx3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx3.Size = New System.Drawing.Size(92, 27)
        Me.bEx3.TabIndex = 123
        Me.bEx3.Text = "مزدوری ومارکیٹ"
        Me.bEx3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(294, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(92, 27)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "کمیشن واپسی"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx2
        '
        Me.bEx2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx2.BackColor = System.Drawing.Color.Transparent
        Me.bEx2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx2.ForeColor = System.Drawing.Color.Black
        Me.bEx2.Location = New System.Drawing.Point(294, 225)
        Me.bEx2.Name = "bEx2"
        Me.bEx2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx2.Size = New System.Drawing.Size(92, 27)
        Me.bEx2.TabIndex = 121
        Me.bEx2.Text = "ڈاک ٹیلفون"
        Me.bEx2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx1
        '
        Me.bEx1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx1.BackColor = System.Drawing.Color.Transparent
        Me.bEx1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx1.ForeColor = System.Drawing.Color.Black
        Me.bEx1.Location = New System.Drawing.Point(294, 199)
        Me.bEx1.Name = "bEx1"
        Me.bEx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx1.Size = New System.Drawing.Size(92, 27)
        Me.bEx1.TabIndex = 117
        Me.bEx1.Text = "منشیانہ"
        Me.bEx1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bEx4
        '
        Me.bEx4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bEx4.BackColor = System.Drawing.Color.Transparent
        Me.bEx4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bEx4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEx4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEx4.ForeColor = System.Drawing.Color.Black
        Me.bEx4.Location = New System.Drawing.Point(294, 277)
        Me.bEx4.Name = "bEx4"
        Me.bEx4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.bEx4.Size = New System.Drawing.Size(92, 27)
        Me.bEx4.TabIndex = 125
        Me.bEx4.Text = "دیگر خرچ"
        Me.bEx4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label13.BackColor = System.Drawing.Color.Tomato
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(294, 303)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(92, 27)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "کل خرید اخراجات"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(294, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(92, 27)
        Me.Label17.TabIndex = 127
        Me.Label17.Text = "کمیشن"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(660, 192)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(51, 27)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "--"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalComm
        '
        Me.lblTotalComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalComm.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalComm.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalComm.ForeColor = System.Drawing.Color.Black
        Me.lblTotalComm.Location = New System.Drawing.Point(437, 192)
        Me.lblTotalComm.Name = "lblTotalComm"
        Me.lblTotalComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalComm.Size = New System.Drawing.Size(99, 27)
        Me.lblTotalComm.TabIndex = 101
        Me.lblTotalComm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(535, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(126, 27)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "رقم"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCreditSaleComm
        '
        Me.lblCreditSaleComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCreditSaleComm.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblCreditSaleComm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditSaleComm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditSaleComm.Location = New System.Drawing.Point(437, 244)
        Me.lblCreditSaleComm.Name = "lblCreditSaleComm"
        Me.lblCreditSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCreditSaleComm.Size = New System.Drawing.Size(99, 27)
        Me.lblCreditSaleComm.TabIndex = 90
        Me.lblCreditSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetSaleComm
        '
        Me.lblNetSaleComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblNetSaleComm.BackColor = System.Drawing.Color.Transparent
        Me.lblNetSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNetSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblNetSaleComm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblNetSaleComm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNetSaleComm.Location = New System.Drawing.Point(437, 218)
        Me.lblNetSaleComm.Name = "lblNetSaleComm"
        Me.lblNetSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNetSaleComm.Size = New System.Drawing.Size(99, 27)
        Me.lblNetSaleComm.TabIndex = 91
        Me.lblNetSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditSaleAmount
        '
        Me.lblCreditSaleAmount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCreditSaleAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditSaleAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSaleAmount.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreditSaleAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditSaleAmount.Location = New System.Drawing.Point(660, 244)
        Me.lblCreditSaleAmount.Name = "lblCreditSaleAmount"
        Me.lblCreditSaleAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCreditSaleAmount.Size = New System.Drawing.Size(51, 27)
        Me.lblCreditSaleAmount.TabIndex = 86
        Me.lblCreditSaleAmount.Text = "ادھار"
        Me.lblCreditSaleAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditSale
        '
        Me.lblCreditSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCreditSale.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCreditSale.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblCreditSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCreditSale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditSale.Location = New System.Drawing.Point(535, 244)
        Me.lblCreditSale.Name = "lblCreditSale"
        Me.lblCreditSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCreditSale.Size = New System.Drawing.Size(126, 27)
        Me.lblCreditSale.TabIndex = 93
        Me.lblCreditSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalSaleComm
        '
        Me.lblTotalSaleComm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalSaleComm.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTotalSaleComm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalSaleComm.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblTotalSaleComm.ForeColor = System.Drawing.Color.White
        Me.lblTotalSaleComm.Location = New System.Drawing.Point(437, 270)
        Me.lblTotalSaleComm.Name = "lblTotalSaleComm"
        Me.lblTotalSaleComm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalSaleComm.Size = New System.Drawing.Size(99, 27)
        Me.lblTotalSaleComm.TabIndex = 98
        Me.lblTotalSaleComm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblnetSale
        '
        Me.lblnetSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblnetSale.BackColor = System.Drawing.Color.Transparent
        Me.lblnetSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblnetSale.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblnetSale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblnetSale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblnetSale.Location = New System.Drawing.Point(535, 218)
        Me.lblnetSale.Name = "lblnetSale"
        Me.lblnetSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblnetSale.Size = New System.Drawing.Size(126, 27)
        Me.lblnetSale.TabIndex = 94
        Me.lblnetSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.BackColor = System.Drawing.Color.RoyalBlue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(660, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(51, 27)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "میزان"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblnetSaleAmount
        '
        Me.lblnetSaleAmount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblnetSaleAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblnetSaleAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblnetSaleAmount.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnetSaleAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblnetSaleAmount.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblnetSaleAmount.Location = New System.Drawing.Point(660, 218)
        Me.lblnetSaleAmount.Name = "lblnetSaleAmount"
        Me.lblnetSaleAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblnetSaleAmount.Size = New System.Drawing.Size(51, 27)
        Me.lblnetSaleAmount.TabIndex = 85
        Me.lblnetSaleAmount.Text = "نقد"
        Me.lblnetSaleAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalSale
        '
        Me.lblTotalSale.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalSale.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTotalSale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalSale.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.lblTotalSale.ForeColor = System.Drawing.Color.White
        Me.lblTotalSale.Location = New System.Drawing.Point(535, 270)
        Me.lblTotalSale.Name = "lblTotalSale"
        Me.lblTotalSale.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalSale.Size = New System.Drawing.Size(126, 27)
        Me.lblTotalSale.TabIndex = 96
        Me.lblTotalSale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label25.BackColor = System.Drawing.Color.Tomato
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(18, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(700, 2)
        Me.Label25.TabIndex = 83
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label24.BackColor = System.Drawing.Color.Maroon
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(641, 338)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(70, 27)
        Me.Label24.TabIndex = 172
        Me.Label24.Text = "کل اگرائی"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.BackColor = System.Drawing.Color.Tomato
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(641, 299)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(70, 36)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "اگرائی"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label28.BackColor = System.Drawing.Color.Tomato
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label28.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(352, 319)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label28.Size = New System.Drawing.Size(50, 2)
        Me.Label28.TabIndex = 215
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label32.BackColor = System.Drawing.Color.YellowGreen
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label32.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(419, 83)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label32.Size = New System.Drawing.Size(25, 2)
        Me.Label32.TabIndex = 219
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label31.BackColor = System.Drawing.Color.YellowGreen
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label31.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(419, 55)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label31.Size = New System.Drawing.Size(25, 2)
        Me.Label31.TabIndex = 218
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label30.BackColor = System.Drawing.Color.YellowGreen
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label30.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(420, 233)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label30.Size = New System.Drawing.Size(25, 2)
        Me.Label30.TabIndex = 217
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label33.BackColor = System.Drawing.Color.Tomato
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label33.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(401, 110)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label33.Size = New System.Drawing.Size(50, 2)
        Me.Label33.TabIndex = 220
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label34.BackColor = System.Drawing.Color.Tomato
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label34.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(400, 133)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label34.Size = New System.Drawing.Size(50, 2)
        Me.Label34.TabIndex = 221
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'plblpNetAmt
        '
        Me.plblpNetAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plblpNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plblpNetAmt.Location = New System.Drawing.Point(178, 44)
        Me.plblpNetAmt.Name = "plblpNetAmt"
        Me.plblpNetAmt.Padding = New System.Windows.Forms.Padding(2)
        Me.plblpNetAmt.Size = New System.Drawing.Size(27, 27)
        Me.plblpNetAmt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.plblpNetAmt.TabIndex = 201
        Me.plblpNetAmt.TabStop = False
        Me.plblpNetAmt.Visible = False
        '
        'lblpNetAmt
        '
        Me.lblpNetAmt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblpNetAmt.BackColor = System.Drawing.Color.Transparent
        Me.lblpNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblpNetAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblpNetAmt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpNetAmt.ForeColor = System.Drawing.Color.Teal
        Me.lblpNetAmt.Location = New System.Drawing.Point(178, 44)
        Me.lblpNetAmt.Name = "lblpNetAmt"
        Me.lblpNetAmt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblpNetAmt.Size = New System.Drawing.Size(117, 27)
        Me.lblpNetAmt.TabIndex = 131
        Me.lblpNetAmt.Text = "-"
        Me.lblpNetAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Teal
        Me.Label16.Location = New System.Drawing.Point(294, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label16.Size = New System.Drawing.Size(92, 27)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "مال بل نقدی"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label29.BackColor = System.Drawing.Color.Tomato
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label29.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(352, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label29.Size = New System.Drawing.Size(50, 2)
        Me.Label29.TabIndex = 216
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Tomato
        Me.lblTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalAmount.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.Color.White
        Me.lblTotalAmount.Location = New System.Drawing.Point(437, 299)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTotalAmount.Size = New System.Drawing.Size(207, 36)
        Me.lblTotalAmount.TabIndex = 99
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Tomato
        Me.Label1.Location = New System.Drawing.Point(626, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 41)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "مجموعی تفصیل"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(288, 100)
        Me.Panel2.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label35.BackColor = System.Drawing.Color.YellowGreen
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(437, 368)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label35.Size = New System.Drawing.Size(183, 27)
        Me.Label35.TabIndex = 228
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label36.BackColor = System.Drawing.Color.YellowGreen
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(619, 368)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label36.Size = New System.Drawing.Size(92, 27)
        Me.Label36.TabIndex = 227
        Me.Label36.Text = "کل موجود رقم"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label37.BackColor = System.Drawing.Color.Tomato
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label37.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(178, 369)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label37.Size = New System.Drawing.Size(117, 27)
        Me.Label37.TabIndex = 230
        Me.Label37.Text = "-"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label38.BackColor = System.Drawing.Color.Tomato
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label38.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(294, 369)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(92, 27)
        Me.Label38.TabIndex = 229
        Me.Label38.Text = "کل رقم کا اخراج"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label39.BackColor = System.Drawing.Color.Tomato
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label39.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(351, 382)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label39.Size = New System.Drawing.Size(50, 2)
        Me.Label39.TabIndex = 231
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label40.BackColor = System.Drawing.Color.YellowGreen
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label40.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(419, 380)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label40.Size = New System.Drawing.Size(25, 2)
        Me.Label40.TabIndex = 232
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_rpt_DailyReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 599)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.ForeColor = System.Drawing.Color.White
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Movable = False
        Me.Name = "frm_rpt_DailyReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.plblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pCashInHand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDeffAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEx4Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEx3Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEx2Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEx1Amt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPayAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRentAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblbCommReAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblbCommAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblpAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pRecived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pCashInHandLastDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblCreditSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblCreditSaleComm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblNetSaleComm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblnetSale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MetroGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plblpNetAmt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
