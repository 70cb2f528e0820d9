' Runs the typed statement through db.
Public Class frm_sqlExecute

    Private Sub frm_sqlExecute_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style
        Button1.ForeColor = helper.common.Common.ThemeBackColor
    End Sub

    ''' <summary>
    ''' A SELECT shows its rows in the grid; any other statement runs in a transaction and reports
    ''' whether it went through. Errors are written to the log by dbConnectionController.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sql As String = Trim(TextBox1.Text)
        If Len(sql) = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "تفصیل لکھیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Exit Sub
        End If

        MetroGrid1.DataSource = Nothing
        If sql.ToLower.StartsWith("select") Then
            Dim dv As DataView = db.SQLtoDataView(sql, Nothing)
            ' A SELECT that fails comes back as a table with no columns.
            If dv.Table.Columns.Count = 0 Then
                MetroFramework.MetroMessageBox.Show(Me, "کمانڈ درست نہیں۔ تفصیل لاگ فائل میں دیکھیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            Else
                MetroGrid1.DataSource = dv
            End If
        Else
            If db.RawExecuteCommand(sql) Then
                MetroFramework.MetroMessageBox.Show(Me, "کمانڈ مکمل ہو گئی ہے", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
            Else
                MetroFramework.MetroMessageBox.Show(Me, "کمانڈ درست نہیں۔ تفصیل لاگ فائل میں دیکھیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Error, True)
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frm_sqlExecute_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The status bar disposes the window only when it reports OK.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
