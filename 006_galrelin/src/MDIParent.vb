' Runs the main MDI window: Load styles the labels, fills the status bar from the shared session
' objects, removes the MDI client's sunken border, builds the menu through MenuFactory from a file
' chosen by firm type, opens HomeScreen and starts the timers. Resize handlers keep the shared
' Client_Size current and pass it to MenuFactory. The timer handlers raise periodic reminders and
' date, backup and connectivity checks. Timer8 and image_response_listener share pending.list
' under pendingLock: the timer posts each listed profile image, and the listener removes each name
' the server confirms.
Imports MetroFramework
Imports System.IO
''' <summary>
''' Main Screen Form.
''' </summary>
Public Class MDIParent
    'Instance Variables
    Const GWL_EXSTYLE = (-20)
    Const WS_EX_CLIENTEDGE = &H200
    ''' <summary>
    ''' Auto lets the runtime pick the ANSI or Unicode export, and the Integer signatures read and
    ''' write the 32-bit extended style word.
    ''' </summary>
    Private Declare Auto Function SetWindowLong Lib "User32.Dll" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    Private Declare Auto Function GetWindowLong Lib "User32.Dll" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' Assigned near the end of Load, so size events raised before that point find Nothing here.
    ''' </summary>
    Private MenuFactory As MenuFactory
    ''' <summary>
    ''' Serialises reads and rewrites of pending.list between Timer8 and image_response_listener,
    ''' which runs as a task continuation.
    ''' </summary>
    Private ReadOnly pendingLock As New Object

    Public Property TimDateCheck1 As Object

    ''' <summary>
    ''' Records the MdiClient size less 20 pixels each way in the shared Client_Size, so a 1000×700
    ''' client gives 980×680. It also resets the client colour, so the DimGray set in Load lasts
    ''' only until the next resize.
    ''' </summary>
    Private Sub SizeChnaged()
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MdiClient Then
                ctl.BackColor = SystemColors.Control
                Client_Size.Width = ctl.Width - 20
                Client_Size.Height = ctl.Height - 20
            End If
        Next
    End Sub
    Private Sub MDIParent_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' A minimized main window is put back to Normal as soon as it is activated.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub
    Private Sub MDIParent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' HomeScreen is itself an MDI child, so more than one child means another form is open,
        ' and closing is cancelled until it is closed.
        If Me.MdiChildren.Length > 1 Then
            MetroMessageBox.Show(Me, "فارم اوپن ہے پہلے ان کو بند کریں ۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            e.Cancel = True
        End If

    End Sub
    Private Sub MDIParent_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Opens a separate form once this form has been disposed.
        Dim obj As New frm_AppClose
        obj.Show()
    End Sub
    Private Sub MDIParent_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        SizeChnaged()
        ' SizeChanged can fire during startup before Load creates MenuFactory, hence the extra
        ' Nothing check. An empty size is never passed on.
        If Not Client_Size.IsEmpty AndAlso MenuFactory IsNot Nothing Then
            MenuFactory.UpdateWindowSzie(MyModule.Client_Size)
        End If
    End Sub
    Private Sub MDIParent_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        SizeChnaged()
        If Not Client_Size.IsEmpty Then
            MenuFactory.UpdateWindowSzie(MyModule.Client_Size)
        End If
    End Sub

    Private Sub MDIParent_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        Try
            ' Copies the active child's caption into the header with CR and LF removed, so a
            ' two-line title shows on one line. A NullReferenceException clears the header
            ' instead.
            If ActiveMdiChild IsNot Nothing Then
                open_form_title.Text = ActiveMdiChild.Text.Replace(vbCr, "").Replace(vbLf, "")
            End If
        Catch ex As NullReferenceException
            open_form_title.Text = ""
            Exit Sub
        End Try
    End Sub

    Private Sub MDIParent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        MetroLabel1.Style = helper.common.Common.Style
        MetroLabel2.Style = helper.common.Common.Style
        open_form_title.Style = helper.common.Common.Style
        MetroLabel4.Style = helper.common.Common.Style
        FormLogo(Me.BackImage)
        SizeChnaged()
        MenuStrip1.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
        ' The contact text is formatted over several lines, then CRLF is replaced by spaces so it
        ' fits one status label.
        Dim jsonStr As String = helper.common.Common.FormateContactJsonMultiLine(current_user_object._contact, False).Replace(vbCrLf, " ")
        MetroLabel1.Text = selected_firm.firm
        MetroLabel2.Text = selected_firm.address
        ToolStripStatusLabel1.Text = Application.ProductVersion
        ' Firm id 4, user cid 12 and city "X" give "4-12 (X) ".
        ToolStripStatusLabel2.Text = selected_firm.id.ToString() + "-" + current_user_object.cid.ToString() + " (" + current_user_object.city + ") "
        ToolStripStatusLabel3.Text = current_user_object.username + " (" + current_user_object.fullname + ") "
        ToolStripStatusLabel4.Text = selected_db_user.name
        ToolStripStatusLabel5.Text = " (" + db.CurrentDataSource().name + ") " + db.CurrentDataSource().ref
        ToolStripStatusLabel6.Text = Nothing
        ToolStripStatusLabel7.Text = IIf(jsonStr IsNot Nothing, jsonStr, "احمد رضا 03001112233")
        ' Only the first MdiClient is handled (Exit For). The style call is made only on NT
        ' platforms.
        For Each child As Control In Me.Controls
            If TypeOf child Is MdiClient Then
                child.BackColor = Color.DimGray
                If (Environment.OSVersion.Platform = PlatformID.Win32NT) Then
                Dim currentStyle As Integer = GetWindowLong(child.Handle, GWL_EXSTYLE)
                ' And Not clears just the client-edge bit and keeps every other extended style.
                currentStyle = currentStyle And Not WS_EX_CLIENTEDGE
                SetWindowLong(child.Handle, GWL_EXSTYLE, currentStyle)
                End If
                ' The one-pixel width change makes the client resize, so it is laid out again with
                ' the changed style.
                child.Width += 1
                Exit For
            End If
        Next

        'last monthy data
        Dim dv As DataView = db.SQLtoDataView("SELECT FORMAT(min(edate), 'yyyy-MM-dd') as first_date,FORMAT(max(edate), 'yyyy-MM-dd') as last_date  FROM tbltransactionac;", Nothing)
        ' The aggregate query returns one row holding the first and last transaction dates as
        ' yyyy-MM-dd, shown as the account period.
        If dv.Count > 0 Then
            MetroLabel3.Text = " تاریخ " & dv.Item(0).Item("first_date") & " سے " & dv.Item(0).Item("last_date") & " تک کا حساب "
        Else
            MetroLabel3.Text = ""
        End If

        ' working_date holds yyyy-MM-dd text, and the label shows it as dd-MM-yyyy.
        Dim workingDate As DateTime = Convert.ToDateTime(working_date)
        MetroLabel4.Text = workingDate.Date.ToString("dd-MM-yyyy")
        '_________________________________________________________________________________________________________________
        'Decide Menu
        '_________________________________________________________________________________________________________________
        Dim fname_s As String = IIf(Len(selected_firm.type) > 3, "menu_" + selected_firm.type + ".dat", "menu_default.dat")

        ' Built after SizeChnaged has run, so Client_Size already holds the client size when the
        ' menu is created.
        MenuFactory = New MenuFactory(Me, MenuStrip1, fname_s)


        '_________________________________________________________________________________________________________________

        Dim home As New HomeScreen With {
            .MdiParent = Me
        }
        ' Fills the MDI client, so the home screen covers the whole work area.
        home.Dock = DockStyle.Fill
        home.Show()
        '_________________________________________________________________________________________________________________

        '_______________________________________________
        Timer3.Enabled = IIf(Val(helper.common.Common.DefaultRefValue("NotProperRecovery", "")) = 1, True, False)
        Timer6.Enabled = IIf(Val(helper.common.Common.DefaultRefValue("PaymentDateReminder", "")) = 1, True, False)
        ' Timer4 (backup reminder) and Timer7 (previous-day check) start on every load, whatever
        ' the settings.
        Timer4.Enabled = True
        Timer7.Enabled = True

    End Sub

    Private Sub ToolStripStatusLabel7_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel7.Click
        ' Opens the fee message modally when the contact label is clicked.
        Dim obj As New frm_FeeMessage
        If obj.ShowDialog(Me) = DialogResult.OK Then
            obj.Dispose()
        End If
    End Sub

    Private Sub ToolStripStatusLabel5_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel5.Click
        ' Only the database user named admin, in any letter case, can open the SQL dialog. Clicks
        ' by other users do nothing.
        If selected_db_user.username.ToLower = "admin" Then
            Dim sqlE As New frm_sqlExecute
            If sqlE.ShowDialog(Me) = DialogResult.OK Then
                sqlE.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks for db\resources\&lt;name&gt;.dat relative to the working directory and hides the box
    ''' when the file is missing. The image is copied into a new Bitmap so the stream can be closed,
    ''' and the previous image is disposed only after the new one is assigned.
    ''' </summary>
    Public Sub LoadImage(name As String, picbox As PictureBox)
        Dim src = "db\resources\" + name + ".dat"
        If File.Exists(src) Then
            Using fs As New FileStream(src, FileMode.Open)
                Using img As Image = Image.FromStream(fs)
                    Dim oldImage As Image = picbox.Image
                    picbox.Image = New Bitmap(img)
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                End Using
                picbox.Visible = True
            End Using
        Else
            picbox.Visible = False
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' While the firm expiry flag is set, the timer stops so ticks cannot stack dialogs behind
        ' the modal fee message. Only an OK result restarts it, with a 480000 ms (eight minute)
        ' interval.
        If selected_firm.expiry Then
            Timer1.Enabled = False
            Dim obj As New frm_FeeMessage
            obj.fee_wait = True
            If obj.ShowDialog(Me) = DialogResult.OK Then
                obj.Dispose()
                Timer1.Interval = 480000
                Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' The day count is checked in falling order, calling the function again for each test.
        ' Fifteen days or more exits the app, 10 to 14 days shows a modal box and pauses the timer
        ' meanwhile, and 3 to 9 days shows a non-blocking alert. For example, 12 days takes the
        ' second branch.
        If ApplicationWithoutInternetRunning() >= 15 Then
            MetroMessageBox.Show(Me, "آپ نے پندرہ دن سے انٹرنیٹ نہیں چلایا۔" + vbCrLf + "اپنا انٹرنیٹ آن کریں۔", "انٹر نیٹ کا مسلہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Application.Exit()
        ElseIf ApplicationWithoutInternetRunning() >= 10 Then
            Timer2.Interval = 480000
            Timer2.Enabled = False
            Dim dlgr As DialogResult = MetroMessageBox.Show(Me, "آپ نے دس دن سے انٹرنیٹ نہیں چلایا۔" + vbCrLf + "اپنا انٹرنیٹ آن کریں۔", "انٹر نیٹ کا مسلہ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            ' The box returns a result once it is closed, and any result other than None restarts
            ' the timer.
            If dlgr <> DialogResult.None Then
                Timer2.Enabled = True
            End If
        ElseIf ApplicationWithoutInternetRunning() >= 3 Then
            Timer2.Interval = 480000
            ' Invoke runs the alert on the form's thread.
            Invoke(New Action(Sub()
                                  helper.common.Common.Alert("انٹرنیٹ", "آپ نے تین دن سے انٹرنیٹ نہیں چلایا۔" + vbCrLf + "اپنا انٹرنیٹ آن کریں۔", Nothing)
                              End Sub))

        End If
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        ' After the first tick the timer repeats every 900000 ms (15 minutes).
        Timer3.Interval = 900000
        If selected_firm.type = "fvmarket" Then
            ' Looks back 30 days, then keeps only rows whose RecivedEntryCount is null or zero.
            ' The number of rows left goes into the alert.
            Dim dv As DataView = fvmarket.fvMarket.ReportNotProperRecoveryList(-30, False)
            dv.RowFilter = "Isnull(RecivedEntryCount,0) =0"
            If dv.Count > 0 Then
                Invoke(New Action(Sub()
                                      helper.common.Common.Alert("ضروری اطلاع", " ایک مہینے میں  - " & dv.Count & " - خرید کنندہ نے مال لیا پیسے کم جمع کروائے۔" & vbCrLf & "مزید دیکھیں 'خرید کنندہ رقم جمع نہ ہوئی ہو' والی آپشن سے۔۔۔", Nothing)
                                  End Sub))
            End If
        End If
    End Sub

    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        ' Every 360000 ms (six minutes) an alert appears while the last backup is more than one
        ' day old.
        Timer4.Interval = 360000
        If last_backup_days_count > 1 Then
            Invoke(New Action(Sub()
                                  helper.common.Common.Alert("آخری دفعہ بیک اپ " & last_backup_days_count & " دن پہلے لیا۔", "پروگرام کا بیک اپ لیں۔", Nothing)
                              End Sub))
        End If
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        ' Fires when today's date as yyyy-MM-dd no longer equals working_date. The timer pauses
        ' while the box is open and resumes once it returns a result.
        If working_date <> Now.Date.ToString("yyyy-MM-dd").ToString() Then
            Timer5.Enabled = False
            Dim dlgr As DialogResult = MetroMessageBox.Show(Me, "آپ نے تاریخ تبدل کر دی ہے.ڈیٹا کا غلط اندارج ہو سکتا ہے۔", "تاریخ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            If dlgr <> DialogResult.None Then
                Timer5.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer6_Tick(sender As Object, e As EventArgs) Handles Timer6.Tick
        ' Every 720000 ms (12 minutes) it counts undeleted reminders dated on the working date.
        ' The alert appears only when that count is above zero.
        Timer6.Interval = 720000
        Dim dv As DataView
        dv = db.SQLtoDataView("SELECT a.id,a.AcTitle as nam,a.PhoneNo as phn,a.MobileNo as mob,a.Address as adr,a.City as cty,a.obalance as bal,r.Comment  as note ,r.eDate as rdate,r.type FROM tblTaskReminders r LEFT JOIN tblaccounts a ON (a.ID=r.AccID) WHERE Coalesce(r.IsDeleted, 0) = 0 AND r.eDate='" + working_date + "';", Nothing)
        If dv.Count > 0 Then
            Invoke(New Action(Sub()
                                  helper.common.Common.Alert("ضروری اطلاع", " آج  - " & dv.Count & " -  وعدہ/یاداشت ہے۔ اس پر نظرثانی کریں۔ " & vbCrLf & "مزید دیکھیں 'وعدہ/یاداشت' والی آپشن۔۔۔", Nothing)
                              End Sub))

        End If
    End Sub

    Private Sub Timer7_Tick(sender As Object, e As EventArgs) Handles Timer7.Tick
        ' One-shot: the timer disables itself and never re-enables here.
        Timer7.Enabled = False
        Dim workingDate As DateTime = Convert.ToDateTime(working_date)
        ' And evaluates both conditions. The check applies only to an fvmarket firm whose current
        ' dataset is Active.
        If Trim(selected_firm.type) = "fvmarket" And db.CurrentWorkingDataset.status = "Active" Then
            ' Looks at the day before the working date. If that day has a transaction but no
            ' tblSummery row, its work counts as unfinished.
            workingDate = workingDate.AddDays(-1)
            Dim dv_tr As DataView = db.SQLtoDataView("SELECT TOP 1 id FROM tbltransactionac where eDate='" + workingDate.Date.ToString("yyyy-MM-dd") + "'", Nothing)
            If dv_tr.Count > 0 Then
                Dim dv_s As DataView = db.SQLtoDataView("SELECT id FROM tblSummery where eDate='" + workingDate.Date.ToString("yyyy-MM-dd") + "'", Nothing)
                If dv_s.Count <= 0 Then
                    MetroMessageBox.Show(Me, "کام مکمل ہے تو -'ہاں'- دبا کر پروگرام کو دوبارہ چلائیں۔" + vbCrLf + "یا کمپیوٹر کی تاریخ تبدیل کر کے کام مکمل کریں۔" + vbCrLf + " شکریہ۔", "آپ نے پچھلی تاریخ کا کام مکمل نہیں کیا؟", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
                    ' Rolls the working date back to the unfinished day in both shared copies
                    ' before closing the main window.
                    working_date = workingDate.Date.ToString("yyyy-MM-dd")
                    fvmarket.fvMarket.working_date = working_date
                    Me.Close()
                End If
            End If

        End If

    End Sub

    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        ' Disabled for the whole pass so a long pass cannot re-enter, and re-enabled at the end.
        Timer8.Enabled = False
        Dim pending As String = helper.common.Common.database_path + "\profile\pending.list"
        If File.Exists(pending) Then
            Dim lines As List(Of String)
            ' Only the read happens under the lock. Duplicate removal and posting then work on
            ' this in-memory copy.
            SyncLock pendingLock
                lines = File.ReadAllLines(pending).ToList()
            End SyncLock
            ' Repeated lines collapse into one entry, so each distinct image is posted once per
            ' pass.
            Dim uniqueSet As New HashSet(Of Object)
            For Each line In lines
                uniqueSet.Add(line)
            Next
            lines.Clear()
            For Each item In uniqueSet
                lines.Add(item)
            Next
            For Each line In lines
                ' Each line has the form "<account>_<name>.jpg". For example, "125_shop.jpg" sends
                ' number "125" and firm "shop". Only the text between the first and second
                ' underscore is used. A line with no underscore makes Split(...)(1) throw, and the error
                ' is logged.
                Try
                    Dim acId As String = line.ToString().Split("_")(0)
                    Dim imgName As String = line.ToString().Split("_")(1).Replace(".jpg", "")
                    ' The line itself is the file name inside the profile folder, and the whole
                    ' file is sent as Base64.
                    Dim imgData As String = Convert.ToBase64String(System.IO.File.ReadAllBytes(helper.common.Common.database_path + "\profile\" + line.ToString()))
                    ' The JSON is built by concatenation with the fixed flag jpg "1", the firm
                    ' text and number taken from the line, and the image data.
                    Dim body As Object = "{""firm"":""" + imgName + """,""jpg"":""1"",""number"":""" + acId + """,""image"":""" + imgData + """}"
                    Dim te = (New helper.http.BaseClient(current_user_object).Post("firm/account-image", body))
                    ' The listener runs on a thread-pool thread when the post finishes. t.Result
                    ' rethrows failures inside the continuation, so this Try does not see those
                    ' errors. A line stays pending until its response arrives, so
                    ' a slow reply lets the next pass, 3 s later, post it again.
                    te.ContinueWith(Sub(t) image_response_listener(t.Result))
                Catch ex As Exception
                    Call helper.log.log.WriteError(ex.ToString)
                End Try
            Next
        End If
        Timer8.Enabled = True
    End Sub
    ''' <summary>
    ''' On a successful response, the regex takes the "file" value from the body text, so
    ''' "file":"125_shop.jpg" yields 125_shop.jpg. pending.list is then rewritten without that name,
    ''' under the same lock Timer8 uses. With no match or a failed status the list is left
    ''' unchanged, and any exception is logged.
    ''' </summary>
    Public Sub image_response_listener(result As helper.http.objResponse)
        Try
            If result.status Then
                Dim pat As String = """file"":""([^""]+)"""
                Dim ma As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(result.source, pat)
                If ma.Success Then
                    Dim fileUploaded = ma.Groups(1).Value
                    Dim filePath As String = helper.common.Common.database_path + "\profile\pending.list"
                    SyncLock pendingLock
                        Dim lines As List(Of String) = File.ReadAllLines(filePath).ToList()
                        ' Every pending line equal to the returned name is removed.
                        Dim filteredLines As List(Of String) = lines.Where(Function(line) line <> fileUploaded).ToList()
                        File.WriteAllLines(filePath, filteredLines)
                    End SyncLock
                End If
            End If
        Catch ex As Exception
            Call helper.log.log.WriteError(ex.ToString)
        End Try
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Allowed only when HomeScreen is the sole open child. Otherwise the same open-form
        ' warning as in FormClosing is shown.
        If MdiChildren.Length = 1 Then
            Dim obj As New ColorPick

            If obj.ShowDialog() Then
                ' Applies the chosen colours, then pushes the theme and style to this form, its
                ' labels, its logo and every MDI child.
                setAppColorTheme()
                Me.Theme = helper.common.Common.Theme
                Me.Style = helper.common.Common.Style
                MetroLabel1.Style = helper.common.Common.Style
                MetroLabel2.Style = helper.common.Common.Style
                open_form_title.Style = helper.common.Common.Style
                MetroLabel4.Style = helper.common.Common.Style
                FormLogo(Me.BackImage)
                'Meuns
                For Each sub_form As MetroFramework.Forms.MetroForm In Me.MdiChildren
                    sub_form.Style = helper.common.Common.Style
                    ' Walks HomeScreen by control name through Panel1 and FlowLayoutPanel1, and
                    ' recolours each control whose name contains MetroButton with the theme back
                    ' colour.
                    If sub_form.Name = "HomeScreen" Then
                        For Each c As Control In sub_form.Controls
                            If c.Name = "Panel1" Then
                                For Each o As Control In c.Controls
                                    If o.Name = "FlowLayoutPanel1" Then
                                        For Each mnubtnctrl As Control In o.Controls
                                            If mnubtnctrl.Name.Contains("MetroButton") Then
                                                Dim mnubtn As MetroFramework.Controls.MetroButton = mnubtnctrl
                                                mnubtn.BackColor = helper.common.Common.ThemeBackColor
                                            End If

                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Else
            MetroMessageBox.Show(Me, "فارم اوپن ہے پہلے ان کو بند کریں ۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        End If
    End Sub

    Private Sub MDIParent_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        'Display wrong atempt
        If File.Exists(helper.common.Common.AppData + "\" + ".wrong_login_atempts") And selected_db_user.username.ToLower = "admin" Then
            ' The file holds the failed-attempt count as text, converted to Integer here.
            Dim wrong_atempt As Integer = My.Computer.FileSystem.ReadAllText(helper.common.Common.AppData + "\" + ".wrong_login_atempts")
            ' The file is deleted before the message appears, so each recorded count is shown
            ' once.
            File.Delete(helper.common.Common.AppData + "\" + ".wrong_login_atempts")
            MetroMessageBox.Show(Me, "پروگرام کا کوڈ" & wrong_atempt & " دفعہ غلط اندراج کیا گیا۔ " & vbCrLf & "برائے مہربانی اپنا کوڈ تبدیل کریں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
        End If

    End Sub

End Class
