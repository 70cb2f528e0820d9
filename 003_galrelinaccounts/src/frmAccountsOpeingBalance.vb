' Lets the user pick an account type, lists every account of that type with its opening-balance
' entry, and saves each debit or credit typed into the grid as a two-entry voucher. Choosing a
' type in ComboBox1 loads the rows through LoadData, then rowSum totals columns 4 and 5 into
' TextBox1 and TextBox2. AfterEdit writes the voucher and recomputes those totals. Hidden columns
' 6 and 7 carry the ids of the two voucher entries, and a nonzero column 6 switches saving from
' "new" to "update". Button2 prints the same type's list from qryopeningbalance.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports galrelin.helper.dbcontroller
Public Class frmAccountsOpeingBalance

    Dim current_dv As New DataView
    Dim tSum As System.Threading.Thread
    Dim totalCredit As Double
    Dim totalDebit As Double

    ''' <summary>
    ''' Used as the voucher type and description prefix when saving; it is the same text as the type
    ''' filter in the query built in ComboBox1_SelectedIndexChanged, which is how saved entries come
    ''' back on reload.
    ''' </summary>
    Dim strType As String = "ابتدائی رقم"
    ''' <summary>
    ''' Fills the grid to the form's height and to its width less Panel1 and a 25-pixel margin.
    ''' </summary>
    Private Sub frmAccountOpeingBalance_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        C1FlexGrid1.Width = Me.Width - Panel1.Width - 25
        C1FlexGrid1.Height = Me.Height
        C1FlexGrid1.Top = 0
        C1FlexGrid1.Left = 1
        If C1FlexGrid1.Width > 800 Then

            C1FlexGrid1.ColHidden(2) = False

        End If
        If C1FlexGrid1.Width > 933 Then
            Dim w As Double
            ' Width beyond 933 is split evenly over columns 1 to 3; for example, a width of 1233
            ' gives w = 100, so the columns become 330, 330 and 220.
            w = ((C1FlexGrid1.Width - 933) / 3)

            C1FlexGrid1.ColWidth(1) = 230 + w
            C1FlexGrid1.ColWidth(2) = 230 + w
            C1FlexGrid1.ColWidth(3) = 120 + w
            C1FlexGrid1.ColHidden(2) = False


        End If

    End Sub
    Private Sub frmAccountOpeingBalance_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = galrelin.helper.common.Common.StyleManager
        Me.ComboBox1.StyleManager = Me.StyleManager
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button2.ForeColor = helper.common.Common.ThemeBackColor
        Me.ComboBox1.Items.Clear()
        ' The combo lists the title of each row of the AccountDefinition table, and that title is
        ' the account type the queries filter on.
        Dim dt As DataTable = helper.common.Common.xmlTableLoad("AccountDefinition", True)
        Dim dv As New DataView(dt)
        For Each r As DataRowView In dv
            Me.ComboBox1.Items.Add(CStr(r.Item("title")))
        Next


        With C1FlexGrid1
            .Rows = 0
            .Cols = 0
            .Refresh()
            .Rows = 1
            .Cols = 8
            .FixedRows = 1
            .ExtendLastCol = False
            .ColWidth(0) = 70
            .ColWidth(1) = 230
            .ColWidth(2) = 230

            .ColWidth(3) = 120
            .ColWidth(4) = 120
            .ColWidth(5) = 120

            .FixedAlignment(0) = AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(2) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(3) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(4) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(5) = AlignmentSettings.flexAlignLeftCenter

            .ColAlignment(0) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(3) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(4) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(5) = AlignmentSettings.flexAlignLeftCenter

            .ColFormat(0) = ""

            .AutoSizeCols(0, 1, 1)

            .TextMatrix(0, 0) = "کوڈ"
            .TextMatrix(0, 1) = "کھاتہ دار کا نام"
            .TextMatrix(0, 2) = "ایڈریس"

            .TextMatrix(0, 3) = "علاقہ"
            .TextMatrix(0, 4) = "جمع"
            .TextMatrix(0, 5) = "بنام"
            ' The keys name the bound query's columns; columns 6 and 7 stay hidden but hold the
            ' ids AfterEdit needs to update existing vouchers.
            .ColKey(0) = "aid"
            .ColKey(1) = "AcTitle"
            .ColKey(2) = "Address"
            .ColKey(3) = "City"
            .ColKey(4) = "Debit"
            .ColKey(5) = "Credit"
            .ColKey(6) = "tid"
            .ColKey(7) = "DocNo"
            .ColHidden(6) = True
            .ColHidden(7) = True

            .BackColorFixed = galrelin.helper.common.Common.ThemeBackColor
            .BackColorSel = galrelin.helper.common.Common.ThemeBackColor
        End With

        Button1.Font = UrduTextFontSize("btn-small", 0)
        Button2.Font = UrduTextFontSize("btn-small", 0)
    End Sub
    ''' <summary>
    ''' Repeats the resize widths so the columns fit as soon as data is first shown, then binds the
    ''' query result as the grid's data source.
    ''' </summary>
    Private Sub LoadData(ByVal Sql As String)
        If C1FlexGrid1.Width > 800 Then

            C1FlexGrid1.ColHidden(2) = False

        End If
        If C1FlexGrid1.Width > 933 Then
            Dim w As Double
            w = ((C1FlexGrid1.Width - 933) / 3)

            C1FlexGrid1.ColWidth(1) = 230 + w
            C1FlexGrid1.ColWidth(2) = 230 + w
            C1FlexGrid1.ColWidth(3) = 120 + w
            C1FlexGrid1.ColHidden(2) = False

        End If
        current_dv = New DataView
        current_dv = _db.SQLtoDataView(Sql, Nothing)
        C1FlexGrid1.SetDataBinding(current_dv, "", True)
    End Sub
    ''' <summary>
    ''' Row 0 is the header, so summing starts at row 1; Val turns empty or non-numeric cells into
    ''' 0, so rows without an opening entry add nothing.
    ''' </summary>
    Private Sub rowSum()
        totalDebit = 0
        totalCredit = 0
        For I As Integer = 1 To C1FlexGrid1.Rows - 1
            totalDebit = totalDebit + Val(C1FlexGrid1.TextMatrix(I, 4))
            totalCredit = totalCredit + Val(C1FlexGrid1.TextMatrix(I, 5))
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Loading the list needs edit permission for the form's Tag, because the grid that appears
        ' is editable.
        If Not New helper.common.Permission(CStr(Me.Tag), 0)._edit(True) Then
            Exit Sub
        End If
        Dim c As String
            ' Apostrophes are doubled and the N prefix keeps the type's Unicode text intact inside
            ' the SQL literal.
            c = "N'" & ComboBox1.Text.Replace("'", "''") & "'"

            C1FlexGrid1.Visible = True
            Button2.Enabled = True
        ' The LEFT JOIN keeps accounts that have no opening entry yet; their tid is empty, so
        ' AfterEdit treats them as new.
        LoadData("SELECT a.ID as aid, a.AcTitle, a.Address, a.City,t.Credit ,t.Debit ,t.id as tid,t.DocNo FROM tblAccounts a LEFT JOIN tbltransactionac t ON(a.id =t.AccID AND t.type=N'ابتدائی رقم') WHERE a.Type=" & c & " ORDER BY a.ID")
        rowSum()
        TextBox1.Text = totalDebit
        TextBox2.Text = totalCredit

        C1FlexGrid1.Focus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not New helper.common.Permission(CStr(Me.Tag), 0)._list(True) Then
            Exit Sub
        End If
        Dim eH As New DoWorkEventHandler(AddressOf Me.LongRunningTask)
        galrelin.helper.common.Common.ShowWaitDialog(Me, eH)
    End Sub
    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' The whole body runs through Me.Invoke, so reading the combo text and creating the report
        ' viewer happen on the form's UI thread.
        Me.Invoke(New MethodInvoker(Sub()

                                        Dim TITLE As String = "'" & Me.ComboBox1.Text & "'"
                                        TITLE = TITLE & "  کی ابتدائی رقوم کی فہرست "
                                        Dim objReport As New helper.Viewer.Report("accounts", TITLE, "accounts_opening_balance")
                                        objReport.selected_firm = _db.selected_firm

                                        objReport.Parameters(_db.SQLtoDataTables("SELECT * FROM qryopeningbalance where type=N'" & Me.ComboBox1.Text.Replace("'", "''") & "' ORDER BY ID", "OpeningBalance"), Nothing)
                                        objReport.ShowView(False, False)
                                    End Sub))


    End Sub

    Private Sub C1FlexGrid1_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGrid1.AfterEdit
        If e.Col = 1 Or e.Col = 2 Or e.Col = 3 Then

        End If
        ' Debit and credit are mutually exclusive per row: a positive amount in one column zeroes
        ' the other.
        If e.Col = 4 And Val(C1FlexGrid1.TextMatrix(e.Row, 4)) > 0 Then
            C1FlexGrid1.TextMatrix(e.Row, 5) = 0

        End If
        If e.Col = 5 And Val(C1FlexGrid1.TextMatrix(e.Row, 5)) > 0 Then
            C1FlexGrid1.TextMatrix(e.Row, 4) = 0
        End If
        If e.Col = 4 Or e.Col = 5 Then
            ' Saving happens when either amount is positive or the row already has a voucher, so
            ' clearing an existing entry still updates it, while a new row left at zero creates
            ' nothing.
            If Val(C1FlexGrid1.TextMatrix(e.Row, 4)) > 0 Or Val(C1FlexGrid1.TextMatrix(e.Row, 5)) > 0 Or Val(C1FlexGrid1.TextMatrix(e.Row, 6)) > 0 Then


                ' The amounts are held as Integer, so fractional input is rounded to a whole
                ' number before saving.
                Dim d As Integer = Val(C1FlexGrid1.TextMatrix(e.Row, 4))
                Dim c As Integer = Val(C1FlexGrid1.TextMatrix(e.Row, 5))

                Dim acCode As String = Me.C1FlexGrid1.TextMatrix(e.Row, 0)
                Dim branchName As String = Me.C1FlexGrid1.TextMatrix(e.Row, 1)
                Dim d1 As VoucherEntry = New VoucherEntry(Val(Me.C1FlexGrid1.TextMatrix(e.Row, 6)), acCode, strType, d, c)
                ' The counter-entry posts to account 80601, with a description built from the
                ' type, account code and name, and with the two amounts in the opposite argument
                ' order from d1.
                Dim c1 As VoucherEntry = New VoucherEntry(Val(Me.C1FlexGrid1.TextMatrix(e.Row, 7)), "80601", strType & " " & acCode & " " & branchName, c, d)

                ' The code is compared numerically. For example, account 10005 with debit 500 gets
                ' c1.Debit 500 as well, instead of the swapped amounts.
                If acCode < 19999 Then
                    c1.Debit = d
                    c1.Credit = c
                End If
                ' A positive tid means the row already has a voucher, so it is updated rather than
                ' created again.
                If Val(C1FlexGrid1.TextMatrix(e.Row, 6)) > 0 Then
                    _db.Voucher("update", Now.Date.ToString("yyyy-MM-dd"), strType, "", d1, c1)
                Else
                    Dim id As Integer = _db.Voucher("new", Now.Date.ToString("yyyy-MM-dd"), strType, "", d1, c1)
                    ' The returned id and id + 1 are stored in the hidden columns, so the next
                    ' edit of this row takes the update path.
                    Me.C1FlexGrid1.TextMatrix(e.Row, 6) = id
                    Me.C1FlexGrid1.TextMatrix(e.Row, 7) = id + 1
                End If
            End If
        End If
        rowSum()
        TextBox1.Text = totalDebit
        TextBox2.Text = totalCredit
        ' Moves the cursor down one row after each edit so amounts can be keyed in one after
        ' another.
        If e.Row < C1FlexGrid1.Rows - 1 Then
            C1FlexGrid1.Row = e.Row + 1
        End If
    End Sub

    ''' <summary>
    ''' Columns 0 to 3 show account details; starting an edit there moves the selection to the debit
    ''' column of the same row.
    ''' </summary>
    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        If C1FlexGrid1.Rows > 1 Then
            If e.Col <= 3 Then
                Me.C1FlexGrid1.Select(e.Row, 4)
                Me.C1FlexGrid1.Col = 4
            End If

        End If
    End Sub

End Class
