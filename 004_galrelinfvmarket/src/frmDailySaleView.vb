' A read-only browser of sale entries. It queries sale lines joined to accounts, transactions and
' products, and shows them in a grid. A date range plus one optional ID filter narrow the rows,
' and the same filter feeds a printable report. The form returns a chosen entry ID and an action
' ("Update" or "Delete") to its caller through DialogResult.OK. The caller must read ref_id and
' action_type after the dialog closes. ListViewQuery always runs before gridDataShow, because the
' first starts the stopwatch and the second stops it.
Imports galrelin.helper.common
Imports galrelin.helper.Viewer
Imports galrelin.helper.log


Public Class frmDailySaleView
    ''' <summary>
    ''' Label for the commission column header and report parameter. It is re-read on every grid
    ''' refresh, so a changed setting shows up without reopening the form.
    ''' </summary>
    Dim SalecommText As String = Common.DefaultRefValue("SalecommText", "")
    ''' <summary>
    ''' Started in ListViewQuery and stopped in gridDataShow, so the shown time covers both the
    ''' query and the grid binding and styling.
    ''' </summary>
    Dim RecordFetchTime As Stopwatch = New Stopwatch()
    Dim default_sql_record_fetch As String = ""
    ''' <summary>
    ''' Extra WHERE fragment, either empty or starting with " AND ". It is set by the ID boxes and
    ''' reused by date changes and the report, so the active filter survives date edits.
    ''' </summary>
    Dim sql_record_fetch As String = ""
    ''' <summary>
    ''' Output for the caller: the sp.ID of the selected row, valid only when DialogResult is OK.
    ''' </summary>
    Public ref_id As Long
    Public action_type As String
    ''' <summary>
    ''' Stays False while Load assigns the pickers, so those assignments do not fire extra queries
    ''' through dtp1_ValueChanged. It becomes True after the first fetch.
    ''' </summary>
    Dim FormOpening As Boolean = False

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub frmDailySaleView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = Common.StyleManager
        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        Button4.ForeColor = Common.ThemeBackColor
        Button5.ForeColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor

        ' Val returns 0 for an empty or non-numeric setting, which makes the range start today. A
        ' setting of "7" starts it seven days back.
        dtp1.Value = Today.AddDays(-Val(Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

        gridDataShow(ListViewQuery(default_sql_record_fetch))
        FormOpening = True
    End Sub

    Private Function ListViewQuery(lastWhere As String) As DataView
        RecordFetchTime = New Stopwatch()
        RecordFetchTime.Start()
        Dim DateCriteria As String = ""
        Dim SQL As String

        ' Only dtp1 checked filters on that single day, and both checked filter on an inclusive
        ' range. If dtp1 is unchecked, there is no date filter at all, whatever dtp2's state.
        If dtp1.Checked = True And dtp2.Checked = False Then
            DateCriteria = "AND sp.eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'}"
        End If
        If dtp1.Checked = True And dtp2.Checked = True Then
            DateCriteria = "AND (sp.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'})"
        End If

        ' The SELECT column order fixes the grid column indexes used in gridDataShow: 0 eDate, 1
        ' ID, 4 iID, 12 SaleStatus, 13 PurchaseStatus. Reordering or adding columns here shifts
        ' every header, width and hidden flag.
        SQL = "SELECT  FORMAT(sp.eDate, 'dd/MM/yyyy') as eDate, sp.ID, s.CustomerID, a.AcTitle, sp.iID, p.pTitle, p.Packing, s.Qty, s.Rate, s.CommAmount, s.TotlaAmount, s.RecivedAmount, sp.SaleStatus,sp.PurchaseStatus From tblsaledetails s Inner Join tblaccounts a on s.CustomerID = a.ID Inner Join tblsalepurchasetran sp on s.sKey = sp.ID Inner Join tblproducts p On sp.iID = p.ID WHERE (sp.SaleStatus='YES' AND Coalesce(sp.IsDeleted, 0) = 0 AND Coalesce(s.IsDeleted, 0) = 0) " & DateCriteria & lastWhere & " Order By sp.ID DESC"

        Return _db.SQLtoDataView(SQL, Nothing)
    End Function

    ''' <summary>
    ''' Rebinds the grid and restyles the columns on every call, because a new DataSource
    ''' regenerates the columns.
    ''' </summary>
    Private Sub gridDataShow(ByVal dv As DataView)
        SalecommText = Common.DefaultRefValue("SalecommText", "")

        With MetroGrid1
            .DataSource = dv

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            .Columns.Item(0).HeaderCell.Value = "تاریخ"
            .Columns.Item(1).HeaderCell.Value = "اندراج"
            .Columns.Item(2).HeaderCell.Value = ("کھاتہ")
            .Columns.Item(3).HeaderCell.Value = "خرید کنندہ"
            .Columns.Item(5).HeaderCell.Value = ("اشیاء")
            .Columns.Item(6).HeaderCell.Value = ("")
            .Columns.Item(7).HeaderCell.Value = ("تعداد/مقدار")
            .Columns.Item(8).HeaderCell.Value = ("قیمت")
            .Columns.Item(9).HeaderCell.Value = SalecommText & " رقم"
            .Columns.Item(10).HeaderCell.Value = ("میزان")
            .Columns.Item(11).HeaderCell.Value = ("وصول رقم")
            .Columns.Item(13).HeaderCell.Value = ("بل")


            .Columns.Item(0).Width = 100
            .Columns.Item(1).Width = 60
            .Columns.Item(2).Width = 60
            .Columns.Item(3).Width = 180
            .Columns.Item(5).Width = 70
            .Columns.Item(6).Width = 50
            .Columns.Item(7).Width = 80
            .Columns.Item(8).Width = 70
            .Columns.Item(9).Width = 70
            .Columns.Item(10).Width = 90
            .Columns.Item(11).Width = 90
            .Columns.Item(13).Width = 60
            ' Hides the product ID (iID) and SaleStatus columns, which the query returns but the
            ' user does not need.
            .Columns.Item(4).Visible = False
            .Columns.Item(12).Visible = False
            .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns.Item(6).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns.Item(13).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = Common.StyleManager
        End With

        RecordFetchTime.Stop()
        ' Shows the elapsed time in seconds with three decimals, so 1234 ms appears as 1.234.
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    ''' <summary>
    ''' Pressing Enter in any of the four boxes applies the first box whose value is positive, in
    ''' box order. For example, box 1 empty and box 2 holding "15" gives " AND sp.iID=15". If no box
    ''' is positive, the filter is cleared.
    ''' </summary>
    Private Sub MaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaskedTextBox1.KeyPress, MaskedTextBox2.KeyPress, MaskedTextBox3.KeyPress, MaskedTextBox4.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If Val(MaskedTextBox1.Text) > 0 Then
                sql_record_fetch = " AND sp.ID=" & Val(MaskedTextBox1.Text)
            ElseIf Val(MaskedTextBox2.Text) > 0 Then
                sql_record_fetch = " AND sp.iID=" & Val(MaskedTextBox2.Text)
            ElseIf Val(MaskedTextBox3.Text) > 0 Then
                sql_record_fetch = " AND s.CustomerID=" & Val(MaskedTextBox3.Text)
            ElseIf Val(MaskedTextBox4.Text) > 0 Then
                sql_record_fetch = " AND sp.vID=" & Val(MaskedTextBox4.Text)
            Else
                sql_record_fetch = ""
            End If
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If
    End Sub

    ''' <summary>
    ''' Both pickers rerun the query with the current ID filter, so changing dates keeps the active
    ''' filter.
    ''' </summary>
    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp2.ValueChanged, dtp1.ValueChanged
        If FormOpening = True Then
            gridDataShow(ListViewQuery(sql_record_fetch))
        End If
    End Sub

    ''' <summary>
    ''' Does the same as Button2: with edit rights, it returns the row's sp.ID from column 1 as an
    ''' "Update" request.
    ''' </summary>
    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        Dim rights_module As Permission = New Permission(Me.Tag)
        If rights_module._edit = False Then Exit Sub

        Try
            ' The row comes from the first selected cell. With no selection this throws, and the
            ' error is only logged, so the form stays open.
            Dim i As Integer = MetroGrid1.SelectedCells(0).RowIndex
            ' Trim yields a string, which is implicitly converted to Long for ref_id.
            ref_id = Trim(MetroGrid1.Rows(i).Cells(1).Value)
            action_type = "Update"
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            log.WriteError(ex.ToString())
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rights_module As Permission = New Permission(Me.Tag)
        If rights_module._edit = False Then Exit Sub

        Try
            Dim i As Integer = MetroGrid1.SelectedCells(0).RowIndex
            ref_id = Trim(MetroGrid1.Rows(i).Cells(1).Value)
            action_type = "Update"
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            log.WriteError(ex.ToString())
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim rights_module As Permission = New Permission(Me.Tag)
        If rights_module._delete = False Then Exit Sub

        Try
            Dim i As Integer = MetroGrid1.SelectedCells(0).RowIndex
            ref_id = Trim(MetroGrid1.Rows(i).Cells(1).Value)
            ' Same flow as Update but needs delete rights. The delete itself is left to the
            ' caller.
            action_type = "Delete"
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            log.WriteError(ex.ToString())
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim rights_module As Permission = New Permission(Me.Tag)
        If rights_module._list = False Then Exit Sub

        ' The report is only built when the grid has rows. The work runs through the wait dialog
        ' handler.
        If MetroGrid1.Rows.Count > 0 Then
            Dim worker As ComponentModel.DoWorkEventHandler = AddressOf LongRunningTask
            Common.ShowWaitDialog(Me, worker)
        End If
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The whole body runs on the UI thread through Invoke, because it reads the pickers and
        ' the form text.
        Me.Invoke(Sub()
                      Dim SQL_def As String = Nothing
                      Dim commName As String = Common.DefaultRefValue("SalecommText", "")
                      Dim DateCriteria As String = ""
                      Dim sql As String

                      If dtp1.Checked = True And dtp2.Checked = False Then
                          ' Same date rules as ListViewQuery, but without the "sp." alias, because
                          ' the query reads the QrySaleDetails view.
                          DateCriteria = " AND eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'}"
                      End If
                      If dtp1.Checked = True And dtp2.Checked = True Then
                          DateCriteria = " AND (eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'})"
                      End If

                      sql = sql_record_fetch
                      ' Strips the table aliases so the grid filter fits the view: " AND sp.ID=5"
                      ' becomes " AND ID=5", and " AND s.CustomerID=3" becomes " AND
                      ' CustomerID=3".
                      Dim d_k As DataTable = _db.SQLtoDataTables("SELECT * FROM QrySaleDetails WHERE 1=1" & DateCriteria & sql.Replace("sp.", "").Replace("s.", ""), "fvSale_Date_to_Date")
                      Dim r As New Report("fvMarket", Me.Text, "sale_date_to_date") With {.selected_firm = _db.selected_firm}
                      r.Parameters(d_k, SQL_def)
                      ' Both date parameters receive the picker values even when a picker is
                      ' unchecked and no date filter was applied.
                      r.SetParameterValue("tdate", dtp1.Value)
                      r.SetParameterValue("fdate", dtp2.Value)
                      r.SetParameterValue("rTitle", Me.Text)
                      r.SetParameterValue("commName", commName)
                      r.SetParameterValue("GroupSaleDetails1", "")
                      r.SetParameterValue("GroupSaleDetails2", "")

                      r.ShowView(False, False)
                  End Sub)
    End Sub
End Class
