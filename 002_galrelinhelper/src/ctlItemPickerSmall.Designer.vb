<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlItemPickerSmall
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlItemPickerSmall))
        Me.C1FlexGridClassic1 = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1FlexGridClassic1
        '
        Me.C1FlexGridClassic1.AllowUserResizing = C1.Win.C1FlexGrid.Classic.AllowUserResizeSettings.flexResizeNone
        Me.C1FlexGridClassic1.BackColorBkg = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BackColorFixed = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BackColorSel = System.Drawing.Color.White
        Me.C1FlexGridClassic1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.C1FlexGridClassic1.CellButtonPicture = CType(resources.GetObject("C1FlexGridClassic1.CellButtonPicture"), System.Drawing.Image)
        Me.C1FlexGridClassic1.ColumnInfo = "10,0,0,0,0,145,Columns:"
        Me.C1FlexGridClassic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1FlexGridClassic1.Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
        Me.C1FlexGridClassic1.ExtendLastCol = True
        Me.C1FlexGridClassic1.FixedCols = 0
        Me.C1FlexGridClassic1.FixedRows = 0
        Me.C1FlexGridClassic1.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Heavy
        Me.C1FlexGridClassic1.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1FlexGridClassic1.ForeColorSel = System.Drawing.SystemColors.ControlText
        Me.C1FlexGridClassic1.GridColor = System.Drawing.Color.Black
        Me.C1FlexGridClassic1.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.C1FlexGridClassic1.Location = New System.Drawing.Point(2, 2)
        Me.C1FlexGridClassic1.Margin = New System.Windows.Forms.Padding(0)
        Me.C1FlexGridClassic1.Name = "C1FlexGridClassic1"
        Me.C1FlexGridClassic1.NodeClosedPicture = Nothing
        Me.C1FlexGridClassic1.NodeOpenPicture = Nothing
        Me.C1FlexGridClassic1.OutlineCol = -1
        Me.C1FlexGridClassic1.RowHeightMax = 25
        Me.C1FlexGridClassic1.RowHeightMin = 25
        Me.C1FlexGridClassic1.Rows = 1
        Me.C1FlexGridClassic1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGridClassic1.Size = New System.Drawing.Size(246, 24)
        Me.C1FlexGridClassic1.StyleInfo = resources.GetString("C1FlexGridClassic1.StyleInfo")
        Me.C1FlexGridClassic1.TabIndex = 2
        Me.C1FlexGridClassic1.TreeColor = System.Drawing.Color.DarkGray
        '
        'ctlItemPickerSmall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Controls.Add(Me.C1FlexGridClassic1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(250, 28)
        Me.MinimumSize = New System.Drawing.Size(250, 28)
        Me.Name = "ctlItemPickerSmall"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(250, 28)
        CType(Me.C1FlexGridClassic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1FlexGridClassic1 As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic

End Class
