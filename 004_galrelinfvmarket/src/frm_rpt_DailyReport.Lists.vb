Imports galrelin.helper.common
Imports MetroFramework
Partial Public Class frm_rpt_DailyReport
    Inherits MetroFramework.Forms.MetroForm

    ''' <summary>
    ''' Nineteen controls share this handler, so which list opens depends only on the Tag string of
    ''' the clicked button. Two buttons with the same Tag open the same list.
    ''' </summary>
    Private Sub Btn_Click(sender As Object, e As EventArgs) Handles _
        B11.Click, B12.Click, B13.Click, B14.Click, B15.Click, B16.Click, B17.Click,
        Btn1.Click, Btn2.Click, Btn3.Click, Btn4.Click, Btn5.Click, Btn6.Click, Btn7.Click, Btn8.Click,
        Button1.Click, Button2.Click, Button3.Click, UsrLog.Click

        ' The cast assumes every control wired above is a Button, because the Tag and Text of the
        ' clicked control are read through this variable.
        Dim oB As Button = CType(sender, Button)
        ' Tag is an Object compared to a string through late binding. A button whose Tag is
        ' Nothing compares as an empty string, matches no branch, and the click does nothing.
        If oB.Tag = "AgraiList" Then
            ' A new list form is built on every click and disposed at the end of its branch, so no
            ' grid layout carries over from one list to the next.
            Dim oForm As New frm_rpt_DailyReportLists
            ' The dialog title is the clicked button's caption. Some branches further down use
            ' fixed or computed titles instead.
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Binding makes the grid generate its columns from the source, and the rest of the
                ' block reaches them only by index. The setup must therefore follow this
                ' assignment, and the source's column order must not change. An index past the
                ' last column throws ArgumentOutOfRangeException.
                .DataSource = DailySaleDetail.AgraiList
                ' These five switches turn the grid into a read-only view with a fixed layout, so
                ' the widths and order set below stay as they are while the dialog is open.
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                ' Hidden columns stay bound to the source and are only left out of the display.
                ' Columns 0, 1 and 6 to 8 stay visible.
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                ' Widths are in pixels. Column 7 gets no width because it fills the remaining
                ' space further down.
                .Columns(0).Width = 60
                .Columns(1).Width = 150
                .Columns(6).Width = 90
                .Columns(8).Width = 90

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "بنام"
                .Columns(7).HeaderCell.Value = "تفصیل"
                .Columns(8).HeaderCell.Value = "تازہ رقم"

                ' N0 shows a number with group separators and no decimals. For example, 12345.6 is
                ' shown as 12,346.
                .Columns(6).DefaultCellStyle.Format = "N0"
                .Columns(8).DefaultCellStyle.Format = "N0"

                ' Every New Font here is a separate GDI+ object. DisposeListForm finds it again
                ' through the column's DefaultCellStyle and frees it after the dialog closes.
                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(7).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

                ' The Fill column takes whatever width the fixed-width columns leave free, so the
                ' detail text grows with the form.
                .Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                ' The grid uses the application's shared MetroFramework style manager, so its
                ' colours follow the rest of the program.
                .StyleManager = helper.common.Common.StyleManager
            End With
            ' ShowDialog blocks until the user closes the list, with this form as its owner. The
            ' result is not used, so closing by any means leads to the same cleanup.
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            ' Runs only after the dialog has closed. Disposing earlier would free fonts that the
            ' visible grid still paints with.
            DisposeListForm(oForm)

        ElseIf oB.Tag = "NotProperRecoveryList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' This source has at least twelve columns. Columns 7 and 9 hold counts under "#"
                ' headers, next to the amounts in 8 and 10, and column 11 holds a percentage.
                .DataSource = DailySaleDetail.NotProperRecoveryList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150
                .Columns(6).Width = 90
                .Columns(7).Width = 50
                .Columns(8).Width = 90
                .Columns(9).Width = 50
                .Columns(10).Width = 90
                ' Column 11 gets no Format, so its percentage shows exactly as the source holds
                ' it.
                .Columns(11).Width = 40

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "بنام"
                .Columns(7).HeaderCell.Value = "#"
                .Columns(8).HeaderCell.Value = "فروخت"
                .Columns(9).HeaderCell.Value = "#"
                .Columns(10).HeaderCell.Value = "وصولی"
                .Columns(11).HeaderCell.Value = "%"

                .Columns(6).DefaultCellStyle.Format = "N0"
                .Columns(8).DefaultCellStyle.Format = "N0"
                ' Only the three amount columns get N0. The count and percentage columns keep
                ' their default formatting.
                .Columns(10).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                ' Column 1 is set to Fill here, so the sizing of the remaining space takes over
                ' from the 150-pixel width set above.
                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "CreditAccountList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Only columns 0, 1 and 6 are configured, so any columns past 6 keep their
                ' generated headers and default widths.
                .DataSource = DailySaleDetail.CreditAccountList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                ' Column 6 is the only amount column in this list and is the one formatted with
                ' N0.
                .Columns(6).HeaderCell.Value = "بنام"

                .Columns(6).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "ActiveAccountList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Here column 6 is a text column, shown in a smaller font and filling the width.
                ' Columns 7 to 9 are amounts and column 10 is a signed balance.
                .DataSource = DailySaleDetail.ActiveAccountList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150
                .Columns(7).Width = 80
                .Columns(8).Width = 80
                .Columns(9).Width = 100
                .Columns(10).Width = 110

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "اشیاء فروخت"
                .Columns(7).HeaderCell.Value = "کمیشن"
                .Columns(8).HeaderCell.Value = "واپسی"
                .Columns(9).HeaderCell.Value = "کل رقم"
                .Columns(10).HeaderCell.Value = "بیلنس"

                .Columns(7).DefaultCellStyle.Format = "N0"
                .Columns(8).DefaultCellStyle.Format = "N0"
                .Columns(9).DefaultCellStyle.Format = "N0"
                ' A two-section custom format: the first section formats positive values (and
                ' zero, since there is no third section), and the second formats negatives without
                ' a minus sign. For example, 1500 shows as the first Urdu prefix followed by
                ' 1,500, and -1500 shows as the second prefix followed by 1,500.
                .Columns(10).DefaultCellStyle.Format = "جمع۔ #,0;بنام۔ #,0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)
                .Columns(10).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

                ' Column 6 gets no fixed width, so Fill alone sizes it.
                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "CashAccountList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Nothing is hidden in this list. Its source has the code, the name and the
                ' balance in columns 0 to 2.
                .DataSource = DailySaleDetail.CashAccountList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(0).Width = 60
                .Columns(2).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(2).HeaderCell.Value = "بیلنس"

                ' The same signed-balance format as the active account list, so the sign of a
                ' balance shows as a prefix and not as a minus sign.
                .Columns(2).DefaultCellStyle.Format = "جمع۔ #,0;بنام۔ #,0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(2).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                ' The name column fills the width, while the balance column keeps its 150 pixels.
                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "RecivedList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Same layout as the credit account list: code, name and one N0 amount in column
                ' 6.
                .DataSource = DailySaleDetail.RecivedList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "وصولی"

                .Columns(6).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PaymentsList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' Same layout as the received list. Only the header of amount column 6 differs.
                .DataSource = DailySaleDetail.PaymentsList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "ادائیگی"

                .Columns(6).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "ExpenceList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = oB.Text

            With oForm.MetroGrid1
                ' This source has four columns and hides none. The description in column 2 fills
                ' the width, and the amount in column 3 gets a fixed 110 pixels.
                .DataSource = DailySaleDetail.ExpenceList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 180
                .Columns(3).Width = 110

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(2).HeaderCell.Value = "تفصیل"
                .Columns(3).HeaderCell.Value = "چرچہ"

                .Columns(3).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                ' A description gets a smaller size of the same script font than the name column.
                .Columns(2).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

                .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuCommList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' The title is fixed text, not the button caption, unlike the lists above.
            oForm.Label1.Text = "بل کمیشن تفصیل"

            With oForm.MetroGrid1
                ' This is the layout shared by all the bill-level lists from here through
                ' PuEx4List: columns 2 to 5 hidden, 6 is the detail text, 7 the bill number and 8
                ' the amount.
                .DataSource = DailySaleDetail.PuCommList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = "کمیشن"

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                ' The detail text in column 6 uses size 10 and also fills the width, because the
                ' lines can be long.
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuRentList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' Fixed title, with the same bill layout as PuCommList. Only the header of amount
            ' column 8 changes.
            oForm.Label1.Text = "بل کرایہ تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuRentList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = "کرایہ"

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuRateDefList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' Fixed title again, with the same bill layout. Column 8 holds a difference amount
            ' that is formatted with N0 like the others.
            oForm.Label1.Text = "بل فروخت فرق تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuRateDefList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = "فرق"

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuEx1List" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' The title joins DailySaleDetail.bEx1 with a fixed suffix. If bEx1 is Nothing, the &
            ' operator treats it as an empty string and the title is just the suffix.
            oForm.Label1.Text = DailySaleDetail.bEx1 & " اخراجات تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuEx1List
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                ' The amount header reuses bEx1, so the title and the column caption always show
                ' the same name. A Nothing value leaves the header blank.
                .Columns(8).HeaderCell.Value = DailySaleDetail.bEx1

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuEx2List" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' The same pattern as PuEx1List, with bEx2 used for both the title and the column 8
            ' header.
            oForm.Label1.Text = DailySaleDetail.bEx2 & " اخراجات تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuEx2List
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = DailySaleDetail.bEx2

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuEx3List" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' The same pattern, with bEx3 used for both the title and the column 8 header.
            oForm.Label1.Text = DailySaleDetail.bEx3 & " اخراجات تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuEx3List
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = DailySaleDetail.bEx3

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PuEx4List" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' The same pattern, with bEx4 used for both the title and the column 8 header.
            oForm.Label1.Text = DailySaleDetail.bEx4 & " اخراجات تفصیل"

            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.PuEx4List
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(6).HeaderCell.Value = "تفصیل"
                .Columns(7).HeaderCell.Value = "بل نمبر"
                .Columns(8).HeaderCell.Value = DailySaleDetail.bEx4

                .Columns(8).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(6).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "PaymentReminder" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = " آج کے وعدے"
            ' This list and the activity log hide TextBox1 and Label2 on the list form. The other
            ' lists leave them as the form sets them.
            oForm.TextBox1.Visible = False
            oForm.Label2.Visible = False

            With oForm.MetroGrid1
                ' A new DataView wraps the shared PaymentReminder table, so the filter below
                ' narrows only this grid and leaves the table and its other users untouched.
                Dim odv As DataView = New DataView(DailySaleDetail.PaymentReminder)
                ' A row passes only if rDate matches the text of working_date inside the quotes
                ' and IsDeleted is DBNull. A row with any stored IsDeleted value, including False
                ' or 0, is left out.
                odv.RowFilter = "rDate='" & working_date & "' And IsDeleted is Null"

                ' Binding to the view means the generated columns follow the table's columns, so
                ' the indexes below refer to the table's column order.
                .DataSource = odv
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                ' Besides the usual 2 to 5, columns 6, 10 and 11 are hidden. This leaves the code,
                ' the name and columns 7 to 9 visible.
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(10).Visible = False
                .Columns(11).Visible = False

                .Columns(0).Width = 60
                .Columns(1).Width = 150

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(7).HeaderCell.Value = "یاداشت"
                .Columns(8).HeaderCell.Value = "تاریخ"
                .Columns(9).HeaderCell.Value = "قسم"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(7).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                ' No widths are set past column 1, and the note column 7 fills the rest of the
                ' width.
                .Columns(7).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "TodayNetSaleList" Then
            Dim oForm As New frm_rpt_DailyReportLists
            oForm.Label1.Text = " آج کی نقد فروخت"

            With oForm.MetroGrid1
                ' The source's seven columns, 0 to 6, all stay visible, and each one gets a
                ' header.
                .DataSource = DailySaleDetail.TodayNetSaleList
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                .Columns(0).HeaderCell.Value = "کوڈ"
                .Columns(1).HeaderCell.Value = "نام"
                .Columns(2).HeaderCell.Value = "مقدار"
                .Columns(3).HeaderCell.Value = "تعداد"
                .Columns(4).HeaderCell.Value = "قیمت"
                .Columns(5).HeaderCell.Value = "کمیشن"
                .Columns(6).HeaderCell.Value = "کل رقم"

                ' Only the price in column 4 and the total in column 6 get N0. Quantity, count and
                ' commission keep their default formatting.
                .Columns(4).DefaultCellStyle.Format = "N0"
                .Columns(6).DefaultCellStyle.Format = "N0"

                .Columns(1).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .Columns(2).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)

                ' The total column fills the width, and the other columns keep their generated
                ' widths.
                .Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            DisposeListForm(oForm)

        ElseIf oB.Tag = "TodaySaleList" Then
            MsgBox("TodaySaleList")

        ElseIf oB.Tag = "UserActivityLog" Then
            Dim oForm As New frm_rpt_DailyReportLists
            ' These two fonts sit on the grid, not on any column, so the column loop in
            ' DisposeListForm cannot find them. That is why they are passed to it explicitly at
            ' the end of this branch.
            oForm.MetroGrid1.DefaultCellStyle.Font = New Drawing.Font("Segoe UI", 10, FontStyle.Regular)
            oForm.MetroGrid1.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)

            ' A wider form makes room for the eleven visible columns of the log.
            oForm.Width = 850
            oForm.Label1.Text = " استعمال کنندہ کار گزاری"
            oForm.TextBox1.Visible = False
            oForm.Label2.Visible = False
            With oForm.MetroGrid1
                .DataSource = DailySaleDetail.UserActivityLog
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False

                .RowHeadersVisible = False

                ' Columns 5 to 8 are hidden, and columns 0 to 4 and 9 to 14 stay visible.
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False

                .Columns(0).Width = 90
                .Columns(1).Width = 65
                .Columns(2).Width = 50
                .Columns(3).Width = 50
                .Columns(4).Width = 100
                .Columns(9).Width = 150
                .Columns(10).Width = 70
                .Columns(11).Width = 70
                .Columns(12).Width = 70
                .Columns(13).Width = 50

                .Columns(0).HeaderCell.Value = "تاریخ"
                .Columns(1).HeaderCell.Value = "حوالہ"
                ' Column 2 is left with an empty header, but the column stays visible at 50
                ' pixels.
                .Columns(2).HeaderCell.Value = ""
                .Columns(3).HeaderCell.Value = "کوڈ"
                .Columns(4).HeaderCell.Value = "کھاتہ"
                .Columns(9).HeaderCell.Value = "تفصیل"
                .Columns(10).HeaderCell.Value = "پرانی رقم"
                .Columns(11).HeaderCell.Value = "نئی رقم"
                .Columns(12).HeaderCell.Value = "وقت"
                .Columns(13).HeaderCell.Value = "ایکشن"
                .Columns(14).HeaderCell.Value = "نام"

                .Columns(10).DefaultCellStyle.Format = "N0"
                .Columns(11).DefaultCellStyle.Format = "N0"
                ' HH:mm:ss is a 24-hour time pattern that applies when the cell holds a DateTime.
                ' For example, 2:05:09 PM is shown as 14:05:09.
                .Columns(12).DefaultCellStyle.Format = "HH:mm:ss"

                .Columns(2).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)
                .Columns(4).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)
                .Columns(9).DefaultCellStyle.Font = New Drawing.Font("Jameel Noori Nastaleeq", 10, FontStyle.Regular)
                ' The two amount columns override the grid-wide font with their own Arial fonts,
                ' which are freed by the column loop in DisposeListForm.
                .Columns(10).DefaultCellStyle.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
                .Columns(11).DefaultCellStyle.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
                ' Column 14 gets no width and fills whatever width the fixed columns leave.
                .Columns(14).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .StyleManager = helper.common.Common.StyleManager
            End With
            If oForm.ShowDialog(Me) = DialogResult.OK Then
            End If
            ' The values are read before DisposeListForm runs, while the form is still valid. They
            ' are the same Font instances created at the start of this branch.
            DisposeListForm(oForm, oForm.MetroGrid1.DefaultCellStyle.Font, oForm.MetroGrid1.ColumnHeadersDefaultCellStyle.Font)

        End If

    End Sub

    ''' <summary>
    ''' Frees a list form and the fonts its grid used. It gathers the column fonts and any extra
    ''' fonts first, disposes the form, then disposes each gathered font. Callers pass only fonts
    ''' that they created for this one form.
    ''' </summary>
    Private Sub DisposeListForm(oForm As frm_rpt_DailyReportLists, ParamArray oExtraFonts As Drawing.Font())
        ' With no extra arguments the ParamArray is an empty array, so the list starts empty.
        Dim oFonts As New List(Of Drawing.Font)(oExtraFonts)
        For Each oCol As DataGridViewColumn In oForm.MetroGrid1.Columns
            ' Checking HasDefaultCellStyle first avoids creating a style object just to read it.
            ' Columns that were only captioned, sized or hidden have no font and are skipped.
            If oCol.HasDefaultCellStyle AndAlso oCol.DefaultCellStyle.Font IsNot Nothing Then oFonts.Add(oCol.DefaultCellStyle.Font)
        Next
        ' The form is disposed before the fonts, so no control still refers to a font when that
        ' font is freed. The fonts are gathered first because the grid's columns are not read
        ' again after disposal.
        oForm.Dispose()
        For Each oFont As Drawing.Font In oFonts
            ' ParamArray entries are not checked when they are added, so a Nothing passed by a
            ' caller is filtered out here.
            If oFont IsNot Nothing Then oFont.Dispose()
        Next
    End Sub
End Class
