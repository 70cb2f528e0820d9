''' <summary>
''' The start form's steps as a user takes them, shared by the start tests and the job fixture.
''' </summary>
Public Module Session
    ''' <summary>What MyModule.main does before its first form: the user cache (and its folder) is read.</summary>
    Public Sub Launch()
        default_object = default_object.LoadObject()
    End Sub

    Public Function SignIn(login As String, data_folder As String) As frm_Start
        Launch()
        IO.Directory.CreateDirectory(data_folder)
        Common.database_path = data_folder
        Dim start As New frm_Start
        start.Show()
        start.txtLogin.Text = login
        start.txtPassword.Text = "secret"
        start.btnSignIn.PerformClick()
        Assert.True(WaitUntil(Function() start.cmbFirm.Enabled))
        Return start
    End Function

    ''' <summary>A new data file through frm_dbcreate, as the start form's button opens it.</summary>
    Public Sub AddDataFile(start As frm_Start, description As String)
        Answer(Of frm_dbcreate)(Sub(f)
                                     f.txtDesc.Text = description
                                     f.txtName.Text = "db_" & Guid.NewGuid().ToString("N").Substring(0, 8)
                                     f.MetroButton2.PerformClick()
                                 End Sub)
        start.btnNewDb.PerformClick()
    End Sub
End Module

''' <summary>
''' The program as a signed-in admin has it: the start form's sign-in with a paid firm, a new data
''' file made by CreateLocalDb, the admin login and the main window with its menu. Job tests open
''' their screens through its menu items.
''' </summary>
Public Class ProgramFixture
    Public ReadOnly main As MDIParent

    Public Sub New()
        Me.New(0)
    End Sub

    ''' <summary>firm 0 is the vendor account's market firm (menu_fvmarket.dat), 1 its general firm (menu_default.dat).</summary>
    Protected Sub New(firm As Integer)
        Dim login = "jobs" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim start = SignIn(login, IO.Path.Combine(IO.Path.GetTempPath(), "galrelin-" & login))
        ' The vendor stand-in answers every firm unpaid; only a test marks one paid.
        For Each f In current_user_object.firms
            Using web As New Net.WebClient()
                web.UploadString(Common.BaseApplicationURL & "/api/test/fee", "{""data"":{""firm"":" & f.id & ",""expiry"":false}}")
            End Using
        Next
        start.btnSignIn.PerformClick()
        Assert.True(WaitUntil(Function() Not selected_firm.expiry))
        start.cmbFirm.SelectedIndex = firm
        AddDataFile(start, "jobs book")
        start.txtUser.Text = "admin"
        start.txtCode.Text = "admin"
        Answer(Of DateSelection)(Sub(f) f.MetroButton1.PerformClick())
        start.btnLogin.PerformClick()
        main = Application.OpenForms.OfType(Of MDIParent)().Last()
    End Sub

    ''' <summary>Clicks the menu item that calls the routine, and returns the screen it opened.</summary>
    Public Function Open(routine As String) As Form
        Dim item = AllItems(main.MenuStrip1.Items).First(Function(i) routine.Equals(i.Tag))
        item.PerformClick()
        Application.DoEvents()
        Return main.ActiveMdiChild
    End Function

    Public Function AllItems(items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        Return items.Cast(Of ToolStripItem)().SelectMany(Function(i) {i}.Concat(If(TypeOf i Is ToolStripMenuItem, AllItems(DirectCast(i, ToolStripMenuItem).DropDownItems), {})))
    End Function
End Class

Public Class GeneralProgramFixture
    Inherits ProgramFixture

    Public Sub New()
        MyBase.New(1)
    End Sub
End Class
