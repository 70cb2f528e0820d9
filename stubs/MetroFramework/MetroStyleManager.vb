' Stand-in for MetroFramework: MetroStyleManager, a component that carries a colour style and a theme.
Namespace MetroFramework.Components

    Public Class MetroStyleManager
        Inherits System.ComponentModel.Component

        Public Property Style As MetroColorStyle = MetroColorStyle.Default
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Default
    End Class

End Namespace
