<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomeScreen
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton2 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton3 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton4 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton5 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton6 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton7 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton8 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton9 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton10 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton11 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton12 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton13 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton14 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton15 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton16 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton17 = New MetroFramework.Controls.MetroButton()
        Me.MetroButton18 = New MetroFramework.Controls.MetroButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.WebView22 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.WebView22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Location = New System.Drawing.Point(15, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(956, 585)
        Me.Panel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton1)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton2)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton3)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton4)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton5)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton6)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton7)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton8)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton9)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton10)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton11)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton12)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton13)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton14)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton15)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton16)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton17)
        Me.FlowLayoutPanel1.Controls.Add(Me.MetroButton18)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 100)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(5)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(956, 340)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'MetroButton1
        '
        Me.MetroButton1.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MetroButton1.Enabled = False
        Me.MetroButton1.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton1.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton1.Location = New System.Drawing.Point(793, 8)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton1.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton1.TabIndex = 18
        Me.MetroButton1.UseSelectable = True
        '
        'MetroButton2
        '
        Me.MetroButton2.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton2.Enabled = False
        Me.MetroButton2.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton2.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton2.Location = New System.Drawing.Point(637, 8)
        Me.MetroButton2.Name = "MetroButton2"
        Me.MetroButton2.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton2.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton2.TabIndex = 19
        Me.MetroButton2.UseSelectable = True
        '
        'MetroButton3
        '
        Me.MetroButton3.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton3.Enabled = False
        Me.MetroButton3.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton3.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton3.Location = New System.Drawing.Point(481, 8)
        Me.MetroButton3.Name = "MetroButton3"
        Me.MetroButton3.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton3.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton3.TabIndex = 20
        Me.MetroButton3.UseSelectable = True
        '
        'MetroButton4
        '
        Me.MetroButton4.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton4.Enabled = False
        Me.MetroButton4.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton4.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton4.Location = New System.Drawing.Point(325, 8)
        Me.MetroButton4.Name = "MetroButton4"
        Me.MetroButton4.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton4.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton4.TabIndex = 21
        Me.MetroButton4.UseSelectable = True
        '
        'MetroButton5
        '
        Me.MetroButton5.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton5.Enabled = False
        Me.MetroButton5.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton5.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton5.Location = New System.Drawing.Point(169, 8)
        Me.MetroButton5.Name = "MetroButton5"
        Me.MetroButton5.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton5.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton5.TabIndex = 22
        Me.MetroButton5.UseSelectable = True
        '
        'MetroButton6
        '
        Me.MetroButton6.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton6.Enabled = False
        Me.MetroButton6.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton6.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton6.Location = New System.Drawing.Point(13, 8)
        Me.MetroButton6.Name = "MetroButton6"
        Me.MetroButton6.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton6.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton6.TabIndex = 23
        Me.MetroButton6.UseSelectable = True
        '
        'MetroButton7
        '
        Me.MetroButton7.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton7.Enabled = False
        Me.MetroButton7.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton7.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton7.Location = New System.Drawing.Point(793, 116)
        Me.MetroButton7.Name = "MetroButton7"
        Me.MetroButton7.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton7.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton7.TabIndex = 24
        Me.MetroButton7.UseSelectable = True
        '
        'MetroButton8
        '
        Me.MetroButton8.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton8.Enabled = False
        Me.MetroButton8.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton8.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton8.Location = New System.Drawing.Point(637, 116)
        Me.MetroButton8.Name = "MetroButton8"
        Me.MetroButton8.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton8.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton8.TabIndex = 25
        Me.MetroButton8.UseSelectable = True
        '
        'MetroButton9
        '
        Me.MetroButton9.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton9.Enabled = False
        Me.MetroButton9.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton9.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton9.Location = New System.Drawing.Point(481, 116)
        Me.MetroButton9.Name = "MetroButton9"
        Me.MetroButton9.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton9.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton9.TabIndex = 26
        Me.MetroButton9.UseSelectable = True
        '
        'MetroButton10
        '
        Me.MetroButton10.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton10.Enabled = False
        Me.MetroButton10.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton10.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton10.Location = New System.Drawing.Point(325, 116)
        Me.MetroButton10.Name = "MetroButton10"
        Me.MetroButton10.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton10.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton10.TabIndex = 27
        Me.MetroButton10.UseSelectable = True
        '
        'MetroButton11
        '
        Me.MetroButton11.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton11.Enabled = False
        Me.MetroButton11.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton11.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton11.Location = New System.Drawing.Point(169, 116)
        Me.MetroButton11.Name = "MetroButton11"
        Me.MetroButton11.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton11.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton11.TabIndex = 28
        Me.MetroButton11.UseSelectable = True
        '
        'MetroButton12
        '
        Me.MetroButton12.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton12.Enabled = False
        Me.MetroButton12.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton12.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton12.Location = New System.Drawing.Point(13, 116)
        Me.MetroButton12.Name = "MetroButton12"
        Me.MetroButton12.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton12.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton12.TabIndex = 29
        Me.MetroButton12.UseSelectable = True
        '
        'MetroButton13
        '
        Me.MetroButton13.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton13.Enabled = False
        Me.MetroButton13.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton13.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton13.Location = New System.Drawing.Point(793, 224)
        Me.MetroButton13.Name = "MetroButton13"
        Me.MetroButton13.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton13.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton13.TabIndex = 30
        Me.MetroButton13.UseSelectable = True
        '
        'MetroButton14
        '
        Me.MetroButton14.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton14.Enabled = False
        Me.MetroButton14.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton14.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton14.Location = New System.Drawing.Point(637, 224)
        Me.MetroButton14.Name = "MetroButton14"
        Me.MetroButton14.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton14.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton14.TabIndex = 31
        Me.MetroButton14.UseSelectable = True
        '
        'MetroButton15
        '
        Me.MetroButton15.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton15.Enabled = False
        Me.MetroButton15.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton15.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton15.Location = New System.Drawing.Point(481, 224)
        Me.MetroButton15.Name = "MetroButton15"
        Me.MetroButton15.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton15.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton15.TabIndex = 32
        Me.MetroButton15.UseSelectable = True
        '
        'MetroButton16
        '
        Me.MetroButton16.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton16.Enabled = False
        Me.MetroButton16.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton16.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton16.Location = New System.Drawing.Point(325, 224)
        Me.MetroButton16.Name = "MetroButton16"
        Me.MetroButton16.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton16.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton16.TabIndex = 33
        Me.MetroButton16.UseSelectable = True
        '
        'MetroButton17
        '
        Me.MetroButton17.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton17.Enabled = False
        Me.MetroButton17.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton17.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton17.Location = New System.Drawing.Point(169, 224)
        Me.MetroButton17.Name = "MetroButton17"
        Me.MetroButton17.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton17.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton17.TabIndex = 34
        Me.MetroButton17.UseSelectable = True
        '
        'MetroButton18
        '
        Me.MetroButton18.BackColor = System.Drawing.Color.YellowGreen
        Me.MetroButton18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MetroButton18.Enabled = False
        Me.MetroButton18.FontSize = MetroFramework.MetroButtonSize.Tall
        Me.MetroButton18.FontWeight = CType(3, MetroFramework.MetroButtonWeight)
        Me.MetroButton18.ForeColor = System.Drawing.Color.IndianRed
        Me.MetroButton18.Location = New System.Drawing.Point(13, 224)
        Me.MetroButton18.Name = "MetroButton18"
        Me.MetroButton18.Size = New System.Drawing.Size(150, 102)
        Me.MetroButton18.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroButton18.TabIndex = 35
        Me.MetroButton18.Text = "اخراج"
        Me.MetroButton18.UseSelectable = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel3.Controls.Add(Me.WebView21)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(956, 100)
        Me.Panel3.TabIndex = 0
        '
        'WebView21
        '
        Me.WebView21.AllowExternalDrop = True
        Me.WebView21.CreationProperties = Nothing
        Me.WebView21.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView21.Enabled = False
        Me.WebView21.Location = New System.Drawing.Point(100, 0)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(756, 100)
        Me.WebView21.TabIndex = 2
        Me.WebView21.ZoomFactor = 1.0R
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(856, 0)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel4.Size = New System.Drawing.Size(100, 100)
        Me.Panel4.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(80, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel5.Size = New System.Drawing.Size(100, 100)
        Me.Panel5.TabIndex = 3
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(80, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel6.Controls.Add(Me.WebView22)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 443)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(956, 142)
        Me.Panel6.TabIndex = 4
        '
        'WebView22
        '
        Me.WebView22.AllowExternalDrop = True
        Me.WebView22.CreationProperties = Nothing
        Me.WebView22.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView22.Enabled = False
        Me.WebView22.Location = New System.Drawing.Point(0, 0)
        Me.WebView22.Name = "WebView22"
        Me.WebView22.Size = New System.Drawing.Size(956, 142)
        Me.WebView22.TabIndex = 2
        Me.WebView22.ZoomFactor = 1.0R
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(4, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(227, 57)
        Me.Panel2.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Interval = 300000
        '
        'BackgroundWorker1
        '
        '
        'Timer2
        '
        '
        'HomeScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(987, 598)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(965, 555)
        Me.Movable = False
        Me.Name = "HomeScreen"
        Me.Padding = New System.Windows.Forms.Padding(0, 60, 0, 0)
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "شروع والی شکریں"
        Me.TransparencyKey = System.Drawing.Color.Empty
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.WebView22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton2 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton3 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton4 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton5 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton6 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton7 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton8 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton9 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton10 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton11 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton12 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton13 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton14 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton15 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton16 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton17 As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroButton18 As MetroFramework.Controls.MetroButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Panel6 As Panel
    Friend WithEvents WebView22 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As Timer
End Class
