' Lists active seller accounts for a chosen look-back period and prints them as a report. Load
' applies the shared theme, sets a 30-day default and fills the grid. The four radio buttons
' change the day offset and its label text, then refill the grid through PopulateView, which binds
' the DataView from fvMarket.ActiveAccountList and styles its columns. The print button hands
' LongRunningTask to a wait dialog, which copies the bound rows into tblsalesummery and opens one
' of two report layouts. sDays and sDaysText are shared by the grid fill and the report title.
Imports MetroFramework
Imports galrelin.helper.common

Public Class frmActiveVenderList
    ''' <summary>
    ''' Negative day count passed to ActiveAccountList. Load sets it to -30 before any query can
    ''' run, so the initial 1 is never used for a query.
    ''' </summary>
    Dim sDays As Integer = 1
    Dim sDaysText As String = Nothing
    Dim SaleStatus As Boolean = False
    ''' <summary>
    ''' Acts only as a readiness flag: PopulateView does nothing while it is Nothing, and only Load
    ''' sets it.
    ''' </summary>
    Dim SaleStatusText As String = Nothing
    Private ReadOnly UrduCellFont As New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
    Private Sub frmActiveVenderList_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.StyleManager = Common.StyleManager()
        Me.Theme = Common.Theme
        Button3.ForeColor = Common.ThemeBackColor
        Button5.ForeColor = Common.ThemeBackColor
        MetroRadioButton1.StyleManager = Common.StyleManager()
        MetroRadioButton2.StyleManager = Common.StyleManager()
        MetroRadioButton3.StyleManager = Common.StyleManager()
        MetroRadioButton4.StyleManager = Common.StyleManager()
        ' This default matches the MetroRadioButton3 and Label3 pair (30 days) that the radio
        ' handler sets.
        sDays = -30
        sDaysText = Label3.Text
        ' Setting this last opens the guard in PopulateView, so any radio CheckedChanged raised
        ' before Load leaves the grid untouched.
        SaleStatusText = " "
        PopulateView()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub MetroGrid1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellContentDoubleClick
        ' Both values come from the row of the first selected cell, not from e.RowIndex. Column 6
        ' holds the item list, shown as the message text, and column 1 holds the account name,
        ' used as the caption.
        Dim text As String = Trim(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(6).Value)
        Dim caption As String = Trim(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(1).Value)
        MetroMessageBox.Show(Me.MdiParent, text, caption, MessageBoxButtons.OK, MessageBoxIcon.Question, True)
    End Sub
    Private Sub PopulateView()
        ' And evaluates both sides; if either field is Nothing, the query is skipped entirely.
        If sDaysText IsNot Nothing And SaleStatusText IsNot Nothing Then
            Dim v As DataView = fvMarket.ActiveAccountList(sDays)

            ' On an empty result the grid and Label6 show the empty view.
            If v.Count > 0 Then
                ' The count is appended straight after the Urdu word with no separator, so 12 rows
                ' shows the word followed directly by 12.
                Label6.Text = "ریکارڈ" & v.Count
                MetroGrid1.DataSource = v
                With MetroGrid1
                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeColumns = False
                    .AllowUserToResizeRows = False
                    .RowHeadersVisible = False
                    .Columns(0).HeaderCell.Value = "کوڈ"
                    .Columns(1).HeaderCell.Value = "نام کھاتہ"
                    .Columns(5).HeaderCell.Value = "شہر"
                    .Columns(6).HeaderCell.Value = "اشیاء"
                    .Columns(7).HeaderCell.Value = "کمیشن"
                    .Columns(8).HeaderCell.Value = "واپسی"
                    .Columns(9).HeaderCell.Value = "بل رقم"
                    .Columns(10).HeaderCell.Value = "بقایا"
                    .Columns(0).Width = 60
                    .Columns(1).Width = 190
                    .Columns(5).Width = 100
                    .Columns(6).Width = 280
                    .Columns(7).Width = 100
                    .Columns(8).Width = 100
                    .Columns(9).Width = 100
                    .Columns(10).Width = 100
                    ' Columns 2 to 4 are hidden in the grid but remain in the bound DataView.
                    .Columns(2).Visible = False
                    .Columns(3).Visible = False
                    .Columns(4).Visible = False
                    ' N0 shows the amounts as whole numbers with the current culture's group
                    ' separators, so 12345.6 displays as 12,346.
                    .Columns(7).DefaultCellStyle.Format = "N0"
                    .Columns(8).DefaultCellStyle.Format = "N0"
                    .Columns(9).DefaultCellStyle.Format = "N0"
                    .Columns(10).DefaultCellStyle.Format = "N0"
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Font = UrduCellFont
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(5).DefaultCellStyle.Font = UrduCellFont
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(6).DefaultCellStyle.Font = UrduCellFont
                    ' The last column takes the remaining width, so the fixed widths above apply
                    ' only to the other visible columns.
                    .Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .StyleManager = Common.StyleManager()
                End With
            Else
                Label6.Text = "ریکارڈ" & v.Count
                MetroGrid1.DataSource = v
            End If
        End If
    End Sub

    Private Sub MetroRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles MetroRadioButton2.CheckedChanged, MetroRadioButton4.CheckedChanged, MetroRadioButton3.CheckedChanged, MetroRadioButton1.CheckedChanged
        Dim obj As MetroFramework.Controls.MetroRadioButton = sender
        Dim val As String = obj.Name
        'Changes Stock Availablity Days
        Select Case val
            ' Each button pairs a day offset with the label beside it, and that label text later
            ' goes into the report description.
            Case "MetroRadioButton1"
                sDays = -7
                sDaysText = Label1.Text
            Case "MetroRadioButton2"
                sDays = -15
                sDaysText = Label2.Text
            Case "MetroRadioButton3"
                sDays = -30
                sDaysText = Label3.Text
            Case "MetroRadioButton4"
                sDays = -90
                sDaysText = Label4.Text
        End Select
        'Reload Data
        PopulateView()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Printing is skipped when the grid has no rows, so the report never runs on an empty
        ' view.
        If MetroGrid1.RowCount > 0 Then
            Common.ShowWaitDialog(Me, AddressOf LongRunningTask)
        End If
    End Sub

    ''' <summary>
    ''' Prints the listed sellers two or three to a row (CheckBox2), through tblsalesummery as the
    ''' buyers' not-paid list does: code, name, address, city and balance of each seller.
    ''' </summary>
    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The whole body runs on the UI thread through Invoke because it reads the grid's
        ' DataSource and CheckBox2.
        Invoke(Sub()
                   ' The table is emptied first so the report sees only the rows written by this
                   ' run.
                   _db.RawExecuteCommand("TRUNCATE TABLE tblsalesummery;", False)

                   Dim tmpView As DataView = MetroGrid1.DataSource
                   Dim perRow As Integer = IIf(CheckBox2.Checked, 2, 3)
                   ' With 7 sellers at three per row, groups start at 0, 3 and 6. The last group
                   ' fills only slot 1 because the bound check skips slots past the end, and
                   ' SaveRow receives each group's first index.
                   For i As Integer = 0 To tmpView.Count - 1 Step perRow
                       Dim tmpRow As New AghraiMultiColumn
                       For c As Integer = 0 To perRow - 1
                           If i + c <= tmpView.Count - 1 Then
                               ' Slots are numbered from 1, and the fifth argument is 0 for every
                               ' seller.
                               tmpRow.setColumn(c + 1,
                                                tmpView(i + c).Item("AccID"),
                                                tmpView(i + c).Item("AcTitle").ToString(),
                                                tmpView(i + c).Item("Address"),
                                                tmpView(i + c).Item("City"),
                                                0,
                                                tmpView(i + c).Item("Balance"))
                           End If
                       Next
                       tmpRow.SaveRow(i)
                   Next

                   Dim rp As helper.Viewer.Report
                   If CheckBox2.Checked = True Then
                       ' The layout must match the per-row count chosen above, which is why it
                       ' repeats the CheckBox2 test.
                       rp = New helper.Viewer.Report("fvMarket", Text, "active_vender_list_2")
                   Else
                       rp = New helper.Viewer.Report("fvMarket", Text, "active_vender_list")
                   End If
                   rp.selected_firm = _db.selected_firm
                   ' The report data is read back from tblsalesummery rather than taken from the
                   ' grid.
                   rp.Parameters(_db.SQLtoDataView("SELECT * FROM tblsalesummery;", Nothing), Nothing)
                   ' sDaysText holds the label of the selected period and is embedded in the Urdu
                   ' description.
                   rp.SetParameterValue("proDesc", "فہرست فروخت کنندہ " & sDaysText & " جن کا مال فروخت ہوا۔")
                   rp.ShowView()
               End Sub)
    End Sub
End Class
