' The sales of one notebook group for a date range, listed and printable.
''' <summary>
''' Each sale is saved with the name of its notebook group (EntryGroup, one of the settings
''' NoteBookNameGroup1-6). The list shows the sale lines of the chosen group.
''' </summary>
Public Class frmGroupSaleDetails
    ''' <summary>
    ''' Restarted in ListViewQuery and stopped in gridDataShow, so the time shown covers both the
    ''' query and the grid binding.
    ''' </summary>
    Dim RecordFetchTime As Stopwatch = New Stopwatch()
    ''' <summary>
    ''' Stays False while Load sets the pickers and the group box, so those changes do not each
    ''' trigger a query. Filter_Changed acts only after the first list is shown.
    ''' </summary>
    Dim FormOpening As Boolean = False

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub frmGroupSaleDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = helper.common.Common.StyleManager
        Button4.ForeColor = helper.common.Common.ThemeBackColor
        Button5.ForeColor = helper.common.Common.ThemeBackColor
        ComboBox1.Style = helper.common.Common.Style
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = helper.common.Common.ThemeBackColor

        ' The start date goes back by the number of days in the setting: "7" gives today minus 7
        ' days.
        dtp1.Value = Today.AddDays(-Val(helper.common.Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = Today

        ' The six group names; groups left unnamed in the settings are not offered.
        ComboBox1.Items.Clear()
        ' Blank names are skipped, so a group's position in the box need not match its number.
        For i As Integer = 1 To 6
            Dim groupName As String = helper.common.Common.DefaultRefValue("NoteBookNameGroup" & i, "")
            If Len(Trim(groupName)) > 0 Then ComboBox1.Items.Add(groupName)
        Next
        ' Starts on the default group, the one new sales are entered in.
        ComboBox1.Text = helper.common.Common.DefaultRefValue("NoteBookNameGroup" & Trim(helper.common.Common.DefaultRefValue("default_group_number", "")), "")

        gridDataShow(ListViewQuery(False))
        FormOpening = True
    End Sub

    ''' <summary>
    ''' Sale lines of the date range; the group is applied as a row filter on the result.
    ''' </summary>
    Private Function ListViewQuery(forReport As Boolean) As DataView
        RecordFetchTime = New Stopwatch()
        RecordFetchTime.Start()
        Dim DateCriteria As String = ""
        ' Only dtp1 checked gives that single day. Both checked give the range. With dtp1
        ' unchecked, no date condition is added and dtp2 is ignored.
        If dtp1.Checked = True And dtp2.Checked = False Then
            DateCriteria = " AND eDate=@1"
        End If
        If dtp1.Checked = True And dtp2.Checked = True Then
            DateCriteria = " AND (eDate BETWEEN @1 AND @2)"
        End If

        Dim cmd As SqlClient.SqlCommand
        If forReport Then
            cmd = _db.getConnectionCommand("SELECT * FROM QrySaleDetails WHERE 1=1" & DateCriteria)
        Else
            ' gridDataShow addresses columns by position (0 eDate through 14 EntryGroup), so
            ' reordering this select list shifts the headers, widths and formats. The report query
            ' returns every column, unordered.
            cmd = _db.getConnectionCommand("SELECT FORMAT(eDate, 'dd/MM/yyyy') as eDate, ID, vID, VenderName, iID, pTitle, Packing, CustomerID, AcTitle, Qty, Rate, CommAmount, TotlaAmount, RecivedAmount, EntryGroup FROM QrySaleDetails WHERE 1=1" & DateCriteria & " ORDER BY ID DESC")
        End If
        ' Dates are passed as yyyy-MM-dd text.
        If dtp1.Checked = True Then cmd.Parameters.AddWithValue("@1", dtp1.Value.Date.ToString("yyyy-MM-dd"))
        If dtp1.Checked = True And dtp2.Checked = True Then cmd.Parameters.AddWithValue("@2", dtp2.Value.Date.ToString("yyyy-MM-dd"))
        Dim dv As DataView = _db.SQLtoDataView(cmd, If(forReport, "fvsale_date_to_date", Nothing))
        ' The group is filtered on the client, so the query returns the lines of every group in
        ' the range. The match is exact on the trimmed name, with quotes doubled: A'B becomes
        ' 'A''B'.
        dv.RowFilter = "EntryGroup='" & Trim(ComboBox1.Text).Replace("'", "''") & "'"
        Return dv
    End Function

    Private Sub gridDataShow(ByVal dv As DataView)
        ' The commission label from the settings is prefixed to the header of column 11.
        Dim SalecommText As String = helper.common.Common.DefaultRefValue("SalecommText", "")
        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            .Columns(0).HeaderCell.Value = "تاریخ"
            .Columns(1).HeaderCell.Value = "اندراج"
            .Columns(2).HeaderCell.Value = "کھاتہ"
            .Columns(3).HeaderCell.Value = "فروخت کنندہ"
            .Columns(5).HeaderCell.Value = "اشیاء"
            .Columns(6).HeaderCell.Value = ""
            .Columns(7).HeaderCell.Value = "کھاتہ"
            .Columns(8).HeaderCell.Value = "خرید کنندہ"
            .Columns(9).HeaderCell.Value = "تعداد/مقدار"
            .Columns(10).HeaderCell.Value = "قیمت"
            .Columns(11).HeaderCell.Value = SalecommText & " رقم"
            .Columns(12).HeaderCell.Value = "میزان"
            .Columns(13).HeaderCell.Value = "وصول رقم"

            .Columns(0).Width = 100
            .Columns(1).Width = 60
            .Columns(2).Width = 60
            .Columns(3).Width = 150
            .Columns(5).Width = 70
            .Columns(6).Width = 50
            .Columns(7).Width = 60
            .Columns(8).Width = 150
            .Columns(9).Width = 80
            .Columns(10).Width = 70
            .Columns(11).Width = 70
            .Columns(12).Width = 90
            ' The item code and the group itself are the same on every row.
            .Columns(4).Visible = False
            .Columns(14).Visible = False

            ' N0 shows whole numbers with group separators, e.g. 12500 as 12,500.
            .Columns(10).DefaultCellStyle.Format = "N0"
            .Columns(11).DefaultCellStyle.Format = "N0"
            .Columns(12).DefaultCellStyle.Format = "N0"
            .Columns(13).DefaultCellStyle.Format = "N0"
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(6).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(8).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            ' Column 13 takes the width left over, since column 14 is hidden.
            .Columns(13).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager
        End With

        RecordFetchTime.Stop()
        ' Seconds with three decimals: 1234 ms shows as 1.234.
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        ' Counted after the RowFilter, so only the chosen group's rows are counted.
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
    End Sub

    Private Sub Filter_Changed(sender As Object, e As EventArgs) Handles dtp2.ValueChanged, dtp1.ValueChanged, ComboBox1.SelectedIndexChanged
        If FormOpening = True Then
            ' Each date or group change queries again; the filter is not just reapplied to the
            ' current view.
            gridDataShow(ListViewQuery(False))
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If New helper.common.Permission(Me.Tag).ReportPrint() = False Then Exit Sub
        ' An empty group name would match only lines whose EntryGroup equals the empty string, so
        ' printing asks for a group first.
        If Len(Trim(ComboBox1.Text)) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "گروپ کا انتخاب کریں۔", "گروپ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Exit Sub
        End If
        ' Printing is skipped when the list is empty.
        If MetroGrid1.Rows.Count > 0 Then
            Dim worker As ComponentModel.DoWorkEventHandler = AddressOf LongRunningTask
            helper.common.Common.ShowWaitDialog(Me, worker)
        End If
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The body reads the pickers and opens the viewer, so it runs on the UI thread.
        Me.Invoke(Sub()
                      Dim r As New helper.Viewer.Report("fvMarket", Me.Text, "sale_date_to_date") With {.selected_firm = _db.selected_firm}
                      ' The report runs the query again with the same pickers and group filter, so
                      ' it prints the same lines as the list.
                      r.Parameters(ListViewQuery(True), Nothing)
                      ' Both picker values are passed even when a picker is unchecked, although
                      ' the query then ignored that date.
                      r.SetParameterValue("tdate", dtp1.Value)
                      r.SetParameterValue("fdate", dtp2.Value)
                      r.SetParameterValue("rTitle", Me.Text)
                      r.SetParameterValue("commName", helper.common.Common.DefaultRefValue("SalecommText", ""))
                      ' The report receives the group name in GroupSaleDetails1 and an empty
                      ' GroupSaleDetails2.
                      r.SetParameterValue("GroupSaleDetails1", Trim(ComboBox1.Text))
                      r.SetParameterValue("GroupSaleDetails2", "")
                      r.ShowView(False, False)
                  End Sub)
    End Sub
End Class
