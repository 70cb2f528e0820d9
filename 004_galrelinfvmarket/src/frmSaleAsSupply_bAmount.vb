' Lets the user record, for one chosen date, the amount received against each account's supplied
' sales, and posts each entry as an accounting voucher. LoadData feeds the grid from
' DataViewWithFilter, which joins per-account sale totals with any amounts already received.
' Editing column 5 fires AfterEdit. AfterEdit checks permission, writes a two-line voucher through
' AccModule._db.Voucher, then inserts or updates the received row. It stores the returned voucher
' key and row id in hidden columns 6 and 7, so a later edit of the same row updates rather than
' inserts. lastValue carries the pre-edit value so a refused edit can be rolled back.
Imports galrelin.helper
Imports galrelin.helper.dbcontroller
Public Class frmSaleAsSupply_bAmount
    ''' <summary>
    ''' Column 5 text captured when the cursor lands on it; restored into the cell if the user lacks
    ''' permission for the edit.
    ''' </summary>
    Private lastValue As String = Nothing

    '************* Data Source with Filter *****************
    Public Function DataViewWithFilter(where As String, Optional forReport As Boolean = False) As DataView
        Dim sql As String = Nothing
        ' The report path keeps eDate as a raw date, while the grid path formats it as dd/MM/yyyy
        ' text.
        Dim fdate As String = IIf(forReport, "s.eDate", "FORMAT(s.eDate,'dd/MM/yyyy') as eDate")
        ' Sale sums non-deleted sales per date and account, joining item lines like "title packing
        ' 5/120" with ", ". Recived sums receipts per date and account and keeps the largest tkey
        ' and id. The LEFT JOIN keeps days with no receipt, leaving rAmount, tkey and id null. The
        ' select order fixes the grid column indexes used elsewhere: 1 vID, 4 Amount, 5 rAmount, 6
        ' tkey, 7 id, 8 qty. The where text is appended verbatim.
        sql = $"WITH Sale AS (SELECT sas.eDate,sas.vID,concat(ac.AcTitle, '  ' ,ac.City) as AcTitle, STRING_AGG(CONVERT(NVarChar(MAX),(concat(it.pTitle,' ',it.Packing,' ',CAST(sas.Qty as INT),'/', CAST(sas.Rate as INT)))),', ') as SaleDescription, cast(sum(sas.qty) as int) as qty,CAST(SUM(sas.Amount) as bigint) as Amount FROM tblaccounts ac INNER JOIN tblsale_as_supply sas ON (ac.ID = sas.vID) INNER JOIN tblproducts it ON (it.ID = sas.iID) Where Coalesce(sas.IsDeleted,0)=0 GROUP BY sas.eDate,sas.vID,concat(ac.AcTitle, '  ' ,ac.City)), Recived AS (SELECT eDate,vID,CAST(sum(rAmount) as bigint) as rAmount,max(tkey) as tkey, max(id) as id FROM tblsale_as_supply_recived GROUP BY eDate,vID) SELECT {fdate},s.vID,s.AcTitle,s.SaleDescription,s.Amount,r.rAmount,r.tkey,r.id,s.qty FROM Sale s LEFT JOIN Recived r ON (r.vID=s.vID AND s.eDate=r.eDate)  {where};"

        Dim dv As New DataView
        If forReport Then
            ' Only the report path supplies a table name.
            dv = _db.SQLtoDataView(sql, "fv_bakri_table")
        Else
            dv = _db.SQLtoDataView(sql, Nothing)
        End If
        Return dv
    End Function

    ''' <summary>
    ''' Totals columns 4 and 5 over every data row via Val, so blanks count as 0 and an empty grid
    ''' shows 0. For example, rows of 1500 and 2500 end as 4000, formatted with no decimals.
    ''' </summary>
    Private Sub CalculateSum()
        TextBox2.Text = Nothing
        TextBox3.Text = Nothing
        For i = 1 To C1FlexGridClassic1.Rows - 1
            TextBox2.Text = Val(TextBox2.Text) + Val(C1FlexGridClassic1.TextMatrix(i, 4))
            TextBox3.Text = Val(TextBox3.Text) + Val(C1FlexGridClassic1.TextMatrix(i, 5))
        Next

        TextBox2.Text = FormatNumber(Val(TextBox2.Text), 0)
        TextBox3.Text = FormatNumber(Val(TextBox3.Text), 0)

    End Sub

    Private Sub frmSaleAsSupply_bAmount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        StyleManager = common.StyleManager
        Button3.ForeColor = common.ThemeBackColor
        Button5.ForeColor = common.ThemeBackColor

        DateTimePicker1.CalendarTitleBackColor = common.ThemeBackColor

        DateTimePicker1.Value = Today
        With C1FlexGridClassic1
            ' LoadData resets this to 9 to match the query's nine columns; the grid stays hidden
            ' until LoadData finishes.
            .Cols = 8
            .FixedRows = 1
            .FixedCols = 0
            .RightToLeft = RightToLeft.Yes
            .Visible = False
        End With

        LoadData()

    End Sub

    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        LoadData()
    End Sub

    Private Sub LoadData()
        ' Uses yyyy-MM-dd, because the filter compares against the unformatted s.eDate inside the
        ' query.
        Dim dt As String = DateTimePicker1.Value.Date.ToString("yyyy-MM-dd")
        Dim datasource = DataViewWithFilter($"WHERE s.eDate ='{dt}'", False)
        With C1FlexGridClassic1
            .RowHeightMax = 28
            .RowHeightMin = 28
            .AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
            .FixedRows = 1
            .FixedCols = 0
            .Cols = 9
            .RightToLeft = RightToLeft.Yes
            .DataSource = datasource

            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            ' Hides tkey, id and qty; they are still read and written through TextMatrix by
            ' AfterEdit.
            .ColHidden(6) = True
            .ColHidden(7) = True
            .ColHidden(8) = True
            .TextMatrix(0, 0) = "تاریخ"
            .TextMatrix(0, 1) = ""
            .TextMatrix(0, 2) = "نام کھاتہ دار"
            .TextMatrix(0, 3) = "تفصیل"
            .TextMatrix(0, 4) = "کل رقم"
            .TextMatrix(0, 5) = "بکری کی رقم"

            .ColWidth(0) = 80
            .ColWidth(1) = 50
            .ColWidth(2) = 200
            .ColWidth(3) = 400
            .ColWidth(4) = 100
            .ColWidth(5) = 100

            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(4) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(5) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter

            .Visible = True
            .BackColorSel = common.ThemeBackColor
        End With
        CalculateSum()

    End Sub

    Private Sub C1FlexGridClassic1_RowColChange(sender As Object, e As EventArgs) Handles C1FlexGridClassic1.RowColChange
        ' On data rows, any column up to 4 redirects to column 5, so only the received amount is
        ' reachable. On column 5 or the header row, the current column 5 value is saved instead.
        If C1FlexGridClassic1.Col <= 4 And C1FlexGridClassic1.Row >= 1 Then
            C1FlexGridClassic1.Col = 5
        Else
            lastValue = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 5)
        End If
    End Sub


    Private Sub C1FlexGridClassic1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.BeforeEdit
        ' Blocks editing of the sale columns by moving the cursor to column 5 first.
        If e.Col <= 4 Then
            C1FlexGridClassic1.Col = 5
        End If
    End Sub

    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit

        With C1FlexGridClassic1
            If e.Col = 5 Then
                ' Despite its name, vid reads column 6, the tkey of the existing receipt; 0 means
                ' no voucher exists yet.
                Dim vid As Integer = Val(.TextMatrix(.Row, 6))
                Dim rid As Integer = Val(.TextMatrix(.Row, 7))
                ' An existing receipt row needs edit permission, a new one needs add permission; a
                ' refusal restores lastValue and skips the posting.
                If rid > 0 Then
                    If Not New common.Permission(Me.Tag, 0)._edit(True) Then
                        .TextMatrix(.Row, 5) = lastValue
                        Exit Sub
                    End If
                Else
                    If Not New common.Permission(Me.Tag, 0)._new(True) Then
                        .TextMatrix(.Row, 5) = lastValue
                        Exit Sub
                    End If
                End If
                Dim bakriCash As Integer = Val(common.DefaultRefValue("bakri_cash_account", ""))
                ' A missing or non-numeric setting gives Val 0, which falls back to account 10001.
                bakriCash = IIf(bakriCash > 0, bakriCash, "10001")
                Dim particulars = .TextMatrix(.Row, 3) & " بکری کی رقم"
                ' The first entry targets the row's account (column 1) and the second targets the
                ' cash account, both with the amount from column 5. On update, the entries get
                ' keys vid and vid + 1 (tkey 40 gives 40 and 41); a new voucher passes 0.
                Dim Voucherproceed = If(vid > 0, "update", "new")
                Dim tkey As Integer = AccModule._db.Voucher(Voucherproceed, DateTimePicker1.Value.ToString("yyyy-MM-dd"), "بکری", "", New VoucherEntry(vid, Val(C1FlexGridClassic1.TextMatrix(e.Row, 1)), particulars, Val(C1FlexGridClassic1.TextMatrix(e.Row, 5)), 0),
                                            New VoucherEntry(IIf(vid > 0, vid + 1, 0), bakriCash, "بکری رقوم وصول کی " & C1FlexGridClassic1.TextMatrix(e.Row, 2), Val(C1FlexGridClassic1.TextMatrix(e.Row, 5)), 0))
                If rid > 0 Then
                    Dim query_upd = _db.getConnectionCommand("UPDATE tblsale_as_supply_recived SET tKey=@1 , rAmount=@2 WHERE ID=@3")
                    query_upd.Parameters.AddWithValue("@1", tkey)
                    query_upd.Parameters.AddWithValue("@2", Val(.TextMatrix(.Row, 5)))
                    query_upd.Parameters.AddWithValue("@3", rid)
                    _db.ExecuteConnectionCommand(query_upd)
                Else
                    ' SCOPE_IDENTITY returns the new row's id, which becomes rid.
                    Dim sqlCmd = _db.getConnectionCommand("INSERT INTO tblsale_as_supply_recived(eDate,vID,rAmount,tKey) VALUES(@1,@2,@3,@4); SELECT SCOPE_IDENTITY();")
                    sqlCmd.Parameters.AddWithValue("@1", DateTimePicker1.Value.ToString("yyyy-MM-dd"))
                    sqlCmd.Parameters.AddWithValue("@2", Val(.TextMatrix(.Row, 1)))
                    sqlCmd.Parameters.AddWithValue("@3", Val(.TextMatrix(.Row, 5)))
                    sqlCmd.Parameters.AddWithValue("@4", tkey)
                    rid = CInt(_db.ExecuteConnectionCommand(sqlCmd, True))
                End If

                ' Writing the keys back means a second edit of this row takes the update branches
                ' instead of creating another voucher and receipt.
                .TextMatrix(e.Row, 6) = tkey
                .TextMatrix(e.Row, 7) = rid

            End If

            ' After a positive entry the cursor moves down one row, except on the last row.
            If Val(.TextMatrix(.Row, .Col)) > 0 And .Row < .Rows - 1 Then .Row += 1

            CalculateSum()
        End With

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The report form opens modally, and only for users with list permission.
        If Not New common.Permission(Me.Tag, 0)._list(True) Then Exit Sub
        Dim f As New frm_bakri_report
        f.ShowDialog(Me)

    End Sub
End Class
