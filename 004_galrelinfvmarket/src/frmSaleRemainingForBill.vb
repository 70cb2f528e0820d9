''' <summary>
''' Lists sales that still have quantity left to bill and returns the user's choice to the caller
''' through public fields. The caller sets VenderId or fullView before showing the form, and Load
''' chooses the query and layout from them. With a vendor, the grid gets a leading checkbox column
''' whose clicks build SelectedSaleItemList, and the form closes through Button1 as a "fix" bill or
''' Button2 as an empty "custom" bill. Without a vendor, a double-click fills SelectedSaleItem and
''' closes the form. Each of these closing paths sets DialogResult to OK, and the caller reads
''' BillType and the selections after that result.
''' </summary>
Public Class frmSaleRemainingForBill

    ''' <summary>
    ''' Zero or less means no vendor filter, while a positive value turns on multi-select mode in
    ''' every handler below.
    ''' </summary>
    Public VenderId As Integer = 0
    ''' <summary>
    ''' Stays Nothing unless Button1 or Button2 closes the form with "fix" or "custom".
    ''' </summary>
    Public BillType As String = Nothing
    Public fullView As Boolean = False
    ''' <summary>
    ''' Holds BillSaleReferenceObject entries that checkbox clicks add and remove.
    ''' </summary>
    Public SelectedSaleItemList As ArrayList = New ArrayList
    ''' <summary>
    ''' Filled only by the double-click path, which writes into this same instance.
    ''' </summary>
    Public SelectedSaleItem As fvMarket.BillSaleReferenceObject = New fvMarket.BillSaleReferenceObject
    Private Sub frmSaleRemainingForBill_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.StyleManager = galrelin.helper.common.Common.StyleManager()
        Button1.ForeColor = galrelin.helper.common.Common.ThemeBackColor
        Button2.ForeColor = galrelin.helper.common.Common.ThemeBackColor
        ' Times the query and the grid setup for display in txtTotalTime.
        Dim sw As New Stopwatch()
        sw.Start()

        Dim mySmallTable As DataView = New DataView
        ' fullView is tested first, so it takes precedence even when VenderId is also set.
        If fullView Then
            Me.Width = 950
            Button1.Visible = False
            Button2.Visible = False
            ' Keeps rows where SaleQty doubled differs from PurchaseQty, or where PurchaseQty is
            ' null. For example, SaleQty 5 with PurchaseQty 10 is dropped, and SaleQty 5 with
            ' PurchaseQty 8 is kept.
            mySmallTable = _db.SQLtoDataView("SELECT * FROM QrySaleRemainingBillsCombine WHERE (SaleQty*2)<>PurchaseQty OR PurchaseQty is null ORDER BY eDate DESC;", Nothing)
        ElseIf VenderId > 0 Then
            Me.Width = 650
            Button1.Visible = True
            Button2.Visible = True
            ' VenderId is an Integer, so concatenating it can only add digits to the SQL.
            mySmallTable = _db.SQLtoDataView("SELECT * FROM QrySaleRemainingBills WHERE VenderId=" & VenderId & " AND PurchaseIds is null ORDER by eDate DESC;", Nothing)
        End If

        txtTotalRows.Text = mySmallTable.Count


        With MetroGrid1
            .DataSource = mySmallTable
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            ' Headers, widths and formats are set by position, so they depend on the query's
            ' column order.
            .Columns(0).HeaderCell.Value = "تاریخ"
            .Columns(1).HeaderCell.Value = "نمبر"
            .Columns(2).HeaderCell.Value = ""
            .Columns(3).HeaderCell.Value = "فروخت کنندہ"
            .Columns(4).HeaderCell.Value = "کوڈ"
            .Columns(5).HeaderCell.Value = "اشیاء"
            .Columns(6).HeaderCell.Value = "رقم"
            .Columns(7).HeaderCell.Value = "فروخت"
            .Columns(8).HeaderCell.Value = "بل"
            .Columns(9).HeaderCell.Value = "بقایا"
            .Columns(10).HeaderCell.Value = "بل حوالہ"

            .Columns(0).Width = 100
            ' The width is 80 with a vendor and 200 otherwise.
            .Columns(1).Width = IIf(VenderId > 0, 80, 200)
            .Columns(2).Width = 60
            .Columns(3).Width = 200
            .Columns(4).Width = 40
            .Columns(5).Width = 80
            .Columns(6).Width = 70
            .Columns(7).Width = 50
            .Columns(8).Width = 50
            .Columns(9).Width = 50
            .Columns(10).Width = 200

            .Columns(6).DefaultCellStyle.Format = "N0"
            .Columns(7).DefaultCellStyle.Format = "N2"
            .Columns(8).DefaultCellStyle.Format = "N0"
            .Columns(9).DefaultCellStyle.Format = "N2"

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .StyleManager = galrelin.helper.common.Common.StyleManager()
        End With


        If VenderId > 0 Then
            ' These columns are hidden before the insert below, so indexes 2 and 3 still point at
            ' the query's columns.
            MetroGrid1.Columns(2).Visible = False
            MetroGrid1.Columns(3).Visible = False

            Dim EditState As New DataGridViewCheckBoxColumn
            With EditState
                .Name = "_"
                .HeaderText = "شامل"
                .FlatStyle = FlatStyle.Flat
                .Width = 40
            End With
            ' Inserting at position 0 shifts every data column one place to the right, which is
            ' why CellClick treats column index 0 as the checkbox.
            MetroGrid1.Columns.Insert(0, EditState)
        End If
        sw.Stop()
        ' The time is shown in seconds, so 1234 ms displays as 1.234.
        txtTotalTime.Text = FormatNumber(sw.ElapsedMilliseconds / 1000, 3)
    End Sub
    Private Sub MetroGrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellClick
        ' Runs only in vendor mode, because only that mode has the checkbox column.
        If VenderId > 0 Then
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then

                    Dim row As DataGridViewRow = MetroGrid1.Rows(e.RowIndex)

                    Dim item As fvMarket.BillSaleReferenceObject = New fvMarket.BillSaleReferenceObject
                    item.SaleId = row.Cells("SaleId").Value
                    item.Qty = Val(row.Cells("RemainingQty").Value)
                    ' status is True only when the whole sale quantity remains. For example,
                    ' RemainingQty 10 of SaleQty 10 gives True, and 4 of 10 gives False.
                    item.status = IIf(Val(row.Cells("RemainingQty").Value) = Val(row.Cells("SaleQty").Value), True, False)

                    ' The checkbox value is toggled here in code, and the list is updated in step
                    ' with it.
                    If Convert.ToBoolean(row.Cells("_").Value) Then
                        row.Cells("_").Value = False
                        ' The entry to remove is a newly built object, so whether a match is found
                        ' depends on how BillSaleReferenceObject compares for equality.
                        SelectedSaleItemList.Remove(item)
                    Else
                        ' A row whose remaining quantity is zero or negative cannot be checked,
                        ' and an error box is shown instead.
                        If Val(row.Cells("RemainingQty").Value) > 0 Then
                            row.Cells("_").Value = True
                            SelectedSaleItemList.Add(item)
                        Else
                            MetroFramework.MetroMessageBox.Show(Me, "بل کے لئے تعداد درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        ' Single-pick mode: one double-click chooses the row and closes the form.
        If VenderId <= 0 Then
            If e.RowIndex >= 0 Then
                Dim row As DataGridViewRow = MetroGrid1.Rows(e.RowIndex)
                If Val(row.Cells("RemainingQty").Value) > 0 Then
                    ' Only fields are overwritten, so the caller reads the same object it had
                    ' before showing the form.
                    SelectedSaleItem.VenderId = row.Cells("VenderId").Value
                    SelectedSaleItem.SaleId = row.Cells("SaleId").Value
                    SelectedSaleItem.Qty = Val(row.Cells("RemainingQty").Value)
                    SelectedSaleItem.status = IIf(Val(row.Cells("RemainingQty").Value) = Val(row.Cells("SaleQty").Value), True, False)

                    DialogResult = DialogResult.OK
                    Close()
                Else
                    MetroFramework.MetroMessageBox.Show(Me, "بل کے لئے تعداد درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                End If
            End If
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' At least one checked row is required before the form closes as a "fix" bill.
        If SelectedSaleItemList.Count > 0 Then
            BillType = "fix"
            DialogResult = DialogResult.OK
            Close()
        Else
            MetroFramework.MetroMessageBox.Show(Me, "بل کے لئے کچھ بھی سلیکٹ نہیں کیا۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MetroFramework.MetroMessageBox.Show(Me, "خالی بل میں فروخت کا نمبر شامل کریں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)

        ' Checked rows are discarded, so the caller receives an empty list together with BillType
        ' "custom".
        SelectedSaleItemList.Clear()
        BillType = "custom"
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
