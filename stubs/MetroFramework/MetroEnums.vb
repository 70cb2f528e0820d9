' Stand-in for MetroFramework: the style, theme and font enums the program's forms and designers set.
Namespace MetroFramework

    ' The number is what 006_galrelin MyModule.setAppColorTheme and ColorPick store in the .style file.
    Public Enum MetroColorStyle
        [Default] = 0
        Black = 1
        White = 2
        Silver = 3
        Blue = 4
        Green = 5
        Lime = 6
        Teal = 7
        Orange = 8
        Brown = 9
        Pink = 10
        Magenta = 11
        Purple = 12
        Red = 13
        Yellow = 14
    End Enum

    Public Enum MetroThemeStyle
        [Default] = 0
        Light = 1
    End Enum

    Public Enum MetroButtonWeight
        Light = 0
        Regular = 1
    End Enum

    Public Enum MetroButtonSize
        Tall = 0
    End Enum

    Public Enum MetroLabelWeight
        Light = 0
        Regular = 1
        Bold = 2
    End Enum

    Public Enum MetroLabelSize
        Small = 0
        Tall = 1
    End Enum

    Public Enum MetroComboBoxWeight
        Light = 0
        Regular = 1
        Bold = 2
    End Enum

    Public Enum MetroComboBoxSize
        Small = 0
    End Enum

    Public Enum MetroTextBoxWeight
        Light = 0
        Bold = 2
    End Enum

    Public Enum MetroTextBoxSize
        Tall = 0
    End Enum

    Public Enum MetroCheckBoxWeight
        Regular = 1
    End Enum

End Namespace
