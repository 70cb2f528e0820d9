''' <summary>
''' The program's own screens: settings, users and their rights,
''' the activity report, the listing page, the admin's SQL window, the home tiles, the fee list and
''' message, the colour theme, the window list and exit, used from the main window as a user does.
''' </summary>
Public Class ProgramScreensTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture
    Private ReadOnly db As dbConnectionController = MyModule.db
    Private Const FormOpenMessage As String = "نوٹ|فارم اوپن ہے پہلے ان کو بند کریں ۔"

    Public Sub New(fixture As ProgramFixture)
        program = fixture
        ' What MyModule.main does before its first form: the settings folder and its .style file.
        IO.Directory.CreateDirectory(Common.AppData)
        MyModule.setAppColorTheme()
    End Sub

    ' A change on each of the three panels is saved in one go and shown on reopening.
    <Fact>
    Public Sub SettingsAreSavedAndShownAgain()
        Dim form As frm_settings = program.Open("_formSettings")
        Assert.Equal("نگیانہ", form.TextBox1.Text)
        Assert.Equal("40", form.TextBox2.Text)
        Assert.False(form.CtlAccountPicker25.Enabled)
        form.TextBox1.Text = "کمیشن"
        form.CheckBox2.Checked = True
        Assert.True(form.CtlAccountPicker25.Enabled)
        form.TextBox4.Text = "پلے داری"
        form.RadioButton1.Checked = True
        form.TextBox2.Text = "42"
        form.AdminPasswordRadioButton3.Checked = True
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal({"کمیشن", "1", "پلے داری", "asItem", "42", "3"},
                     {Setting("SalecommText"), Setting("smarketfee"), Setting("Bill_Expence_1_Caption"), Setting("gPurchaseCommType"), Setting("TotalKgInMun"), Setting("AdminPasswordSecurityCode")})

        form = program.Open("_formSettings")
        Assert.Equal("کمیشن", form.TextBox1.Text)
        Assert.True(form.CheckBox2.Checked)
        Assert.True(form.CtlAccountPicker25.Enabled)
        Assert.Equal("پلے داری", form.TextBox4.Text)
        Assert.True(form.RadioButton1.Checked)
        Assert.Equal("42", form.TextBox2.Text)
        Assert.True(form.AdminPasswordRadioButton3.Checked)
        form.Button3.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    ' Only the database user "admin" saves settings, opens the SQL window and prints the
    ' activity report: another user with every right on those screens is refused.
    <Fact>
    Public Sub OtherUserIsRefusedAdminJobs()
        Dim munshi = AddUser("منشی", "munshi", "111")
        Grant(munshi, "_formSettings", "AAAAA")
        Grant(munshi, "_formUser", "AAAAA")
        Dim admin = selected_db_user
        SignedInAs(New Common.db_user With {.id = munshi, .name = "منشی", .username = "munshi"})
        Try
            Dim settings As frm_settings = program.Open("_formSettings")
            Dim kg = Setting("TotalKgInMun")
            settings.TextBox2.Text = "50"
            Dim seen As New List(Of String)
            AnswerMessage(DialogResult.OK, seen)
            settings.Button1.PerformClick()
            Assert.StartsWith("اجازت نہیں|", seen.Single())
            Assert.Equal(kg, Setting("TotalKgInMun"))
            Assert.False(settings.IsDisposed)
            settings.Close()

            Assert.Empty(DialogsOpenedBy(Sub() program.main.ToolStripStatusLabel5.PerformClick()))

            Dim users As frm_User = program.Open("_formUser")
            Assert.False(users.Button3.Enabled)
            users.Close()
        Finally
            SignedInAs(admin)
        End Try
    End Sub

    ' The users are listed; clicking one shows a row per menu screen with the rights it offers
    ' and the ones the user has.
    <Fact>
    Public Sub UsersAreListedWithTheirRights()
        Dim form As frm_User = program.Open("_formUser")
        Assert.Contains("ایڈمن", form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
        ClickUser(form, "admin")
        Assert.Contains("admin", form.Label9.Text)
        Dim screens = Xml.Linq.XDocument.Load("config/menu_fvmarket.dat").Descendants("MenuItem").Where(Function(m) m.Attribute("Permission") IsNot Nothing).Select(Function(m) m.Attribute("OnClick").Value)
        Assert.Equal(screens, RightsRows(form).Select(Function(r) r.Ref))
        Dim settings = RightsRows(form).Single(Function(r) r.Ref = "_formSettings")
        ' "OE": open and edit are offered; admin's row holds AAAAA.
        Assert.Equal({True, False, True, False, False}, {settings.CheckBox1.Enabled, settings.CheckBox2.Enabled, settings.CheckBox3.Enabled, settings.CheckBox4.Enabled, settings.CheckBox5.Enabled})
        Assert.True(settings.CheckBox1.Checked AndAlso settings.CheckBox3.Checked)
        form.Close()
    End Sub

    ' "New" adds a user: the login is kept in lower case and the code encrypted in lower case.
    <Fact>
    Public Sub UserIsAdded()
        Dim form As frm_User = program.Open("_formUser")
        Dim seen As New List(Of String)
        Answer(Of frm_UserDetail)(Sub(f)
                                      f.txtUserFull.Text = "اکرم علی"
                                      f.txtUser.Text = " Akram "
                                      f.txtPass.Text = "Code1"
                                      AnswerMessage(DialogResult.OK, seen)
                                      f.Button1.PerformClick()
                                  End Sub)
        form.Button1.PerformClick()
        Assert.Equal("نوٹ|ریکارڈ محفوظ ہو گیا ہے", seen.Single())
        Dim saved = db.SQLtoDataTables("SELECT name, password FROM users WHERE username=N'akram'")
        Assert.Equal("اکرم علی", saved.Rows(0)("name"))
        Assert.Equal(Common.EncryptDecrypt.Encrypt("code1"), saved.Rows(0)("password"))
        Assert.Contains("اکرم علی", form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
        CloseScreen(form)
    End Sub

    ' The user form's checks: a short full name, an empty login and a taken login are each refused
    ' with their message, the entries stay to be corrected, and nothing is saved.
    <Fact>
    Public Sub NewUserEntriesAreChecked()
        Dim form As frm_User = program.Open("_formUser")
        Dim users = db.SQLtoDataTables("SELECT id FROM users").Rows.Count
        Dim seen As New List(Of String)
        Dim stayed As New List(Of Boolean)
        Answer(Of frm_UserDetail)(Sub(f)
                                      For Each entry In {({"ab", "nasir"}), ({"ناصر", ""}), ({"ناصر", "admin"})}
                                          f.txtUserFull.Text = entry(0)
                                          f.txtUser.Text = entry(1)
                                          f.txtPass.Text = "123"
                                          AnswerMessage(DialogResult.OK, seen)
                                          f.Button1.PerformClick()
                                          stayed.Add(f.Visible)
                                          If Not f.Visible Then Exit For
                                      Next
                                      f.Button5.PerformClick()
                                  End Sub)
        form.Button1.PerformClick()
        Assert.Equal({"نوٹ|مکمل نام کا درست اندراج کریں", "نوٹ|استعمال کنندہ کا درست اندراج کریں", "نوٹ|استعمال کنندہ کا اندارج پہلے سے موجود ہے تبدیل کریں۔"}, seen)
        Assert.Equal({True, True, True}, stayed)
        Assert.Equal(users, db.SQLtoDataTables("SELECT id FROM users").Rows.Count)
        CloseScreen(form)
    End Sub

    ' "Change" saves a user's new name and code; a user without the edit right may change only
    ' his own record, with his login locked.
    <Fact>
    Public Sub UserIsChangedAndChangesOwnCode()
        Dim hamid = AddUser("حامد", "hamid", "111")
        Dim form As frm_User = program.Open("_formUser")
        Dim seen As New List(Of String)
        Dim shown As String = Nothing
        SelectUser(form, "hamid")
        Answer(Of frm_UserDetail)(Sub(f)
                                      shown = f.txtUserFull.Text & "|" & f.txtUser.Text
                                      f.txtUserFull.Text = "حامد خان"
                                      f.txtPass.Text = "222"
                                      AnswerMessage(DialogResult.OK, seen)
                                      f.Button1.PerformClick()
                                  End Sub)
        form.Button2.PerformClick()
        Assert.Equal("حامد|hamid", shown)
        Assert.Equal("نوٹ|ریکارڈ تبدیل ہو گیا ہے", seen.Single())
        Assert.Equal({"حامد خان", Common.EncryptDecrypt.Encrypt("222")}, UserRow(hamid))
        ' A change to another user's login is refused.
        SelectUser(form, "hamid")
        Answer(Of frm_UserDetail)(Sub(f)
                                      f.txtUser.Text = "admin"
                                      f.txtPass.Text = "222"
                                      AnswerMessage(DialogResult.OK, seen)
                                      f.Button1.PerformClick()
                                      f.Button5.PerformClick()
                                  End Sub)
        form.Button2.PerformClick()
        Assert.Equal("نوٹ|استعمال کنندہ کا اندارج پہلے سے موجود ہے تبدیل کریں۔", seen.Last())
        Assert.Equal(1, db.SQLtoDataTables("SELECT id FROM users WHERE username=N'admin'").Rows.Count)

        Dim admin = selected_db_user
        SignedInAs(New Common.db_user With {.id = hamid, .name = "حامد خان", .username = "hamid"})
        Try
            Dim login_locked As Boolean
            SelectUser(form, "hamid")
            Answer(Of frm_UserDetail)(Sub(f)
                                          login_locked = Not f.txtUser.Enabled
                                          f.txtPass.Text = "333"
                                          AnswerMessage(DialogResult.OK, seen)
                                          f.Button1.PerformClick()
                                      End Sub)
            form.Button2.PerformClick()
            Assert.True(login_locked)
            Assert.Equal({"حامد خان", Common.EncryptDecrypt.Encrypt("333")}, UserRow(hamid))
            SelectUser(form, "admin")
            AnswerMessage(DialogResult.OK, seen)
            form.Button2.PerformClick()
            Assert.StartsWith("اجازت نہیں|", seen.Last())
        Finally
            SignedInAs(admin)
        End Try
        CloseScreen(form)
    End Sub

    ' Each tick stores the user's five-letter code for that screen (A allowed, B not, C not
    ' offered); "change all" sets every offered right at once and clears them again.
    <Fact>
    Public Sub RightsAreGrantedAndRevoked()
        Dim sajid = AddUser("ساجد", "sajid", "111")
        Dim form As frm_User = program.Open("_formUser")
        ClickUser(form, "sajid")
        Dim settings = RightsRows(form).Single(Function(r) r.Ref = "_formSettings")
        settings.CheckBox1.Checked = True
        Assert.Equal("ACBCC", Rights(sajid, "_formSettings"))
        settings.CheckBox3.Checked = True
        settings.CheckBox1.Checked = False
        Assert.Equal("BCACC", Rights(sajid, "_formSettings"))

        form.MetroCheckBox1.Checked = True
        Assert.All(RightsRows(form), Sub(r) Assert.DoesNotContain("B", Rights(sajid, r.Ref)))
        Assert.Equal("AAAAA", Rights(sajid, "_foritemss"))
        form.MetroCheckBox1.Checked = False
        Assert.All(RightsRows(form), Sub(r) Assert.DoesNotContain("A", Rights(sajid, r.Ref)))
        Assert.Equal(1, db.SQLtoDataTables("SELECT id FROM users_permission WHERE [user]=" & sajid & " AND [key]='_formSettings'").Rows.Count)
        form.Close()
    End Sub

    ' The activity report lists the logged changes between the two dates.
    <Fact>
    Public Sub ActivityReportListsChangesOfDates()
        LogChange(Today.AddDays(-2))
        LogChange(Today.AddDays(-40))
        Dim form As frm_User = program.Open("_formUser")
        Answer(Of frmRptUserLogDatetoDate)(Sub(f)
                                               f.dtp1.Value = Today.AddDays(-5)
                                               f.dtp2.Value = Today
                                               f.Button1.PerformClick()
                                           End Sub)
        form.Button3.PerformClick()
        Assert.Equal(1, ReportRows("user_log_date_to_date"))
        CloseScreen(form)
    End Sub

    ' The listing item shows the firm's page of the business listing; its button closes it.
    <Fact>
    Public Sub FirmListingPageIsShown()
        Dim form As Website = program.Open("_formeKisan")
        Assert.Equal("http://127.0.0.1:14380/business-listing/" & selected_firm.id, form.WebView21.Source.ToString())
        Assert.True(form.MetroButton1.Visible)
        form.MetroButton1.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    ' The data-source item on the status bar opens the admin's SQL window: a SELECT shows its
    ' rows, a faulty statement is reported, another statement runs and is reported done.
    <Fact>
    Public Sub AdminRunsSqlFromStatusBar()
        Dim seen As New List(Of String)
        Dim titles As New List(Of String)
        Answer(Of frm_sqlExecute)(Sub(f)
                                      f.TextBox1.Text = "SELECT ID, AcTitle FROM tblaccounts WHERE ID=10001"
                                      f.Button1.PerformClick()
                                      titles.AddRange(f.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)))
                                      f.TextBox1.Text = "UPDATE tblnothing SET x=1"
                                      AnswerMessage(DialogResult.OK, seen)
                                      f.Button1.PerformClick()
                                      f.TextBox1.Text = "UPDATE tblaccounts SET City=N'لاہور' WHERE ID=10001"
                                      AnswerMessage(DialogResult.OK, seen)
                                      f.Button1.PerformClick()
                                      f.Button2.PerformClick()
                                  End Sub)
        program.main.ToolStripStatusLabel5.PerformClick()
        Assert.Equal({"نقد"}, titles)
        Assert.Equal({"نوٹ|کمانڈ درست نہیں۔ تفصیل لاگ فائل میں دیکھیں۔", "نوٹ|کمانڈ مکمل ہو گئی ہے"}, seen)
        Assert.Equal("لاہور", db.SQLtoDataTables("SELECT City FROM tblaccounts WHERE ID=10001").Rows(0)(0))
    End Sub

    ' The home tiles carry the captions of config\HomeScreen.dat (the firm type's tiles too)
    ' and open their jobs with the caption as title.
    <Fact>
    Public Sub HomeTilesOpenTheirJobs()
        Dim home = program.main.MdiChildren.OfType(Of HomeScreen)().Single()
        Assert.True(WaitUntil(Function() home.MetroButton1.Enabled))
        Assert.Equal("فہرست" & Environment.NewLine & "کھاتہ جات", home.MetroButton1.Text)
        home.MetroButton1.PerformClick()
        Dim form = program.main.ActiveMdiChild
        Assert.IsType(Of accounts.frmAccounts)(form)
        Assert.Equal(home.MetroButton1.Text, form.Text)
        CloseScreen(form)

        Dim title As String = Nothing
        Answer(Of fvmarket.frm_rpt_SaleDatetoDate)(Sub(f)
                                                       title = f.MetroLabel1.Text
                                                       f.Close()
                                                   End Sub)
        home.MetroButton16.PerformClick()
        Assert.Equal("فروخت بمطابق" & Environment.NewLine & "تاریخ", title)

        ' The general firm (type "default") has tiles of its own.
        Dim market_type = selected_firm.type
        selected_firm.type = "default"
        Dim general As New HomeScreen With {.MdiParent = program.main}
        Try
            general.Show()
            Assert.True(WaitUntil(Function() general.MetroButton10.Enabled))
            Assert.Equal("لدان" & Environment.NewLine & "خرید", general.MetroButton10.Text)
            general.MetroButton10.PerformClick()
            CloseScreen(program.main.MdiChildren.OfType(Of inventory.frm_Purchase)().Single())
        Finally
            selected_firm.type = market_type
            general.Close()
        End Try
    End Sub

    ' With the firm's last server backup more than a day old, the main window asks for a backup.
    <Fact>
    Public Sub BackupReminderGivesTheDaysSinceTheLastBackup()
        Dim seen = Application.OpenForms.OfType(Of helper.NotifyUI)().ToList()
        Dim days = last_backup_days_count
        last_backup_days_count = 5
        program.main.Timer4.Interval = 100
        Try
            Assert.True(WaitUntil(Function() Application.OpenForms.OfType(Of helper.NotifyUI)().Except(seen).Any(), 10))
            Dim alert = Application.OpenForms.OfType(Of helper.NotifyUI)().Except(seen).First()
            Assert.StartsWith("آخری دفعہ بیک اپ 5 دن پہلے لیا۔", alert.Title.Text)
            alert.Close()
        Finally
            last_backup_days_count = days
        End Try
    End Sub

    ' The contacts item on the status bar lists the fee payments made, with a close box.
    <Fact>
    Public Sub FeePaymentsAreListed()
        Dim payments = selected_firm.payments
        selected_firm.payments = {New helper.Objects.firm_payments With {.timestamp = "2024-07-01", .desc = "سالانہ فیس", .type = "نقد", .validity = "2025-06-30", .amount = "12000"}}
        Dim shown As New List(Of String)
        Dim close_box As Boolean
        Answer(Of frm_FeeMessage)(Sub(f)
                                      shown.AddRange(f.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("desc").Value) & "|" & CStr(r.Cells("amount").Value)))
                                      close_box = f.ControlBox AndAlso Not f.Button1.Visible
                                      f.Close()
                                  End Sub)
        Try
            program.main.ToolStripStatusLabel7.PerformClick()
        Finally
            selected_firm.payments = payments
        End Try
        Assert.Equal({"سالانہ فیس|12000"}, shown)
        Assert.True(close_box)
    End Sub

    ' While the fee is unpaid the main window's timer shows the fee message with no close box;
    ' its close button comes after the countdown, and the timer then waits 8 minutes.
    <Fact>
    Public Sub UnpaidFeeMessageComesOnTimer()
        Dim state As New List(Of Object)
        Answer(Of frm_FeeMessage)(Sub(f)
                                      state.AddRange({f.ControlBox, f.Button1.Visible, f.Label2.Text})
                                      ' The 20-second countdown, run fast.
                                      f.Timer1.Interval = 10
                                      WaitUntil(Function() f.Button1.Visible)
                                      f.Button1.PerformClick()
                                  End Sub)
        selected_firm.expiry = True
        Try
            program.main.Timer1.Interval = 100
            Assert.True(WaitUntil(Function() program.main.Timer1.Interval = 480000))
        Finally
            selected_firm.expiry = False
        End Try
        Assert.Equal({False, False, "سالانہ فیس کی ادائیگی موجود نہیں۔ادا کردہ رقوم کی تفصیل درجہ ذیل ہے"}, state)
        Assert.True(program.main.Timer1.Enabled)
    End Sub

    ' The palette icon shows the saved colour; a new one is kept in AppData\.style and restyles
    ' the main window and the home tiles. With another screen open it is refused.
    <Fact>
    Public Sub ColourThemeIsPickedFromPalette()
        Dim style_file = Common.AppData & "\.style"
        IO.File.WriteAllText(style_file, CInt(MetroColorStyle.Lime).ToString())
        Dim saved_shown As Boolean
        Answer(Of ColorPick)(Sub(f)
                                 saved_shown = f.rbTheme3.Checked
                                 f.rbTheme1.Checked = True
                             End Sub)
        Click(program.main.PictureBox1)
        Assert.True(saved_shown)
        Assert.Equal(CInt(MetroColorStyle.Blue).ToString(), IO.File.ReadAllText(style_file))
        Assert.Equal(MetroColorStyle.Blue, program.main.Style)
        Assert.Equal(MetroColors.Blue, program.main.MdiChildren.OfType(Of HomeScreen)().Single().MetroButton1.BackColor)

        Dim form = program.Open("_frmChartOfAccounts")
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        Click(program.main.PictureBox1)
        Assert.Equal(FormOpenMessage, seen.Single())
        CloseScreen(form)
        IO.File.WriteAllText(style_file, CInt(MetroColorStyle.Lime).ToString())
        MyModule.setAppColorTheme()
    End Sub

    ' The window-list menu lists the open screens; choosing one brings it forward with its
    ' title on the main window.
    <Fact>
    Public Sub OpenScreensAreListedAndSwitched()
        Dim chart = program.Open("_frmChartOfAccounts")
        Dim settings = program.Open("_formSettings")
        Dim list = DirectCast(program.main.MenuStrip1.Items("WindowsList"), ToolStripMenuItem)
        list.ShowDropDown()
        list.DropDownItems.Cast(Of ToolStripItem)().FirstOrDefault(Function(i) i.Text.EndsWith(chart.Text))?.PerformClick()
        list.HideDropDown()
        ' Mono raises no MdiChildActivate on this switch, so the title label is not checked here.
        Dim active = program.main.ActiveMdiChild
        settings.Close()
        CloseScreen(chart)
        Assert.Same(chart, active)
    End Sub

    ' "Exit" with a screen open is refused with "a form is open, close it first" and the
    ' program stays.
    <Fact>
    Public Sub ExitIsRefusedWhileAScreenIsOpen()
        Dim form = program.Open("_frmChartOfAccounts")
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        program.AllItems(program.main.MenuStrip1.Items).Single(Function(i) "_exit".Equals(i.Tag)).PerformClick()
        Assert.Equal(FormOpenMessage, seen.Single())
        Assert.True(program.main.Visible)
        Assert.False(form.IsDisposed)
        CloseScreen(form)
    End Sub

#Region "helpers"
    Private Function Setting(ref As String) As String
        Return CStr(db.SQLtoDataTables("SELECT value FROM tblDefaultValue WHERE ref='" & ref & "'").Rows(0)(0))
    End Function

    Private Function AddUser(name As String, login As String, code As String) As Integer
        Dim cmd = db.getConnectionCommand("INSERT INTO users([name],[username],[password]) VALUES(@1, @2, @3)")
        cmd.Parameters.AddWithValue("@1", name)
        cmd.Parameters.AddWithValue("@2", login)
        cmd.Parameters.AddWithValue("@3", Common.EncryptDecrypt.Encrypt(code))
        Assert.True(db.ExecuteConnectionCommand(cmd))
        Return CInt(db.SQLtoDataTables("SELECT id FROM users WHERE username=N'" & login & "'").Rows(0)(0))
    End Function

    Private Sub Grant(user As Integer, key As String, value As String)
        Assert.True(db.RawExecuteCommand("INSERT INTO users_permission([user],[key],[value]) VALUES(" & user & ", N'" & key & "', N'" & value & "')"))
    End Sub

    Private Function Rights(user As Integer, key As String) As String
        Dim dt = db.SQLtoDataTables("SELECT [value] FROM users_permission WHERE [user]=" & user & " AND [key]=N'" & key & "'")
        Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
    End Function

    Private Function UserRow(id As Integer) As String()
        Dim row = db.SQLtoDataTables("SELECT name, password FROM users WHERE id=" & id).Rows(0)
        Return {CStr(row("name")), CStr(row("password"))}
    End Function

    ''' <summary>What the start form's login sets for the signed-in database user.</summary>
    Private Sub SignedInAs(user As Common.db_user)
        selected_db_user = user
        Common._selected_db_user = user
    End Sub

    Private Sub LogChange(day As Date)
        Dim cmd = db.getConnectionCommand("INSERT INTO tbltranlog (eDate, DocNo, Type, AccID, PayDesc, OldValue, NewValue, UserId) VALUES (@1, 1, N'فروخت', 10001, N'', 100, 200, 1)")
        cmd.Parameters.AddWithValue("@1", day)
        Assert.True(db.ExecuteConnectionCommand(cmd))
    End Sub

    Private Sub SelectUser(form As frm_User, login As String)
        form.MetroGrid1.CurrentCell = form.MetroGrid1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(2).Value) = login).Cells(1)
    End Sub

    ''' <summary>Clicks a user in the list, as the mouse does.</summary>
    Private Sub ClickUser(form As frm_User, login As String)
        SelectUser(form, login)
        form.MetroGrid1.GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.MetroGrid1, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    Private Function RightsRows(form As frm_User) As List(Of helper.Control_Permission_Item)
        Return form.FlowLayoutPanel1.Controls.Cast(Of helper.Control_Permission_Item)().ToList()
    End Function

    Private Sub Click(control As Control)
        control.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs a click, closing any modal window it opens, and returns the types opened.</summary>
    Private Function DialogsOpenedBy(click As Action) As List(Of String)
        Dim opened As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                                       opened.Add(f.GetType().Name)
                                       f.DialogResult = DialogResult.Cancel
                                   Next
                               End Sub
        timer.Start()
        click()
        timer.Stop()
        Return opened
    End Function

    ''' <summary>The number of rows the report viewer shows for the named report; the viewer is closed.</summary>
    Private Function ReportRows(report As String) As Integer
        Dim view = program.main.MdiChildren.OfType(Of helper.Viewer.ReportView)().Single()
        Assert.Equal(report, Controls(view).OfType(Of TabPage)().Single().Text)
        Dim count = Controls(view).OfType(Of DataGridView)().Single().Rows.Count
        view.Close()
        Return count
    End Function

    Private Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>Closes a screen after disposing the dialogs it opened and closed (see AccountsTests).</summary>
    Private Sub CloseScreen(form As Form)
        For Each owned In form.OwnedForms.Where(Function(f) Not f.Visible)
            owned.Dispose()
        Next
        form.Close()
    End Sub
#End Region
End Class
