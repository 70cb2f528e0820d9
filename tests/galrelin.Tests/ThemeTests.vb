<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ThemeTests
    ' The colour theme chosen in ColorPick is stored as a number in AppData\.style and read at start.
    <Fact>
    Public Sub StyleFileSetsThemeAndBackColor()
        IO.Directory.CreateDirectory(Common.AppData)
        IO.File.WriteAllText(Common.AppData & "\.style", CInt(MetroColorStyle.Blue).ToString())
        MyModule.setAppColorTheme()
        Assert.Equal(MetroColorStyle.Blue, Common.Style)
        Assert.Equal(MetroColors.Blue, Common.ThemeBackColor)
    End Sub
End Class
