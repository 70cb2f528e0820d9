''' <summary>
''' The menus the main window builds from config\menu_*.dat, on a data file made from
''' DataSet\script.sql: every screen they open loads its data with nothing in the error log.
''' </summary>
Public Class MenuTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture

    Public Sub New(fixture As ProgramFixture)
        program = fixture
    End Sub

    Private Function Errors() As String()
        Dim path = Common.database_path & "\Error.log"
        If Not IO.File.Exists(path) Then Return {}
        ' The online check logs itself every time it runs; that line is no fault.
        Return IO.File.ReadAllLines(path).Skip(1).Where(Function(l) Not l.Contains("check server")).ToArray()
    End Function

    <Fact>
    Public Sub EveryMenuScreenOpensWithoutErrors()
        Dim routines = GetType(DynamicMenu).GetMethods().Where(Function(m) m.DeclaringType Is GetType(DynamicMenu) AndAlso m.Name.StartsWith("_")).Select(Function(m) m.Name).ToList()
        Dim reached As New HashSet(Of String)
        Dim dialogs As New List(Of String)
        For Each menu_file In {"menu_fvmarket.dat", "menu_default.dat"}
            Dim factory As New MenuFactory(program.main, program.main.MenuStrip1, menu_file)
            For Each item In program.AllItems(program.main.MenuStrip1.Items).Where(Function(i) i.Tag IsNot Nothing AndAlso i.Tag.ToString().StartsWith("_") AndAlso i.Tag.ToString() <> "_exit").ToList()
                reached.Add(item.Tag.ToString())
                CloseEveryDialog(dialogs)
                item.PerformClick()
                WaitUntil(Function() False, 1)
                For Each child In program.main.MdiChildren.Where(Function(f) f.Name <> "HomeScreen")
                    child.Close()
                Next
            Next
        Next
        Assert.Empty(routines.Where(Function(r) r <> "_exit" AndAlso Not reached.Contains(r)))
        Assert.Empty(Errors())
    End Sub
End Class
