' Shows a month calendar of payment and task reminders as a grid of day cells plus a sidebar list,
' and lets the user change month, add, edit, soft-delete and print reminders. The shared state is
' currentDate: navigation methods change it and then call DisplayCurrentDate, which fills the
' cells with day labels and then adds that month's reminders. The cells are created once on load
' and reused, and each refresh disposes their previous contents first. The day number kept in each
' cell's Tag links a click on a cell to the add dialog, and any dialog that returns OK triggers
' another full refresh.
Imports MetroFramework
Imports galrelin.helper

Public Class frmPaymentReminderCalendar
    ''' <summary>
    ''' Day cells in grid order; day d goes at index (d - 1) + (startDay - 1), so a 31-day month
    ''' starting at cell 7 ends at index 36.
    ''' </summary>
    Dim listFlDay As New List(Of FlowLayoutPanel)
    ''' <summary>
    ''' Only its year and month matter, because every use rebuilds the first of the month from it.
    ''' </summary>
    Dim currentDate As Date = Date.Today

    ''' <summary>
    ''' GenerateDayPanel must run before DisplayCurrentDate, because the display writes into
    ''' listFlDay by index.
    ''' </summary>
    Private Sub frmPaymentReminderCalendar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = Common.StyleManager()
        lblMonth.BackColor = Common.ThemeBackColor
        lblYear.BackColor = Common.ThemeBackColor
        Label1.ForeColor = Common.ThemeBackColor
        Label2.BackColor = Common.ThemeBackColor
        Label3.BackColor = Common.ThemeBackColor
        Label4.BackColor = Common.ThemeBackColor
        Label5.BackColor = Common.ThemeBackColor
        Label6.BackColor = Common.ThemeBackColor
        Label7.BackColor = Common.ThemeBackColor
        Label8.BackColor = Common.ThemeBackColor
        Label9.BackColor = Common.ThemeBackColor
        Panel3.Top = 41
        ' 42 cells are six weeks of seven days, enough for a 31-day month whose first day falls in
        ' the last position of the first week.
        GenerateDayPanel(42)
        DisplayCurrentDate()
    End Sub

    ''' <summary>
    ''' Clears and recreates every cell; each gets AddNew as its click handler, which reads the day
    ''' from the cell's Tag.
    ''' </summary>
    Private Sub GenerateDayPanel(totalDays As Integer)
        flDays.Controls.Clear()
        listFlDay.Clear()
        body.Padding = New Padding(0, 28, 1, 0)
        flDays.Padding = New Padding(0, 0, 0, 0)
        For i = 1 To totalDays
            Dim flDay As New FlowLayoutPanel
            flDay.Name = String.Format("flDay{0}", i)
            flDay.Size = New Size(105, 85)
            flDay.Margin = New Padding(1)
            flDay.Padding = New Padding(0)
            flDay.BackColor = Color.White
            flDay.BorderStyle = BorderStyle.FixedSingle
            flDay.Cursor = Cursors.Hand
            flDay.AutoScroll = False
            flDay.HorizontalScroll.Enabled = False
            AddHandler flDay.Click, AddressOf AddNew
            flDays.Controls.Add(flDay)
            listFlDay.Add(flDay)
        Next i
    End Sub

    ''' <summary>
    ''' DayOfWeek counts Sunday as 0, so the result runs from 1 for Sunday to 7 for Saturday and is
    ''' the 1-based cell that holds day 1. Ex. December 2018 starts on a Saturday, giving 7.
    ''' </summary>
    Private Function GetFirstDayOfWeekOfCurrentDate() As Integer
        Dim firstDayOfMonth = New Date(currentDate.Year, currentDate.Month, 1)
        Return firstDayOfMonth.DayOfWeek + 1
    End Function

    Private Function GetTotalDaysOfCurrentDate() As Integer
        Dim firstDayOfMonth = New Date(currentDate.Year, currentDate.Month, 1)
        ' Ex. February 2024: the 1st plus one month is 1 March, and one day less is 29 February,
        ' so the result is 29.
        Dim lastDayOfMonth = firstDayOfMonth.AddMonths(1).AddDays(-1)
        Return lastDayOfMonth.Day
        'Ex. 2018-12-10 totalDay = 31
    End Function

    Private Sub DisplayCurrentDate()
        ' The comparisons expect English month names, so the invariant culture is used. Any other name
        ' leaves m unset.
        Dim s As String = currentDate.ToString("MMMM", System.Globalization.CultureInfo.InvariantCulture)
        ' Urdu month name shown in the header label.
        Dim m As String
        If s = "January" Then m = "جنوری"
        If s = "February" Then m = "فروری"
        If s = "March" Then m = "مارچ"
        If s = "April" Then m = "اپریل"
        If s = "May" Then m = "مئی"
        If s = "June" Then m = "جون"
        If s = "July" Then m = "جولائی"
        If s = "August" Then m = "اگست"
        If s = "September" Then m = "ستمبر"
        If s = "October" Then m = "اکتوبر"
        If s = "November" Then m = "نومبر"
        If s = "December" Then m = "دسمبر"
        lblMonth.Text = m
        lblYear.Text = currentDate.ToString("yyyy")
        Dim startDay = GetFirstDayOfWeekOfCurrentDate()
        'list fl panel to display correctly day of month. start = startDay
        Dim totalDaysInCurrentMonth = GetTotalDaysOfCurrentDate()
        'this variable to display 1 2 3 4 5 6 .....
        AddLabelDayToFlDay(startDay, totalDaysInCurrentMonth)
        'show appointments on date
        AddAppointmentToFlDay(startDay)
    End Sub

    Private Sub AddLabelDayToFlDay(startDayAtFlNumber As Integer, totalDaysInMonth As Integer)
        'clear data in flDay first
        For Each flDay In listFlDay
            ' Going backwards keeps the indexes valid while children are disposed. A child's font
            ' is disposed only when it is not the same object as the cell's font, so an inherited
            ' font is left alone.
            For i = flDay.Controls.Count - 1 To 0 Step -1
                Dim c As Control = flDay.Controls(i)
                Dim f As Font = c.Font
                c.Dispose()
                If f IsNot flDay.Font Then f.Dispose()
            Next
            flDay.Controls.Clear()
            flDay.Tag = 0 ' tag flDay with number day for add new appointment on that day
            flDay.BackColor = Color.White
        Next
        For d = 1 To totalDaysInMonth
            'lbl to add number day to flDay
            Dim lblDay As New Label
            lblDay.Name = String.Format("lblDay{0}", d)
            lblDay.AutoSize = False
            lblDay.TextAlign = ContentAlignment.MiddleLeft
            lblDay.Size = New Size(100, 20)
            lblDay.Margin = New Padding(0)
            lblDay.Text = d
            lblDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
            ' The cell's Tag now holds the day number, so a click opens the add dialog for that
            ' date; cells outside the month keep the 0 set above.
            listFlDay(d - 1 + (startDayAtFlNumber - 1)).Tag = d
            listFlDay(d - 1 + (startDayAtFlNumber - 1)).Controls.Add(lblDay)
            ' Today's cell gets the theme colour and a bold white day number.
            If New Date(currentDate.Year, currentDate.Month, d) = Date.Today Then
                listFlDay(d - 1 + (startDayAtFlNumber - 1)).BackColor = Common.ThemeBackColor
                Dim regularFont As Font = lblDay.Font
                lblDay.Font = New Font(regularFont, FontStyle.Bold)
                ' The regular font is no longer used by any label once the bold copy replaces it.
                regularFont.Dispose()
                lblDay.ForeColor = Color.White
            End If
        Next
    End Sub

    Private Sub PrevMonth()
        ' AddMonths clamps the day when the target month is shorter, e.g. 31 March 2024 minus one
        ' month gives 29 February; only the year and month are used afterwards.
        currentDate = currentDate.AddMonths(-1)
        DisplayCurrentDate()
    End Sub

    Private Sub NextMonth()
        currentDate = currentDate.AddMonths(+1)
        DisplayCurrentDate()
    End Sub

    Private Sub Today()
        currentDate = Date.Today
        DisplayCurrentDate()
    End Sub


    Private Sub AddAppointmentToFlDay(startDayAtFlNumber As Integer)
        Dim firstDayOfMonth = New Date(currentDate.Year, currentDate.Month, 1)
        Dim lastDayOfMonth = firstDayOfMonth.AddMonths(1).AddDays(-1)
        ' {d'yyyy-MM-dd'} is the ODBC date literal, so BETWEEN covers the first through the last
        ' day of the shown month, both inclusive.
        Dim d As String = "(r.eDate BETWEEN {d'" & firstDayOfMonth.ToString("yyyy-MM-dd") & "'} AND {d'" & lastDayOfMonth.ToString("yyyy-MM-dd") & "'})"
        ' Coalesce treats a NULL IsDeleted as 0, so rows never flagged still appear; the LEFT JOIN
        ' keeps reminders without an account, whose AcTitle is then empty.
        Dim sql As String = "SELECT r.id,r.Type, r.eDate AS rDate,FORMAT(r.eDate, 'dd/MM/yyyy') as eDate,r.AccID,a.AcTitle,r.Comment FROM tblTaskReminders r LEFT JOIN tblaccounts a ON (a.ID=r.AccID) WHERE Coalesce(r.IsDeleted, 0) = 0 AND " & d & " ORDER BY eDate DESC;"

        Dim dtReminders As DataView = _db.SQLtoDataView(sql)


        ' Disposes the previous month's sidebar items before they are removed.
        For i = FlowLayoutPanel1.Controls.Count - 1 To 0 Step -1
            FlowLayoutPanel1.Controls(i).Dispose()
        Next
        FlowLayoutPanel1.Controls.Clear()
        sidebar.AutoScroll = False
        sidebar.HorizontalScroll.Visible = False
        sidebar.VerticalScroll.Visible = False
        sidebar.AutoSize = False
        FlowLayoutPanel1.AutoScroll = True

        ' Items are 234 wide for 1 to 8 reminders and 217 wide when there are none or 9 or more.
        Dim autoSize As Integer = 217

        If dtReminders.Count > 0 Then
            autoSize = IIf(dtReminders.Count < 9, 234, 217)
        End If
        For Each dr As DataRowView In dtReminders
            Dim rDate As Date = DateTime.Parse(dr.Item("rDate"))
            Dim lbltext As New LinkLabel
            lbltext.Tag = dr.Item("id")
            lbltext.Name = String.Format("link{0}", dr.Item("id"))
            ' Colour by reminder type: REC red, PAY blue, OTH green, and any other type magenta;
            ' the sidebar item below uses the same mapping.
            lbltext.LinkColor = IIf(dr.Item("Type").ToString = "REC", Color.Red, IIf(dr.Item("Type").ToString = "PAY", Color.Blue, IIf(dr.Item("Type").ToString = "OTH", Color.Green, Color.Magenta)))
            ' Shows the account title when there is one, otherwise the reminder's comment.
            lbltext.Text = IIf(Len(dr.Item("AcTitle").ToString) > 0, dr.Item("AcTitle").ToString, dr.Item("Comment").ToString)
            lbltext.ActiveLinkColor = Color.Black
            lbltext.Size = New Size(Val(200), 12)
            lbltext.TextAlign = ContentAlignment.MiddleLeft
            lbltext.Margin = New Padding(0)
            AddHandler lbltext.Click, AddressOf ShowReminderDetail
            ' Uses the same cell index as the day labels; the query's date range keeps the day
            ' inside the shown month, so the index stays within the 42 cells.
            listFlDay(rDate.Day - 1 + (startDayAtFlNumber - 1)).Controls.Add(lbltext)


            Dim forColor As Color = IIf(dr.Item("Type").ToString = "REC", Color.Red, IIf(dr.Item("Type").ToString = "PAY", Color.Blue, IIf(dr.Item("Type").ToString = "OTH", Color.Green, Color.Magenta)))
            Dim clrHover As Color = IIf(dr.Item("Type").ToString = "REC", Color.LightPink, IIf(dr.Item("Type").ToString = "PAY", Color.LightSkyBlue, IIf(dr.Item("Type").ToString = "OTH", Color.LightGreen, Color.Magenta)))


            ' TextSmall holds the comment only when the title is the account name, so the comment
            ' is not shown twice; the small digit shows AccID only when it is positive.
            Dim cs As New Control_SampleListItem With {
                .ObjectRef = dr.Item("id").ToString,
                .TextLarge = IIf(Len(dr.Item("AcTitle").ToString) > 0, dr.Item("AcTitle").ToString, dr.Item("Comment").ToString),
                .TextSmall = IIf(Len(dr.Item("AcTitle").ToString) > 0, dr.Item("Comment").ToString, ""),
                .TextBigDigit = rDate.Day,
                .TextSmallDigit = IIf(Val(dr.Item("AccID").ToString) > 0, dr.Item("AccID").ToString, ""),
                .BackColorBigDigit = forColor, .ForeColorBigDigit = Color.White,
                .ForeColorSmallDigit = forColor, .BackColorSmallDigit = Color.White,
                .BorderColor = forColor, .HoverColor = clrHover,
                .Size = New Size(autoSize, 50)
            }

            AddHandler cs.OnClickItemList, AddressOf ListItemClick

            ' Controls must be added on the thread that owns the form; Invoke moves the add onto
            ' that thread when this runs on another one.
            If InvokeRequired Then
                Invoke(Sub()
                           FlowLayoutPanel1.Controls.Add(cs)
                       End Sub)
            Else
                FlowLayoutPanel1.Controls.Add(cs)
            End If


        Next
    End Sub

    ''' <summary>
    ''' The sender is a Button whose Tag is an action word followed by the reminder id, e.g.
    ''' "EDIT15" or "DELETE15"; removing the word leaves the id.
    ''' </summary>
    Private Sub ListItemClick(sender As Object, e As EventArgs)
        Dim bt As Button = DirectCast(sender, Button)
        Dim itemTag As String = bt.Tag
        If bt.Tag.ToString.Contains("EDIT") Then
            Using frm As New helper.frmPaymentReminderAdd
            frm.EditReminder(bt.Tag.ToString.Replace("EDIT", ""))
            If frm.ShowDialog(Me) = DialogResult.OK Then
                DisplayCurrentDate()
            End If
            End Using
        End If

        If bt.Tag.ToString.Contains("DELETE") Then
            Dim delMsg = MetroMessageBox.Show(MdiParent, "وعدہ/یاداشت کو ڈیلیٹ کرنا چاہتے ہیں؟", "نوٹ", vbYesNo, MessageBoxIcon.Error)
            If delMsg = DialogResult.Yes Then
                ' Soft delete: the row stays in the table but the IsDeleted filter hides it.
                ' CLng(Val(...)) turns the remaining tag text into a number before it is put into
                ' the SQL.
                Dim sql As String = "UPDATE tblTaskReminders SET IsDeleted=1 WHERE id=" & CLng(Val(bt.Tag.ToString.Replace("DELETE", "")))
                If _db.RawExecuteCommand(sql) Then
                    DisplayCurrentDate()
                End If
            End If
        End If
    End Sub

    Private Sub lblMonth_DoubleClick(sender As Object, e As EventArgs) Handles lblMonth.DoubleClick
        Today()
    End Sub

    Private Sub lblYear_DoubleClick(sender As Object, e As EventArgs) Handles lblYear.DoubleClick
        Today()
    End Sub

    Private Sub btnPrevMonth_Click(sender As Object, e As EventArgs) Handles btnPrevMonth.Click
        PrevMonth()
    End Sub

    Private Sub btnNextMonth_Click(sender As Object, e As EventArgs) Handles btnNextMonth.Click
        NextMonth()
    End Sub

    ''' <summary>
    ''' Returns at once unless the permission built from the form's Tag allows listing. Button7
    ''' limits the report to the shown month and adds its Urdu name and year to the title; Button1
    ''' lists every reminder not marked deleted.
    ''' </summary>
    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button7.Click, Button1.Click
        If Not New Common.Permission(Me.Tag).List Then Return
        Dim bt As Button = DirectCast(sender, Button)
        Dim _dateSearch As String = Nothing
        Dim _rpt_title As String = " وعدے / یاداشت کی فہرست "
        If bt.Name = "Button7" Then
            Dim dtfirstDayOfMonth As New Date(currentDate.Year, currentDate.Month, 1)
            Dim dtlastDayOfMonth = dtfirstDayOfMonth.AddMonths(1).AddDays(-1)
            _dateSearch = " AND (r.eDate BETWEEN {d'" & dtfirstDayOfMonth.ToString("yyyy-MM-dd") & "'} AND {d'" & dtlastDayOfMonth.ToString("yyyy-MM-dd") & "'})"
            _rpt_title &= lblMonth.Text & " ، " & lblYear.Text
        End If

        Dim sql As String = "SELECT a.id,a.AcTitle as nam,a.PhoneNo as phn,a.MobileNo as mob,a.Address as adr,a.City as cty,a.obalance as bal,r.Comment  as note ,r.eDate as rdate,r.type FROM tblTaskReminders r LEFT JOIN tblaccounts a ON (a.ID=r.AccID) WHERE Coalesce(r.IsDeleted, 0) = 0 " & _dateSearch & " ORDER BY eDate;"
        Dim dv As DataView = _db.SQLtoDataView(sql, "rptPaymentReminder")

        Dim report As New helper.Viewer.Report("accounts", _rpt_title, "rptPaymentReminder")
        report.selected_firm = _db.selected_firm
        report.Parameters(dv.Table, Nothing)
        report.SetParameterValue("rTitle", _rpt_title)
        report.ShowView()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        AddNewReminder()
    End Sub

    ''' <summary>
    ''' Cells outside the month have Tag 0, which opens the add dialog without a preset date.
    ''' </summary>
    Private Sub AddNew(sender As Object, e As EventArgs)
        Dim flp As FlowLayoutPanel = DirectCast(sender, FlowLayoutPanel)
        Dim day As Integer = flp.Tag
        AddNewReminder(day)
    End Sub

    Private Sub AddNewReminder(Optional Day As Integer = 0)
        Using x As New helper.frmPaymentReminderAdd
        If Day > 0 Then
            Dim d As New Date(currentDate.Year, currentDate.Month, Day)
            ' Only dates strictly before today are refused; today itself can still be chosen.
            If Now.Date > d.Date Then
                MetroMessageBox.Show(MdiParent, "آپ پرانی تاریخ میں اندارج نہیں کر سکتے", "نوٹ", vbOKOnly, MessageBoxIcon.Error)
            Else
                x.setDate(d)
                If x.ShowDialog(Me) = DialogResult.OK Then
                    DisplayCurrentDate()
                End If
            End If
        Else
            If x.ShowDialog(Me) = DialogResult.OK Then
                DisplayCurrentDate()
            End If
        End If
        End Using
    End Sub

    Private Sub ShowReminderDetail(sender As Object, e As EventArgs)
        Dim lnkLbl As LinkLabel = DirectCast(sender, LinkLabel)
        ' The Tag holds the reminder id that AddAppointmentToFlDay stored when it created the
        ' link.
        Dim id As Integer = lnkLbl.Tag

    End Sub
End Class
