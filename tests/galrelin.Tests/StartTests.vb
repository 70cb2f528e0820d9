''' <summary>
''' The program's start as a new user meets it: first run, vendor sign-in, firm, data file,
''' database user and the main window, driven through the forms' own controls.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test gets its own temp folder, named with
    ''' eight hex characters of a new GUID, and data files from other tests never show up in it.
    ''' </summary>
    Private ReadOnly data_folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "galrelin-start-" & Guid.NewGuid().ToString("N").Substring(0, 8))

    <Fact>
    Public Sub FirstRunSavesDataFolderAndLogin()
        ' Launch reads the user cache first, as the program does before its first form, so the
        ' form starts from whatever the cache holds.
        Launch()
        Dim form As New frm_DataDirectory
        form.Show()
        Dim seen As New List(Of String)
        ' The handler is set before the click, so the message from the empty form is answered with
        ' OK and its text is kept in seen. Single then requires that exactly one message appeared.
        AnswerMessage(DialogResult.OK, seen)
        form.MetroButton1.PerformClick()
        Assert.Contains("ڈرائیو کا بتائیں", seen.Single())

        form.txtPath.Text = data_folder
        form.txtUser.Text = "first"
        form.txtPass.Text = "secret"
        form.MetroButton1.PerformClick()
        ' A new DefaultObject is loaded from the file, so these asserts check what was written to
        ' disk rather than the form's own state.
        Dim saved = New helper.Objects.DefaultObject().LoadObject()
        Assert.Equal(data_folder, saved.Data_path)
        Assert.Equal("first", saved.Username)
        Assert.Equal("secret", saved.Password)
        ' The file does not hold the password as its text.
        Assert.DoesNotContain("secret", Text.Encoding.UTF8.GetString(Convert.FromBase64String(IO.File.ReadAllText(Common.AppData & "\UserCache.dat"))))
        Assert.True(IO.Directory.Exists(data_folder))
        StartForm.Hide()
        form.Dispose()
    End Sub

    ' An empty or unreadable user cache starts as a first run, with the damaged-file message.
    <Fact>
    Public Sub DamagedUserCacheStartsAsFirstRun()
        Dim cache = Common.AppData & "\UserCache.dat"
        IO.Directory.CreateDirectory(Common.AppData)
        ' The two inputs are an empty file and valid Base64 that decodes to "x". Each must give
        ' the damaged-file message.
        For Each content In {"", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("x"))}
            IO.File.WriteAllText(cache, content)
            Launch()
            Assert.Contains("خراب", default_object.message)
        Next
        ' The tests run one at a time and share AppData, so the damaged cache is removed before
        ' the next test launches.
        IO.File.Delete(cache)
    End Sub

    <Fact>
    Public Sub SignInSetsUserFirmAndPaths()
        Dim start = SignIn("sara", data_folder)
        Assert.Equal("sara", current_user_object.username)
        Assert.Equal(current_user_object.firms(0).id, selected_firm.id)
        ' The user folder is the data folder plus the login, and the database list lives inside
        ' it. For example, data_folder\sara\DatabaseList.dat.
        Assert.Equal(data_folder & "\sara", Common.user_path_id)
        Assert.Equal(Common.user_path_id & "\DatabaseList.dat", Common.user_databaselist_file_path)
        ' The saved user file lets the next start sign in without internet.
        Dim offline = New helper.http.objResponse().LoadUserObject()
        Assert.Equal("sara", offline.username)
        Assert.Equal(current_user_object.firms.Length, offline.firms.Length)
        start.Hide()
    End Sub

    <Fact>
    Public Sub NewDataFileIsCreatedWithItsTables()
        Dim start = SignIn("omar", data_folder)
        AddDataFile(start, "shop one")
        ' The folder is new for this test, so the data file just added is the only row.
        Assert.Equal(1, start.gridDb.Rows.Count)
        Dim name = start.gridDb.Rows(0).Cells("name").Value.ToString()
        Dim info As New DataBaseInfo With {.name = name, .type = "Local"}
        ' The new local database is opened by the name shown in the grid, and its first user must
        ' be admin.
        Assert.Equal("admin", New dbConnectionController(info).SQLtoDataTables("SELECT username FROM users").Rows(0)(0))
        start.Hide()
    End Sub

    <Fact>
    Public Sub WrongCodeIsRefusedAndCountedThenRightCodeOpensMainWindow()
        Dim start = SignIn("zara", data_folder)
        AddDataFile(start, "market book")
        ' Deleting the counter first makes the count start at zero, so one wrong code writes "1".
        IO.File.Delete(Common.AppData & "\.wrong_login_atempts")
        start.txtUser.Text = "admin"
        start.txtCode.Text = "wrong"
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        start.btnLogin.PerformClick()
        Assert.Contains("کوڈ درست نہیں", seen.Single())
        Assert.Equal("1", IO.File.ReadAllText(Common.AppData & "\.wrong_login_atempts"))

        ' The right code is typed with spaces and a capital letter, and the login must still
        ' accept it.
        start.txtCode.Text = " Admin "
        ' The date dialog that the right code opens is answered ahead of time by clicking its
        ' button.
        Answer(Of DateSelection)(Sub(f) f.MetroButton1.PerformClick())
        AnswerMessage(DialogResult.OK, seen)
        start.btnLogin.PerformClick()
        ' The main window tells the admin once how often a wrong code was typed.
        Assert.True(WaitUntil(Function() seen.Count = 2))
        Assert.Contains("کوڈ1 دفعہ", seen(1))
        ' After the main window reports the count, the counter file must be gone.
        Assert.False(IO.File.Exists(Common.AppData & "\.wrong_login_atempts"))
        Assert.Equal("admin", selected_db_user.username)
        Assert.Equal(selected_db_user.id, Common._selected_db_user.id)
        Dim main_window = Application.OpenForms.OfType(Of MDIParent)().Single()
        ' The expected menu is the Name of each TopLevelMenu in menu_fvmarket.dat. These are
        ' compared in order with the first items of the menu strip, and Take leaves any extra
        ' items after them unchecked.
        Dim menu = Xml.Linq.XDocument.Load("config/menu_fvmarket.dat").Root.Elements("TopLevelMenu").Select(Function(m) m.Attribute("Name").Value).ToList()
        Assert.Equal(menu, main_window.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).Take(menu.Count).ToList())
        Assert.False(start.Visible)
        main_window.Hide()
    End Sub

    ' A request for a new program goes to the vendor from the start form, which shows again after.
    <Fact>
    Public Sub ContactRequestIsSentAndStartFormReturns()
        Dim start As New frm_Start
        start.Show()
        start.btnContact.PerformClick()
        Dim contact = Application.OpenForms.OfType(Of frm_contact)().Single()
        Assert.False(start.Visible)
        Dim seen As New List(Of String)
        AnswerMessage(DialogResult.OK, seen)
        contact.MetroButton2.PerformClick()
        Assert.Contains("قسم کو منتخب کریں", seen.Single())

        contact.MetroComboBox1.Text = "فروٹ منڈی"
        contact.MetroTextBox6.Text = "Ali traders"
        contact.MetroTextBox5.Text = "Shop 4, market"
        contact.MetroTextBox4.Text = "03001234567"
        ' A request the server refuses is not told as registered, and the form keeps it.
        Dim address = Common.BaseApplicationURL
        ' A path the server lacks makes the request fail. The address is restored right after the
        ' wait, so the later click reaches the real endpoint.
        Common.BaseApplicationURL = address & "/none"
        AnswerMessage(DialogResult.OK, seen)
        contact.MetroButton2.PerformClick()
        Assert.True(WaitUntil(Function() seen.Count = 2))
        Common.BaseApplicationURL = address
        Assert.Contains("Not found", seen(1))
        Assert.True(contact.Visible)
        Assert.Equal("Ali traders", contact.MetroTextBox6.Text)
        AnswerMessage(DialogResult.OK, seen)
        contact.MetroButton2.PerformClick()
        Assert.True(WaitUntil(Function() seen.Count = 3))
        Assert.Contains("آپ کی معلومات کا اندراج ہو گیا ہے", seen(2))
        ' After a registered request, the contact form is either disposed or hidden, and the
        ' shared StartForm is shown again.
        Assert.True(contact.IsDisposed OrElse Not contact.Visible)
        Assert.True(StartForm.Visible)
        StartForm.Hide()
        start.Dispose()
    End Sub
End Class
