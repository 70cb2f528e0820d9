' Lists customers whose purchases in a chosen period have not been fully paid for, and prints them
' as a multi-column report. The radio buttons pick a day offset and the check box picks a
' sale-status flag. Each change stores the choice in form fields and calls PopulateView, which
' queries ReportNotProperRecoveryList, then binds and formats MetroGrid1. Load sets a 30-day
' default, so the first query runs there. Button5 packs the bound view into AghraiMultiColumn rows
' and opens a report read from tblsalesummery. Button6 and a grid double-click pass the selected
' account code to a reminder popup.
Imports galrelin.helper.Viewer
Imports MetroFramework
Imports MetroFramework.Controls

Public Class frmCustomerListNotRecived

    ''' <summary>
    ''' Re-queries with the current sDays and SaleStatus and rebinds the grid, and runs after every
    ''' filter change. The guard needs both label texts to be non-Nothing, so nothing is queried
    ''' until both a period and a sale status have been recorded, as Load does.
    ''' </summary>
    Sub PopulateView()
        If Not sDaysText Is Nothing And Not SaleStatusText Is Nothing Then
            Dim tmpView As DataView = ReportNotProperRecoveryList(sDays, SaleStatus)

            ' When the query returns no rows, the grid is bound to the empty view and Label6
            ' shows a count of 0.
            If tmpView.Count > 0 Then
                ' The count is appended straight after the caption with no separator.
                Label6.Text = "ریکارڈ" & tmpView.Count

                MetroGrid1.DataSource = tmpView

                With MetroGrid1

                    .AllowUserToAddRows = False
                    .AllowUserToDeleteRows = False
                    .AllowUserToOrderColumns = False
                    .AllowUserToResizeColumns = False
                    .AllowUserToResizeRows = False
                    .RowHeadersVisible = False

                    ' Formatting addresses columns by position, so it depends on the query
                    ' returning its columns in this order. Column 0 also holds the account code
                    ' that Button6 and the double-click handler read.
                    .Columns(0).HeaderCell.Value = "کوڈ"
                    .Columns(1).HeaderCell.Value = "نام کھاتہ"
                    .Columns(5).HeaderCell.Value = "شہر"

                    .Columns(6).HeaderCell.Value = "بقایا بنام رقم"
                    .Columns(7).HeaderCell.Value = "خرید#"
                    .Columns(8).HeaderCell.Value = "خرید رقم"
                    .Columns(9).HeaderCell.Value = "وصولی#"
                    .Columns(10).HeaderCell.Value = "وصولی رقم"
                    .Columns(11).HeaderCell.Value = "%"
                    .Columns(0).Width = 60
                    .Columns(1).Width = 180
                    .Columns(5).Width = 130

                    .Columns(6).Width = 110
                    .Columns(7).Width = 50
                    .Columns(8).Width = 110
                    .Columns(9).Width = 50
                    .Columns(10).Width = 110
                    .Columns(11).Width = 40


                    ' These columns are hidden from the grid but stay in the bound DataView.
                    .Columns(2).Visible = False
                    .Columns(3).Visible = False
                    .Columns(4).Visible = False

                    ' N0 shows the amount columns with group separators and no decimals, e.g.
                    ' 125000 shows as 125,000.
                    .Columns(6).DefaultCellStyle.Format = "N0"
                    .Columns(8).DefaultCellStyle.Format = "N0"
                    .Columns(10).DefaultCellStyle.Format = "N0"

                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)


                    ' Column 10 takes up whatever width the fixed columns leave.
                    .Columns(10).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .StyleManager = helper.common.Common.StyleManager
                End With
            Else
                Label6.Text = "ریکارڈ" & tmpView.Count
                MetroGrid1.DataSource = tmpView
            End If
        End If


    End Sub

    ''' <summary>
    ''' Negative day offset passed to ReportNotProperRecoveryList; the initial 1 is replaced by -30
    ''' in Load before any query runs.
    ''' </summary>
    Dim sDays As Integer = 1
    ''' <summary>
    ''' Label text of the chosen period; it gates PopulateView and is also inserted into the printed
    ''' report description.
    ''' </summary>
    Dim sDaysText As String = Nothing

    Dim SaleStatus As Boolean = False
    ''' <summary>
    ''' Used only to gate PopulateView. Unchecking sets it to a single space rather than Nothing, so
    ''' the query still runs.
    ''' </summary>
    Dim SaleStatusText As String = Nothing
    Private Sub MetroCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles MetroCheckBox1.CheckedChanged
        If MetroCheckBox1.Checked Then
            SaleStatus = True
            SaleStatusText = Label5.Text
        Else
            SaleStatus = False
            SaleStatusText = " "
        End If

        PopulateView()
    End Sub

    Private Sub MetroRadioButton_CheckedChanged(
       sender As Object,
       e As EventArgs) Handles MetroRadioButton1.CheckedChanged, MetroRadioButton2.CheckedChanged, MetroRadioButton3.CheckedChanged, MetroRadioButton4.CheckedChanged

        ' All four radio buttons share this handler, and the control name picks the offset, e.g.
        ' MetroRadioButton3 gives -30 paired with Label3's text.
        Dim rb As MetroRadioButton = DirectCast(sender, MetroRadioButton)
        Select Case rb.Name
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

        PopulateView()
    End Sub

    ''' <summary>
    ''' Applies the shared theme, then sets the 30-day default (the same offset as
    ''' MetroRadioButton3) and a blank sale status, so the first PopulateView passes its guard.
    ''' </summary>
    Private Sub frmCustomerListNotRecived_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = helper.common.Common.StyleManager
        Theme = helper.common.Common.Theme
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        Button5.ForeColor = helper.common.Common.ThemeBackColor
        Button6.ForeColor = helper.common.Common.ThemeBackColor
        MetroRadioButton1.StyleManager = helper.common.Common.StyleManager
        MetroRadioButton2.StyleManager = helper.common.Common.StyleManager
        MetroRadioButton3.StyleManager = helper.common.Common.StyleManager
        MetroRadioButton4.StyleManager = helper.common.Common.StyleManager
        MetroCheckBox1.StyleManager = helper.common.Common.StyleManager

        sDays = -30
        sDaysText = Label3.Text
        SaleStatusText = " "
        PopulateView()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Printing starts only when the grid has rows; LongRunningTask is handed to the wait
        ' dialog as a DoWork handler.
        If MetroGrid1.RowCount > 0 Then
            helper.common.Common.ShowWaitDialog(Me, AddressOf LongRunningTask)
        End If
    End Sub

    Private Sub LongRunningTask(
   sender As Object,
   e As System.ComponentModel.DoWorkEventArgs)

        ' Invoke runs the whole body on the UI thread, which it needs because it reads the grid
        ' and the check boxes.
        Invoke(Sub()
                   ' Emptied first so that rows from an earlier print are not in the table the
                   ' report reads below.
                   _db.RawExecuteCommand("TRUNCATE TABLE tblsalesummery;", False)

                   ' This is the DataView bound by PopulateView, so the print matches the grid's
                   ' current filter.
                   Dim tmpView As DataView = MetroGrid1.DataSource


                   Dim rp As Object
                   If tmpView.Count > 0 Then

                       If CheckBox2.Checked = True Then

                           ' With CheckBox2, each AghraiMultiColumn holds records i and i+1 in
                           ' slots 1 and 2, and SaveRow gets i, the index of the row's first
                           ' record.
                           For i As Integer = 0 To tmpView.Count - 1 Step 2

                               Dim prt As String = Nothing
                               Dim tmpRow As New AghraiMultiColumn

                               Dim getPer As String = Nothing
                               If CheckBox1.Checked = True Then
                                   ' With CheckBox1 the title suffix is received minus sale
                                   ' amount, e.g. 5000 received and 8000 sold gives "(-3000)".
                                   ' Subtraction binds tighter than &, so the difference is
                                   ' computed before concatenation. OrElse keeps the <= 0
                                   ' comparison away from DBNull.
                                   getPer = IIf(IsDBNull(tmpView(i).Item("Percentage")) OrElse tmpView(i).Item("Percentage") <= 0, "", "(" & Val(tmpView(i).Item("RecivedAmount").ToString) - Val(tmpView(i).Item("SaleAmount").ToString) & ")")

                               Else
                                   ' Otherwise the suffix is the percentage, e.g. 40 gives
                                   ' "(40%)". A null or non-positive Percentage gives no suffix in
                                   ' either mode.
                                   getPer = IIf(IsDBNull(tmpView(i).Item("Percentage")) OrElse tmpView(i).Item("Percentage") <= 0, "", "(" & tmpView(i).Item("Percentage") & "%)")

                               End If

                               prt = tmpView(i).Item("AcTitle") & getPer

                               ' Slot arguments in order: account ID, title with suffix, address,
                               ' city, a literal 0, and cBalance.
                               tmpRow.setColumn(1,
                                       tmpView(i).Item("AccID"),
                                       prt,
                                                tmpView(i).Item("Address"),
                                                tmpView(i).Item("City"),
                                                0,
                                                tmpView(i).Item("cBalance")
                                                )

                               ' The last pass can have fewer records than slots. For example,
                               ' with 5 records i runs 0, 2, 4, and the row at 4 fills only slot
                               ' 1.
                               If (i + 1 > tmpView.Count - 1) = False Then

                                   If CheckBox1.Checked = True Then
                                       getPer = IIf(IsDBNull(tmpView(i + 1).Item("Percentage")) OrElse tmpView(i + 1).Item("Percentage") <= 0, "", "(" & Val(tmpView(i + 1).Item("RecivedAmount").ToString) - Val(tmpView(i + 1).Item("SaleAmount").ToString) & ")")

                                   Else
                                       getPer = IIf(IsDBNull(tmpView(i + 1).Item("Percentage")) OrElse tmpView(i + 1).Item("Percentage") <= 0, "", "(" & tmpView(i + 1).Item("Percentage") & "%)")

                                   End If
                                   prt = tmpView(i + 1).Item("AcTitle") & getPer

                                   tmpRow.setColumn(2,
                                         tmpView(i + 1).Item("AccID"),
                                         prt,
                                                    tmpView(i + 1).Item("Address"),
                                                    tmpView(i + 1).Item("City"),
                                                    0,
tmpView(i + 1).Item("cBalance"))
                               End If

                               tmpRow.SaveRow(i)
                           Next

                       Else
                           ' Three records per row. For example, with 7 records i runs 0, 3, 6,
                           ' and the last row fills only slot 1.
                           For i As Integer = 0 To tmpView.Count - 1 Step 3

                               Dim prt As String = Nothing
                               Dim tmpRow As New AghraiMultiColumn

                               Dim getPer As String = Nothing
                               If CheckBox1.Checked = True Then
                                   getPer = IIf(IsDBNull(tmpView(i).Item("Percentage")) OrElse tmpView(i).Item("Percentage") <= 0, "", "(" & Val(tmpView(i).Item("RecivedAmount").ToString) - Val(tmpView(i).Item("SaleAmount").ToString) & ")")

                               Else
                                   getPer = IIf(IsDBNull(tmpView(i).Item("Percentage")) OrElse tmpView(i).Item("Percentage") <= 0, "", "(" & tmpView(i).Item("Percentage") & "%)")

                               End If

                               prt = tmpView(i).Item("AcTitle") & getPer

                               tmpRow.setColumn(1,
                                       tmpView(i).Item("AccID"),
                                       prt,
                                                tmpView(i).Item("Address"),
                                                tmpView(i).Item("City"),
                                                0,
                                                tmpView(i).Item("cBalance")
                                                )

                               If (i + 1 > tmpView.Count - 1) = False Then

                                   If CheckBox1.Checked = True Then
                                       getPer = IIf(IsDBNull(tmpView(i + 1).Item("Percentage")) OrElse tmpView(i + 1).Item("Percentage") <= 0, "", "(" & Val(tmpView(i + 1).Item("RecivedAmount").ToString) - Val(tmpView(i + 1).Item("SaleAmount").ToString) & ")")

                                   Else
                                       getPer = IIf(IsDBNull(tmpView(i + 1).Item("Percentage")) OrElse tmpView(i + 1).Item("Percentage") <= 0, "", "(" & tmpView(i + 1).Item("Percentage") & "%)")

                                   End If
                                   prt = tmpView(i + 1).Item("AcTitle") & getPer

                                   tmpRow.setColumn(2,
                                         tmpView(i + 1).Item("AccID"),
                                         prt,
                                                    tmpView(i + 1).Item("Address"),
                                                    tmpView(i + 1).Item("City"),
                                                    0,
tmpView(i + 1).Item("cBalance"))
                               End If

                               ' Slot 3 is filled only when record i+2 exists.
                               If (i + 2 > tmpView.Count - 1) = False Then

                                   If CheckBox1.Checked = True Then
                                       getPer = IIf(IsDBNull(tmpView(i + 2).Item("Percentage")) OrElse tmpView(i + 2).Item("Percentage") <= 0, "", "(" & Val(tmpView(i + 2).Item("RecivedAmount").ToString) - Val(tmpView(i + 2).Item("SaleAmount").ToString) & ")")

                                   Else
                                       getPer = IIf(IsDBNull(tmpView(i + 2).Item("Percentage")) OrElse tmpView(i + 2).Item("Percentage") <= 0, "", "(" & tmpView(i + 2).Item("Percentage") & "%)")

                                   End If
                                   prt = tmpView(i + 2).Item("AcTitle") & getPer

                                   tmpRow.setColumn(3,
                                         tmpView(i + 2).Item("AccID"),
                                         prt,
                                                    tmpView(i + 2).Item("Address"),
                                                    tmpView(i + 2).Item("City"),
                                                    0,
tmpView(i + 2).Item("cBalance"))
                               End If

                               tmpRow.SaveRow(i)
                           Next
                       End If
                   End If

                   ' The report name follows the same CheckBox2 choice as the packing above, so
                   ' the layout and the report must stay in step.
                   If CheckBox2.Checked = True Then
                       rp = New Report("fvMarket", Text, "recovery_not_recived_2")
                   Else
                       rp = New Report("fvMarket", Text, "recovery_not_recived")

                   End If

                   ' rp is declared As Object, so these members are bound late, and a misspelt
                   ' name fails only at run time.
                   rp.selected_firm = _db.selected_firm

                   ' The report's data is whatever tblsalesummery holds after the packing loop.
                   rp.Parameters(
                    _db.SQLtoDataView("SELECT * FROM tblsalesummery;", Nothing),
                    Nothing)

                   ' The proDesc text embeds sDaysText, the label of the chosen period.
                   rp.SetParameterValue("proDesc", "فہرست خرید کنندہ " & sDaysText & " رقم جمع نہ کروائی ہو۔مال لیا ہو پوری رقم نہ دی ہو۔")

                   rp.ShowView()

               End Sub)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Close()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' code stays 0 when the selected cell cannot be read or parsed, and the popup still opens
        ' with 0.
        Dim code As Integer = 0
        Try
            ' Trim turns a Nothing cell into an empty string, which Int32.Parse rejects with
            ' FormatException. With no selected cell, SelectedCells(0) raises
            ' ArgumentOutOfRangeException. Both cases leave code at 0.
            Dim ss = Trim(CType(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value, String))
            If Int32.Parse(ss) > 0 Then
                code = Val(ss)
            End If
        Catch ex As FormatException
        Catch ex As ArgumentOutOfRangeException
        End Try

        helper.common.Common.DailyTaskReminderPopup(code, Me)

    End Sub

    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        Dim code As Integer = 0
        Try
            ' Uses the selected cell's row rather than e.RowIndex, with the same parsing and
            ' fallback to 0 as Button6.
            Dim ss = Trim(CType(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value, String))
            If Int32.Parse(ss) > 0 Then
                code = Val(ss)
            End If
        Catch ex As FormatException
        Catch ex As ArgumentOutOfRangeException
        End Try

        helper.common.Common.DailyTaskReminderPopup(code, Me)
    End Sub
End Class
