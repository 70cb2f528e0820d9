' frmStockOut: goods an owner takes out of the cold store (one tblcoldstock row, Qty negative).
Public Class frmStockOut

    Private Sub frmStockOut_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
    ''' Lists the goods sent out on the chosen date.
    ''' </summary>
    Private Sub gridDataShow()
        Dim dv As DataView = StockList(StockOutType, dtp1.Value.Date.ToString("yyyy-MM-dd"))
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

    ''' <summary>
    ''' Shows what the chosen owner still has of the chosen item.
    ''' </summary>
    Private Sub StockShow()
        If Val(CtlAccountPicker1.id) > 0 And Val(CtlItemPickerSmall1.id) > 0 Then
            lblStock.Text = "موجودہ سٹاک " & FormatNumber(StockBalance(Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id)), 0)
        Else
            lblStock.Text = ""
        End If
    End Sub

    Private Sub CtlAccountPicker1_RowLoadedAndAccepted(id As String, name As String) Handles CtlAccountPicker1.RowLoadedAndAccepted
        StockShow()
    End Sub

    Private Sub CtlItemPickerSmall1_RowLoadedAndAccepted(id As String, name As String) Handles CtlItemPickerSmall1.RowLoadedAndAccepted
        StockShow()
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
        ' An owner can take out only what he has in the store.
        Dim balance As Double = StockBalance(Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id))
        If Val(txtQty.Text) > balance Then
            MetroFramework.MetroMessageBox.Show(Me, "تعداد سٹاک سے زیادہ ہے۔ موجودہ سٹاک " & FormatNumber(balance, 0), "سٹاک", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        Dim id As Long = StockNewId()
        Dim cmdlist As New List(Of SqlClient.SqlCommand)
        cmdlist.Add(StockCommand(id, dtp1.Value.Date.ToString("yyyy-MM-dd"), StockOutType, id, Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id), -Val(txtQty.Text), Trim(txtDesc.Text)))
        If _db.ExecuteConnectionCommand(cmdlist) Then
            MetroFramework.MetroMessageBox.Show(Me, "اندراج نمبر " & id & vbLf & " اندراج نمبر کو نوٹ فرمالیں", "اندراج", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            txtQty.Text = Nothing
            txtDesc.Text = Nothing
            gridDataShow()
            StockShow()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
