' Shows the account list in a grid and lets the user search, sort, open, print and maintain
' accounts. Each load queries tblaccounts into a fresh DataView held in current_dv and binds it to
' MetroGrid1. The sort in dvSort and the three filter fragments are kept in fields, so every
' reload applies them again. The load runs on form Load and again on every Activated event, so the
' grid refreshes whenever the form comes back to the front. The add, edit and delete buttons pass
' through a Permission check, open frmAccountsCreate, and reload the grid after an OK result.
Imports galrelin.helper.common

Public Class frmAccounts
    Private btnStatus As String
    ''' <summary>
    ''' Last sort expression chosen with the radio buttons; LoadData applies it to each new DataView
    ''' so a reload keeps the user's order. Empty means the SQL ORDER BY id order.
    ''' </summary>
    Private dvSort As String = ""
    Private Sub sDataLoad()
        Dim Sql As String = "SELECT tblAccounts.id, tblAccounts.actitle, tblAccounts.type, tblAccounts.Address, tblAccounts.City, " & _
                            " obalance AS cBalance, tblAccounts.actitleeng " & _
                            "FROM tblaccounts " & _
                            "ORDER BY tblAccounts.id"
        LoadData(Sql)
    End Sub

    Private Sub MetroGrid1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles MetroGrid1.CellFormatting
        ''''''''''''''''
        ' Colored Strings  
        '''''''''''''''' 
        Dim myBalance As Integer
        ' Column 5 is cBalance, from the SELECT column order in sDataLoad.
        If e.ColumnIndex = 5 Then 'Column number in which to check 
            If e.Value IsNot Nothing Then
                ' Val reads the leading number of the raw cell value, and assigning it to an
                ' Integer rounds it, so the sign test runs on the rounded balance.
                myBalance = Val(e.Value.ToString)
                If myBalance > 0 Then e.CellStyle.ForeColor = Color.DeepSkyBlue
                If myBalance < 0 Then e.CellStyle.ForeColor = Color.Tomato
                If myBalance = 0 Then e.CellStyle.ForeColor = Color.LightGray
            End If
        End If
    End Sub

    Private Sub frmAccounts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles Me.GotFocus
    End Sub

    Private Sub frmAccounts_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form is activated, for example after a dialog or another MDI child
        ' closes, so changes made elsewhere show up; LoadData applies the saved sort and filters
        ' again.
        sDataLoad()
    End Sub

    Private Sub frmAccounts_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = Common.StyleManager
        Me.MetroComboBox1.StyleManager = Me.StyleManager
        ' The type and city combos stay disabled and empty until their checkboxes are ticked in
        ' CheckBox_CheckedChanged.
        Me.MetroComboBox1.Enabled = False
        Me.MetroComboBox1.Text = Nothing
        Me.MetroComboBox2.StyleManager = Me.StyleManager
        Me.MetroComboBox2.Enabled = False
        Me.MetroComboBox2.Text = Nothing
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        Button4.ForeColor = Common.ThemeBackColor
        Button5.ForeColor = Common.ThemeBackColor
        Button6.ForeColor = Common.ThemeBackColor
        sDataLoad()
    End Sub
    Private Sub LoadData(Sql As String)
        ' Replaces the bound view on every call, so sort and filter live in fields rather than on
        ' the view.
        current_dv = _db.SQLtoDataView(Sql, Nothing)
        If Len(dvSort) > 0 Then current_dv.Sort = dvSort
        ' Must follow the new view's creation, because RowFilter is set on current_dv and the old
        ' view is dropped.
        dvFilter()
        With MetroGrid1
            .DataSource = current_dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .ShowCellToolTips = True
            ' Column indexes follow the SELECT order in sDataLoad: 0 id, 1 actitle, 2 type, 3
            ' Address, 4 City, 5 cBalance, 6 actitleeng; reordering the query would mislabel these
            ' columns.
            .Columns(0).HeaderCell.Value = "نمبر"
            .Columns(1).HeaderCell.Value = "کھاتہ کا نام"
            .Columns(1).Width = 250
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(2).HeaderCell.Value = "قسم"
            .Columns(2).Width = 130
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(3).HeaderCell.Value = "ایڈریس"
            .Columns(3).Width = 250
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(4).HeaderCell.Value = "شہر"
            .Columns(4).Width = 150
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(5).HeaderCell.Value = "بقایا"
            .Columns(5).Width = 150
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' Two-section .NET custom format: positive and zero values use the first prefix,
            ' negatives the second with the minus sign dropped, so 1500 and -1500 both show as
            ' 1,500 after different words.
            .Columns(5).DefaultCellStyle.Format = "جمع۔ #,0;بنام۔ #,0"
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

            ' Hidden, but it stays in the DataView, so the search filter can still match
            ' AcTitleEng.
            .Columns(6).Visible = False
            .StyleManager = Common.StyleManager
        End With
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Try
            dvSort = "id ASC"
            ' Sorting the live view reorders the grid at once, with no database query.
            current_dv.Sort = dvSort
        Catch ex As DataException
        End Try
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Try
            dvSort = "actitle ASC"
            current_dv.Sort = dvSort
        Catch ex As DataException
        End Try
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Try
            dvSort = "cBalance ASC"
            current_dv.Sort = dvSort
        Catch ex As DataException
        End Try
    End Sub

    Private Sub frmAccounts_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape from the form or the grid returns focus to the search box.
        If e.KeyCode = Keys.Escape Then TextBox1.Focus()
    End Sub
    Private Sub MetroGrid1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MetroGrid1.KeyDown
        If e.KeyCode = Keys.Escape Then TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If New Permission(Tag, 0)._new(True) Then
            Dim IsLastSave As String = Nothing
            ' Reopens the create dialog after every successful save so several accounts can be
            ' entered in a row; Cancel or any non-OK result ends the loop.
            Do
                Dim nac As New frmAccountsCreate
                nac.setParam("New", "نیا کھاتہ", "0")
                If Len(IsLastSave) > 0 Then
                    ' Preselects the category used in the previous save.
                    nac.setCategory(IsLastSave)
                End If
                If nac.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The combo text is read before Dispose, because the dialog's controls are
                    ' gone afterwards.
                    IsLastSave = nac.ComboBox1.Text
                    nac.Dispose()
                    sDataLoad()
                Else
                    nac.Dispose()
                    Exit Do
                End If
            Loop
        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The permission check runs before the selection check, so the permission call happens
        ' even when no row is selected.
        If New Permission(Tag, 0)._edit(True) Then
            If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub
            ' The account id comes from column 0 of the row holding the first selected cell.
            Dim id As String = Trim(CStr(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value))
            Dim nac As New frmAccountsCreate
            nac.setParam("Edit", "تبدیل", id)
            If nac.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                sDataLoad()
            End If
            nac.Dispose()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If New Permission(Tag, 0)._delete(True) Then
            If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub
            Dim id As String = Trim(CStr(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value))
            Dim nac As New frmAccountsCreate
            ' Delete uses the same dialog as edit, put into delete mode; the grid reloads only if
            ' the dialog returns OK.
            nac.setParam("Delete", "ڈیلیٹ", id)
            If nac.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                sDataLoad()
            End If
            nac.Dispose()
        End If
    End Sub

    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub
        ' Double-clicking the balance column opens the account's transaction view; any other
        ' column acts like the edit button, including its permission check.
        If e.ColumnIndex = 5 Then
            Dim frmAccountTranSubForm As New frmAccountTran
            frmAccountTranSubForm.Text = Trim(CStr(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(1).Value)) & "٭کھاتہ کی تفصیل"
            frmAccountTranSubForm.MdiParent = Me.MdiParent
            ' Opens as a child of the same MDI parent and fills it.
            frmAccountTranSubForm.Dock = DockStyle.Fill
            frmAccountTranSubForm.Show()
            ' The account id is given to the picker after Show.
            frmAccountTranSubForm.CtlAccountPicker1.id = Trim(CStr(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value))
        Else
            Button2_Click(sender, e)
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If New Permission(Tag, 0)._list(True) Then
            Dim frmAccountsListPrint As New frmAccountsListPrint
            Select Case frmAccountsListPrint.ShowDialog
                Case Windows.Forms.DialogResult.OK
                    ' "ALL" prints current_dv as it stands, so the report follows the grid's
                    ' active filter and sort.
                    If frmAccountsListPrint.ReportType = "ALL" Then
                        Common.ShowWaitDialog(Me, AddressOf LongRunningTask)
                    End If
                    If frmAccountsListPrint.ReportType = "NAMECHANGE" Then
                        Common.ShowWaitDialog(Me, AddressOf LongRunningTaskNameChange)
                    End If
            End Select
        End If
    End Sub
    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The handler has a DoWork signature, and its whole body is marshalled to the UI thread
        ' with Invoke, because it reads form state (current_dv) and shows a viewer window.
        Invoke(New Threading.ThreadStart(Sub()
                                             Dim ReportFile As String = Nothing
                                             Dim ListTitle As String = ""
                                             ListTitle = ListTitle & " کھاتہ جات کی فہرست"
                                             Dim rp As New helper.Viewer.Report("accounts", ListTitle, "accounts")
                                             rp.selected_firm = _db.selected_firm
                                             rp.Parameters(current_dv, ReportFile)
                                             rp.ShowView(False, False)
                                         End Sub))
    End Sub
    Private Sub LongRunningTaskNameChange(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Invoke(Sub()
                   ' Lists transactions whose PayDesc starts with a fixed Urdu prefix, joined to
                   ' their account, sorted by date ascending and then id descending within a date.
                   Dim dv As DataView = _db.SQLtoDataView("SELECT a.id,a.AcTitle,t.eDate,t.PayDesc FROM tbltransactionac t JOIN tblaccounts a ON a.id=t.Accid WHERE t.payDesc like N'پرانا نام%' order by t.edate,t.id DESC;", Nothing)
                   Dim ReportFile As String = Nothing
                   Dim ListTitle As String = ""
                   ListTitle = ListTitle & " کھاتہ جات کی فہرست"
                   Dim rp As New helper.Viewer.Report("accounts", ListTitle, "accounts_namechange")
                   rp.selected_firm = _db.selected_firm
                   rp.Parameters(dv, ReportFile)
                   rp.ShowView(False, False)
               End Sub)
    End Sub

#Region "Search Accounts"
    'account filter in MetroGrid
    Dim current_dv As New DataView
    Private _dvTitleFilter As String = ""
    Private _dvCityFilter As String = ""
    Private _dvTypeFilter As String = ""
    ''' <summary>
    ''' Joins the non-empty filter fragments with AND. Each fragment is wrapped in parentheses so
    ''' the OR terms of the search text stay grouped: for example (AcTitle LIKE ... OR City LIKE
    ''' ...) AND (City = 'X'). With no fragments the filter is cleared and all rows show.
    ''' </summary>
    Private Sub dvFilter()

        Dim filters As New List(Of String)
        If Len(_dvTitleFilter) > 0 Then filters.Add("(" + _dvTitleFilter + ")")
        If Len(_dvCityFilter) > 0 Then filters.Add("(" + _dvCityFilter + ")")
        If Len(_dvTypeFilter) > 0 Then filters.Add("(" + _dvTypeFilter + ")")

        Dim rf As String = String.Join(" AND ", filters.ToArray)
        If filters.Count > 0 Then
            current_dv.RowFilter = rf
        Else
            current_dv.RowFilter = String.Empty
        End If

    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Len(TextBox1.Text) > 0 Then
                ' Doubles single quotes and brackets wildcards and brackets, so they stay literal
                ' inside the filter expression.
                Dim searchText As String = System.Text.RegularExpressions.Regex.Replace(Replace(TextBox1.Text, "'", "''"), "[\[\]*%]", "[$0]")
                Dim eVal As String = "AcTitle LIKE '%" & searchText & "%' OR AcTitleEng LIKE '%" & searchText & "%' OR type LIKE '%" & searchText & "%' OR Address LIKE '%" & searchText & "%' OR City LIKE '%" & searchText & "%'"
                Try
                    ' Input that parses as a positive integer switches to an exact id match
                    ' instead: for example "42" gives " id =42". "0", "-3", "abc" or a number too
                    ' large for Integer raise or fail the test and keep the text search.
                    If Integer.Parse(Trim(TextBox1.Text)) > 0 Then
                        eVal = " id =" & Trim(TextBox1.Text)
                    End If
                Catch ex As FormatException
                Catch ex As OverflowException
                End Try
                _dvTitleFilter = eVal
            Else
                ' Pressing Enter on an empty box removes the text filter.
                _dvTitleFilter = Nothing
            End If
        ElseIf e.KeyCode = Keys.Down Then
            Me.MetroGrid1.Focus()
        End If
        ' Runs on every key, not only Enter, so the current fragments are applied again each time.
        Call dvFilter()
    End Sub

    Private Sub MetroComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MetroComboBox1.SelectedIndexChanged
        If Len(Trim(MetroComboBox1.Text)) > 0 Then
            ' Exact match on the chosen type; single quotes are doubled so the value stays one
            ' string literal.
            _dvTypeFilter = "Type = '" & Replace(MetroComboBox1.Text, "'", "''") & "'"
        Else
            _dvTypeFilter = Nothing
        End If
        Call dvFilter()
    End Sub
    Private Sub MetroComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MetroComboBox2.SelectedIndexChanged
        If Len(Trim(MetroComboBox2.Text)) > 0 Then
            ' Exact match on the chosen city, escaped the same way as the type filter.
            _dvCityFilter = "City = '" & Replace(MetroComboBox2.Text, "'", "''") & "'"
        Else
            _dvCityFilter = Nothing
        End If
        Call dvFilter()
    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged
        Dim chkbox As CheckBox = sender
        ' Ticking CheckBox1 turns on the city filter and fills the combo with each distinct
        ' non-empty city now in tblaccounts; no filter is set until a city is picked.
        If chkbox.Name = "CheckBox1" And chkbox.Checked = True Then
            MetroComboBox2.Enabled = True
            MetroComboBox2.Items.Clear()
            Dim dv As DataView = _db.SQLtoDataView("SELECT DISTINCT city FROM tblaccounts where city<>N''  ORDER BY City;", Nothing)
            For Each dvr As DataRowView In dv
                Dim dr As DataRow = dvr.Row
                MetroComboBox2.Items.Add(dr("City").ToString)
            Next
        ElseIf chkbox.Name = "CheckBox2" And chkbox.Checked = True Then
            ' Ticking CheckBox2 turns on the type filter, with choices taken from the title column
            ' of the AccountDefinition table that Common.xmlTableLoad returns.
            MetroComboBox1.Enabled = True
            MetroComboBox1.Items.Clear()
            Dim dtComboBox3 As DataTable = Common.xmlTableLoad("AccountDefinition", True)
            Dim dvComboBox3 As New DataView(dtComboBox3)
            For Each drvComboBox3 As DataRowView In dvComboBox3
                Dim type As String = drvComboBox3("title")
                MetroComboBox1.Items.Add(type)
            Next
        Else
            ' Unticking a box clears its filter fragment and empties and disables its combo, so
            ' dvFilter below shows the rows again.
            If chkbox.Checked = False Then
                If chkbox.Name = "CheckBox2" Then
                    _dvTypeFilter = Nothing
                    MetroComboBox1.Items.Clear()
                    MetroComboBox1.Text = Nothing
                    MetroComboBox1.Enabled = False
                Else
                    _dvCityFilter = Nothing
                    MetroComboBox2.Items.Clear()
                    MetroComboBox2.Text = Nothing
                    MetroComboBox2.Enabled = False
                End If
            End If
        End If
        Call dvFilter()
    End Sub
#End Region

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim acId As Integer = 0
        Try
            ' With no selected cell, SelectedCells(0) raises ArgumentOutOfRangeException. A blank
            ' or non-numeric id raises FormatException. Both are caught and leave acId at 0, as
            ' does an id of zero or less.
            Dim id As String = Trim(CStr(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value))
            If Integer.Parse(id) > 0 Then
                acId = Val(id)
            End If
        Catch ex As FormatException
        Catch ex As ArgumentOutOfRangeException
        End Try
        Common.DailyTaskReminderPopup(acId, Me)
    End Sub
End Class
