' The purchase-bill list screen (new, change, delete, unbilled sales, print).
''' <summary>
''' Lists purchase bills for a date range. Each action opens frmPurchaseBillDetails as a dialog and
''' reloads the list when it closes.
''' </summary>
Public Class frmPurchaseView
    Dim RecordFetchTime As Stopwatch = New Stopwatch()
    Dim default_sql_record_fetch As String = ""
    Dim sql_record_fetch As String = ""
    ' The bill or seller number the filter in sql_record_fetch (@3) stands for.
    Dim record_fetch_id As Double = 0
    Dim FormOpening As Boolean = False

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub frmPurchaseView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = helper.common.Common.StyleManager
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button2.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        Button4.ForeColor = helper.common.Common.ThemeBackColor
        Button5.ForeColor = helper.common.Common.ThemeBackColor
        Button6.ForeColor = helper.common.Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        ' A setting of 7 starts the range seven days before today; a non-numeric setting gives 0,
        ' so the range starts today.
        dtp1.Value = Today.AddDays(-Val(helper.common.Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

        ' FormOpening is set only after this first load, so the picker values assigned above do
        ' not each trigger a query through ValueChanged.
        gridDataShow(ListViewQuery(default_sql_record_fetch))
        FormOpening = True
    End Sub

    ''' <summary>
    ''' Bills are the live header rows marked PurchaseStatus 'YES'; sale rows are left out.
    ''' </summary>
    Private Function ListViewQuery(lastWhere As String) As DataView
        RecordFetchTime = New Stopwatch()
        RecordFetchTime.Start()
        Dim DateCriteria As String = ""

        ' Start alone gives a single day; both checked give an inclusive range; with the start
        ' picker unchecked there is no date filter.
        If dtp1.Checked = True And dtp2.Checked = False Then
            DateCriteria = " AND tr.eDate=@1"
        End If
        If dtp1.Checked = True And dtp2.Checked = True Then
            DateCriteria = " AND (tr.eDate BETWEEN @1 AND @2)"
        End If

        Dim SQL As String = "SELECT FORMAT(tr.eDate, 'dd/MM/yyyy') as eDate, tr.ID, tr.vID, a.AcTitle, tr.NetSaleVenderName, tr.PurchaseQty, tr.PurchaseAmount, tr.PurchaseCommAmount, tr.TotalPurchaseExpence, tr.TotalPurchaseAmount, tr.PayAmount, tr.pNote" &
                            " FROM tblsalepurchasetran tr INNER JOIN tblaccounts a ON (tr.vID = a.ID)" &
                            " WHERE Coalesce(tr.IsDeleted, 0) = 0 AND tr.PurchaseStatus='YES' AND Coalesce(tr.SaleStatus, '')<>'YES'" & DateCriteria & lastWhere &
                            " ORDER BY tr.ID DESC"
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand(SQL)
        If dtp1.Checked = True Then cmd.Parameters.AddWithValue("@1", dtp1.Value.Date.ToString("yyyy-MM-dd"))
        If dtp1.Checked = True And dtp2.Checked = True Then cmd.Parameters.AddWithValue("@2", dtp2.Value.Date.ToString("yyyy-MM-dd"))
        If Len(lastWhere) > 0 Then cmd.Parameters.AddWithValue("@3", record_fetch_id)
        Return _db.SQLtoDataView(cmd)
    End Function

    Private Sub gridDataShow(ByVal dv As DataView)
        With MetroGrid1
            .DataSource = dv

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            ' These indexes follow the SELECT column order in ListViewQuery; column 1 is the bill
            ' number the buttons read.
            .Columns(0).HeaderCell.Value = "تاریخ"
            .Columns(1).HeaderCell.Value = "بل نمبر"
            .Columns(2).HeaderCell.Value = "کھاتہ"
            .Columns(3).HeaderCell.Value = "زمیندار/بوپاری"
            .Columns(4).HeaderCell.Value = "بل والا نام"
            .Columns(5).HeaderCell.Value = "تعداد/مقدار"
            .Columns(6).HeaderCell.Value = "بل رقم"
            .Columns(7).HeaderCell.Value = "کمیشن"
            .Columns(8).HeaderCell.Value = "اخراجات"
            .Columns(9).HeaderCell.Value = "کل رقم"
            .Columns(10).HeaderCell.Value = "ادا رقم"
            .Columns(11).HeaderCell.Value = "نوٹ"

            .Columns(0).Width = 100
            .Columns(1).Width = 70
            .Columns(2).Width = 60
            .Columns(3).Width = 180
            .Columns(4).Width = 120
            .Columns(5).Width = 80
            .Columns(6).Width = 90
            .Columns(7).Width = 80
            .Columns(8).Width = 80
            .Columns(9).Width = 90
            .Columns(10).Width = 80

            .Columns(6).DefaultCellStyle.Format = "N0"
            .Columns(7).DefaultCellStyle.Format = "N0"
            .Columns(8).DefaultCellStyle.Format = "N0"
            .Columns(9).DefaultCellStyle.Format = "N0"
            .Columns(10).DefaultCellStyle.Format = "N0"

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(11).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(11).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager
        End With

        RecordFetchTime.Stop()
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    Private Sub MaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaskedTextBox1.KeyPress, MaskedTextBox4.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            ' One filter applies, bill number first, then seller; both blank clears it.
            If Val(MaskedTextBox1.Text) > 0 Then
                sql_record_fetch = " AND tr.ID=@3"
                record_fetch_id = Val(MaskedTextBox1.Text)
            ElseIf Val(MaskedTextBox4.Text) > 0 Then
                sql_record_fetch = " AND tr.vID=@3"
                record_fetch_id = Val(MaskedTextBox4.Text)
            Else
                sql_record_fetch = ""
            End If
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If
    End Sub

    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp2.ValueChanged, dtp1.ValueChanged
        If FormOpening = True Then
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If
    End Sub

    ''' <summary>
    ''' The bill number of the selected row, or 0 when no row is selected.
    ''' </summary>
    Private Function SelectedBillId() As Long
        If MetroGrid1.SelectedCells.Count <= 0 Then Return 0
        Return Val(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(1).Value.ToString())
    End Function

    ''' <summary>
    ''' Opens the bill form in the given mode and reloads the list after it closes.
    ''' </summary>
    Private Sub OpenBill(ByVal status As String, ByVal billId As Long)
        Dim dialog As New frmPurchaseBillDetails
        dialog.id = billId
        dialog.btnStatus = status
        dialog.ShowDialog(Me)
        dialog.Dispose()
        gridDataShow(ListViewQuery(sql_record_fetch))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If New helper.common.Permission(Me.Tag)._new(True) = False Then Exit Sub
        OpenBill("New", 0)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If New helper.common.Permission(Me.Tag)._edit(True) = False Then Exit Sub
        If SelectedBillId() <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "فہرست میں سے بل کا انتخاب کریں۔", "بل", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If
        OpenBill("Update", SelectedBillId())
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If New helper.common.Permission(Me.Tag)._delete(True) = False Then Exit Sub
        If SelectedBillId() <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "فہرست میں سے بل کا انتخاب کریں۔", "بل", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If
        OpenBill("Delete", SelectedBillId())
    End Sub

    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        If e.RowIndex >= 0 Then Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows every sale not yet fully on a bill. A double-clicked sale comes back as
    ''' SelectedSaleItem and a new bill is opened for its seller with that sale on it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If New helper.common.Permission(Me.Tag)._new(True) = False Then Exit Sub
        Dim frm As New frmSaleRemainingForBill
        frm.fullView = True
        If frm.ShowDialog(Me) = DialogResult.OK Then
            Dim dialog As New frmPurchaseBillDetails
            dialog.btnStatus = "New"
            dialog.BillType = "fix"
            dialog.VenderId = frm.SelectedSaleItem.VenderId
            dialog.SelectedSaleItemList.Add(frm.SelectedSaleItem)
            dialog.ShowDialog(Me)
            dialog.Dispose()
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' One bill opens in the viewer; all listed bills go straight to the printer, each in the bill
    ''' layout chosen in the settings.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If New helper.common.Permission(Me.Tag)._list(True) = False Then Exit Sub
        If MetroGrid1.Rows.Count <= 0 Then Exit Sub

        Dim frm As New frmPurchaseBillListPrint
        If frm.ShowDialog(Me) = DialogResult.OK Then
            Dim BillNo As String = Trim(helper.common.Common.DefaultRefValue("BillSaveTime_Auto_PrintBillNo", "")) & "."
            If frm.ReportType = "ONE" Then
                If SelectedBillId() <= 0 Then
                    MetroFramework.MetroMessageBox.Show(Me, "فہرست میں سے بل کا انتخاب کریں۔", "بل", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
                Else
                    SingleBillPrint(SelectedBillId(), BillNo, False, Nothing)
                End If
            ElseIf frm.ReportType = "ALL" Then
                Dim ask As DialogResult = MetroFramework.MetroMessageBox.Show(Me, "کل بل " & MetroGrid1.Rows.Count & vbLf & "کیا آپ فہرست کے تمام بل پرنٹ کرنا چاہتے ہیں؟", "پرنٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If ask = DialogResult.Yes Then
                    For Each row As DataGridViewRow In MetroGrid1.Rows
                        SingleBillPrint(Val(row.Cells(1).Value.ToString()), BillNo, True, Nothing)
                    Next
                End If
            End If
        End If
        frm.Dispose()
    End Sub
End Class
