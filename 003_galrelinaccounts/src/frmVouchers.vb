' Lists vouchers of one type from tbltransactionac joined to tblaccounts in a grid, filtered by an
' optional date range and by either a transaction id or an account id typed into the two search
' boxes, and opens frmVouchersInput to add, change or delete an entry. Each refresh goes through
' ListViewQuery, which builds the SQL, starts the fetch stopwatch and stores the query, and then
' gridDataShow, which binds the result, labels the columns, fills the totals and stops the
' stopwatch. The caller must set AccountStrType and the other account properties before the form
' loads, because Load builds the base filter from them. The stored query is run again when the
' report is printed.
Imports Galrelin.Helper
Imports galrelin.Helper.common
Partial Public Class frmVouchers
    'account picker
    Private ListType1 As String = Nothing
    ''' <summary>
    ''' These picker values are only held here and copied unchanged onto every frmVouchersInput this
    ''' form opens.
    ''' </summary>
    Private ListType2 As String = Nothing
    ''' <summary>
    ''' Voucher type; it goes into every query's WHERE clause and into dialog and report titles, so
    ''' it must be set through AccountStrType before Load.
    ''' </summary>
    Private strType As String = Nothing
    Private Text1 As String = Nothing
    Private Text2 As String = Nothing
    Private Title1 As String = Nothing
    Private Title2 As String = Nothing
    Private Account_Id1 As String = Nothing
    Private Account_Id2 As String = Nothing

    ''' <summary>
    ''' Transaction id and document number of the last grid row entered; edit and delete need
    ''' Edit_id to be above zero, and the values stay set after the grid reloads.
    ''' </summary>
    Private Edit_id As String
    Private Edit_DocNo As String

    ''' <summary>
    ''' Base filter that keeps account ids strictly between the two bounds; Load may clear it or
    ''' prefix it, depending on strType.
    ''' </summary>
    Private default_sql_record_fetch As String = " AND (c.AccID>11000 AND c.AccID<80000)"
    ''' <summary>
    ''' Filter currently in force from the search boxes; it is reused to refresh the grid after
    ''' adding, editing or deleting.
    ''' </summary>
    Private sql_record_fetch As String
    ''' <summary>
    ''' Holds the full SQL of the last fetch, which LongRunningTask runs again to fill the report.
    ''' </summary>
    Private report_filter_where As String 'report ka filter value

    Private account_search_box As New ctlAccountSearch

    ''' <summary>
    ''' Started in ListViewQuery and stopped in gridDataShow, so the elapsed time covers both the
    ''' query and the grid binding.
    ''' </summary>
    Private RecordFetchTime As New System.Diagnostics.Stopwatch

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub frmVouchers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the shared theme to the form, its buttons and the two date pickers.
        Me.StyleManager = Common.StyleManager
        Button4.ForeColor = Common.ThemeBackColor
        Button5.ForeColor = Common.ThemeBackColor
        Button6.ForeColor = Common.ThemeBackColor
        Button7.ForeColor = Common.ThemeBackColor
        Button8.ForeColor = Common.ThemeBackColor

        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor
        MaskedTextBox1.Focus()
        DataGridView1.DataSource = Nothing
        Dim dToday As Date = Now.Date
        ' The start date goes back by a day count read from a stored setting; with a setting of 7
        ' it is seven days before today, and an empty setting gives Val of 0, so the range starts
        ' today.
        dtp1.Value = dToday.AddDays(-Val(Common.DefaultRefValue("defalt_lits_prev_days", "")))
        dtp2.Value = dToday

        ' For this type the base filter is dropped, so every account is listed.
        If strType = "جنرل" Then
            default_sql_record_fetch = Nothing
        End If
        ' For this type Account_Id1 is excluded ahead of the range filter; with an id of 12345 the
        ' filter becomes "AND c.AccID<>12345 AND (c.AccID>11000 AND c.AccID<80000)".
        If strType = "نوٹ" Then
            default_sql_record_fetch = "AND c.AccID<>" & Account_Id1 & default_sql_record_fetch
        End If

        sql_record_fetch = default_sql_record_fetch
        gridDataShow(ListViewQuery(default_sql_record_fetch))
        ' Set last so that assigning the date values above does not trigger a reload through
        ' dtp1_ValueChanged.
        FormOpening = True
    End Sub
    ''' <summary>
    ''' Binds a view that must have the nine columns of ListViewQuery's SELECT in that order,
    ''' because headers, widths and visibility are set by position.
    ''' </summary>
    Private Sub gridDataShow(ByVal dv As DataView)
        With DataGridView1
            .DataSource = dv
            .Columns(0).HeaderText = "تاریخ"
            .Columns(1).HeaderText = "اندراج نمبر"
            .Columns(2).HeaderText = "حوالہ نمبر"
            .Columns(3).HeaderText = "کھاتہ نمبر"
            .Columns(4).HeaderText = "کھاتہ کی تفصیل"
            .Columns(5).HeaderText = "اندراج کی تفصیل"
            .Columns(6).HeaderText = "جمع رقم"
            .Columns(7).HeaderText = "بنام رقم"

            .Columns(0).Width = 100
            .Columns(1).Width = 75
            .Columns(2).Width = 75
            .Columns(3).Width = 75
            .Columns(4).Width = 170
            .Columns(5).Width = 200
            .Columns(6).Width = 120
            .Columns(7).Width = 120

            ' Hides DocNo and Type; DocNo is still read by name in RowEnter.
            .Columns(2).Visible = False
            .Columns(8).Visible = False
            .Columns(4).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 16, Drawing.FontStyle.Regular)
            .Columns(5).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 16, Drawing.FontStyle.Regular)

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .StyleManager = Common.StyleManager
        End With
        ' Totals are summed over the whole underlying table; on an empty result Compute returns
        ' DBNull, whose text gives Val of 0, so the totals show 0.
        txtTotalDebit.Text = FormatNumber(Val(dv.Table.Compute("Sum(Debit)", "").ToString), 0)
        txtTotalCredit.Text = FormatNumber(Val(dv.Table.Compute("Sum(Credit)", "").ToString), 0)
        txtTotalRows.Text = FormatNumber(dv.Count, 0)
        ' Must follow a ListViewQuery call, which restarts the stopwatch.
        RecordFetchTime.Stop()
        txtTotalTime.Text = FormatNumber(RecordFetchTime.ElapsedMilliseconds / 1000, 3)
    End Sub

    ''' <summary>
    ''' Builds the query from the type, the date pickers and lastWhere, and returns the rows ordered
    ''' by date and then id.
    ''' </summary>
    Private Function ListViewQuery(ByVal lastWhere As String) As DataView
        RecordFetchTime = New System.Diagnostics.Stopwatch
        RecordFetchTime.Start()
        Dim where As String = ""

        ' Only the start picker checked gives a single-day filter, both checked give an inclusive
        ' range, and an unchecked start picker gives no date filter at all, even when the end
        ' picker is checked.
        If dtp1.Checked And dtp2.Checked = False Then
            where = "AND c.eDate={d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'}"
        End If

        If dtp1.Checked And dtp2.Checked Then
            where = "AND (c.eDate BETWEEN {d'" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'} AND {d'" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'})"
        End If
        ' Soft-deleted rows are left out by treating a null IsDeleted as 0; the aliases tid and
        ' DocNo are the names RowEnter reads.
        Dim q As String = "SELECT FORMAT(c.eDate, 'dd/MM/yyyy') as eDate, c.ID as tid, c.DocNo, c.AccID as id, a.AcTitle, c.PayDesc, c.Debit, c.Credit, c.Type " & _
        "FROM tblaccounts AS a INNER JOIN tbltransactionac AS c ON a.ID = c.AccID " & _
        "WHERE ((c.Type=N'" & strType & "') AND Coalesce(IsDeleted, 0) = 0) " & where & lastWhere & " ORDER BY c.eDate,c.id"
        report_filter_where = q 'report variable
        Return _db.SQLtoDataView(q, Nothing)
    End Function

    Private Sub MaskedTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaskedTextBox1.KeyPress
        ' On Enter, this box filters by transaction id and clears the account box, so only one
        ' search applies at a time.
        If Asc(e.KeyChar) = 13 Then
            MaskedTextBox2.Text = ""
            ' Empty or non-numeric text gives Val of 0, which brings back the base filter.
            If Val(Trim(MaskedTextBox1.Text)) > 0 Then
                DataGridView1.DataSource = Nothing
                sql_record_fetch = IIf(Val(Trim(MaskedTextBox1.Text)) > 0, " AND c.id=" & Trim(MaskedTextBox1.Text), default_sql_record_fetch)
                gridDataShow(ListViewQuery(sql_record_fetch))
            Else
                sql_record_fetch = default_sql_record_fetch
                gridDataShow(ListViewQuery(default_sql_record_fetch))
            End If
        End If
    End Sub

    Private Sub MaskedTextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaskedTextBox2.KeyPress
        ' On Enter, this box filters by account id and clears the transaction box.
        If Asc(e.KeyChar) = 13 Then
            MaskedTextBox1.Text = ""
            If Val(Trim(MaskedTextBox2.Text)) > 0 Then
                DataGridView1.DataSource = Nothing
                sql_record_fetch = IIf(Val(Trim(MaskedTextBox2.Text)) > 0, " AND c.AccID=" & Trim(MaskedTextBox2.Text), default_sql_record_fetch)
                gridDataShow(ListViewQuery(sql_record_fetch))
            Else
                sql_record_fetch = default_sql_record_fetch
                gridDataShow(ListViewQuery(default_sql_record_fetch))
            End If

        End If
    End Sub
    Private FormOpening As Boolean = False
    ''' <summary>
    ''' Handles both date pickers and reloads with the base filter, so any search-box filter is
    ''' dropped when a date changes.
    ''' </summary>
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged, dtp2.ValueChanged
        If FormOpening = True Then
            gridDataShow(ListViewQuery(default_sql_record_fetch))
        End If
    End Sub

    ''' <summary>
    ''' Records the entered row's ids for the edit and delete buttons.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        Edit_id = DataGridView1.Rows(e.RowIndex).Cells("tid").Value
        Edit_DocNo = DataGridView1.Rows(e.RowIndex).Cells("DocNo").Value
    End Sub

    ''' <summary>
    ''' Double-clicking the new-entry button opens the edit dialog for the selected row, as Button6
    ''' does.
    ''' </summary>
    Private Sub Button8_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.DoubleClick
        Button6_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Opens the entry dialog in new mode and keeps reopening it while it returns OK with
    ''' SaveStatusForReopenForm set; any other result ends the loop, and the grid then refreshes
    ''' once with the current filter.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim UserPermission As New Permission(Me.Tag, 0)
        If Not UserPermission._new(True) Then Exit Sub

        Do
            Dim t As New frmVouchersInput
            t.setParam("New", strType & "-نئی رسید", strType, 1)
            t.AccountListType1 = AccountListType1
            t.AccountListType2 = AccountListType2
            t.AccountStrType = AccountStrType
            t.AccountText1 = AccountText1
            t.AccountText2 = AccountText2
            t.AccountTitle1 = AccountTitle1
            t.AccountTitle2 = AccountTitle2
            t.AccountId2 = AccountId2
            t.AccountId1 = AccountId1
            t.CtlAccountPicker1.Focus()
            If t.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                If t.SaveStatusForReopenForm Then
                    t.Dispose()
                Else
                    t.Dispose()
                    Exit Do
                End If
            Else
                t.Dispose()
                Exit Do
            End If
        Loop
        gridDataShow(ListViewQuery(sql_record_fetch))
    End Sub
    ''' <summary>
    ''' Edit mode needs the permission check to pass and a row to have been entered; the grid
    ''' refreshes only when the dialog returns OK.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim UserPermission As New Permission(Me.Tag, 0)
        If Not UserPermission._edit(True) Then Exit Sub

        If Val(Edit_id) > 0 Then
            Dim t As New frmVouchersInput
            t.setParam("update", strType & "-رسید تبدیلی", strType, 1)
            t.AccountListType1 = AccountListType1
            t.AccountListType2 = AccountListType2
            t.AccountStrType = AccountStrType
            t.AccountText1 = AccountText1
            t.AccountText2 = AccountText2
            t.AccountTitle1 = AccountTitle1
            t.AccountTitle2 = AccountTitle2
            t.AccountId2 = AccountId2
            t.AccountId1 = AccountId1

            t.AccountEditId = Edit_id
            t.AccountEditDocNo = Edit_DocNo
            If t.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                gridDataShow(ListViewQuery(sql_record_fetch))
            End If
        Else
            MetroFramework.MetroMessageBox.Show(Me.MdiParent, "برائے مہربانی فہرست میں سے ریکارڈ سلیکٹ کریں", "ریکارڈ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Warning, True)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as editing, but the dialog opens in Delete mode.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim UserPermission As New Permission(Me.Tag, 0)
        If Not UserPermission._delete(True) Then Exit Sub

        If Val(Edit_id) > 0 Then
            Dim t As New frmVouchersInput
            t.setParam("Delete", strType & "-رسید ڈلیٹ", strType, 1)
            t.AccountListType1 = AccountListType1
            t.AccountListType2 = AccountListType2
            t.AccountStrType = AccountStrType
            t.AccountText1 = AccountText1
            t.AccountText2 = AccountText2
            t.AccountTitle1 = AccountTitle1
            t.AccountTitle2 = AccountTitle2
            t.AccountId2 = AccountId2
            t.AccountId1 = AccountId1

            t.AccountEditId = Edit_id
            t.AccountEditDocNo = Edit_DocNo
            If t.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                gridDataShow(ListViewQuery(sql_record_fetch))
            End If
        Else
            MetroFramework.MetroMessageBox.Show(Me.MdiParent, "برائے مہربانی فہرست میں سے ریکارڈ سلیکٹ کریں", "ریکارڈ سلیکٹ نہیں", MessageBoxButtons.OK, MessageBoxIcon.Warning, True)
        End If
    End Sub

    ''' <summary>
    ''' After the list permission check, the report is built through LongRunningTask while
    ''' Common.ShowWaitDialog shows a wait dialog.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim UserPermission As New Permission(Me.Tag, 0)
        If Not UserPermission._list(True) Then Exit Sub

        Dim d As New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        Common.ShowWaitDialog(Me, d)

    End Sub
    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As ComponentModel.DoWorkEventArgs)
        ' All the work is sent to the UI thread with Invoke, because it reads the search box, the
        ' date pickers and the form's fields.
        Me.Invoke(Sub()
                      Dim printReportTitle1 As String = Nothing
                      Dim printReportTitle2 As String = Nothing
                      Dim printTitle As String = Nothing
                      ' A number in the account box gives account-based titles; otherwise the
                      ' titles describe the date range, each date part appearing only when its
                      ' picker is checked.
                      If Val(Trim(MaskedTextBox2.Text)) > 0 Then
                          printReportTitle1 = "کھاتہ دار کے حساب سے"
                          printReportTitle2 = "کھاتہ نمبر  " & Trim(MaskedTextBox2.Text) & IIf(dtp1.Checked, "  اور تاریخ  " & dtp1.Value.Date.ToString("yyyy-MM-dd"), "") & IIf(dtp2.Checked, " سے " & dtp2.Value.Date.ToString("yyyy-MM-dd") & " تاریخ تک ", "") & "کھاتہ میں " & strType & " کی تفصیل"
                      Else
                          printReportTitle1 = "تاریخ کے حساب سے"
                          printReportTitle2 = IIf(dtp1.Checked, "تاریخ  " & dtp1.Value.Date.ToString("yyyy-MM-dd"), "") & IIf(dtp2.Checked, " سے " & dtp2.Value.Date.ToString("yyyy-MM-dd") & " تاریخ تک ", "") & strType & " تفصیل"
                      End If
                      printReportTitle1 &= " " & strType & " کی تفصل "

                      'Create and show report
                      Dim rpt As New Helper.Viewer.Report("accounts", printReportTitle1, "accounts_tran_cr_dr")
                      rpt.selected_firm = _db.selected_firm
                      ' Runs the SQL of the last fetch again, so the report matches the last grid
                      ' load, not later changes to the pickers.
                      rpt.Parameters(_db.SQLtoDataTables(report_filter_where, Nothing), Nothing)
                      rpt.SetParameterValue("rTitle", printReportTitle1)
                      rpt.SetParameterValue("rsubTitle", printReportTitle2)
                      rpt.ShowView(False, False)
                  End Sub)
    End Sub


    Property AccountListType1() As String
        Get
            Return ListType1
        End Get
        Set(ByVal Value As String)
            ListType1 = Value
        End Set
    End Property
    Property AccountListType2() As String
        Get
            Return ListType2
        End Get
        Set(ByVal Value As String)
            ListType2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Backs strType, which Load reads; setting it after the form has loaded does not rebuild the
    ''' base filter.
    ''' </summary>
    Property AccountStrType() As String
        Get
            Return strType
        End Get
        Set(ByVal Value As String)
            strType = Value
        End Set
    End Property
    Property AccountText1() As String
        Get
            Return Text1
        End Get
        Set(ByVal Value As String)
            Text1 = Value
        End Set
    End Property
    Property AccountText2() As String
        Get
            Return Text2
        End Get
        Set(ByVal Value As String)
            Text2 = Value
        End Set
    End Property
    Property AccountTitle1() As String
        Get
            Return Title1
        End Get
        Set(ByVal Value As String)
            Title1 = Value
        End Set
    End Property

    Property AccountTitle2() As String
        Get
            Return Title2
        End Get
        Set(ByVal Value As String)
            Title2 = Value
        End Set
    End Property
    ''' <summary>
    ''' Load reads this id to exclude one account for one of the voucher types, so it must be set
    ''' before the form loads.
    ''' </summary>
    Property AccountId1() As String
        Get
            Return Account_Id1
        End Get
        Set(ByVal Value As String)
            Account_Id1 = Value
        End Set
    End Property
    Property AccountId2() As String
        Get
            Return Account_Id2
        End Get
        Set(ByVal Value As String)
            Account_Id2 = Value
        End Set
    End Property
End Class
