' Stand-in for MetroFramework: MetroMessageBox, shown as an ordinary modal WinForms message box.
Namespace MetroFramework

    Public NotInheritable Class MetroMessageBox
        Private Sub New()
        End Sub

        ' owner may be Nothing (MdiParent of a form opened with ShowDialog). The code always passes
        ' True as the last argument; the stand-in shows the same box either way.
        Public Shared Function Show(owner As IWin32Window, message As String, title As String,
                                    buttons As MessageBoxButtons, icon As MessageBoxIcon,
                                    Optional fromMetro As Boolean = False) As DialogResult
            Return MessageBox.Show(owner, message, title, buttons, icon)
        End Function
    End Class

End Namespace
