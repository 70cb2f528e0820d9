' frmStockTransfer: goods in the cold store passed from one owner to another (two tblcoldstock rows sharing one entry number).
Public Class frmStockTransfer

    Private Sub frmStockTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        CtlAccountPicker1.MyParent = Me
        CtlAccountPicker1.ListType = CustomerListType
        CtlAccountPicker2.MyParent = Me
        CtlAccountPicker2.ListType = CustomerListType
        CtlItemPickerSmall1.MyParent = Me
        dtp1.Value = Today
        gridDataShow()
    End Sub

    ''' <summary>
    ''' Lists the transfers of the chosen date, one line each: the giving row (Qty below zero)
    ''' joined to the receiving row of the same entry number.
    ''' </summary>
    Private Sub gridDataShow()
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT o.DocNo, a.AcTitle AS FromTitle, b.AcTitle AS ToTitle, p.pTitle, i.Qty, o.PayDesc FROM tblcoldstock o INNER JOIN tblcoldstock i ON i.DocNo = o.DocNo AND i.Type = o.Type AND i.Qty > 0 LEFT JOIN tblaccounts a ON a.ID = o.AccID LEFT JOIN tblaccounts b ON b.ID = i.AccID LEFT JOIN tblproducts p ON p.ID = o.ItemID WHERE o.Type=@1 AND o.Qty < 0 AND o.eDate=@2 ORDER BY o.id")
        cmd.Parameters.AddWithValue("@1", StockTransferType)
        cmd.Parameters.AddWithValue("@2", dtp1.Value.Date.ToString("yyyy-MM-dd"))
        Dim dv As DataView = CommandDataView(cmd)
        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "نمبر"
            .Columns(1).HeaderText = "منتقل کنندہ"
            .Columns(2).HeaderText = "وصول کنندہ"
            .Columns(3).HeaderText = "اشیاء"
            .Columns(4).HeaderText = "تعداد"
            .Columns(5).HeaderText = "تفصیل"
            .Columns(0).Width = 80
            .Columns(1).Width = 180
            .Columns(2).Width = 180
            .Columns(3).Width = 150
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
    ''' Shows what the giving owner still has of the chosen item.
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
            MetroFramework.MetroMessageBox.Show(Me, "پہلا کھاتہ سلیکٹ کریں", "کھاتہ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If
        If Val(CtlAccountPicker2.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "دوسرا کھاتہ سلیکٹ کریں", "کھاتہ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If
        If Val(CtlAccountPicker1.id) = Val(CtlAccountPicker2.id) Then
            MetroFramework.MetroMessageBox.Show(Me, "دونوں کھاتے ایک ہی ہیں۔ دوسرا کھاتہ سلیکٹ کریں", "کھاتہ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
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
        ' An owner can pass on only what he has in the store.
        Dim balance As Double = StockBalance(Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id))
        If Val(txtQty.Text) > balance Then
            MetroFramework.MetroMessageBox.Show(Me, "تعداد سٹاک سے زیادہ ہے۔ موجودہ سٹاک " & FormatNumber(balance, 0), "سٹاک", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        ' The giving row takes id n and the receiving row n+1; both carry n as the entry number.
        Dim id As Long = StockNewId()
        Dim eDate As String = dtp1.Value.Date.ToString("yyyy-MM-dd")
        Dim desc As String = Trim(txtDesc.Text)
        Dim cmdlist As New List(Of SqlClient.SqlCommand)
        cmdlist.Add(StockCommand(id, eDate, StockTransferType, id, Val(CtlAccountPicker1.id), Val(CtlItemPickerSmall1.id), -Val(txtQty.Text), desc))
        cmdlist.Add(StockCommand(id + 1, eDate, StockTransferType, id, Val(CtlAccountPicker2.id), Val(CtlItemPickerSmall1.id), Val(txtQty.Text), desc))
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
