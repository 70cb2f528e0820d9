' A data-entry form that records several cash receipts at once, one grid row per account, and
' posts each filled row as a two-line voucher. Load builds the grid and starts a one-shot timer
' that sizes columns and computes the total. While editing, AfterEdit pads account codes, rejects
' duplicate codes, appends rows, checks each amount against the hidden balance column and keeps
' the total in TextBox1. AfterRowColChange steers the cursor past the name and balance columns.
' Button1 checks permission, then runs LongRunningTask under a wait dialog, and it writes one
' voucher per valid row.
Imports galrelin.helper.common
Imports galrelin.helper.dbcontroller
Imports galrelin.helper
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports MetroFramework
Public Class frmMultiTran_Recived
    ''' <summary>
    ''' Passed as the voucher type argument to every _db.Voucher call in LongRunningTask.
    ''' </summary>
    Private strType As String = "وصولی"
    ''' <summary>
    ''' Added to the form's controls in Load and re-centred over the form each time a grid cell
    ''' button is clicked.
    ''' </summary>
    Private account_search_box As New ctlAccountSearch

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Disables itself first, so it runs once after Load returns. It then sums column 4 of every
    ''' data row, from row 1 on, skipping header row 0.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        AccountDataSetLoad()
        TextBox1.Text = Nothing
        For i1 As Integer = 1 To C1FlexGridClassic1.Rows - 1
            TextBox1.Text = Val(TextBox1.Text) + Val(C1FlexGridClassic1.TextMatrix(i1, 4))
        Next
    End Sub

    ''' <summary>
    ''' Widths between 801 and 933 get fixed values. Above 933, the surplus is split evenly over
    ''' columns 1 to 3. For example, width 1233 gives i = 100 and widths 350, 220, 400 and 120.
    ''' </summary>
    Private Sub AccountDataSetLoad()
        If C1FlexGridClassic1.Width > 800 Then
            C1FlexGridClassic1.ColWidth(1) = 250
            C1FlexGridClassic1.ColWidth(2) = 120
            C1FlexGridClassic1.ColWidth(3) = 300
            C1FlexGridClassic1.ColWidth(4) = 120
        End If
        If C1FlexGridClassic1.Width > 933 Then
            Dim i As Double = (C1FlexGridClassic1.Width - 933) / 3
            C1FlexGridClassic1.ColWidth(1) = 250 + i
            C1FlexGridClassic1.ColWidth(2) = 120 + i
            C1FlexGridClassic1.ColWidth(3) = 300 + i
            C1FlexGridClassic1.ColWidth(4) = 120
        End If

        C1FlexGridClassic1.Focus()

        C1FlexGridClassic1.IsSelected(1) = True
    End Sub


    ''' <summary>
    ''' The grid is rebuilt with one fixed header row and one blank data row. Column 5 is hidden and
    ''' is read as the account's balance by the amount check in AfterEdit.
    ''' </summary>
    Private Sub frmMultiTran_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.StyleManager = Common.StyleManager

        Button1.ForeColor = ThemeBackColor
        Button3.ForeColor = ThemeBackColor
        ComboBox1.Style = Common.Style

        Me.Controls.Add(account_search_box)
        With C1FlexGridClassic1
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
            ' The first data row starts with the default description that AfterEdit and
            ' LongRunningTask also fall back to.
            .TextMatrix(1, 3) = "رقم جمع کروائی"
            .TextMatrix(0, 4) = "جمع رقم"
            .ColHidden(5) = True

            ' The "..." combo list makes column 1 show a cell button, which raises
            ' CellButtonClick.
            .ColComboList(1) = "..."
            .BackColorFixed = ThemeBackColor
            .BackColorSel = ThemeBackColor
        End With
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup1", ""))
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup2", ""))
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup3", ""))
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup4", ""))
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup5", ""))
        ComboBox1.Items.Add(DefaultRefValue("NoteBookNameGroup6", ""))
        ' The default group number picks which group name is shown. For example, "3" reads the key
        ' NoteBookNameGroup3.
        ComboBox1.Text = DefaultRefValue("NoteBookNameGroup" & Trim(DefaultRefValue("default_group_number", "")), "")

        'Enable Timer to load data
        Timer1.Enabled = True


        Button1.Font = MyModule.UrduTextFontSize("btn-small", 0) 'new font style
        Button3.Font = MyModule.UrduTextFontSize("btn-small", 0) 'new font style

    End Sub

    Private Sub frmMultiTran_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Keeps the grid filling the area left of Panel1, with a 25-pixel allowance.
        C1FlexGridClassic1.Width = Me.Width - Panel1.Width - 25
        C1FlexGridClassic1.Height = Me.Height
        C1FlexGridClassic1.Top = 0
        C1FlexGridClassic1.Left = 1
    End Sub

    ''' <summary>
    ''' Centres the search control in the client area and hands it this grid and the account list
    ''' type before calling DataLoad(1).
    ''' </summary>
    Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick
        With account_search_box
            Dim newLeft As Double = (Me.ClientSize.Width - account_search_box.Width) / 2
            Dim newTop As Double = (Me.ClientSize.Height - account_search_box.Height) / 2
            .SetBounds(newLeft, newTop, 0, 0, BoundsSpecified.Location)
            .AxVsFlexGrid = C1FlexGridClassic1
            .ListType = "Payable Receivable PayableReceivable"
            .DataLoad(1)
        End With
    End Sub

    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        ' Short codes get a prefix that brings them to five characters: "7" becomes "50007", "23"
        ' becomes "50023" and "1234" becomes "51234". An empty code gets no prefix, because iCheck
        ' stays Nothing. Codes of five or more characters are left unchanged.
        If e.Col = 0 Then 'Account Number 
            Dim iCheck As String = Nothing
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 1 Then
                iCheck = "5000"
            End If
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 2 Then
                iCheck = "500"
            End If
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 3 Then
                iCheck = "50"
            End If
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) = 4 Then
                iCheck = "5"
            End If
            C1FlexGridClassic1.TextMatrix(e.Row, 0) = iCheck & Trim(C1FlexGridClassic1.TextMatrix(e.Row, 0))

            FlexGridPickAccount(C1FlexGridClassic1, "Payable Receivable PayableReceivable", 1)
        End If
        'Check Double Entry by Chnage
        Dim iChange As Integer = 0
        ' A code already present in any other row counts as a duplicate. The edited row's columns
        ' 0 to 4 are then cleared, and column 5 is left as it was.
        If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then
            For i1 As Integer = 1 To C1FlexGridClassic1.Rows - 1
                If e.Row <> i1 Then
                    If C1FlexGridClassic1.TextMatrix(e.Row, 0) = C1FlexGridClassic1.TextMatrix(i1, 0) Then
                        iChange = 1
                    End If

                End If
            Next i1
        End If

        If iChange = 1 Then
            C1FlexGridClassic1.TextMatrix(e.Row, 0) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 1) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 2) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 3) = Nothing
            C1FlexGridClassic1.TextMatrix(e.Row, 4) = Nothing
        Else

            ' A new row is appended only when the edited row is the last one and has a code, a
            ' name and a positive amount. The new row starts with the default description.
            If C1FlexGridClassic1.Rows = e.Row + 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then
                C1FlexGridClassic1.Rows = C1FlexGridClassic1.Rows + 1
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Rows - 1, 3) = "رقم جمع کروائی"
            ElseIf C1FlexGridClassic1.Rows = e.Row + 1 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) = 0 Then
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 3) = "رقم جمع کروائی"
                C1FlexGridClassic1.Rows = C1FlexGridClassic1.Rows + 1
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Rows - 1, 3) = "رقم جمع کروائی"
            End If
            If Len(Trim(C1FlexGridClassic1.TextMatrix(e.Row, 3))) <= 0 Then  'Insert By Daffult Left 
                C1FlexGridClassic1.TextMatrix(e.Row, 3) = "رقم جمع کروائی"
            End If

            ' A row without both a code and a name cannot keep a description or amount.
            If Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 1)) > 0 Then
            Else
                C1FlexGridClassic1.TextMatrix(e.Row, 3) = ""
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = ""
            End If

            'Amount Mulptiple 
            TextBox1.Text = Nothing
            ' The total is recomputed from scratch after every edit, so cleared or rejected
            ' amounts drop out of it.
            For i1 As Integer = 1 To C1FlexGridClassic1.Rows - 1
                TextBox1.Text = Val(TextBox1.Text) + Val(C1FlexGridClassic1.TextMatrix(i1, 4))
            Next
            If e.Col = 0 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 0)) > 0 Then 'Account Number 
                C1FlexGridClassic1.Col = 4
            End If
            If e.Col = 3 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) = 0 Then
                C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 3) = "رقم جمع کروائی"
            End If
            If e.Col = 3 And Len(C1FlexGridClassic1.TextMatrix(e.Row, 3)) > 0 Then
                C1FlexGridClassic1.Col = 4
            End If
            ' Amounts are accepted only below minus the balance plus one. For example, a balance
            ' of -500 accepts 500 and rejects 501. An empty balance reads as 0, so any amount of 1
            ' or more is rejected there. A rejected amount is blanked.
            If e.Col = 4 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) >= (-Val(C1FlexGridClassic1.TextMatrix(e.Row, 5)) + 1) Then
                MetroFramework.MetroMessageBox.Show(Me.MdiParent, "خرید کنندہ کے بقایا سے جمع رقم زیادہ ہے۔", "خرید کنندہ سے رقم کی وصولی بقایا سے زیادہ ہے", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
                C1FlexGridClassic1.TextMatrix(e.Row, 4) = ""
            Else
                If e.Col = 4 And Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)) > 0 And C1FlexGridClassic1.Rows > e.Row Then
                    ' After a valid amount, the cursor moves to column 0 of the next row, ready
                    ' for the next account code.
                    C1FlexGridClassic1.Row = e.Row + 1
                    C1FlexGridClassic1.Col = 0
                End If
            End If

        End If
    End Sub

    Private Sub C1FlexGridClassic1_AfterRowColChange(sender As Object, e As RangeEventArgs) Handles C1FlexGridClassic1.AfterRowColChange
        ' Moving left from column 3 or 2 jumps to column 0, and moving right from column 0 or 1
        ' jumps to column 3. Keyboard movement therefore skips the name and balance columns.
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

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Check Permission
        If New Permission(Me.Tag, 0)._new(True) = False Then
            Exit Sub
        End If
        Dim longTask As New ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        ShowWaitDialog(Me, longTask)

    End Sub

    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' The whole body runs on the UI thread through Invoke, because it reads the grid and combo
        ' box and shows message boxes.
        Me.Invoke(Sub()
                      Dim i1 As Integer
                      Dim iCount As Integer = 0
                      Dim iAmtCount As Integer = 0

                      Dim cashaccount As Integer = Val(DefaultRefValue("Recived_cash_account", ""))
                      ' IIf returns Object, so the "10001" fallback is converted to Integer. A
                      ' missing or non-positive setting therefore uses account 10001.
                      cashaccount = IIf(cashaccount > 0, cashaccount, "10001")

                      For i1 = 1 To C1FlexGridClassic1.Rows - 1
                          ' Only rows with a positive code and a positive amount are posted. The
                          ' blank trailing row and cleared rows are skipped.
                          If Val(C1FlexGridClassic1.TextMatrix(i1, 0)) > 0 And Val(C1FlexGridClassic1.TextMatrix(i1, 4)) > 0 Then
                              If Len(C1FlexGridClassic1.TextMatrix(i1, 3)) <= 0 Then  'Insert By Daffult Left 
                                  C1FlexGridClassic1.TextMatrix(i1, 3) = "رقم جمع کروائی"
                              End If

                              ' Each row becomes one voucher dated today, in the selected group.
                              ' One entry is for the row's account, with its description. The
                              ' other is for the cash account, with a description that includes
                              ' the account name. Both entries carry the same amount in the same
                              ' argument position.
                              _db.Voucher("new", Now.Date.ToString("yyyy-MM-dd"), strType, ComboBox1.Text,
                                New VoucherEntry(0, Val(C1FlexGridClassic1.TextMatrix(i1, 0)), C1FlexGridClassic1.TextMatrix(i1, 3), Val(C1FlexGridClassic1.TextMatrix(i1, 4)), 0),
                               New VoucherEntry(0, cashaccount, "رقوم وصول کی " & C1FlexGridClassic1.TextMatrix(i1, 1), Val(C1FlexGridClassic1.TextMatrix(i1, 4)), 0)
                                   )
                              ' iAmtCount is an Integer, so any fractional amount is rounded as it
                              ' is added.
                              iAmtCount = iAmtCount + Val(C1FlexGridClassic1.TextMatrix(i1, 4))
                              iCount = iCount + 1
                          End If
                      Next i1

                      ' The form is disposed only after at least one voucher is written. With no
                      ' valid rows, it stays open and shows nothing.
                      If iCount > 0 Then
                          MetroFramework.MetroMessageBox.Show(Me.MdiParent, iAmtCount & " روپے" & iCount & "انٹری ریکارڈ سے جمع ہوئے۔ ", "روزانہ وصولیاں محفوظ ہو چکی ہیں۔", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
                          Me.Dispose()
                      End If

                  End Sub)

    End Sub

End Class
