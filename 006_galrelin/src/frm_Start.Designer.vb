<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Start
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.txtLogin = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.txtPassword = New MetroFramework.Controls.MetroTextBox()
        Me.btnSignIn = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.cmbFirm = New MetroFramework.Controls.MetroComboBox()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.gridDb = New MetroFramework.Controls.MetroGrid()
        Me.btnNewDb = New MetroFramework.Controls.MetroButton()
        Me.btnEditDb = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.txtUser = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.txtCode = New MetroFramework.Controls.MetroTextBox()
        Me.btnLogin = New MetroFramework.Controls.MetroButton()
        Me.btnContact = New MetroFramework.Controls.MetroButton()
        CType(Me.gridDb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetroLabel1
        '
        Me.MetroLabel1.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel1.Location = New System.Drawing.Point(560, 70)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(140, 25)
        Me.MetroLabel1.TabIndex = 0
        Me.MetroLabel1.Text = "لاگ ان"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(390, 70)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(160, 25)
        Me.txtLogin.TabIndex = 1
        Me.txtLogin.UseSelectable = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel2.Location = New System.Drawing.Point(280, 70)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(100, 25)
        Me.MetroLabel2.TabIndex = 2
        Me.MetroLabel2.Text = "پاس ورڈ"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(110, 70)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(160, 25)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSelectable = True
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'btnSignIn
        '
        Me.btnSignIn.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.btnSignIn.Location = New System.Drawing.Point(20, 65)
        Me.btnSignIn.Name = "btnSignIn"
        Me.btnSignIn.Size = New System.Drawing.Size(80, 35)
        Me.btnSignIn.TabIndex = 4
        Me.btnSignIn.Text = "سائن ان"
        Me.btnSignIn.UseSelectable = True
        Me.btnSignIn.UseStyleColors = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel3.Location = New System.Drawing.Point(560, 115)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(140, 25)
        Me.MetroLabel3.TabIndex = 5
        Me.MetroLabel3.Text = "فرم"
        '
        'cmbFirm
        '
        Me.cmbFirm.Location = New System.Drawing.Point(110, 110)
        Me.cmbFirm.Name = "cmbFirm"
        Me.cmbFirm.Size = New System.Drawing.Size(440, 29)
        Me.cmbFirm.TabIndex = 6
        Me.cmbFirm.Enabled = False
        Me.cmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'MetroLabel4
        '
        Me.MetroLabel4.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel4.Location = New System.Drawing.Point(560, 155)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(140, 25)
        Me.MetroLabel4.TabIndex = 7
        Me.MetroLabel4.Text = "کھاتہ جات کی فائل"
        '
        'gridDb
        '
        Me.gridDb.Location = New System.Drawing.Point(110, 155)
        Me.gridDb.Name = "gridDb"
        Me.gridDb.Size = New System.Drawing.Size(440, 200)
        Me.gridDb.TabIndex = 8
        Me.gridDb.AllowUserToAddRows = False
        Me.gridDb.AllowUserToDeleteRows = False
        Me.gridDb.ReadOnly = True
        Me.gridDb.RowHeadersVisible = False
        Me.gridDb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDb.MultiSelect = False
        '
        'btnNewDb
        '
        Me.btnNewDb.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.btnNewDb.Location = New System.Drawing.Point(20, 155)
        Me.btnNewDb.Name = "btnNewDb"
        Me.btnNewDb.Size = New System.Drawing.Size(80, 35)
        Me.btnNewDb.TabIndex = 9
        Me.btnNewDb.Text = "نئی فائل"
        Me.btnNewDb.UseSelectable = True
        Me.btnNewDb.UseStyleColors = True
        Me.btnNewDb.Enabled = False
        '
        'btnEditDb
        '
        Me.btnEditDb.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.btnEditDb.Location = New System.Drawing.Point(20, 200)
        Me.btnEditDb.Name = "btnEditDb"
        Me.btnEditDb.Size = New System.Drawing.Size(80, 35)
        Me.btnEditDb.TabIndex = 10
        Me.btnEditDb.Text = "تبدیل کریں"
        Me.btnEditDb.UseSelectable = True
        Me.btnEditDb.UseStyleColors = True
        Me.btnEditDb.Enabled = False
        '
        'MetroLabel5
        '
        Me.MetroLabel5.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel5.Location = New System.Drawing.Point(560, 375)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(140, 25)
        Me.MetroLabel5.TabIndex = 11
        Me.MetroLabel5.Text = "استعمال کنندہ"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(390, 375)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(160, 25)
        Me.txtUser.TabIndex = 12
        Me.txtUser.UseSelectable = True
        '
        'MetroLabel6
        '
        Me.MetroLabel6.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel6.Location = New System.Drawing.Point(280, 375)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(100, 25)
        Me.MetroLabel6.TabIndex = 13
        Me.MetroLabel6.Text = "کوڈ"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(110, 375)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(160, 25)
        Me.txtCode.TabIndex = 14
        Me.txtCode.UseSelectable = True
        Me.txtCode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'btnLogin
        '
        Me.btnLogin.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.btnLogin.Location = New System.Drawing.Point(20, 370)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(80, 35)
        Me.btnLogin.TabIndex = 15
        Me.btnLogin.Text = "داخل ہوں"
        Me.btnLogin.UseSelectable = True
        Me.btnLogin.UseStyleColors = True
        Me.btnLogin.Enabled = False
        '
        'btnContact
        '
        Me.btnContact.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.btnContact.Location = New System.Drawing.Point(20, 490)
        Me.btnContact.Name = "btnContact"
        Me.btnContact.Size = New System.Drawing.Size(220, 45)
        Me.btnContact.TabIndex = 16
        Me.btnContact.Text = "نئے پروگرام کی درخواست"
        Me.btnContact.UseSelectable = True
        Me.btnContact.UseStyleColors = True
        '
        'frm_Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 560)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnSignIn)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.cmbFirm)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.gridDb)
        Me.Controls.Add(Me.btnNewDb)
        Me.Controls.Add(Me.btnEditDb)
        Me.Controls.Add(Me.MetroLabel5)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.MetroLabel6)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnContact)
        Me.MaximizeBox = False
        Me.Name = "frm_Start"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "لاگ ان"
        CType(Me.gridDb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtLogin As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtPassword As MetroFramework.Controls.MetroTextBox
    Friend WithEvents btnSignIn As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents cmbFirm As MetroFramework.Controls.MetroComboBox
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents gridDb As MetroFramework.Controls.MetroGrid
    Friend WithEvents btnNewDb As MetroFramework.Controls.MetroButton
    Friend WithEvents btnEditDb As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtUser As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtCode As MetroFramework.Controls.MetroTextBox
    Friend WithEvents btnLogin As MetroFramework.Controls.MetroButton
    Friend WithEvents btnContact As MetroFramework.Controls.MetroButton
End Class
