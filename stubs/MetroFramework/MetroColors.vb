' Stand-in for MetroFramework: MetroColors (plain colour values) and the style-to-colour lookup used for painting.
Namespace MetroFramework

    Public NotInheritable Class MetroColors
        Public Shared ReadOnly Property Blue As Color
            Get
                Return Color.FromArgb(0, 174, 219)
            End Get
        End Property
        Public Shared ReadOnly Property Green As Color
            Get
                Return Color.FromArgb(0, 177, 89)
            End Get
        End Property
        Public Shared ReadOnly Property Lime As Color
            Get
                Return Color.FromArgb(142, 188, 0)
            End Get
        End Property
        Public Shared ReadOnly Property Teal As Color
            Get
                Return Color.FromArgb(0, 170, 173)
            End Get
        End Property
        Public Shared ReadOnly Property Orange As Color
            Get
                Return Color.FromArgb(243, 119, 53)
            End Get
        End Property
        Public Shared ReadOnly Property Brown As Color
            Get
                Return Color.FromArgb(165, 81, 0)
            End Get
        End Property
        Public Shared ReadOnly Property Pink As Color
            Get
                Return Color.FromArgb(231, 113, 189)
            End Get
        End Property
        Public Shared ReadOnly Property Magenta As Color
            Get
                Return Color.FromArgb(255, 0, 148)
            End Get
        End Property
        Public Shared ReadOnly Property Purple As Color
            Get
                Return Color.FromArgb(124, 65, 153)
            End Get
        End Property
        Public Shared ReadOnly Property Red As Color
            Get
                Return Color.FromArgb(209, 17, 65)
            End Get
        End Property
        Public Shared ReadOnly Property Yellow As Color
            Get
                Return Color.FromArgb(255, 196, 37)
            End Get
        End Property
    End Class

End Namespace

Namespace MetroFramework.Drawing

    ' The program imports this namespace (NotifyUI.vb, ColorPick.vb) but uses nothing from it;
    ' the stand-in keeps its own colour lookup here so the namespace exists. It stays Friend: a
    ' public type here would make "Drawing.Size" in 006_galrelin/src/MyModule.vb (which imports
    ' MetroFramework) resolve to MetroFramework.Drawing instead of System.Drawing.
    Friend NotInheritable Class MetroPaint
        Private Sub New()
        End Sub

        Friend Shared Function StyleColor(style As MetroColorStyle) As Color
            Select Case style
                Case MetroColorStyle.Black : Return Color.Black
                Case MetroColorStyle.White : Return Color.White
                Case MetroColorStyle.Silver : Return Color.FromArgb(85, 85, 85)
                Case MetroColorStyle.Blue : Return MetroColors.Blue
                Case MetroColorStyle.Green : Return MetroColors.Green
                Case MetroColorStyle.Teal : Return MetroColors.Teal
                Case MetroColorStyle.Orange : Return MetroColors.Orange
                Case MetroColorStyle.Brown : Return MetroColors.Brown
                Case MetroColorStyle.Pink : Return MetroColors.Pink
                Case MetroColorStyle.Magenta : Return MetroColors.Magenta
                Case MetroColorStyle.Purple : Return MetroColors.Purple
                Case MetroColorStyle.Red : Return MetroColors.Red
                Case MetroColorStyle.Yellow : Return MetroColors.Yellow
                Case Else : Return MetroColors.Lime
            End Select
        End Function
    End Class

End Namespace
