<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_DataDirectory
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.txtPath = New MetroFramework.Controls.MetroTextBox()
        Me.MetroButton2 = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.txtUser = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.txtPass = New MetroFramework.Controls.MetroTextBox()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MetroLabel1
        '
        Me.MetroLabel1.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel1.Location = New System.Drawing.Point(330, 135)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(130, 25)
        Me.MetroLabel1.TabIndex = 1
        Me.MetroLabel1.Text = "ڈیٹا فولڈر"
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(60, 135)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(260, 25)
        Me.txtPath.TabIndex = 2
        Me.txtPath.UseSelectable = True
        '
        'MetroButton2
        '
        Me.MetroButton2.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton2.Location = New System.Drawing.Point(20, 135)
        Me.MetroButton2.Name = "MetroButton2"
        Me.MetroButton2.Size = New System.Drawing.Size(35, 25)
        Me.MetroButton2.TabIndex = 3
        Me.MetroButton2.Text = "..."
        Me.MetroButton2.UseSelectable = True
        Me.MetroButton2.UseStyleColors = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel2.Location = New System.Drawing.Point(330, 175)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(130, 25)
        Me.MetroLabel2.TabIndex = 4
        Me.MetroLabel2.Text = "لاگ ان"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(60, 175)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(260, 25)
        Me.txtUser.TabIndex = 5
        Me.txtUser.UseSelectable = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel3.Location = New System.Drawing.Point(330, 215)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(130, 25)
        Me.MetroLabel3.TabIndex = 6
        Me.MetroLabel3.Text = "پاس ورڈ"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(60, 215)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(260, 25)
        Me.txtPass.TabIndex = 7
        Me.txtPass.UseSelectable = True
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'MetroButton1
        '
        Me.MetroButton1.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton1.Location = New System.Drawing.Point(20, 265)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(140, 45)
        Me.MetroButton1.TabIndex = 8
        Me.MetroButton1.Text = "محفوظ کریں"
        Me.MetroButton1.UseSelectable = True
        Me.MetroButton1.UseStyleColors = True
        '
        'frm_DataDirectory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.MetroButton2)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.MetroButton1)
        Me.MaximizeBox = False
        Me.Name = "frm_DataDirectory"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ڈیٹا فولڈر"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtPath As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroButton2 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtUser As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents txtPass As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
End Class
