<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorPick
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
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rbTheme11 = New System.Windows.Forms.RadioButton()
        Me.rbTheme1 = New System.Windows.Forms.RadioButton()
        Me.rbTheme10 = New System.Windows.Forms.RadioButton()
        Me.rbTheme2 = New System.Windows.Forms.RadioButton()
        Me.rbTheme9 = New System.Windows.Forms.RadioButton()
        Me.rbTheme3 = New System.Windows.Forms.RadioButton()
        Me.rbTheme8 = New System.Windows.Forms.RadioButton()
        Me.rbTheme4 = New System.Windows.Forms.RadioButton()
        Me.rbTheme7 = New System.Windows.Forms.RadioButton()
        Me.rbTheme5 = New System.Windows.Forms.RadioButton()
        Me.rbTheme6 = New System.Windows.Forms.RadioButton()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(23, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(219, 27)
        Me.Label27.TabIndex = 82
        Me.Label27.Text = "رنگ سلیکٹ کریں"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.rbTheme11)
        Me.Panel6.Controls.Add(Me.rbTheme1)
        Me.Panel6.Controls.Add(Me.rbTheme10)
        Me.Panel6.Controls.Add(Me.rbTheme2)
        Me.Panel6.Controls.Add(Me.rbTheme9)
        Me.Panel6.Controls.Add(Me.rbTheme3)
        Me.Panel6.Controls.Add(Me.rbTheme8)
        Me.Panel6.Controls.Add(Me.rbTheme4)
        Me.Panel6.Controls.Add(Me.rbTheme7)
        Me.Panel6.Controls.Add(Me.rbTheme5)
        Me.Panel6.Controls.Add(Me.rbTheme6)
        Me.Panel6.Location = New System.Drawing.Point(23, 52)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(219, 121)
        Me.Panel6.TabIndex = 81
        '
        'rbTheme11
        '
        Me.rbTheme11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme11.ForeColor = System.Drawing.Color.Black
        Me.rbTheme11.Location = New System.Drawing.Point(149, 63)
        Me.rbTheme11.Name = "rbTheme11"
        Me.rbTheme11.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme11.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme11.TabIndex = 111
        Me.rbTheme11.TabStop = True
        Me.rbTheme11.Tag = "14"
        Me.rbTheme11.Text = "Yellow"
        Me.rbTheme11.UseVisualStyleBackColor = True
        '
        'rbTheme1
        '
        Me.rbTheme1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme1.ForeColor = System.Drawing.Color.Black
        Me.rbTheme1.Location = New System.Drawing.Point(7, 7)
        Me.rbTheme1.Name = "rbTheme1"
        Me.rbTheme1.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme1.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme1.TabIndex = 101
        Me.rbTheme1.TabStop = True
        Me.rbTheme1.Tag = "4"
        Me.rbTheme1.Text = "Blue"
        Me.rbTheme1.UseVisualStyleBackColor = True
        '
        'rbTheme10
        '
        Me.rbTheme10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme10.ForeColor = System.Drawing.Color.Black
        Me.rbTheme10.Location = New System.Drawing.Point(149, 35)
        Me.rbTheme10.Name = "rbTheme10"
        Me.rbTheme10.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme10.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme10.TabIndex = 110
        Me.rbTheme10.TabStop = True
        Me.rbTheme10.Tag = "13"
        Me.rbTheme10.Text = "Red"
        Me.rbTheme10.UseVisualStyleBackColor = True
        '
        'rbTheme2
        '
        Me.rbTheme2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme2.ForeColor = System.Drawing.Color.Black
        Me.rbTheme2.Location = New System.Drawing.Point(7, 35)
        Me.rbTheme2.Name = "rbTheme2"
        Me.rbTheme2.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme2.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme2.TabIndex = 102
        Me.rbTheme2.TabStop = True
        Me.rbTheme2.Tag = "5"
        Me.rbTheme2.Text = "Green"
        Me.rbTheme2.UseVisualStyleBackColor = True
        '
        'rbTheme9
        '
        Me.rbTheme9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme9.ForeColor = System.Drawing.Color.Black
        Me.rbTheme9.Location = New System.Drawing.Point(149, 7)
        Me.rbTheme9.Name = "rbTheme9"
        Me.rbTheme9.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme9.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme9.TabIndex = 109
        Me.rbTheme9.TabStop = True
        Me.rbTheme9.Tag = "12"
        Me.rbTheme9.Text = "Purple"
        Me.rbTheme9.UseVisualStyleBackColor = True
        '
        'rbTheme3
        '
        Me.rbTheme3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme3.ForeColor = System.Drawing.Color.Black
        Me.rbTheme3.Location = New System.Drawing.Point(7, 63)
        Me.rbTheme3.Name = "rbTheme3"
        Me.rbTheme3.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme3.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme3.TabIndex = 103
        Me.rbTheme3.TabStop = True
        Me.rbTheme3.Tag = "6"
        Me.rbTheme3.Text = "Lime"
        Me.rbTheme3.UseVisualStyleBackColor = True
        '
        'rbTheme8
        '
        Me.rbTheme8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme8.ForeColor = System.Drawing.Color.Black
        Me.rbTheme8.Location = New System.Drawing.Point(78, 91)
        Me.rbTheme8.Name = "rbTheme8"
        Me.rbTheme8.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme8.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme8.TabIndex = 108
        Me.rbTheme8.TabStop = True
        Me.rbTheme8.Tag = "11"
        Me.rbTheme8.Text = "Magenta"
        Me.rbTheme8.UseVisualStyleBackColor = True
        '
        'rbTheme4
        '
        Me.rbTheme4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme4.ForeColor = System.Drawing.Color.Black
        Me.rbTheme4.Location = New System.Drawing.Point(7, 91)
        Me.rbTheme4.Name = "rbTheme4"
        Me.rbTheme4.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme4.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme4.TabIndex = 104
        Me.rbTheme4.TabStop = True
        Me.rbTheme4.Tag = "7"
        Me.rbTheme4.Text = "Teal"
        Me.rbTheme4.UseVisualStyleBackColor = True
        '
        'rbTheme7
        '
        Me.rbTheme7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme7.ForeColor = System.Drawing.Color.Black
        Me.rbTheme7.Location = New System.Drawing.Point(78, 63)
        Me.rbTheme7.Name = "rbTheme7"
        Me.rbTheme7.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme7.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme7.TabIndex = 107
        Me.rbTheme7.TabStop = True
        Me.rbTheme7.Tag = "10"
        Me.rbTheme7.Text = "Pink"
        Me.rbTheme7.UseVisualStyleBackColor = True
        '
        'rbTheme5
        '
        Me.rbTheme5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme5.ForeColor = System.Drawing.Color.Black
        Me.rbTheme5.Location = New System.Drawing.Point(78, 7)
        Me.rbTheme5.Name = "rbTheme5"
        Me.rbTheme5.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme5.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme5.TabIndex = 105
        Me.rbTheme5.TabStop = True
        Me.rbTheme5.Tag = "8"
        Me.rbTheme5.Text = "Orange"
        Me.rbTheme5.UseVisualStyleBackColor = True
        '
        'rbTheme6
        '
        Me.rbTheme6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbTheme6.ForeColor = System.Drawing.Color.Black
        Me.rbTheme6.Location = New System.Drawing.Point(78, 35)
        Me.rbTheme6.Name = "rbTheme6"
        Me.rbTheme6.Padding = New System.Windows.Forms.Padding(3)
        Me.rbTheme6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTheme6.Size = New System.Drawing.Size(59, 21)
        Me.rbTheme6.TabIndex = 106
        Me.rbTheme6.TabStop = True
        Me.rbTheme6.Tag = "9"
        Me.rbTheme6.Text = "Brown"
        Me.rbTheme6.UseVisualStyleBackColor = True
        '
        'MetroLabel4
        '
        Me.MetroLabel4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel4.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel4.Location = New System.Drawing.Point(23, 176)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(219, 31)
        Me.MetroLabel4.TabIndex = 117
        Me.MetroLabel4.Text = "اپلائی کرنے کے لئے پروگرام کو بند کر کے چلائیں"
        Me.MetroLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColorPick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(269, 211)
        Me.Controls.Add(Me.MetroLabel4)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Panel6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ColorPick"
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label27 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents rbTheme11 As RadioButton
    Friend WithEvents rbTheme1 As RadioButton
    Friend WithEvents rbTheme10 As RadioButton
    Friend WithEvents rbTheme2 As RadioButton
    Friend WithEvents rbTheme9 As RadioButton
    Friend WithEvents rbTheme3 As RadioButton
    Friend WithEvents rbTheme8 As RadioButton
    Friend WithEvents rbTheme4 As RadioButton
    Friend WithEvents rbTheme7 As RadioButton
    Friend WithEvents rbTheme5 As RadioButton
    Friend WithEvents rbTheme6 As RadioButton
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
End Class
