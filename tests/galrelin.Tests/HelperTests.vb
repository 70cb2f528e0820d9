''' <summary>
''' The helper part's jobs: printing a list to the report viewer, the right to print,
''' items and the users_permission rules every menu routine and screen button goes through.
''' </summary>
Public Class HelperTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture

    Public Sub New(fixture As ProgramFixture)
        program = fixture
    End Sub

    ' The chart's "print list" shows every listed account in the report viewer.
    <Fact>
    Public Sub AccountListPrintShowsRowsInReportViewer()
        Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Assert.True(WaitUntil(Function() chart.MetroGrid1.Rows.Count > 0))
        Dim view = PrintList(chart)
        Assert.True(view.CrystalReportViewer1.Visible)
        Dim rows = ViewerRows(view)
        Assert.Equal(chart.MetroGrid1.Rows.Count, rows.Count)
        Assert.Contains(rows, Function(r) r.Cells(0).Value.ToString() = "10001")
        ' The letterhead: the firm's details drawn over icons\report_header.jpg, saved under AppData.
        Assert.True(IO.File.Exists(IO.Path.Combine(Common.AppData, "header.jpg")))
        view.Close()
        chart.Close()
    End Sub

    ' The direct-print setting: ReportDirectPrint=1 sends the report to the printer (none here, so the
    ' code's own catch logs it) and opens no viewer; ReportViewTypePDF=1 shows an exported PDF that
    ' is deleted when the viewer closes.
    <Fact>
    Public Sub ReportSettingsPrintDirectOrShowPdf()
        Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Dim error_log = IO.Path.Combine(Common.database_path, "Error.log")
        Try
            SetSetting("ReportDirectPrint", "1")
            Dim viewers = Application.OpenForms.OfType(Of helper.Viewer.ReportView)().Count()
            Answer(Of accounts.frmAccountsListPrint)(Sub(f) f.Button1.PerformClick())
            chart.Button4.PerformClick()
            Assert.Equal(viewers, Application.OpenForms.OfType(Of helper.Viewer.ReportView)().Count())
            Assert.Contains("PrintToPrinter", IO.File.ReadAllText(error_log))

            SetSetting("ReportDirectPrint", "0")
            SetSetting("ReportViewTypePDF", "1")
            Dim view = PrintList(chart)
            Assert.True(view.WebView21.Visible)
            Assert.False(view.CrystalReportViewer1.Visible)
            Dim pdf = view.WebView21.Source.LocalPath
            Assert.StartsWith("%PDF", IO.File.ReadAllText(pdf))
            view.Close()
            Assert.False(IO.File.Exists(pdf))
        Finally
            SetSetting("ReportDirectPrint", "0")
            SetSetting("ReportViewTypePDF", "0")
            chart.Close()
        End Try
    End Sub

    ' The right to list: a user made in frm_User who may open the chart but not list it is refused the
    ' print, and no print dialog opens.
    <Fact>
    Public Sub UserWithoutListRightIsRefusedThePrint()
        Dim clerk = AddUser("printclerk")
        Grant(clerk, "_frmChartOfAccounts", "AAAAB")
        AsUser(clerk, Sub()
                          Dim chart As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
                          Dim viewers = Application.OpenForms.OfType(Of helper.Viewer.ReportView)().Count()
                          Assert.Equal({"اجازت نہیں"}, DialogsOf(Sub() chart.Button4.PerformClick()))
                          Assert.Equal(viewers, Application.OpenForms.OfType(Of helper.Viewer.ReportView)().Count())
                          chart.Close()
                      End Sub)
    End Sub

    ' An item is added (after the name check), changed and deleted through frmItemCreate.
    <Fact>
    Public Sub ItemIsAddedChangedAndDeleted()
        Dim items As helper.frmItem = program.Open("_foritemss")
        Dim seen As New List(Of String)
        Answer(Of helper.frmItemCreate)(Sub(f)
                                            AnswerMessage(DialogResult.OK, seen)
                                            f.Button1.PerformClick()
                                            f.TextBox2.Text = "ٹماٹر"
                                            f.TextBox3.Text = "پیٹی"
                                            f.TextBox5.Text = "7"
                                            AnswerMessage(DialogResult.OK, seen)
                                            f.Button1.PerformClick()
                                        End Sub)
        items.Button1.PerformClick()
        Assert.Contains("اشیاء کے نام کا درست اندراج کریں", seen(0))
        Assert.Contains("ریکارڈ محفوظ ہو گیا ہے", seen(1))
        Dim row = db.SQLtoDataTables("SELECT ID, ScommNet FROM tblproducts WHERE pTitle=N'ٹماٹر'").Rows(0)
        Assert.Equal(7.0, CDbl(row("ScommNet")))

        SelectItem(items, row("ID"))
        Dim shown_packing As String = Nothing
        Answer(Of helper.frmItemCreate)(Sub(f)
                                            shown_packing = f.TextBox3.Text
                                            f.TextBox3.Text = "کریٹ"
                                            AnswerMessage(DialogResult.OK, seen)
                                            f.Button1.PerformClick()
                                        End Sub)
        items.Button2.PerformClick()
        Assert.Equal("پیٹی", shown_packing)
        Assert.Equal("کریٹ", db.SQLtoDataTables("SELECT Packing FROM tblproducts WHERE ID=" & row("ID")).Rows(0)(0))
        Assert.Contains(items.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(2).Value.ToString() = "کریٹ")

        SelectItem(items, row("ID"))
        Answer(Of helper.frmItemCreate)(Sub(f)
                                            AnswerMessages(seen, DialogResult.Yes, DialogResult.OK)
                                            f.Button1.PerformClick()
                                        End Sub)
        items.Button3.PerformClick()
        Assert.Contains("ریکارڈ ڈلیٹ ہو گیا ہے", seen.Last())
        Assert.Equal(0, db.SQLtoDataTables("SELECT ID FROM tblproducts WHERE ID=" & row("ID")).Rows.Count)
        Assert.DoesNotContain(items.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(0).Value.ToString() = row("ID").ToString())
        items.Close()
    End Sub

    ' Rules: a menu routine opens its screen, and each button uses its right, exactly when the
    ' user's own users_permission letter is "A" ("B" and "C" refuse, another user's row counts
    ' for nothing), with one refusal per path; the admin's rights are its own rows, as any user's.
    <Fact>
    Public Sub ScreensOpenExactlyWhenUsersPermissionGrants()
        Dim item = db.getConnectionCommand("INSERT INTO tblproducts(ID, pTitle) VALUES(900, N'آلو')")
        Assert.True(db.ExecuteConnectionCommand(item))
        Dim clerk = AddUser("itemclerk")
        AsUser(clerk, Sub()
                          Assert.Equal({"اجازت نہیں"}, DialogsOf(Sub() program.Open("_foritemss")))
                          Assert.Empty(Application.OpenForms.OfType(Of helper.frmItem)())

                          Grant(clerk, "_foritemss", "ABCAA")
                          Assert.Empty(DialogsOf(Sub() program.Open("_foritemss")))
                          Dim items = Application.OpenForms.OfType(Of helper.frmItem)().Single()
                          SelectItem(items, 900)
                          Assert.Equal({"اجازت نہیں"}, DialogsOf(Sub() items.Button1.PerformClick()))
                          Assert.Equal({"اجازت نہیں"}, DialogsOf(Sub() items.Button2.PerformClick()))
                          Assert.Equal({"اشیاء ڈیلیٹ"}, DialogsOf(Sub() items.Button3.PerformClick()))
                          items.Close()
                      End Sub)

        Grant("1", "_foritemss", "ACAAA")
        Try
            Assert.Empty(DialogsOf(Sub() program.Open("_foritemss")))
            Dim items = Application.OpenForms.OfType(Of helper.frmItem)().Single()
            Assert.Equal({"اجازت نہیں"}, DialogsOf(Sub() items.Button1.PerformClick()))
            items.Close()
        Finally
            Grant("1", "_foritemss", "AAAAA")
        End Try
    End Sub

    ' The wages vouchers check their buttons under their menu routine, where the users screen keeps
    ' their rights: a user given them may start a new wages voucher.
    <Fact>
    Public Sub WagesVoucherRightsAreTheMenuRoutines()
        Dim clerk = AddUser("wagesclerk")
        Grant(clerk, "_frmWagesVoucher", "AAAAA")
        AsUser(clerk, Sub()
                          Dim form As accounts.frmVouchers = program.Open("_frmWagesVoucher")
                          Assert.Equal({"تنخواہ-نئی رسید"}, DialogsOf(Sub() form.Button8.PerformClick()))
                          form.Close()
                      End Sub)
    End Sub

    ''' <summary>Opens the chart's print dialog, picks the whole list and returns the viewer it opens.</summary>
    Private Function PrintList(chart As accounts.frmAccounts) As helper.Viewer.ReportView
        Dim before = Application.OpenForms.OfType(Of helper.Viewer.ReportView)().ToList()
        Answer(Of accounts.frmAccountsListPrint)(Sub(f) f.Button1.PerformClick())
        chart.Button4.PerformClick()
        Return Application.OpenForms.OfType(Of helper.Viewer.ReportView)().Single(Function(v) Not before.Contains(v))
    End Function

    ''' <summary>The rows the viewer's page shows.</summary>
    Private Function ViewerRows(view As helper.Viewer.ReportView) As List(Of DataGridViewRow)
        Dim grids As New List(Of DataGridView)
        Dim walk As Action(Of Control) = Sub(c)
                                             If TypeOf c Is DataGridView Then grids.Add(c)
                                             For Each child As Control In c.Controls
                                                 walk(child)
                                             Next
                                         End Sub
        walk(view.CrystalReportViewer1)
        Return grids.Single().Rows.Cast(Of DataGridViewRow)().ToList()
    End Function

    ''' <summary>The statement frm_settings saves a setting with.</summary>
    Private Sub SetSetting(ref As String, value As String)
        Assert.True(db.RawExecuteCommand(Common.DefaultRefPreparedStatement(ref, value), False))
    End Sub

    ''' <summary>A new user through frm_User's "new" button and frm_UserDetail; returns its id.</summary>
    Private Function AddUser(username As String) As String
        Dim users As frm_User = program.Open("_formUser")
        Answer(Of frm_UserDetail)(Sub(f)
                                      f.txtUserFull.Text = "کلرک " & username
                                      f.txtUser.Text = username
                                      f.txtPass.Text = "secret"
                                      AnswerMessage(DialogResult.OK)
                                      f.Button1.PerformClick()
                                  End Sub)
        users.Button1.PerformClick()
        users.Close()
        Return db.SQLtoDataTables("SELECT id FROM users WHERE username='" & username & "'").Rows(0)("id").ToString()
    End Function

    ''' <summary>Stores a user's letters for a key as a frm_User permission row stores them.</summary>
    Private Sub Grant(user As String, key As String, value As String)
        If db.SQLtoDataTables("SELECT id FROM users_permission WHERE [user]=" & user & " AND [key]='" & key & "'").Rows.Count > 0 Then
            Assert.True(db.RawExecuteCommand("UPDATE users_permission SET [value]='" & value & "' WHERE [user]=" & user & " AND [key]='" & key & "'", False))
        Else
            Assert.True(db.RawExecuteCommand("INSERT INTO users_permission ([user],[key],[value])  VALUES(" & user & ",'" & key & "','" & value & "');", False))
        End If
    End Sub

    ''' <summary>Runs the steps signed in as the given user, then as admin again.</summary>
    Private Sub AsUser(id As String, steps As Action)
        Dim admin = Common._selected_db_user
        Dim row = db.SQLtoDataTables("SELECT name, username FROM users WHERE id=" & id).Rows(0)
        Common._selected_db_user = New Common.db_user With {.id = id, .name = row("name").ToString(), .username = row("username").ToString()}
        selected_db_user = Common._selected_db_user
        Try
            steps()
        Finally
            Common._selected_db_user = admin
            selected_db_user = admin
        End Try
    End Sub

    ''' <summary>Selects the item's row in frmItem's grid, as a click on it does.</summary>
    Private Sub SelectItem(items As helper.frmItem, id As Object)
        Dim row = items.MetroGrid1.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(0).Value.ToString() = id.ToString())
        items.MetroGrid1.CurrentCell = row.Cells(1)
    End Sub

    ''' <summary>
    ''' Runs the click, closes every modal window it opens (message box or dialog) and returns their
    ''' captions; a window the test did not expect is closed too instead of hanging the run.
    ''' </summary>
    Private Function DialogsOf(click As Action) As String()
        Dim known = Application.OpenForms.Cast(Of Form)().ToList()
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x.Modal AndAlso Not known.Contains(x)).ToList()
                                       known.Add(f)
                                       shown.Add(f.Text)
                                       f.DialogResult = DialogResult.Cancel
                                   Next
                               End Sub
        timer.Start()
        Try
            click()
        Finally
            timer.Stop()
        End Try
        Return shown.ToArray()
    End Function
End Class
