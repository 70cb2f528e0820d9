' A form for choosing a MetroFramework accent color, saving the choice to a ".style" file in the
' app data folder. On load it applies the shared theme, colors each radio button and checks the
' one matching the saved number. The open flag then lets a user's later check write that button's
' Tag to the file and close the form.
Imports MetroFramework
Imports MetroFramework.Drawing
Imports galrelin.helper.common

Public Class ColorPick
    ''' <summary>
    ''' Stays False while Load pre-checks the saved choice, so that check neither writes the file
    ''' nor closes the form.
    ''' </summary>
    Private open As Boolean = False
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ColorPick_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = Common.Theme
        Me.Style = Common.Style

        Label27.BackColor = Common.ThemeBackColor

        rbTheme1.BackColor = MetroColors.Blue
        rbTheme2.BackColor = MetroColors.Green
        rbTheme3.BackColor = MetroColors.Lime
        rbTheme4.BackColor = MetroColors.Teal
        rbTheme5.BackColor = MetroColors.Orange
        rbTheme6.BackColor = MetroColors.Brown
        rbTheme7.BackColor = MetroColors.Pink
        rbTheme8.BackColor = MetroColors.Magenta
        rbTheme9.BackColor = MetroColors.Purple
        rbTheme10.BackColor = MetroColors.Red
        rbTheme11.BackColor = MetroColors.Yellow

        ' Saved values 4 through 14 map in order to rbTheme1 through rbTheme11, so 8 checks
        ' rbTheme5 (Orange). Other numbers leave every button unchecked, and non-numeric text
        ' makes CInt throw.
        Select Case CInt(My.Computer.FileSystem.ReadAllText(Common.AppData + "\.style"))
            Case 4
                rbTheme1.Checked = True
            Case 5
                rbTheme2.Checked = True
            Case 6
                rbTheme3.Checked = True
            Case 7
                rbTheme4.Checked = True
            Case 8
                rbTheme5.Checked = True
            Case 9
                rbTheme6.Checked = True
            Case 10
                rbTheme7.Checked = True
            Case 11
                rbTheme8.Checked = True
            Case 12
                rbTheme9.Checked = True
            Case 13
                rbTheme10.Checked = True
            Case 14
                rbTheme11.Checked = True
        End Select

        open = True
    End Sub

    Private Sub rbTheme1_CheckedChanged(sender As Object, e As EventArgs) Handles rbTheme1.CheckedChanged, rbTheme2.CheckedChanged, rbTheme4.CheckedChanged, rbTheme6.CheckedChanged, rbTheme9.CheckedChanged, rbTheme8.CheckedChanged, rbTheme7.CheckedChanged, rbTheme5.CheckedChanged, rbTheme3.CheckedChanged, rbTheme11.CheckedChanged, rbTheme10.CheckedChanged

        Dim selectedRadioButton = CType(sender, RadioButton)
        ' CheckedChanged also fires on the button being unchecked, so only the newly checked one
        ' acts.
        If selectedRadioButton.Checked Then
            If open Then
                ' Overwrites the whole file with the Tag text, which Load later reads back through
                ' CInt.
                My.Computer.FileSystem.WriteAllText(Common.AppData + "\.style", CStr(selectedRadioButton.Tag), False)
                Me.Close()

            End If

        End If
    End Sub
End Class
