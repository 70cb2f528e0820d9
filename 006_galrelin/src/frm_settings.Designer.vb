Partial Class frm_settings
    Inherits MetroFramework.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_settings))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CtlAccountPicker22 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker30 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker21 = New galrelin.helper.ctlAccountPickerSmall()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ComboBox4 = New MetroFramework.Controls.MetroComboBox()
        Me.ComboBox3 = New MetroFramework.Controls.MetroComboBox()
        Me.ComboBox2 = New MetroFramework.Controls.MetroComboBox()
        Me.CtlAccountPicker24 = New galrelin.helper.ctlAccountPickerSmall()
        Me.ComboBox1 = New MetroFramework.Controls.MetroComboBox()
        Me.CtlAccountPicker23 = New galrelin.helper.ctlAccountPickerSmall()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.CtlAccountPicker25 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TextBoxGroup2 = New System.Windows.Forms.TextBox()
        Me.TextBoxGroup5 = New System.Windows.Forms.TextBox()
        Me.TextBoxGroup3 = New System.Windows.Forms.TextBox()
        Me.TextBoxGroup6 = New System.Windows.Forms.TextBox()
        Me.TextBoxGroup4 = New System.Windows.Forms.TextBox()
        Me.CheckBoxGroup3 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxGroup2 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxGroup4 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxGroup5 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxGroup6 = New System.Windows.Forms.RadioButton()
        Me.TextBoxGroup1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxGroup1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox33 = New System.Windows.Forms.PictureBox()
        Me.CtlAccountPicker15 = New galrelin.helper.ctlAccountPickerSmall()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CtlAccountPicker12 = New galrelin.helper.ctlAccountPickerSmall()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker11 = New galrelin.helper.ctlAccountPickerSmall()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker4 = New galrelin.helper.ctlAccountPickerSmall()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker3 = New galrelin.helper.ctlAccountPickerSmall()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker2 = New galrelin.helper.ctlAccountPickerSmall()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker6 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker1 = New galrelin.helper.ctlAccountPickerSmall()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker10 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker9 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker8 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker7 = New galrelin.helper.ctlAccountPickerSmall()
        Me.CtlAccountPicker14 = New galrelin.helper.ctlAccountPickerSmall()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CtlAccountPicker13 = New galrelin.helper.ctlAccountPickerSmall()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.MetroComboBox1 = New MetroFramework.Controls.MetroComboBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.AdminPasswordRadioButton4 = New System.Windows.Forms.RadioButton()
        Me.AdminPasswordRadioButton3 = New System.Windows.Forms.RadioButton()
        Me.AdminPasswordRadioButton2 = New System.Windows.Forms.RadioButton()
        Me.AdminPasswordRadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.PictureBox32 = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox16)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker22)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker30)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker21)
        Me.Panel1.Controls.Add(Me.PictureBox23)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.ComboBox4)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker24)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker23)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.CtlAccountPicker25)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.PictureBox15)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox27)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Location = New System.Drawing.Point(361, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 583)
        Me.Panel1.TabIndex = 0
        '
        'PictureBox16
        '
        Me.PictureBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(327, 408)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox16.TabIndex = 74
        Me.PictureBox16.TabStop = False
        '
        'CheckBox7
        '
        Me.CheckBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(69, 405)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(244, 27)
        Me.CheckBox7.TabIndex = 45
        Me.CheckBox7.Text = "تارزہ اگرائی کا میسج جائے خرید کندہ موبائیل ایپ پر"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(327, 147)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 72
        Me.PictureBox3.TabStop = False
        '
        'CtlAccountPicker22
        '
        Me.CtlAccountPicker22.account_name = ""
        Me.CtlAccountPicker22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker22.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker22.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker22.id = ""
        Me.CtlAccountPicker22.ListType = Nothing
        Me.CtlAccountPicker22.LoadDataWithBalance = 0
        Me.CtlAccountPicker22.Location = New System.Drawing.Point(0, 30)
        Me.CtlAccountPicker22.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker22.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker22.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker22.MyParent = Me
        Me.CtlAccountPicker22.MyTitle = Nothing
        Me.CtlAccountPicker22.Name = "CtlAccountPicker22"
        Me.CtlAccountPicker22.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker22.ShowAccountBalance = False
        Me.CtlAccountPicker22.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker22.TabIndex = 31
        '
        'CtlAccountPicker30
        '
        Me.CtlAccountPicker30.account_name = ""
        Me.CtlAccountPicker30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker30.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker30.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker30.id = ""
        Me.CtlAccountPicker30.ListType = Nothing
        Me.CtlAccountPicker30.LoadDataWithBalance = 0
        Me.CtlAccountPicker30.Location = New System.Drawing.Point(9, 347)
        Me.CtlAccountPicker30.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker30.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker30.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker30.MyParent = Me
        Me.CtlAccountPicker30.MyTitle = Nothing
        Me.CtlAccountPicker30.Name = "CtlAccountPicker30"
        Me.CtlAccountPicker30.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker30.ShowAccountBalance = False
        Me.CtlAccountPicker30.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker30.TabIndex = 43
        '
        'CtlAccountPicker21
        '
        Me.CtlAccountPicker21.account_name = ""
        Me.CtlAccountPicker21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker21.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker21.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker21.id = ""
        Me.CtlAccountPicker21.ListType = Nothing
        Me.CtlAccountPicker21.LoadDataWithBalance = 0
        Me.CtlAccountPicker21.Location = New System.Drawing.Point(0, 4)
        Me.CtlAccountPicker21.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker21.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker21.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker21.MyParent = Me
        Me.CtlAccountPicker21.MyTitle = Nothing
        Me.CtlAccountPicker21.Name = "CtlAccountPicker21"
        Me.CtlAccountPicker21.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker21.ShowAccountBalance = False
        Me.CtlAccountPicker21.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker21.TabIndex = 30
        '
        'PictureBox23
        '
        Me.PictureBox23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(327, 379)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox23.TabIndex = 45
        Me.PictureBox23.TabStop = False
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(69, 376)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(244, 27)
        Me.CheckBox6.TabIndex = 44
        Me.CheckBox6.Text = "خرید کندہ : درجہ بندی کیلئے ایڈریس کا کالم استعمال کریں۔"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBox4.FontWeight = CType(3, MetroFramework.MetroComboBoxWeight)
        Me.ComboBox4.ItemHeight = 35
        Me.ComboBox4.Location = New System.Drawing.Point(9, 284)
        Me.ComboBox4.MaxDropDownItems = 4
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox4.Size = New System.Drawing.Size(119, 41)
        Me.ComboBox4.TabIndex = 42
        Me.ComboBox4.UseSelectable = True
        '
        'ComboBox3
        '
        Me.ComboBox3.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBox3.FontWeight = CType(3, MetroFramework.MetroComboBoxWeight)
        Me.ComboBox3.ItemHeight = 35
        Me.ComboBox3.Location = New System.Drawing.Point(134, 284)
        Me.ComboBox3.MaxDropDownItems = 4
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox3.Size = New System.Drawing.Size(125, 41)
        Me.ComboBox3.TabIndex = 41
        Me.ComboBox3.UseSelectable = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBox2.FontWeight = CType(3, MetroFramework.MetroComboBoxWeight)
        Me.ComboBox2.ItemHeight = 35
        Me.ComboBox2.Location = New System.Drawing.Point(9, 239)
        Me.ComboBox2.MaxDropDownItems = 4
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(119, 41)
        Me.ComboBox2.TabIndex = 40
        Me.ComboBox2.UseSelectable = True
        '
        'CtlAccountPicker24
        '
        Me.CtlAccountPicker24.account_name = ""
        Me.CtlAccountPicker24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker24.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker24.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker24.id = ""
        Me.CtlAccountPicker24.ListType = Nothing
        Me.CtlAccountPicker24.LoadDataWithBalance = 0
        Me.CtlAccountPicker24.Location = New System.Drawing.Point(0, 82)
        Me.CtlAccountPicker24.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker24.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker24.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker24.MyParent = Me
        Me.CtlAccountPicker24.MyTitle = Nothing
        Me.CtlAccountPicker24.Name = "CtlAccountPicker24"
        Me.CtlAccountPicker24.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker24.ShowAccountBalance = False
        Me.CtlAccountPicker24.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker24.TabIndex = 33
        '
        'ComboBox1
        '
        Me.ComboBox1.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBox1.FontWeight = CType(3, MetroFramework.MetroComboBoxWeight)
        Me.ComboBox1.ItemHeight = 35
        Me.ComboBox1.Location = New System.Drawing.Point(134, 239)
        Me.ComboBox1.MaxDropDownItems = 4
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox1.Size = New System.Drawing.Size(125, 41)
        Me.ComboBox1.TabIndex = 39
        Me.ComboBox1.UseSelectable = True
        '
        'CtlAccountPicker23
        '
        Me.CtlAccountPicker23.account_name = ""
        Me.CtlAccountPicker23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker23.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker23.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker23.id = ""
        Me.CtlAccountPicker23.ListType = Nothing
        Me.CtlAccountPicker23.LoadDataWithBalance = 0
        Me.CtlAccountPicker23.Location = New System.Drawing.Point(0, 56)
        Me.CtlAccountPicker23.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker23.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker23.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker23.MyParent = Me
        Me.CtlAccountPicker23.MyTitle = Nothing
        Me.CtlAccountPicker23.Name = "CtlAccountPicker23"
        Me.CtlAccountPicker23.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker23.ShowAccountBalance = False
        Me.CtlAccountPicker23.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker23.TabIndex = 32
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox3.Location = New System.Drawing.Point(168, 363)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(63, 28)
        Me.TextBox3.TabIndex = 31
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(327, 211)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 11
        Me.PictureBox4.TabStop = False
        '
        'CtlAccountPicker25
        '
        Me.CtlAccountPicker25.account_name = ""
        Me.CtlAccountPicker25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker25.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker25.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker25.id = ""
        Me.CtlAccountPicker25.ListType = Nothing
        Me.CtlAccountPicker25.LoadDataWithBalance = 0
        Me.CtlAccountPicker25.Location = New System.Drawing.Point(0, 108)
        Me.CtlAccountPicker25.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker25.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker25.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker25.MyParent = Me
        Me.CtlAccountPicker25.MyTitle = Nothing
        Me.CtlAccountPicker25.Name = "CtlAccountPicker25"
        Me.CtlAccountPicker25.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker25.ShowAccountBalance = False
        Me.CtlAccountPicker25.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker25.TabIndex = 35
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(72, 208)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(244, 27)
        Me.CheckBox1.TabIndex = 38
        Me.CheckBox1.Text = "اگرائی میں مال لوڈ ہو۔مال لوڈ کیلئے شہر کا نام ایک لفظ میں ہو "
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox9.Location = New System.Drawing.Point(153, 170)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(78, 28)
        Me.TextBox9.TabIndex = 37
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox15
        '
        Me.PictureBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(327, 179)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox15.TabIndex = 5
        Me.PictureBox15.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox1.Location = New System.Drawing.Point(152, 138)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(78, 28)
        Me.TextBox1.TabIndex = 36
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(77, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(244, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "اگرائی میں کمیشن کو  ____________ کہیں گئے۔"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(77, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(244, 27)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "اگرائی میں رقم برابر ____________ رونڈ ہو۔"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(77, 323)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(187, 27)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "مال لوڈ بکری وصول کھاتہ"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(42, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(285, 27)
        Me.Label20.TabIndex = 69
        Me.Label20.Text = "اگرائی نقد"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(42, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(285, 27)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "اگرائی کمیشن ادھار"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(42, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(285, 27)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "اگرائی کمیشن نقد"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(42, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(285, 27)
        Me.Label21.TabIndex = 71
        Me.Label21.Text = "اگرائی ادھار"
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(61, 109)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(285, 27)
        Me.CheckBox2.TabIndex = 34
        Me.CheckBox2.Text = "اگرائی مارکیٹ فیس"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(327, 8)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 18
        Me.PictureBox6.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox27.Image = CType(resources.GetObject("PictureBox27.Image"), System.Drawing.Image)
        Me.PictureBox27.Location = New System.Drawing.Point(326, 437)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox27.TabIndex = 65
        Me.PictureBox27.TabStop = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(77, 434)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(244, 27)
        Me.Label15.TabIndex = 50
        Me.Label15.Text = "کچی کاپی کے نام کی ترتیب(پرانا گروپ نمبر)"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBoxGroup2)
        Me.Panel5.Controls.Add(Me.TextBoxGroup5)
        Me.Panel5.Controls.Add(Me.TextBoxGroup3)
        Me.Panel5.Controls.Add(Me.TextBoxGroup6)
        Me.Panel5.Controls.Add(Me.TextBoxGroup4)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup3)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup2)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup4)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup5)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup6)
        Me.Panel5.Controls.Add(Me.TextBoxGroup1)
        Me.Panel5.Controls.Add(Me.CheckBoxGroup1)
        Me.Panel5.Location = New System.Drawing.Point(3, 463)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(329, 116)
        Me.Panel5.TabIndex = 75
        '
        'TextBoxGroup2
        '
        Me.TextBoxGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup2.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup2.Location = New System.Drawing.Point(25, 2)
        Me.TextBoxGroup2.Name = "TextBoxGroup2"
        Me.TextBoxGroup2.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup2.TabIndex = 49
        Me.TextBoxGroup2.Text = "گروپ نمبر دو"
        Me.TextBoxGroup2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxGroup5
        '
        Me.TextBoxGroup5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup5.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup5.Location = New System.Drawing.Point(182, 77)
        Me.TextBoxGroup5.Name = "TextBoxGroup5"
        Me.TextBoxGroup5.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup5.TabIndex = 55
        Me.TextBoxGroup5.Text = "گروپ نمبر پانچ"
        Me.TextBoxGroup5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxGroup3
        '
        Me.TextBoxGroup3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup3.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup3.Location = New System.Drawing.Point(182, 41)
        Me.TextBoxGroup3.Name = "TextBoxGroup3"
        Me.TextBoxGroup3.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup3.TabIndex = 51
        Me.TextBoxGroup3.Text = "گروپ نمبر تین"
        Me.TextBoxGroup3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxGroup6
        '
        Me.TextBoxGroup6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup6.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup6.Location = New System.Drawing.Point(18, 77)
        Me.TextBoxGroup6.Name = "TextBoxGroup6"
        Me.TextBoxGroup6.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup6.TabIndex = 57
        Me.TextBoxGroup6.Text = "گروپ نمبر چھے"
        Me.TextBoxGroup6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxGroup4
        '
        Me.TextBoxGroup4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup4.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup4.Location = New System.Drawing.Point(18, 42)
        Me.TextBoxGroup4.Name = "TextBoxGroup4"
        Me.TextBoxGroup4.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup4.TabIndex = 53
        Me.TextBoxGroup4.Text = "گروپ نمبر چار"
        Me.TextBoxGroup4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxGroup3
        '
        Me.CheckBoxGroup3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup3.Location = New System.Drawing.Point(165, 45)
        Me.CheckBoxGroup3.Name = "CheckBoxGroup3"
        Me.CheckBoxGroup3.Size = New System.Drawing.Size(162, 33)
        Me.CheckBoxGroup3.TabIndex = 50
        Me.CheckBoxGroup3.Text = "نمبر تین ____________ "
        Me.CheckBoxGroup3.UseVisualStyleBackColor = True
        '
        'CheckBoxGroup2
        '
        Me.CheckBoxGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup2.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxGroup2.Name = "CheckBoxGroup2"
        Me.CheckBoxGroup2.Size = New System.Drawing.Size(155, 33)
        Me.CheckBoxGroup2.TabIndex = 48
        Me.CheckBoxGroup2.Text = "نمبر دو ____________ "
        Me.CheckBoxGroup2.UseVisualStyleBackColor = True
        '
        'CheckBoxGroup4
        '
        Me.CheckBoxGroup4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup4.Location = New System.Drawing.Point(8, 46)
        Me.CheckBoxGroup4.Name = "CheckBoxGroup4"
        Me.CheckBoxGroup4.Size = New System.Drawing.Size(155, 33)
        Me.CheckBoxGroup4.TabIndex = 52
        Me.CheckBoxGroup4.Text = "نمبر چار ____________ "
        Me.CheckBoxGroup4.UseVisualStyleBackColor = True
        '
        'CheckBoxGroup5
        '
        Me.CheckBoxGroup5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup5.Location = New System.Drawing.Point(165, 81)
        Me.CheckBoxGroup5.Name = "CheckBoxGroup5"
        Me.CheckBoxGroup5.Size = New System.Drawing.Size(162, 33)
        Me.CheckBoxGroup5.TabIndex = 54
        Me.CheckBoxGroup5.Text = "نمبر پانچ ____________ "
        Me.CheckBoxGroup5.UseVisualStyleBackColor = True
        '
        'CheckBoxGroup6
        '
        Me.CheckBoxGroup6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup6.Location = New System.Drawing.Point(8, 81)
        Me.CheckBoxGroup6.Name = "CheckBoxGroup6"
        Me.CheckBoxGroup6.Size = New System.Drawing.Size(155, 33)
        Me.CheckBoxGroup6.TabIndex = 56
        Me.CheckBoxGroup6.Text = "نمبر چھ ____________ "
        Me.CheckBoxGroup6.UseVisualStyleBackColor = True
        '
        'TextBoxGroup1
        '
        Me.TextBoxGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxGroup1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxGroup1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGroup1.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBoxGroup1.Location = New System.Drawing.Point(182, 2)
        Me.TextBoxGroup1.Name = "TextBoxGroup1"
        Me.TextBoxGroup1.Size = New System.Drawing.Size(91, 28)
        Me.TextBoxGroup1.TabIndex = 47
        Me.TextBoxGroup1.Text = "گروپ نمبر ایک"
        Me.TextBoxGroup1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxGroup1
        '
        Me.CheckBoxGroup1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxGroup1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBoxGroup1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGroup1.Location = New System.Drawing.Point(165, 6)
        Me.CheckBoxGroup1.Name = "CheckBoxGroup1"
        Me.CheckBoxGroup1.Size = New System.Drawing.Size(162, 33)
        Me.CheckBoxGroup1.TabIndex = 46
        Me.CheckBoxGroup1.Text = "نمبر ایک ____________"
        Me.CheckBoxGroup1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(200, 494)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 27)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "بوپاری/زمیندار سے کمیشن"
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox2.Location = New System.Drawing.Point(112, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(78, 28)
        Me.TextBox2.TabIndex = 70
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 27)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ایک من _____________ کلو گرام ہو گا۔"
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox10.Location = New System.Drawing.Point(157, 456)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(78, 28)
        Me.TextBox10.TabIndex = 24
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(77, 462)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(244, 27)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "مال بل میں رقم برابر ____________ رونڈ ہو۔"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Controls.Add(Me.RadioButton1)
        Me.Panel4.Location = New System.Drawing.Point(77, 492)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(136, 31)
        Me.Panel4.TabIndex = 9
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton2.Location = New System.Drawing.Point(3, 0)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(60, 31)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "کھاتہ والا"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton1.Location = New System.Drawing.Point(69, 0)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(56, 31)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "اشیاء والا"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Tomato
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(828, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(93, 38)
        Me.Button3.TabIndex = 111
        Me.Button3.Text = "فارم کلوز"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(728, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 38)
        Me.Button1.TabIndex = 110
        Me.Button1.Text = "محفوظ"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(314, 408)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabIndex = 38
        Me.PictureBox13.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(26, 376)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(285, 28)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "مال بل کمیشن"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox7.Location = New System.Drawing.Point(247, 237)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(64, 28)
        Me.TextBox7.TabIndex = 12
        Me.TextBox7.Text = "دیگر خرچ"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox6.Location = New System.Drawing.Point(247, 211)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(64, 28)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Text = "ڈاک تار"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox5.Location = New System.Drawing.Point(247, 185)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(64, 28)
        Me.TextBox5.TabIndex = 8
        Me.TextBox5.Text = "مزدوری"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox4.Location = New System.Drawing.Point(247, 159)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(64, 28)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "مارکیٹ فیس"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(36, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(285, 27)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "بل مال میں مخصوص ترتیب - اخراجات وغیرہ "
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(326, 111)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(314, 382)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 32
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(314, 356)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 26
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.ErrorImage = Nothing
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(314, 330)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 25
        Me.PictureBox9.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(314, 139)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 23
        Me.PictureBox7.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PictureBox39)
        Me.Panel2.Controls.Add(Me.PictureBox38)
        Me.Panel2.Controls.Add(Me.PictureBox37)
        Me.Panel2.Controls.Add(Me.PictureBox36)
        Me.Panel2.Controls.Add(Me.PictureBox35)
        Me.Panel2.Controls.Add(Me.PictureBox34)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox33)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker15)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker12)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker11)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker4)
        Me.Panel2.Controls.Add(Me.PictureBox20)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker3)
        Me.Panel2.Controls.Add(Me.PictureBox19)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker2)
        Me.Panel2.Controls.Add(Me.PictureBox18)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker6)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker1)
        Me.Panel2.Controls.Add(Me.PictureBox17)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker10)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker9)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker8)
        Me.Panel2.Controls.Add(Me.TextBox10)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker7)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox13)
        Me.Panel2.Controls.Add(Me.PictureBox9)
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.PictureBox11)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker14)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.CtlAccountPicker13)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.PictureBox22)
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.PictureBox31)
        Me.Panel2.Controls.Add(Me.MetroComboBox1)
        Me.Panel2.Controls.Add(Me.CheckBox9)
        Me.Panel2.Controls.Add(Me.PictureBox24)
        Me.Panel2.Controls.Add(Me.CheckBox14)
        Me.Panel2.Controls.Add(Me.CheckBox8)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.CheckBox5)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Location = New System.Drawing.Point(5, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(351, 587)
        Me.Panel2.TabIndex = 1
        '
        'PictureBox39
        '
        Me.PictureBox39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox39.Image = CType(resources.GetObject("PictureBox39.Image"), System.Drawing.Image)
        Me.PictureBox39.Location = New System.Drawing.Point(101, 301)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox39.TabIndex = 116
        Me.PictureBox39.TabStop = False
        '
        'PictureBox38
        '
        Me.PictureBox38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox38.Image = CType(resources.GetObject("PictureBox38.Image"), System.Drawing.Image)
        Me.PictureBox38.Location = New System.Drawing.Point(158, 273)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox38.TabIndex = 115
        Me.PictureBox38.TabStop = False
        '
        'PictureBox37
        '
        Me.PictureBox37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox37.Image = CType(resources.GetObject("PictureBox37.Image"), System.Drawing.Image)
        Me.PictureBox37.Location = New System.Drawing.Point(299, 301)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox37.TabIndex = 114
        Me.PictureBox37.TabStop = False
        '
        'PictureBox36
        '
        Me.PictureBox36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox36.Image = CType(resources.GetObject("PictureBox36.Image"), System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(299, 273)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox36.TabIndex = 113
        Me.PictureBox36.TabStop = False
        '
        'PictureBox35
        '
        Me.PictureBox35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox35.Image = CType(resources.GetObject("PictureBox35.Image"), System.Drawing.Image)
        Me.PictureBox35.Location = New System.Drawing.Point(314, 245)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox35.TabIndex = 80
        Me.PictureBox35.TabStop = False
        '
        'PictureBox34
        '
        Me.PictureBox34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox34.Image = CType(resources.GetObject("PictureBox34.Image"), System.Drawing.Image)
        Me.PictureBox34.Location = New System.Drawing.Point(314, 219)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox34.TabIndex = 79
        Me.PictureBox34.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(314, 193)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 78
        Me.PictureBox8.TabStop = False
        '
        'PictureBox33
        '
        Me.PictureBox33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox33.Image = CType(resources.GetObject("PictureBox33.Image"), System.Drawing.Image)
        Me.PictureBox33.Location = New System.Drawing.Point(314, 167)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(12, 12)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox33.TabIndex = 77
        Me.PictureBox33.TabStop = False
        '
        'CtlAccountPicker15
        '
        Me.CtlAccountPicker15.account_name = ""
        Me.CtlAccountPicker15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker15.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker15.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker15.id = ""
        Me.CtlAccountPicker15.ListType = Nothing
        Me.CtlAccountPicker15.LoadDataWithBalance = 0
        Me.CtlAccountPicker15.Location = New System.Drawing.Point(-1, 428)
        Me.CtlAccountPicker15.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker15.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker15.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker15.MyParent = Me
        Me.CtlAccountPicker15.MyTitle = Nothing
        Me.CtlAccountPicker15.Name = "CtlAccountPicker15"
        Me.CtlAccountPicker15.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker15.ShowAccountBalance = False
        Me.CtlAccountPicker15.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker15.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(26, 428)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(285, 28)
        Me.Label22.TabIndex = 72
        Me.Label22.Text = "کمیشن واپسی"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(326, 501)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 69
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(326, 469)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'CtlAccountPicker12
        '
        Me.CtlAccountPicker12.account_name = ""
        Me.CtlAccountPicker12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker12.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker12.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker12.id = ""
        Me.CtlAccountPicker12.ListType = Nothing
        Me.CtlAccountPicker12.LoadDataWithBalance = 0
        Me.CtlAccountPicker12.Location = New System.Drawing.Point(-1, 350)
        Me.CtlAccountPicker12.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker12.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker12.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker12.MyParent = Me
        Me.CtlAccountPicker12.MyTitle = Nothing
        Me.CtlAccountPicker12.Name = "CtlAccountPicker12"
        Me.CtlAccountPicker12.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker12.ShowAccountBalance = False
        Me.CtlAccountPicker12.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker12.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(26, 350)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(285, 28)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "مال بل نقد"
        '
        'CtlAccountPicker11
        '
        Me.CtlAccountPicker11.account_name = ""
        Me.CtlAccountPicker11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker11.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker11.id = ""
        Me.CtlAccountPicker11.ListType = Nothing
        Me.CtlAccountPicker11.LoadDataWithBalance = 0
        Me.CtlAccountPicker11.Location = New System.Drawing.Point(-1, 324)
        Me.CtlAccountPicker11.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker11.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker11.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker11.MyParent = Me
        Me.CtlAccountPicker11.MyTitle = Nothing
        Me.CtlAccountPicker11.Name = "CtlAccountPicker11"
        Me.CtlAccountPicker11.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker11.ShowAccountBalance = False
        Me.CtlAccountPicker11.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker11.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(26, 324)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(285, 28)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "مال بل "
        '
        'CtlAccountPicker4
        '
        Me.CtlAccountPicker4.account_name = ""
        Me.CtlAccountPicker4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker4.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker4.id = ""
        Me.CtlAccountPicker4.ListType = Nothing
        Me.CtlAccountPicker4.LoadDataWithBalance = 0
        Me.CtlAccountPicker4.Location = New System.Drawing.Point(-1, 83)
        Me.CtlAccountPicker4.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker4.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker4.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker4.MyParent = Me
        Me.CtlAccountPicker4.MyTitle = Nothing
        Me.CtlAccountPicker4.Name = "CtlAccountPicker4"
        Me.CtlAccountPicker4.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker4.ShowAccountBalance = False
        Me.CtlAccountPicker4.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker4.TabIndex = 4
        '
        'PictureBox20
        '
        Me.PictureBox20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(326, 87)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox20.TabIndex = 56
        Me.PictureBox20.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(36, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(285, 27)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "نوٹ/معافی کھاتہ"
        '
        'CtlAccountPicker3
        '
        Me.CtlAccountPicker3.account_name = ""
        Me.CtlAccountPicker3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker3.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker3.id = ""
        Me.CtlAccountPicker3.ListType = Nothing
        Me.CtlAccountPicker3.LoadDataWithBalance = 0
        Me.CtlAccountPicker3.Location = New System.Drawing.Point(-1, 57)
        Me.CtlAccountPicker3.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker3.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker3.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker3.MyParent = Me
        Me.CtlAccountPicker3.MyTitle = Nothing
        Me.CtlAccountPicker3.Name = "CtlAccountPicker3"
        Me.CtlAccountPicker3.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker3.ShowAccountBalance = False
        Me.CtlAccountPicker3.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker3.TabIndex = 3
        '
        'PictureBox19
        '
        Me.PictureBox19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(326, 61)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.TabIndex = 53
        Me.PictureBox19.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(36, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(285, 27)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "تنخواہ کھاتہ"
        '
        'CtlAccountPicker2
        '
        Me.CtlAccountPicker2.account_name = ""
        Me.CtlAccountPicker2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker2.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker2.id = ""
        Me.CtlAccountPicker2.ListType = Nothing
        Me.CtlAccountPicker2.LoadDataWithBalance = 0
        Me.CtlAccountPicker2.Location = New System.Drawing.Point(-1, 31)
        Me.CtlAccountPicker2.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker2.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker2.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker2.MyParent = Me
        Me.CtlAccountPicker2.MyTitle = Nothing
        Me.CtlAccountPicker2.Name = "CtlAccountPicker2"
        Me.CtlAccountPicker2.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker2.ShowAccountBalance = False
        Me.CtlAccountPicker2.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker2.TabIndex = 2
        '
        'PictureBox18
        '
        Me.PictureBox18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(326, 35)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox18.TabIndex = 50
        Me.PictureBox18.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(36, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(285, 27)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "ادائیگی نقدی کھاتہ"
        '
        'CtlAccountPicker6
        '
        Me.CtlAccountPicker6.account_name = ""
        Me.CtlAccountPicker6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker6.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker6.id = ""
        Me.CtlAccountPicker6.ListType = Nothing
        Me.CtlAccountPicker6.LoadDataWithBalance = 0
        Me.CtlAccountPicker6.Location = New System.Drawing.Point(-1, 133)
        Me.CtlAccountPicker6.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker6.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker6.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker6.MyParent = Me
        Me.CtlAccountPicker6.MyTitle = Nothing
        Me.CtlAccountPicker6.Name = "CtlAccountPicker6"
        Me.CtlAccountPicker6.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker6.ShowAccountBalance = False
        Me.CtlAccountPicker6.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker6.TabIndex = 5
        '
        'CtlAccountPicker1
        '
        Me.CtlAccountPicker1.account_name = ""
        Me.CtlAccountPicker1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker1.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker1.id = ""
        Me.CtlAccountPicker1.ListType = Nothing
        Me.CtlAccountPicker1.LoadDataWithBalance = 0
        Me.CtlAccountPicker1.Location = New System.Drawing.Point(-1, 5)
        Me.CtlAccountPicker1.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker1.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker1.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker1.MyParent = Me
        Me.CtlAccountPicker1.MyTitle = Nothing
        Me.CtlAccountPicker1.Name = "CtlAccountPicker1"
        Me.CtlAccountPicker1.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker1.ShowAccountBalance = False
        Me.CtlAccountPicker1.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker1.TabIndex = 1
        '
        'PictureBox17
        '
        Me.PictureBox17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(326, 9)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox17.TabIndex = 47
        Me.PictureBox17.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(36, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(285, 27)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "وصولی نقدی کھاتہ"
        '
        'CtlAccountPicker10
        '
        Me.CtlAccountPicker10.account_name = ""
        Me.CtlAccountPicker10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker10.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker10.id = ""
        Me.CtlAccountPicker10.ListType = Nothing
        Me.CtlAccountPicker10.LoadDataWithBalance = 0
        Me.CtlAccountPicker10.Location = New System.Drawing.Point(-1, 237)
        Me.CtlAccountPicker10.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker10.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker10.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker10.MyParent = Me
        Me.CtlAccountPicker10.MyTitle = Nothing
        Me.CtlAccountPicker10.Name = "CtlAccountPicker10"
        Me.CtlAccountPicker10.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker10.ShowAccountBalance = False
        Me.CtlAccountPicker10.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker10.TabIndex = 13
        '
        'CtlAccountPicker9
        '
        Me.CtlAccountPicker9.account_name = ""
        Me.CtlAccountPicker9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker9.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker9.id = ""
        Me.CtlAccountPicker9.ListType = Nothing
        Me.CtlAccountPicker9.LoadDataWithBalance = 0
        Me.CtlAccountPicker9.Location = New System.Drawing.Point(-1, 211)
        Me.CtlAccountPicker9.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker9.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker9.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker9.MyParent = Me
        Me.CtlAccountPicker9.MyTitle = Nothing
        Me.CtlAccountPicker9.Name = "CtlAccountPicker9"
        Me.CtlAccountPicker9.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker9.ShowAccountBalance = False
        Me.CtlAccountPicker9.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker9.TabIndex = 11
        '
        'CtlAccountPicker8
        '
        Me.CtlAccountPicker8.account_name = ""
        Me.CtlAccountPicker8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker8.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker8.id = ""
        Me.CtlAccountPicker8.ListType = Nothing
        Me.CtlAccountPicker8.LoadDataWithBalance = 0
        Me.CtlAccountPicker8.Location = New System.Drawing.Point(-1, 185)
        Me.CtlAccountPicker8.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker8.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker8.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker8.MyParent = Me
        Me.CtlAccountPicker8.MyTitle = Nothing
        Me.CtlAccountPicker8.Name = "CtlAccountPicker8"
        Me.CtlAccountPicker8.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker8.ShowAccountBalance = False
        Me.CtlAccountPicker8.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker8.TabIndex = 9
        '
        'CtlAccountPicker7
        '
        Me.CtlAccountPicker7.account_name = ""
        Me.CtlAccountPicker7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker7.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker7.id = ""
        Me.CtlAccountPicker7.ListType = Nothing
        Me.CtlAccountPicker7.LoadDataWithBalance = 0
        Me.CtlAccountPicker7.Location = New System.Drawing.Point(-1, 159)
        Me.CtlAccountPicker7.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker7.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker7.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker7.MyParent = Me
        Me.CtlAccountPicker7.MyTitle = Nothing
        Me.CtlAccountPicker7.Name = "CtlAccountPicker7"
        Me.CtlAccountPicker7.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker7.ShowAccountBalance = False
        Me.CtlAccountPicker7.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker7.TabIndex = 7
        '
        'CtlAccountPicker14
        '
        Me.CtlAccountPicker14.account_name = ""
        Me.CtlAccountPicker14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker14.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker14.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker14.id = ""
        Me.CtlAccountPicker14.ListType = Nothing
        Me.CtlAccountPicker14.LoadDataWithBalance = 0
        Me.CtlAccountPicker14.Location = New System.Drawing.Point(-1, 402)
        Me.CtlAccountPicker14.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker14.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker14.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker14.MyParent = Me
        Me.CtlAccountPicker14.MyTitle = Nothing
        Me.CtlAccountPicker14.Name = "CtlAccountPicker14"
        Me.CtlAccountPicker14.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker14.ShowAccountBalance = False
        Me.CtlAccountPicker14.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker14.TabIndex = 22
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 402)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(285, 28)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "مال بل فرق"
        '
        'CtlAccountPicker13
        '
        Me.CtlAccountPicker13.account_name = ""
        Me.CtlAccountPicker13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlAccountPicker13.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlAccountPicker13.BackColor = System.Drawing.Color.YellowGreen
        Me.CtlAccountPicker13.id = ""
        Me.CtlAccountPicker13.ListType = Nothing
        Me.CtlAccountPicker13.LoadDataWithBalance = 0
        Me.CtlAccountPicker13.Location = New System.Drawing.Point(-1, 376)
        Me.CtlAccountPicker13.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlAccountPicker13.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker13.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker13.MyParent = Me
        Me.CtlAccountPicker13.MyTitle = Nothing
        Me.CtlAccountPicker13.Name = "CtlAccountPicker13"
        Me.CtlAccountPicker13.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlAccountPicker13.ShowAccountBalance = False
        Me.CtlAccountPicker13.Size = New System.Drawing.Size(250, 28)
        Me.CtlAccountPicker13.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(26, 133)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(285, 28)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "کرایہ گاڑی"
        '
        'PictureBox22
        '
        Me.PictureBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(314, 435)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox22.TabIndex = 61
        Me.PictureBox22.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox31.Image = CType(resources.GetObject("PictureBox31.Image"), System.Drawing.Image)
        Me.PictureBox31.Location = New System.Drawing.Point(326, 559)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox31.TabIndex = 76
        Me.PictureBox31.TabStop = False
        '
        'MetroComboBox1
        '
        CType(Me.MetroComboBox1, System.Windows.Forms.ComboBox).FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MetroComboBox1.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.MetroComboBox1.FontWeight = MetroFramework.MetroComboBoxWeight.Light
        CType(Me.MetroComboBox1, System.Windows.Forms.ComboBox).ItemHeight = 19
        CType(Me.MetroComboBox1, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {"1.آدھے صفحہ کا بل ٹائٹل کے ساتھ۔ پیڈ لکھا ہوا نقدی بل کے لئے خصوصی", "2.آدھے صفحہ کا بل ٹائٹل ، اخراجات کی تفصیل گاڑی نمبر کے ساتھ", "3.بل ٹائٹل ، اخراجات کی تفصیل گاڑی نمبر کے بغیر", "4.بل ٹائٹل ، اخراجات کی تفصیل موٹی لکھائی", "5.بل بغیر ٹائٹل کے ", "6. پرچی پرنٹر ", "7.خصوصی بل"})
        Me.MetroComboBox1.Location = New System.Drawing.Point(5, 557)
        Me.MetroComboBox1.MaxDropDownItems = 4
        Me.MetroComboBox1.Name = "MetroComboBox1"
        Me.MetroComboBox1.PromptText = "1"
        Me.MetroComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MetroComboBox1.Size = New System.Drawing.Size(315, 25)
        Me.MetroComboBox1.TabIndex = 29
        Me.MetroComboBox1.Text = "1"
        Me.MetroComboBox1.UseSelectable = True
        '
        'CheckBox9
        '
        Me.CheckBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox9.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(66, 528)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(89, 27)
        Me.CheckBox9.TabIndex = 28
        Me.CheckBox9.Text = "بل پرنٹ خودکار"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'PictureBox24
        '
        Me.PictureBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(326, 528)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox24.TabIndex = 73
        Me.PictureBox24.TabStop = False
        '
        'CheckBox14
        '
        Me.CheckBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox14.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.Location = New System.Drawing.Point(8, 294)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(90, 26)
        Me.CheckBox14.TabIndex = 18
        Me.CheckBox14.Text = "قسط جمع ایڈوانس رقم۔"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(164, 528)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(105, 27)
        Me.CheckBox8.TabIndex = 27
        Me.CheckBox8.Text = "رقم ادائیگی شامل ہو۔"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(258, 525)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 27)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "مال بل میں"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Tomato
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label27.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(319, 170)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label27.Size = New System.Drawing.Size(2, 80)
        Me.Label27.TabIndex = 112
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox4.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(180, 266)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(116, 26)
        Me.CheckBox4.TabIndex = 14
        Me.CheckBox4.Text = "مارکیٹ فیس فروخت کھاتہ سے"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox5.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(49, 266)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(106, 26)
        Me.CheckBox5.TabIndex = 15
        Me.CheckBox5.Text = "مزدوری فروخت کھاتہ سے"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox11.Location = New System.Drawing.Point(171, 291)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(75, 23)
        Me.TextBox11.TabIndex = 17
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(117, 294)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(179, 26)
        Me.CheckBox3.TabIndex = 16
        Me.CheckBox3.Text = "ڈاک تار ____________ خرچہ فکس ہو۔"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox14)
        Me.Panel3.Controls.Add(Me.CheckBox16)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.CheckBox13)
        Me.Panel3.Controls.Add(Me.PictureBox30)
        Me.Panel3.Controls.Add(Me.CheckBox12)
        Me.Panel3.Controls.Add(Me.PictureBox26)
        Me.Panel3.Controls.Add(Me.PictureBox29)
        Me.Panel3.Controls.Add(Me.CheckBox11)
        Me.Panel3.Controls.Add(Me.PictureBox28)
        Me.Panel3.Controls.Add(Me.CheckBox10)
        Me.Panel3.Controls.Add(Me.PictureBox12)
        Me.Panel3.Controls.Add(Me.PictureBox25)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox8)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.CheckBox15)
        Me.Panel3.Controls.Add(Me.PictureBox32)
        Me.Panel3.Location = New System.Drawing.Point(721, 52)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(269, 539)
        Me.Panel3.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.Controls.Add(Me.AdminPasswordRadioButton4)
        Me.Panel6.Controls.Add(Me.AdminPasswordRadioButton3)
        Me.Panel6.Controls.Add(Me.AdminPasswordRadioButton2)
        Me.Panel6.Controls.Add(Me.AdminPasswordRadioButton1)
        Me.Panel6.Location = New System.Drawing.Point(3, 227)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(203, 30)
        Me.Panel6.TabIndex = 81
        '
        'AdminPasswordRadioButton4
        '
        Me.AdminPasswordRadioButton4.AutoSize = True
        Me.AdminPasswordRadioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AdminPasswordRadioButton4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPasswordRadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdminPasswordRadioButton4.Location = New System.Drawing.Point(4, 4)
        Me.AdminPasswordRadioButton4.Name = "AdminPasswordRadioButton4"
        Me.AdminPasswordRadioButton4.Size = New System.Drawing.Size(36, 20)
        Me.AdminPasswordRadioButton4.TabIndex = 83
        Me.AdminPasswordRadioButton4.TabStop = True
        Me.AdminPasswordRadioButton4.Text = "21"
        Me.AdminPasswordRadioButton4.UseVisualStyleBackColor = True
        '
        'AdminPasswordRadioButton3
        '
        Me.AdminPasswordRadioButton3.AutoSize = True
        Me.AdminPasswordRadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AdminPasswordRadioButton3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPasswordRadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdminPasswordRadioButton3.Location = New System.Drawing.Point(52, 4)
        Me.AdminPasswordRadioButton3.Name = "AdminPasswordRadioButton3"
        Me.AdminPasswordRadioButton3.Size = New System.Drawing.Size(36, 20)
        Me.AdminPasswordRadioButton3.TabIndex = 82
        Me.AdminPasswordRadioButton3.TabStop = True
        Me.AdminPasswordRadioButton3.Text = "12"
        Me.AdminPasswordRadioButton3.UseVisualStyleBackColor = True
        '
        'AdminPasswordRadioButton2
        '
        Me.AdminPasswordRadioButton2.AutoSize = True
        Me.AdminPasswordRadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AdminPasswordRadioButton2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPasswordRadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdminPasswordRadioButton2.Location = New System.Drawing.Point(100, 4)
        Me.AdminPasswordRadioButton2.Name = "AdminPasswordRadioButton2"
        Me.AdminPasswordRadioButton2.Size = New System.Drawing.Size(43, 20)
        Me.AdminPasswordRadioButton2.TabIndex = 81
        Me.AdminPasswordRadioButton2.TabStop = True
        Me.AdminPasswordRadioButton2.Text = "1X2"
        Me.AdminPasswordRadioButton2.UseVisualStyleBackColor = True
        '
        'AdminPasswordRadioButton1
        '
        Me.AdminPasswordRadioButton1.AutoSize = True
        Me.AdminPasswordRadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AdminPasswordRadioButton1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPasswordRadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AdminPasswordRadioButton1.Location = New System.Drawing.Point(155, 4)
        Me.AdminPasswordRadioButton1.Name = "AdminPasswordRadioButton1"
        Me.AdminPasswordRadioButton1.Size = New System.Drawing.Size(42, 20)
        Me.AdminPasswordRadioButton1.TabIndex = 80
        Me.AdminPasswordRadioButton1.TabStop = True
        Me.AdminPasswordRadioButton1.Text = "1+2"
        Me.AdminPasswordRadioButton1.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox13.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.Location = New System.Drawing.Point(18, 171)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox13.TabIndex = 78
        Me.CheckBox13.Text = "میسج:: یاد دَہانی وعدہ کی تاریخ"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'PictureBox30
        '
        Me.PictureBox30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox30.Image = CType(resources.GetObject("PictureBox30.Image"), System.Drawing.Image)
        Me.PictureBox30.Location = New System.Drawing.Point(245, 176)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox30.TabIndex = 78
        Me.PictureBox30.TabStop = False
        '
        'CheckBox12
        '
        Me.CheckBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox12.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(18, 139)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox12.TabIndex = 76
        Me.CheckBox12.Text = "میسج:: جن لوگوں نے مال لیا پیسے کم جمع کروائے۔"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'PictureBox26
        '
        Me.PictureBox26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(245, 144)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox26.TabIndex = 76
        Me.PictureBox26.TabStop = False
        '
        'PictureBox29
        '
        Me.PictureBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox29.Image = CType(resources.GetObject("PictureBox29.Image"), System.Drawing.Image)
        Me.PictureBox29.Location = New System.Drawing.Point(245, 112)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox29.TabIndex = 75
        Me.PictureBox29.TabStop = False
        '
        'CheckBox11
        '
        Me.CheckBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox11.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(18, 73)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox11.TabIndex = 73
        Me.CheckBox11.Text = "رپورٹ پوسٹ سکریپٹ نظر آئے۔(PDF)"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'PictureBox28
        '
        Me.PictureBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(245, 78)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox28.TabIndex = 72
        Me.PictureBox28.TabStop = False
        '
        'CheckBox10
        '
        Me.CheckBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox10.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(18, 42)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox10.TabIndex = 71
        Me.CheckBox10.Text = "رپورٹس کو ڈریکٹ ڈیفالٹ پرنٹر کو بھیجیں"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(245, 14)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 64
        Me.PictureBox12.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(245, 47)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox25.TabIndex = 63
        Me.PictureBox25.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.ForestGreen
        Me.TextBox8.Location = New System.Drawing.Point(82, 103)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(55, 28)
        Me.TextBox8.TabIndex = 75
        Me.TextBox8.Text = "30"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(0, 109)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(239, 27)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = " پرانے ریکارڈ فہرست میں ________ خود لوڈ ہوں۔"
        '
        'CheckBox15
        '
        Me.CheckBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox15.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.Location = New System.Drawing.Point(17, 202)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox15.TabIndex = 79
        Me.CheckBox15.Text = "ایڈمن لاگ ان کوڈ کے ساتھ"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'PictureBox32
        '
        Me.PictureBox32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox32.Image = CType(resources.GetObject("PictureBox32.Image"), System.Drawing.Image)
        Me.PictureBox32.Location = New System.Drawing.Point(244, 207)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox32.TabIndex = 80
        Me.PictureBox32.TabStop = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Tomato
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(716, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label24.Size = New System.Drawing.Size(2, 575)
        Me.Label24.TabIndex = 65
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Tomato
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(357, 20)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label25.Size = New System.Drawing.Size(2, 575)
        Me.Label25.TabIndex = 82
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox16
        '
        Me.CheckBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox16.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.Location = New System.Drawing.Point(17, 257)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(222, 31)
        Me.CheckBox16.TabIndex = 82
        Me.CheckBox16.Text = "مجموعی تفصیل میں میزان دوبارہ کلکولیٹ کا پوچھے"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'PictureBox14
        '
        Me.PictureBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(244, 263)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox14.TabIndex = 117
        Me.PictureBox14.TabStop = False
        '
        'frm_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 600)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(995, 600)
        Me.Movable = False
        Me.Name = "frm_settings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
