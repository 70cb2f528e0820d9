' The purchase-bill detail report screen (bill lines for a date range, printable).
''' <summary>
''' Lists the live purchase-bill lines (QryPurchaseDetails) for a date range, optionally for one
''' bill, item or seller, and prints the same rows.
''' </summary>
Public Class frm_rpt_PurchaseBillDetails
    Dim RecordFetchTime As Stopwatch = New Stopwatch()
    Dim sql_record_fetch As String = ""
    ' The bill, item or seller number the filter in sql_record_fetch (@3) stands for.
    Dim record_fetch_id As Double = 0
    ''' <summary>
    ''' Stays False until Load has finished its first query, so setting dtp1 and dtp2 in Load does
    ''' not also rerun the list through their ValueChanged handler.
    ''' </summary>
    Dim FormOpening As Boolean = False

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub frm_rpt_PurchaseBillDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = helper.common.Common.StyleManager
        Button4.ForeColor = helper.common.Common.ThemeBackColor
        Button5.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        ' Val turns an empty or non-numeric setting into 0, so the range then starts today; a
        ' setting of "7" starts it seven days back.
        dtp1.Value = Today.AddDays(-Val(helper.common.Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

        ' sql_record_fetch is still empty here, so the first list is filtered by date alone.
        gridDataShow(ListViewQuery(sql_record_fetch, False))
        FormOpening = True
    End Sub

    ''' <summary>
    ''' The list and the report read the same rows; the report takes every column of the view, the
    ''' list a few with the date as dd/MM/yyyy text.
    ''' </summary>
    Private Function ListViewQuery(lastWhere As String, forReport As Boolean) As DataView
        RecordFetchTime = New Stopwatch()
        RecordFetchTime.Start()
        ' Only dtp1 checked gives a single day, both checked give a range, and dtp1 unchecked
        ' leaves no date condition at all, even if dtp2 is checked.
        Dim DateCriteria As String = ""
        If dtp1.Checked = True And dtp2.Checked = False Then
            DateCriteria = " AND eDate=@1"
        End If
        If dtp1.Checked = True And dtp2.Checked = True Then
            DateCriteria = " AND (eDate BETWEEN @1 AND @2)"
        End If

        Dim cmd As SqlClient.SqlCommand
        If forReport Then
            ' The report view is loaded under the table name fv_QryPurchaseDetails, while the list
            ' view gets none.
            cmd = _db.getConnectionCommand("SELECT * FROM QryPurchaseDetails WHERE 1=1" & DateCriteria & lastWhere)
        Else
            ' These eleven columns, in this order, are what gridDataShow labels by index, so
            ' adding or moving one shifts every header and width; eDate comes back as text, and ID
            ' DESC puts the highest bill numbers first.
            cmd = _db.getConnectionCommand("SELECT FORMAT(eDate, 'dd/MM/yyyy') as eDate, ID, vID, AcTitle, NetSaleVenderName, ItemID, pTitle, Packing, Qty, Rate, Amount FROM QryPurchaseDetails WHERE 1=1" & DateCriteria & lastWhere & " ORDER BY ID DESC")
        End If
        ' Parameters are added under the same Checked tests that built DateCriteria, so each
        ' placeholder in the SQL has a value, sent as yyyy-MM-dd text.
        If dtp1.Checked = True Then cmd.Parameters.AddWithValue("@1", dtp1.Value.Date.ToString("yyyy-MM-dd"))
        If dtp1.Checked = True And dtp2.Checked = True Then cmd.Parameters.AddWithValue("@2", dtp2.Value.Date.ToString("yyyy-MM-dd"))
        ' Every filter fragment uses @3, so the number is bound only when a fragment is present.
        If Len(lastWhere) > 0 Then cmd.Parameters.AddWithValue("@3", record_fetch_id)
        Return _db.SQLtoDataView(cmd, If(forReport, "fv_QryPurchaseDetails", Nothing))
    End Function

    ''' <summary>
    ''' Expects the eleven-column list view from ListViewQuery; it also stops the timer started
    ''' there, so the time shown covers the query plus the grid setup.
    ''' </summary>
    Private Sub gridDataShow(ByVal dv As DataView)
        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            .Columns(0).HeaderCell.Value = "تاریخ"
            .Columns(1).HeaderCell.Value = "بل نمبر"
            .Columns(2).HeaderCell.Value = "کھاتہ"
            .Columns(3).HeaderCell.Value = "زمیندار/بوپاری"
            .Columns(4).HeaderCell.Value = "بل والا نام"
            .Columns(5).HeaderCell.Value = "کوڈ"
            .Columns(6).HeaderCell.Value = "اشیاء"
            .Columns(7).HeaderCell.Value = ""
            .Columns(8).HeaderCell.Value = "تعداد/مقدار"
            .Columns(9).HeaderCell.Value = "قیمت"
            .Columns(10).HeaderCell.Value = "رقم"

            .Columns(0).Width = 100
            .Columns(1).Width = 70
            .Columns(2).Width = 60
            .Columns(3).Width = 180
            .Columns(4).Width = 120
            .Columns(5).Width = 50
            .Columns(6).Width = 90
            .Columns(7).Width = 60
            .Columns(8).Width = 80
            .Columns(9).Width = 80

            ' Rate and amount are shown with group separators and no decimals, while the bound
            ' values keep their decimals.
            .Columns(9).DefaultCellStyle.Format = "N0"
            .Columns(10).DefaultCellStyle.Format = "N0"

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(4).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(6).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(7).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager
        End With

        RecordFetchTime.Stop()
        ' Milliseconds become seconds with three decimals, so 1234 ms is shown as 1.234.
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        ' dv.Count counts the rows the view currently exposes.
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    Private Sub MaskedTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MaskedTextBox1.KeyPress, MaskedTextBox2.KeyPress, MaskedTextBox4.KeyPress
        ' Only Enter reruns the query, so typing a number has no effect until Enter is pressed in
        ' any of the three boxes.
        If Asc(e.KeyChar) = Keys.Return Then
            ' One filter applies, checked in this order: bill, item, seller; all blank clears it.
            If Val(MaskedTextBox1.Text) > 0 Then
                sql_record_fetch = " AND ID=@3"
                record_fetch_id = Val(MaskedTextBox1.Text)
            ElseIf Val(MaskedTextBox2.Text) > 0 Then
                sql_record_fetch = " AND ItemID=@3"
                record_fetch_id = Val(MaskedTextBox2.Text)
            ElseIf Val(MaskedTextBox4.Text) > 0 Then
                sql_record_fetch = " AND vID=@3"
                record_fetch_id = Val(MaskedTextBox4.Text)
            Else
                ' record_fetch_id keeps its old value here, but ListViewQuery binds it only when
                ' the fragment is not empty.
                sql_record_fetch = ""
            End If
            gridDataShow(ListViewQuery(sql_record_fetch, False))
        End If
    End Sub

    ''' <summary>
    ''' Either picker reruns the list with the filter from the last Enter press.
    ''' </summary>
    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp2.ValueChanged, dtp1.ValueChanged
        If FormOpening = True Then
            gridDataShow(ListViewQuery(sql_record_fetch, False))
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If New helper.common.Permission(Me.Tag).ReportPrint() = False Then Exit Sub
        ' Printing is skipped when the list is empty.
        If MetroGrid1.Rows.Count > 0 Then
            Dim worker As ComponentModel.DoWorkEventHandler = AddressOf LongRunningTask
            helper.common.Common.ShowWaitDialog(Me, worker)
        End If
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The body reads the pickers and opens the viewer, so it runs on the UI thread.
        Me.Invoke(Sub()
                      ' The report uses the filter from the last Enter press, so it matches the
                      ' rows on screen.
                      Dim dv As DataView = ListViewQuery(sql_record_fetch, True)
                      Dim r As helper.Viewer.Report
                      ' The checkbox only chooses between two report designs; both receive the
                      ' same rows.
                      If CheckBox1.Checked Then
                          r = New helper.Viewer.Report("fvMarket", Me.Text, "purchase_date_to_date_details") With {.selected_firm = _db.selected_firm}
                      Else
                          r = New helper.Viewer.Report("fvMarket", Me.Text, "purchase_date_to_date") With {.selected_firm = _db.selected_firm}
                      End If
                      r.Parameters(dv, Nothing)
                      ' Both dates go through CStr, so the text follows the machine's culture and
                      ' carries the time part, unlike the yyyy-MM-dd values used in the query.
                      r.SetParameterValue("tdate", CStr(dtp1.Value))
                      r.SetParameterValue("fdate", CStr(dtp2.Value))
                      r.SetParameterValue("rTitle", Me.Text)
                      ' The four expense captions come from stored settings, and the empty default
                      ' is passed when a caption is missing.
                      r.SetParameterValue("expenceLabel1", helper.common.Common.DefaultRefValue("Bill_Expence_1_Caption", ""))
                      r.SetParameterValue("expenceLabel2", helper.common.Common.DefaultRefValue("Bill_Expence_2_Caption", ""))
                      r.SetParameterValue("expenceLabel3", helper.common.Common.DefaultRefValue("Bill_Expence_3_Caption", ""))
                      r.SetParameterValue("expenceLabel4", helper.common.Common.DefaultRefValue("Bill_Expence_4_Caption", ""))
                      r.ShowView(False, False)
                  End Sub)
    End Sub
End Class
