' frmStockIn: goods received into the cold store for an owner (one tblcoldstock row, Qty positive).
Public Class frmStockIn

    Private Sub frmStockIn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        CtlAccountPicker1.MyParent = Me
        CtlAccountPicker1.ListType = CustomerListType
        CtlItemPickerSmall1.MyParent = Me
        dtp1.Value = Today
        gridDataShow()
    End Sub

    ''' <summary>
    ''' Lists the goods received on the chosen date.
    ''' </summary>
    Private Sub gridDataShow()
        Dim dv As DataView = StockList(StockInType, dtp1.Value.Date.ToString("yyyy-MM-dd"))
        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "نمبر"
            .Columns(1).HeaderText = "کھاتہ"
            .Columns(2).HeaderText = "اشیاء"
            .Columns(3).HeaderText = "قسم"
            .Columns(4).HeaderText = "تعداد"
            .Columns(5).HeaderText = "تفصیل"
            .Columns(0).Width = 80
            .Columns(1).Width = 200
            .Columns(2).Width = 150
            .Columns(3).Width = 100
            .Columns(4).Width = 100
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager()
        End With
        txtTotalQty.Text = FormatNumber(Val(dv.Table.Compute("Sum(Qty)", "").ToString), 0)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp1.ValueChanged
        gridDataShow()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "کھاتہ کا اندراج کریں۔ ", "کھاتہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Val(CtlItemPickerSmall1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "اشیاء کا اندراج کریں ", "اشیاء", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If
        If Val(txtQty.Text) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "تعداد یا مقدار درست نہیں ہے۔ ", "تعداد", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        Dim id As Long = StockNewId()
        Dim cmdlist As New List(Of SqlClient.SqlCommand)
        cmdlist.Add(StockCommand(id, dtp1.Value.Date.ToString("yyyy-MM-dd"), StockInType, id, Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id), Val(txtQty.Text), Trim(txtDesc.Text)))
        If _db.ExecuteConnectionCommand(cmdlist) Then
            MetroFramework.MetroMessageBox.Show(Me, "اندراج نمبر " & id & vbLf & " اندراج نمبر کو نوٹ فرمالیں", "اندراج", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            txtQty.Text = Nothing
            txtDesc.Text = Nothing
            gridDataShow()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
