''' <summary>
''' The accounts jobs (J36-J58), opened from the main window's menu as a user opens them.
''' </summary>
Public Class AccountsTests
    Implements IClassFixture(Of ProgramFixture)
    Private ReadOnly program As ProgramFixture

    Public Sub New(fixture As ProgramFixture)
        program = fixture
    End Sub

    ' J36: the chart of accounts lists the accounts of the data file.
    <Fact>
    Public Sub ChartOfAccountsListsAccounts()
        Dim form As accounts.frmAccounts = program.Open("_frmChartOfAccounts")
        Assert.True(WaitUntil(Function() form.MetroGrid1.Rows.Count > 0))
        Assert.Contains(form.MetroGrid1.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells(0).Value.ToString() = "10001")
        form.Close()
    End Sub
End Class
