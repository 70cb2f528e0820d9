' Collects several payments in one grid and posts each filled row as its own voucher against a
' cash account. Load builds a six-column grid (code, account name, balance, description, amount,
' hidden) and fills the notebook group list, then starts Timer1, whose single tick sizes the
' columns and totals the amounts. AfterEdit pads typed codes, looks up the account, rejects
' duplicate codes, appends a fresh row once the last one is complete and keeps TextBox1 equal to
' the sum of column 4. AfterRowColChange moves the cursor past columns 1 and 2. Button1 checks
' permission and runs LongRunningTask behind a wait dialog to write the vouchers.
Imports C1.Win.C1FlexGrid.Classic
Imports galrelin.helper.common
Imports galrelin.helper.dbcontroller
Public Class frmMultiTran_Payment
    ''' <summary>
    ''' Passed as the voucher type argument of every voucher that LongRunningTask writes.
    ''' </summary>
    Dim strType As String = "ادائیگی"

    ''' <summary>
    ''' Closes the form without saving; rows still in the grid are discarded.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Disables itself first so this runs once after Load, once the form and grid have their sizes.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        AccountDataSetLoad()
        TextBox1.Text = Nothing
        ' Row 0 is the fixed header, so the sum starts at row 1; Val turns blank or non-numeric
        ' amounts into 0.
        For iRow As Integer = 1 To C1FlexGridClassic1.Rows - 1
            TextBox1.Text = Val(TextBox1.Text) + Val(C1FlexGridClassic1.TextMatrix(iRow, 4))
        Next iRow
    End Sub
    ''' <summary>
    ''' Widens the four visible data columns when the grid is wide enough; below 801 pixels the
    ''' widths set in Load stay.
    ''' </summary>
    Private Sub AccountDataSetLoad()
        If C1FlexGridClassic1.Width > 800 Then
            C1FlexGridClassic1.ColWidth(1) = 250
            C1FlexGridClassic1.ColWidth(2) = 120
            C1FlexGridClassic1.ColWidth(3) = 300
            C1FlexGridClassic1.ColWidth(4) = 120
        End If
        If C1FlexGridClassic1.Width > 933 Then
            ' Spreads the width beyond 933 evenly over columns 1 to 3 while the amount column
            ' stays at 120, e.g. width 1233 gives Diff 100 and widths 350, 220, 400, 120.
            Dim Diff As Double = (C1FlexGridClassic1.Width - 933) / 3
            C1FlexGridClassic1.ColWidth(1) = 250 + (Diff)
            C1FlexGridClassic1.ColWidth(2) = 120 + Diff
            C1FlexGridClassic1.ColWidth(3) = 300 + Diff
            C1FlexGridClassic1.ColWidth(4) = 120
        End If
        C1FlexGridClassic1.Focus()
        ' Selects the first data row so typing can start at once.
        C1FlexGridClassic1.IsSelected(1) = True
    End Sub

    Private Sub frmMultiTran_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = Common.StyleManager()

        Button1.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        ComboBox1.Style = Common.Style
        ' The single search box is a child of this form so CellButtonClick can centre it over the
        ' grid.
        Me.Controls.Add(account_search_box)
        With C1FlexGridClassic1
            ' Resetting to zero rows and columns clears any earlier content before the grid is
            ' rebuilt with one header row and one empty data row.
            .Rows = 0
            .Cols = 0
            .Refresh()
            .Rows = 2
            .Cols = 6
            .FixedRows = 1
            .FixedCols = 0
            .ColWidth(0) = 75
            .ColWidth(1) = 200
            .ColWidth(2) = 120
            .ColWidth(3) = 220
            .ColWidth(4) = 100
            .FixedAlignment(0) = AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(2) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(3) = AlignmentSettings.flexAlignLeftCenter
            .FixedAlignment(4) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(0) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(2) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(3) = AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(4) = AlignmentSettings.flexAlignLeftCenter

            .TextMatrix(0, 0) = "کوڈ نمبر"
            .TextMatrix(0, 1) = "کھاتہ کا نام"
            .TextMatrix(0, 2) = "بقایا"
            .TextMatrix(0, 3) = "رقم منتقلی کی تفصیل"
            ' The first data row starts with the default description that AfterEdit also uses.
            .TextMatrix(1, 3) = "رقم وصول کی "
            .TextMatrix(0, 4) = "بنام رقم"

            ' Column 5 is created but hidden and is never read or written here.
            .ColHidden(5) = True
            ' An ellipsis combo list gives column 1 a cell button, which raises CellButtonClick to
            ' open the account search.
            .ColComboList(1) = "..."
            .BackColorFixed = Common.ThemeBackColor
            .BackColorSel = Common.ThemeBackColor
        End With

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup1", ""))
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup2", ""))
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup3", ""))
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup4", ""))
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup5", ""))
        ComboBox1.Items.Add(Common.DefaultRefValue("NoteBookNameGroup6", ""))
        ' Builds the key from the stored default group number, e.g. "3" gives NoteBookNameGroup3,
        ' so the preselected text matches the third item added above.
        ComboBox1.Text = Common.DefaultRefValue("NoteBookNameGroup" & Trim(Common.DefaultRefValue("default_group_number", "")), "")
        Timer1.Enabled = True
    End Sub
    Private Sub frmMultiTran_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The grid fills the form height and the width left beside Panel1, less a 25 pixel margin.
        C1FlexGridClassic1.Width = Me.Width - Panel1.Width - 25
        C1FlexGridClassic1.Height = Me.Height
        C1FlexGridClassic1.Top = 0
        C1FlexGridClassic1.Left = 1
    End Sub
    ''' <summary>
    ''' Runs after each cell edit; the code, account name and amount columns drive which rows exist
    ''' and what TextBox1 shows.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        Dim AcCodeLen As String
        If e.Col = 0 Then
            AcCodeLen = Nothing
            ' Pads a short code to five characters: "7" becomes "20007", "45" becomes "20045",
            ' "123" becomes "20123" and "1234" becomes "51234"; any other length is left as typed.
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 1 Then AcCodeLen = "2000"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 2 Then AcCodeLen = "200"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 3 Then AcCodeLen = "20"
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 4 Then AcCodeLen = "5"
            C1FlexGridClassic1.TextMatrix(e.Row, 0) = AcCodeLen & Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))
            ' Looks up the account for the padded code and fills column 1 from it.
            Common.FlexGridPickAccount(C1FlexGridClassic1, "Payable Receivable PayableReceivable", 1)
        End If

        ' A non-empty code equal to the code on any other data row counts as a duplicate; blank
        ' codes never match.
        Dim iDuplicate As Integer = 0
        If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then
            For Inti As Integer = 1 To C1FlexGridClassic1.Rows - 1
                If Not e.Row = Inti Then
                    If C1FlexGridClassic1.TextMatrix(e.Row, 0) = C1FlexGridClassic1.TextMatrix(Inti, 0) Then
                        iDuplicate = 1
                    End If
                End If
            Next
        End If

        ' A duplicate empties the whole edited row and stops, so nothing below runs and TextBox1
        ' is not recomputed.
        If iDuplicate = 1 Then
            C1FlexGridClassic1.TextMatrix(e.Row, 0) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 1) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 2) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 3) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 4) = Nothing
            Exit Sub
        Else
            ' Adds a new row only when the edited row is the last one and has a code, an account
            ' name, a positive amount and a description; the new row gets the default description.
            If C1FlexGridClassic1.Rows = e.Row + 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then
                C1FlexGridClassic1.Rows = C1FlexGridClassic1.Rows + 1
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Rows - 1, 3) = "رقم وصول کی "
            ElseIf C1FlexGridClassic1.Rows = e.Row + 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) = 0 Then
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 3) = "رقم وصول کی "
                C1FlexGridClassic1.Rows = C1FlexGridClassic1.Rows + 1
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Rows - 1, 3) = "رقم وصول کی "
            End If
            ' Any row that reaches here with a blank or whitespace-only description gets the
            ' default text.
            If Not Len(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 3))) > 0 Then C1FlexGridClassic1.TextMatrix(e.Row, 3) = "رقم وصول کی "

            ' Without both a code and an account name, the description and amount are cleared, so
            ' an amount cannot stay on a row with no account.
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 Then
            Else
                C1FlexGridClassic1.TextMatrix(e.Row, 3) = ""
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = ""
            End If

            ' Recomputes the total from every data row, as the timer tick does, so TextBox1
            ' follows each edit.
            TextBox1.Text = Nothing
            For iRow As Integer = 1 To C1FlexGridClassic1.Rows - 1
                TextBox1.Text = Val(TextBox1.Text) + Val(C1FlexGridClassic1.TextMatrix(iRow, 4))
            Next iRow

            ' After a code is entered the cursor jumps straight to the amount column.
            If e.Col = 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then C1FlexGridClassic1.Col = 4
            If e.Col = 3 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) = 0 Then C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 3) = "رقم وصول کی "
            If e.Col = 3 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then C1FlexGridClassic1.Col = 4

            ' A positive amount moves the cursor to the code column of the next row, which the
            ' checks above will already have created for a complete last row.
            If e.Col = 4 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And C1FlexGridClassic1.Rows > e.Row Then
                C1FlexGridClassic1.Row = e.Row + 1
                C1FlexGridClassic1.Col = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Centres the shared search box in the form, points it at this grid and loads payable and
    ''' receivable accounts for column 1.
    ''' </summary>
    Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick
        With account_search_box
            .SetBounds(CInt((ClientSize.Width - account_search_box.Width) / 2), CInt((ClientSize.Height - account_search_box.Height) / 2), 0, 0, BoundsSpecified.Location)
            .AxVsFlexGrid = C1FlexGridClassic1
            .ListType = "Payable Receivable PayableReceivable"
            .DataLoad(1)
        End With
    End Sub
    ''' <summary>
    ''' Moving left from column 3 or 2 lands on column 0, and moving right from column 0 or 1 lands
    ''' on column 3, so the name and balance columns are skipped.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles C1FlexGridClassic1.AfterRowColChange
        If e.OldRange.c1 = 3 And e.NewRange.c1 = 2 Then
            C1FlexGridClassic1.Col = 0
        End If
        If e.OldRange.c1 = 2 And e.NewRange.c1 = 1 Then
            C1FlexGridClassic1.Col = 0
        End If
        If e.OldRange.c1 = 0 And e.NewRange.c1 = 1 Then
            C1FlexGridClassic1.Col = 3
        End If
        If e.OldRange.c1 = 1 And e.NewRange.c1 = 2 Then
            C1FlexGridClassic1.Col = 3
        End If
    End Sub

    ''' <summary>
    ''' One instance for the form's lifetime, reused by every cell button click.
    ''' </summary>
    Private account_search_box As New helper.ctlAccountSearch
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Saving requires the new-record permission for this form's Tag; if it is refused nothing
        ' is written.
        Dim perm As Permission = New Permission(Me.Tag, 0)
        If Not perm._new(True) Then Exit Sub
        Common.ShowWaitDialog(Me, AddressOf Me.LongRunningTask)
    End Sub
    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the whole save on the UI thread because it reads and writes grid cells and
        ' ComboBox1; the calling thread blocks until it returns.
        Me.Invoke(Sub()
                      Dim Inti As Integer
                      Dim iTotalAdd As Integer = 0
                      Dim iTotalAddRupees As Integer = 0
                      ' A missing, zero or non-numeric setting makes Val return 0, and the code
                      ' then falls back to account 10001.
                      Dim iAccountCashCode As Integer = Val(Common.DefaultRefValue("Payment_cash_account", ""))
                      If iAccountCashCode > 0 Then
                      Else : iAccountCashCode = "10001"
                      End If
                      ' Rows with a non-numeric or zero code, or an amount that is not positive,
                      ' are skipped silently.
                      For Inti = 1 To C1FlexGridClassic1.Rows - 1
                          If Val(C1FlexGridClassic1.TextMatrix(Inti, 0)) > 0 And Val(C1FlexGridClassic1.TextMatrix(Inti, 4)) > 0 Then
                              ' Fills a blank description before it is written into the voucher.
                              If Not Len(C1FlexGridClassic1.TextMatrix(Inti, 3)) > 0 Then C1FlexGridClassic1.TextMatrix(Inti, 3) = "رقم وصول کی "
                              ' Writes one voucher per row dated today, with two entries carrying
                              ' the same amount: one on the row's account with its description,
                              ' one on the cash account with a fixed text followed by the account
                              ' name.
                              AccModule._db.Voucher("new", Now.Date.ToString("yyyy-MM-dd"), strType, ComboBox1.Text,
                                          New VoucherEntry(0,
                                                           Val(C1FlexGridClassic1.TextMatrix(Inti, 0)),
                                                           C1FlexGridClassic1.TextMatrix(Inti, 3),
                                                           0,
                                                           Val(C1FlexGridClassic1.TextMatrix(Inti, 4))),
                                          New VoucherEntry(0,
                                                           iAccountCashCode,
                                                           "رقوم ادا کی " & C1FlexGridClassic1.TextMatrix(Inti, 1),
                                                           0,
                                                           Val(C1FlexGridClassic1.TextMatrix(Inti, 4))))
                              ' Running totals of money and entries feed the confirmation message.
                              iTotalAddRupees = iTotalAddRupees + Val(C1FlexGridClassic1.TextMatrix(Inti, 4))
                              iTotalAdd = iTotalAdd + 1
                          End If
                      Next Inti

                      ' The form is disposed only after at least one voucher was written;
                      ' otherwise it stays open with no message.
                      If iTotalAdd > 0 Then
                          MetroFramework.MetroMessageBox.Show(Me.MdiParent, iTotalAddRupees & " روپے" & iTotalAdd & "انٹری ریکارڈ سے ادا ہوئے۔ ", "روزانہ ادائیگیاں محفوظ ہو چکی ہیں۔", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                          Me.Dispose()
                      End If
                  End Sub)
    End Sub

End Class
