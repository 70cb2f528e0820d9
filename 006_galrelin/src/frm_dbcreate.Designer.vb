<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_dbcreate
    Inherits MetroFramework.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton2 = New MetroFramework.Controls.MetroButton()
        Me.txtDesc = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel7 = New MetroFramework.Controls.MetroLabel()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.txtHost = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.txtUser = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.txtPass = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel8 = New MetroFramework.Controls.MetroLabel()
        Me.MetroToggle1 = New MetroFramework.Controls.MetroToggle()
        Me.cmbType = New MetroFramework.Controls.MetroComboBox()
        Me.cmbStatus = New MetroFramework.Controls.MetroComboBox()
        Me.lblStatus = New MetroFramework.Controls.MetroLabel()
        Me.MetroButton3 = New MetroFramework.Controls.MetroButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel1.Location = New System.Drawing.Point(186, 36)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(117, 38)
        Me.MetroLabel1.TabIndex = 0
        Me.MetroLabel1.Text = "کھاتہ جات کی فائل "
        '
        'MetroButton1
        '
        Me.MetroButton1.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton1.Location = New System.Drawing.Point(14, 13)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(83, 31)
        Me.MetroButton1.Style = MetroFramework.MetroColorStyle.Red
        Me.MetroButton1.TabIndex = 2
        Me.MetroButton1.Text = "بند کریں"
        Me.MetroButton1.UseSelectable = True
        Me.MetroButton1.UseStyleColors = True
        '
        'MetroButton2
        '
        Me.MetroButton2.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton2.Location = New System.Drawing.Point(103, 13)
        Me.MetroButton2.Name = "MetroButton2"
        Me.MetroButton2.Size = New System.Drawing.Size(113, 31)
        Me.MetroButton2.Style = MetroFramework.MetroColorStyle.Lime
        Me.MetroButton2.TabIndex = 3
        Me.MetroButton2.Text = "محفوظ کریں"
        Me.MetroButton2.UseSelectable = True
        Me.MetroButton2.UseStyleColors = True
        '
        'txtDesc
        '
        '
        '
        '
        Me.txtDesc.CustomButton.Image = Nothing
        Me.txtDesc.CustomButton.Location = New System.Drawing.Point(325, 1)
        Me.txtDesc.CustomButton.Name = ""
        Me.txtDesc.CustomButton.Size = New System.Drawing.Size(35, 35)
        Me.txtDesc.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtDesc.CustomButton.TabIndex = 1
        Me.txtDesc.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtDesc.CustomButton.UseSelectable = True
        Me.txtDesc.CustomButton.Visible = False
        Me.txtDesc.FontWeight = CType(3, MetroFramework.MetroTextBoxWeight)
        Me.txtDesc.Lines = New String(-1) {}
        Me.txtDesc.Location = New System.Drawing.Point(15, 113)
        Me.txtDesc.MaxLength = 32767
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDesc.SelectedText = ""
        Me.txtDesc.SelectionLength = 0
        Me.txtDesc.SelectionStart = 0
        Me.txtDesc.ShortcutsEnabled = True
        Me.txtDesc.Size = New System.Drawing.Size(361, 37)
        Me.txtDesc.TabIndex = 1
        Me.txtDesc.UseSelectable = True
        Me.txtDesc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDesc.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel7.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel7.Location = New System.Drawing.Point(15, 79)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(43, 31)
        Me.MetroLabel7.TabIndex = 103
        Me.MetroLabel7.Text = "تفصیل"
        Me.MetroLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(337, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Enabled = False
        Me.txtName.FontSize = CType(1, MetroFramework.MetroTextBoxSize)
        Me.txtName.FontWeight = CType(0, MetroFramework.MetroTextBoxWeight)
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(15, 179)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(361, 25)
        Me.txtName.TabIndex = 2
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtHost
        '
        '
        '
        '
        Me.txtHost.CustomButton.Image = Nothing
        Me.txtHost.CustomButton.Location = New System.Drawing.Point(195, 1)
        Me.txtHost.CustomButton.Name = ""
        Me.txtHost.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtHost.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtHost.CustomButton.TabIndex = 1
        Me.txtHost.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtHost.CustomButton.UseSelectable = True
        Me.txtHost.CustomButton.Visible = False
        Me.txtHost.FontSize = CType(1, MetroFramework.MetroTextBoxSize)
        Me.txtHost.FontWeight = CType(0, MetroFramework.MetroTextBoxWeight)
        Me.txtHost.Lines = New String(-1) {}
        Me.txtHost.Location = New System.Drawing.Point(157, 238)
        Me.txtHost.MaxLength = 32767
        Me.txtHost.Name = "txtHost"
        Me.txtHost.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtHost.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtHost.SelectedText = ""
        Me.txtHost.SelectionLength = 0
        Me.txtHost.SelectionStart = 0
        Me.txtHost.ShortcutsEnabled = True
        Me.txtHost.Size = New System.Drawing.Size(219, 25)
        Me.txtHost.TabIndex = 4
        Me.txtHost.UseSelectable = True
        Me.txtHost.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtHost.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel3.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel3.Location = New System.Drawing.Point(157, 206)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(79, 31)
        Me.MetroLabel3.TabIndex = 107
        Me.MetroLabel3.Text = "سرور کا ایڈریس"
        Me.MetroLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUser
        '
        '
        '
        '
        Me.txtUser.CustomButton.Image = Nothing
        Me.txtUser.CustomButton.Location = New System.Drawing.Point(152, 1)
        Me.txtUser.CustomButton.Name = ""
        Me.txtUser.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtUser.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtUser.CustomButton.TabIndex = 1
        Me.txtUser.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtUser.CustomButton.UseSelectable = True
        Me.txtUser.CustomButton.Visible = False
        Me.txtUser.FontSize = CType(1, MetroFramework.MetroTextBoxSize)
        Me.txtUser.FontWeight = CType(0, MetroFramework.MetroTextBoxWeight)
        Me.txtUser.Lines = New String(-1) {}
        Me.txtUser.Location = New System.Drawing.Point(15, 292)
        Me.txtUser.MaxLength = 32767
        Me.txtUser.Name = "txtUser"
        Me.txtUser.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtUser.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtUser.SelectedText = ""
        Me.txtUser.SelectionLength = 0
        Me.txtUser.SelectionStart = 0
        Me.txtUser.ShortcutsEnabled = False
        Me.txtUser.Size = New System.Drawing.Size(176, 25)
        Me.txtUser.TabIndex = 5
        Me.txtUser.UseSelectable = True
        Me.txtUser.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUser.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel4.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel4.Location = New System.Drawing.Point(15, 263)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(89, 31)
        Me.MetroLabel4.TabIndex = 109
        Me.MetroLabel4.Text = "سرور استعمال کنندہ"
        Me.MetroLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPass
        '
        '
        '
        '
        Me.txtPass.CustomButton.Image = Nothing
        Me.txtPass.CustomButton.Location = New System.Drawing.Point(146, 1)
        Me.txtPass.CustomButton.Name = ""
        Me.txtPass.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtPass.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtPass.CustomButton.TabIndex = 1
        Me.txtPass.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtPass.CustomButton.UseSelectable = True
        Me.txtPass.CustomButton.Visible = False
        Me.txtPass.FontSize = CType(1, MetroFramework.MetroTextBoxSize)
        Me.txtPass.FontWeight = CType(0, MetroFramework.MetroTextBoxWeight)
        Me.txtPass.Lines = New String(-1) {}
        Me.txtPass.Location = New System.Drawing.Point(206, 292)
        Me.txtPass.MaxLength = 32767
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPass.SelectedText = ""
        Me.txtPass.SelectionLength = 0
        Me.txtPass.SelectionStart = 0
        Me.txtPass.ShortcutsEnabled = False
        Me.txtPass.Size = New System.Drawing.Size(170, 25)
        Me.txtPass.TabIndex = 6
        Me.txtPass.UseSelectable = True
        Me.txtPass.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPass.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel5.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel5.Location = New System.Drawing.Point(206, 263)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(102, 31)
        Me.MetroLabel5.TabIndex = 111
        Me.MetroLabel5.Text = "سرور استعمال کنندہ کوڈ"
        Me.MetroLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel2.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel2.Location = New System.Drawing.Point(15, 149)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(57, 31)
        Me.MetroLabel2.TabIndex = 105
        Me.MetroLabel2.Text = "فائل کا نام"
        Me.MetroLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel6.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel6.Location = New System.Drawing.Point(15, 206)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(63, 31)
        Me.MetroLabel6.TabIndex = 113
        Me.MetroLabel6.Text = "فائل کی قسم"
        Me.MetroLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MetroLabel8
        '
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.MetroLabel8.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel8.Location = New System.Drawing.Point(15, 324)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(85, 31)
        Me.MetroLabel8.TabIndex = 116
        Me.MetroLabel8.Text = "سب میں شامل ہو"
        Me.MetroLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MetroToggle1
        '
        Me.MetroToggle1.AutoSize = True
        Me.MetroToggle1.Checked = True
        Me.MetroToggle1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MetroToggle1.Location = New System.Drawing.Point(105, 331)
        Me.MetroToggle1.Name = "MetroToggle1"
        Me.MetroToggle1.Size = New System.Drawing.Size(80, 17)
        Me.MetroToggle1.TabIndex = 7
        Me.MetroToggle1.Text = "On"
        Me.MetroToggle1.UseSelectable = True
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.ItemHeight = 23
        Me.cmbType.Items.AddRange(New Object() {"Server", "Local"})
        Me.cmbType.Location = New System.Drawing.Point(15, 234)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.PromptText = "Local"
        Me.cmbType.Size = New System.Drawing.Size(136, 29)
        Me.cmbType.TabIndex = 3
        Me.cmbType.Text = "Local"
        Me.cmbType.UseSelectable = True
        '
        'cmbStatus
        '
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.ItemHeight = 23
        Me.cmbStatus.Items.AddRange(New Object() {"Active", "Inactive", "ReadOnly"})
        Me.cmbStatus.Location = New System.Drawing.Point(278, 325)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.PromptText = "Active"
        Me.cmbStatus.Size = New System.Drawing.Size(98, 29)
        Me.cmbStatus.TabIndex = 8
        Me.cmbStatus.Text = "Active"
        Me.cmbStatus.UseSelectable = True
        Me.cmbStatus.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.FontSize = CType(0, MetroFramework.MetroLabelSize)
        Me.lblStatus.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.lblStatus.Location = New System.Drawing.Point(186, 324)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(71, 31)
        Me.lblStatus.TabIndex = 119
        Me.lblStatus.Text = "موجودہ حالت"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStatus.Visible = False
        '
        'MetroButton3
        '
        Me.MetroButton3.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton3.Location = New System.Drawing.Point(274, 13)
        Me.MetroButton3.Name = "MetroButton3"
        Me.MetroButton3.Size = New System.Drawing.Size(100, 31)
        Me.MetroButton3.Style = MetroFramework.MetroColorStyle.Red
        Me.MetroButton3.TabIndex = 114
        Me.MetroButton3.Text = "ڈلیٹ کریں"
        Me.MetroButton3.UseSelectable = True
        Me.MetroButton3.UseStyleColors = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.YellowGreen
        Me.Panel3.Controls.Add(Me.MetroButton2)
        Me.Panel3.Controls.Add(Me.MetroButton1)
        Me.Panel3.Controls.Add(Me.MetroButton3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 369)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(391, 57)
        Me.Panel3.TabIndex = 122
        '
        'frm_dbcreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackImagePadding = New System.Windows.Forms.Padding(10, 10, 0, 0)
        Me.BackMaxSize = 130
        Me.ClientSize = New System.Drawing.Size(391, 426)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.cmbStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.MetroToggle1)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.MetroLabel7)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.MetroLabel8)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.txtHost)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.MetroLabel6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_dbcreate"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton2 As MetroFramework.Controls.MetroButton
    Friend WithEvents txtDesc As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Friend WithEvents txtPass As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtUser As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtHost As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel8 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cmbType As MetroFramework.Controls.MetroComboBox
    Friend WithEvents cmbStatus As MetroFramework.Controls.MetroComboBox
    Friend WithEvents lblStatus As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroButton3 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroToggle1 As MetroFramework.Controls.MetroToggle
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
