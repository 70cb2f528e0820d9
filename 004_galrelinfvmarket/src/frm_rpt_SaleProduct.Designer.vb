<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_rpt_SaleProduct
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
        Me.CtlItemPickerSmall1 = New galrelin.helper.ctlItemPickerSmall()
        Me.dtp1 = New System.Windows.Forms.DateTimePicker()
        Me.dtp2 = New System.Windows.Forms.DateTimePicker()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CtlItemPickerSmall1
        '
        Me.CtlItemPickerSmall1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CtlItemPickerSmall1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CtlItemPickerSmall1.id = ""
        Me.CtlItemPickerSmall1.item_name = ""
        Me.CtlItemPickerSmall1.Location = New System.Drawing.Point(150, 72)
        Me.CtlItemPickerSmall1.Margin = New System.Windows.Forms.Padding(0)
        Me.CtlItemPickerSmall1.MaximumSize = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.MinimumSize = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.MyParent = Nothing
        Me.CtlItemPickerSmall1.Name = "CtlItemPickerSmall1"
        Me.CtlItemPickerSmall1.Padding = New System.Windows.Forms.Padding(2)
        Me.CtlItemPickerSmall1.Size = New System.Drawing.Size(250, 28)
        Me.CtlItemPickerSmall1.TabIndex = 1
        '
        'dtp1
        '
        Me.dtp1.CalendarTitleBackColor = System.Drawing.Color.Chocolate
        Me.dtp1.CustomFormat = "dd/MM/yyyy"
        Me.dtp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp1.Location = New System.Drawing.Point(143, 130)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(130, 26)
        Me.dtp1.TabIndex = 2
        '
        'dtp2
        '
        Me.dtp2.CalendarTitleBackColor = System.Drawing.Color.Chocolate
        Me.dtp2.CustomFormat = "dd/MM/yyyy"
        Me.dtp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp2.Location = New System.Drawing.Point(278, 130)
        Me.dtp2.Name = "dtp2"
        Me.dtp2.Size = New System.Drawing.Size(130, 26)
        Me.dtp2.TabIndex = 3
        '
        'MetroLabel1
        '
        Me.MetroLabel1.FontWeight = CType(3, MetroFramework.MetroLabelWeight)
        Me.MetroLabel1.Location = New System.Drawing.Point(150, 24)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(250, 38)
        Me.MetroLabel1.TabIndex = 0
        Me.MetroLabel1.Text = "فروخت اشیاء کے حساب سے"
        Me.MetroLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(279, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 53)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "فارم کلوز"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(181, 200)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 53)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "پرنٹ"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frm_rpt_SaleProduct
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 290)
        Me.Controls.Add(Me.CtlItemPickerSmall1)
        Me.Controls.Add(Me.dtp1)
        Me.Controls.Add(Me.dtp2)
        Me.Controls.Add(Me.MetroLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_rpt_SaleProduct"
        Me.Resizable = False
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CtlItemPickerSmall1 As galrelin.helper.ctlItemPickerSmall
    Friend WithEvents dtp1 As DateTimePicker
    Friend WithEvents dtp2 As DateTimePicker
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
End Class
