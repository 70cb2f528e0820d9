' Lists purchase transactions that carry a positive commission-return amount and lets the user
' gather them into a return or delete an existing one. MetroToggle1 switches between two modes:
' rows not yet linked to a return record, and rows already linked. In the first mode, ticked rows
' are collected in SelectedItemList and handed to frmPurchaseCommReturnDetail. In the second mode,
' the last clicked row is held in RecordForDelete for DeleteRecord. Every refresh goes through
' ListViewQuery and then gridDataShow, which also reports the elapsed fetch time.
Imports galrelin.helper.common
Imports galrelin.helper.log
Imports MetroFramework
Imports MetroFramework.Controls


Public Class frmPurchaseCommReturn
    ''' <summary>
    ''' Passed to the detail dialog and used as the Type value when soft-deleting ledger rows, so
    ''' both sides must use the same text.
    ''' </summary>
    Private strType As String = "واپسی"
    Private RecordFetchTime As Stopwatch = New Stopwatch
    ''' <summary>
    ''' Stays empty in this form, so the reloads on load and after a saved return apply only the
    ''' date and mode filters.
    ''' </summary>
    Private default_sql_record_fetch As String = ""
    ''' <summary>
    ''' The extra WHERE fragment from the last Enter press in a search box. Each value starts with "
    ''' AND" so it can be appended directly.
    ''' </summary>
    Private sql_record_fetch As String = ""

    ''' <summary>
    ''' Set by any cell click, not only by ticking, so the row last clicked is the one DeleteRecord
    ''' acts on.
    ''' </summary>
    Private RecordForDelete As New ReturnObject
    ''' <summary>
    ''' Being a value type, Contains and Remove on the ArrayList match items field by field, so a
    ''' rebuilt copy of a row finds the copy added earlier.
    ''' </summary>
    Structure ReturnObject
        Public Id As Long
        Public VenderId As Long
        Public VenderName As String
        Public NetSaleVenderName As String
        Public ReturnAmount As Double
    End Structure
    Public SelectedItemList As New ArrayList

    Private Sub frmPurchaseCommReturn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyBase.StyleManager = Common.StyleManager()
        Button3.ForeColor = Common.ThemeBackColor
        Button4.ForeColor = Common.ThemeBackColor
        Button7.ForeColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor

        MetroCheckBox1.StyleManager = Common.StyleManager

        MetroToggle1.StyleManager = Common.StyleManager

        ' With an empty setting, Val gives 0 and the start date is today.
        dtp1.Value = Today.AddDays(-Val(Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

        Button3.Enabled = False
        gridDataShow(ListViewQuery(default_sql_record_fetch))
    End Sub
    ''' <summary>
    ''' Builds and runs the listing query. The rt argument chooses the returned rows (True) or the
    ''' unreturned rows (False), and lastWhere must be empty or start with " AND". The stopwatch
    ''' started here is stopped in gridDataShow, so the timing covers both the query and the
    ''' binding.
    ''' </summary>
    Private Function ListViewQuery(lastWhere As String, Optional rt As Boolean = False) As DataView
        RecordFetchTime = New Stopwatch
        RecordFetchTime.Start()

        Dim daterange As String = ""
        ' The date filter depends only on dtp1. If only dtp1 is checked, rows must match that
        ' exact date. If both are checked, rows fall in the inclusive range. If dtp1 is unchecked,
        ' there is no date filter at all, even when dtp2 is checked.
        If dtp1.Checked And Not dtp2.Checked Then
            daterange = "AND tr.eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'}"
        End If
        If dtp1.Checked And dtp2.Checked Then
            daterange = "AND (tr.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'})"
        End If

        Dim prsion As String = Nothing
        If rt Then
            prsion = "((tr.PurchaseComm_rID>0))"
        Else
            prsion = "((tr.PurchaseComm_rID IS NULL) OR (tr.PurchaseComm_rID<=0))"
        End If

        ' ID shows the return number when a row is linked to a return, otherwise the bill number.
        ' Example: a bill 45 linked to return 7 shows 7.
        Dim Query As String = "SELECT FORMAT(tr.eDate, 'dd/MM/yyyy') as eDate,(CASE WHEN r.ID IS NULL THEN tr.ID ELSE r.ID END) as ID,tr.vID as VendorId,a.AcTitle as VendorName,tr.NetSaleVenderName, concat(p.pTitle ,N'،',p.Packing) as Item,tr.TotalPurchaseAmount as Amount,tr.PurchaseCommAmount as Commission,tr.PurchaseCommAmount_r as Retrun" _
            & " FROM tblsalepurchasetran tr" _
            & " LEFT JOIN tblpurchasecomm_r r ON (r.id=tr.PurchaseComm_rID )" _
            & " INNER JOIN tblproducts p ON (tr.iID = p.ID)" _
            & " INNER JOIN tblaccounts a ON (tr.vID = a.ID)" _
            & " WHERE  Coalesce(r.IsDeleted,0)=0 AND Coalesce(tr.IsDeleted,0)=0 AND tr.PurchaseStatus='YES' AND tr.PurchaseCommAmount_r>0 AND " & prsion & daterange & lastWhere _
            & " ORDER BY r.id,tr.eDate DESC;"
        Return _db.SQLtoDataView(Query, Nothing)
    End Function
    ''' <summary>
    ''' Column indexes 0 to 8 here follow the query's column order. Headers and widths must be set
    ''' before the checkbox column is inserted, because the insert shifts every data column one
    ''' place to the right.
    ''' </summary>
    Private Sub gridDataShow(dv As DataView)
        MetroGrid1.DataSource = Nothing
        MetroGrid1.Rows.Clear()
        MetroGrid1.Columns.Clear()

        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            .Columns(0).HeaderCell.Value = "تاریخ"
            .Columns(1).HeaderCell.Value = IIf(MetroToggle1.Checked, "واپسی نمبر", "بل نمبر")
            .Columns(2).HeaderCell.Value = "کھاتہ"
            .Columns(3).HeaderCell.Value = "زمیندار/بوپاری"
            .Columns(4).HeaderCell.Value = "بل والا نام"
            .Columns(5).HeaderCell.Value = "اشیاء"
            .Columns(6).HeaderCell.Value = "بل رقم"
            .Columns(7).HeaderCell.Value = "بل کمیشن"
            .Columns(8).HeaderCell.Value = "واپسی"

            .Columns(0).Width = 100
            .Columns(1).Width = 90
            .Columns(2).Width = 60
            .Columns(3).Width = 180
            .Columns(4).Width = 180
            .Columns(5).Width = 90
            .Columns(6).Width = 90
            .Columns(7).Width = 90
            .Columns(7).Width = 90

            .Columns(6).DefaultCellStyle.Format = "N0"
            .Columns(7).DefaultCellStyle.Format = "N0"
            .Columns(8).DefaultCellStyle.Format = "N0"


            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!, System.Drawing.FontStyle.Regular)

            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!, System.Drawing.FontStyle.Regular)

            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(5).DefaultCellStyle.Font = New System.Drawing.Font("Jameel Noori Nastaleeq", 14.0!, System.Drawing.FontStyle.Regular)

            .Columns(8).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            .StyleManager = Common.StyleManager
        End With

        Dim chkColumn As New DataGridViewCheckBoxColumn() With {
                .Name = "_",
                .HeaderText = "شامل",
                .FlatStyle = FlatStyle.Flat,
                .Width = 40
             }
        ' The selection column becomes index 0, which is what CellClick tests for.
        MetroGrid1.Columns.Insert(0, chkColumn)

        RecordFetchTime.Stop()
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub
    Private Sub MaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaskedTextBox4.KeyPress, MaskedTextBox1.KeyPress
        ' Acts only on Enter. A bill or return number takes precedence over a vendor account
        ' number, and with both empty the filter is cleared.
        If Asc(e.KeyChar) = 13 Then
            If Val(MaskedTextBox1.Text) > 0 Then
                sql_record_fetch = IIf(MetroToggle1.Checked, " AND r.ID=", " AND tr.ID=") & Val(MaskedTextBox1.Text)
            ElseIf Val(MaskedTextBox4.Text) > 0 Then
                sql_record_fetch = " AND  tr.vID=" & Val(MaskedTextBox4.Text)
            Else
                sql_record_fetch = ""
            End If
            ' The grid is rebuilt with every box unticked, so the selection is dropped to keep the
            ' total in step.
            SelectedItemList.Clear()
            gridDataShow(ListViewQuery(sql_record_fetch, IIf(MetroToggle1.Checked, True, False)))
        End If

    End Sub
    Private Sub MetroGrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = MetroGrid1.Rows(e.RowIndex)
        Dim item As New ReturnObject

        ' The row is copied into a ReturnObject so it can be compared with the items already held
        ' in SelectedItemList.
        item.Id = Val(row.Cells("ID").Value)
        item.VenderId = CType(row.Cells("VendorId").Value, Long)
        item.VenderName = CType(row.Cells("VendorName").Value, String)
        item.NetSaleVenderName = CType(row.Cells("NetSaleVenderName").Value, String)
        item.ReturnAmount = CType(row.Cells("Retrun").Value, Double)

        ' Only the checkbox column toggles selection. The tick is flipped in code, and the item is
        ' added or removed so the list mirrors the ticks.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 0 Then
            If Convert.ToBoolean(row.Cells("_").Value) = True Then
                row.Cells("_").Value = False
                SelectedItemList.Remove(item)
            Else
                row.Cells("_").Value = True
                SelectedItemList.Add(item)
            End If
        End If
        CalTotalSelectedRows()
        RecordForDelete = item
    End Sub
    ''' <summary>
    ''' EndEdit commits any pending checkbox edit first, so the loop's values are not overwritten by
    ''' an edit still in progress. The Contains checks stop rows that are already ticked from being
    ''' added twice.
    ''' </summary>
    Private Sub MetroCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles MetroCheckBox1.CheckedChanged

        MetroGrid1.EndEdit()

        For Each row As DataGridViewRow In MetroGrid1.Rows
            Dim cell As DataGridViewCheckBoxCell = TryCast(row.Cells("_"), DataGridViewCheckBoxCell)
            cell.Value = MetroCheckBox1.Checked

            Dim item As New ReturnObject
            item.Id = Val(row.Cells("ID").Value)
            item.VenderId = CType(row.Cells("VendorId").Value, Long)
            item.VenderName = CType(row.Cells("VendorName").Value, String)
            item.NetSaleVenderName = CType(row.Cells("NetSaleVenderName").Value, String)
            item.ReturnAmount = CType(row.Cells("Retrun").Value, Double)

            If MetroCheckBox1.Checked Then
                If Not SelectedItemList.Contains(item) Then
                    SelectedItemList.Add(item)
                End If
            Else
                If SelectedItemList.Contains(item) Then
                    SelectedItemList.Remove(item)
                End If
            End If
        Next

        CalTotalSelectedRows()
    End Sub
    Private Sub CalTotalSelectedRows()
        ' The sum is kept as a Double, so fractional amounts are added without rounding.
        Dim AmountReturn As Double = 0
        For Each item As ReturnObject In SelectedItemList
            AmountReturn = AmountReturn + item.ReturnAmount
        Next
        ' Shows the raw Double without the N0 grouping used in the grid. Example: selected returns
        ' of 150.5 and 200 display 350.5.
        TextBox1.Text = AmountReturn
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The save dialog opens only if the form's Tag grants the new-entry permission and at
        ' least one row is ticked.
        Dim p As New Permission(Me.Tag, Permission.EFlags.AENew_)
        If Not p._new() Then
            Exit Sub
        End If

        If SelectedItemList.Count > 0 Then
            Try
                Dim dlg As New frmPurchaseCommReturnDetail
                dlg.strType = Me.strType
                ' The dialog receives this same list object rather than a copy.
                dlg.SelectedItemList = Me.SelectedItemList
                If dlg.ShowDialog(Me) = DialogResult.OK Then
                    SelectedItemList.Clear()
                    ' After a save, any typed search filter is dropped and the unreturned list is
                    ' shown again.
                    gridDataShow(ListViewQuery(default_sql_record_fetch))
                End If
            Catch ex As Exception
                ' Errors are logged and not shown, so the form stays open with its selection
                ' intact.
                log.WriteError(ex.ToString)
            End Try
        End If
    End Sub
    Private Sub MetroToggle1_CheckedChanged(sender As Object, e As EventArgs) Handles MetroToggle1.CheckedChanged
        ' Returned mode allows only deletion (Button3), and unreturned mode allows only saving
        ' (Button4). The selection is cleared in both cases because the rows change.
        If MetroToggle1.Checked Then
            Button3.Enabled = True
            Button4.Enabled = False
            SelectedItemList.Clear()
            gridDataShow(ListViewQuery(sql_record_fetch, True))
        Else
            Button3.Enabled = False
            Button4.Enabled = True
            MaskedTextBox1.Enabled = True
            SelectedItemList.Clear()
            ' A return-number filter has no meaning for bills, so it is dropped. Example: " AND
            ' r.ID=12" becomes "", while a vendor filter is kept.
            If sql_record_fetch.StartsWith(" AND r.ID=") Then sql_record_fetch = ""
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If

    End Sub
    ''' <summary>
    ''' Works only in returned mode and needs the delete permission. If no row has been clicked, Id
    ''' is 0, the summary finds nothing, and no prompt appears.
    ''' </summary>
    Private Sub DeleteRecord()
        Dim p1 As New Permission(Tag, Permission.EFlags.AEDelete_)
        If Not p1._delete() Then
            Exit Sub
        End If

        If MetroToggle1.Checked Then
            ' Totals the bills linked to the return so the prompt can show their count and amount
            ' before deleting.
            Dim rs As String = "SELECT FORMAT(r.eDate, 'dd/MM/yyyy') as eDate,r.VendarID,a.AcTitle as VendorName,r.Amount,count(tr.TotalPurchaseAmount) as num,sum(tr.TotalPurchaseAmount) as Amount,sum(tr.PurchaseCommAmount) as Commission,sum(tr.PurchaseCommAmount_r) as Retrun" _
                & " FROM tblsalepurchasetran tr" _
                & " LEFT JOIN tblpurchasecomm_r r ON (r.id=tr.PurchaseComm_rID )" _
                & " INNER JOIN tblaccounts a ON (r.VendarID = a.ID)" _
                & " WHERE  Coalesce(r.IsDeleted,0)=0 AND Coalesce(tr.IsDeleted,0)=0 AND r.id=" & RecordForDelete.Id _
                & " group by r.eDate,r.VendarID,a.AcTitle,r.Amount;"

            Dim dv As DataView = _db.SQLtoDataView(rs, Nothing)
            If dv.Count > 0 Then
                Dim msg As String = dv(0)("VendarID") & " " & dv(0)("VendorName") & vbLf &
                                     "کل بل کی تعداد " & dv(0)("num") & " اور واپسی کی رقم مبلغ " & "-/" & FormatNumber(dv(0)("Amount"), 0) & " روپے " & vbLf

                Dim dr As DialogResult = MetroFramework.MetroMessageBox.Show(MdiParent, msg & " کیا آپ اس واپسی نمبر کو ڈلیٹ کرنا چاہتے ہیں ؟", "واپسی کا اندارج نمبر " & RecordForDelete.Id, MessageBoxButtons.YesNo, MessageBoxIcon.Error, True)
                If dr = DialogResult.Yes Then

                    ' Three steps run as one batch. They flag the ledger entries of this return
                    ' type and number as deleted, unlink the purchase rows so they appear again in
                    ' unreturned mode, and flag the return record itself.
                    Dim delete_tir As String = "UPDATE tblTransactionAC SET IsDeleted=1 WHERE Type=N'" & strType & "' and DocNo=" & Val(RecordForDelete.Id) & ";"
                    Dim delete_sj As String = "UPDATE tblSalePurchaseTran SET PurchaseComm_rID=NULL where PurchaseComm_rID=" & Val(RecordForDelete.Id) & ";"
                    Dim delete_r As String = "UPDATE tblpurchasecomm_r SET IsDeleted=1 WHERE ID=" & Val(RecordForDelete.Id) & ";"

                    Dim b As Boolean = _db.ExecuteConnectionCommand(_db.getConnectionCommand(delete_tir & delete_sj & delete_r))
                    If b Then
                        MetroFramework.MetroMessageBox.Show(MdiParent, msg & "ریکارڈ ڈلیٹ ہو گیا ہے۔ ", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, True)
                        ' Refreshes returned mode only after the batch reports success.
                        gridDataShow(ListViewQuery(sql_record_fetch, True))
                    End If
                End If
            End If

        End If

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        DeleteRecord()
    End Sub
    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        ' The click that comes before a double-click has already run CellClick, so RecordForDelete
        ' holds the double-clicked row.
        DeleteRecord()
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Close()
    End Sub
End Class
