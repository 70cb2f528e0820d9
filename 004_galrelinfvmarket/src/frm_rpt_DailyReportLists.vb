' The daily report's drill-down list with its search box.
''' <summary>
''' The caller sets Label1 (title), binds MetroGrid1 to one of the day's lists and lays out its
''' columns, and may hide TextBox1 and Label2. Text typed in TextBox1 keeps only the rows where a
''' visible column contains it.
''' </summary>
Public Class frm_rpt_DailyReportLists
    Private Sub frm_rpt_DailyReportLists_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager
        Me.Theme = helper.common.Common.Theme
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Label1.ForeColor = helper.common.Common.ThemeBackColor
        ' The row count follows the rows left after the search, so it is shown from the start too.
        Label3.Text = FormatNumber(MetroGrid1.Rows.Count, 0)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' A DataTable source is shown through its DefaultView, so the filter goes on that view.
        Dim dv As DataView = Nothing
        If TypeOf MetroGrid1.DataSource Is DataTable Then dv = CType(MetroGrid1.DataSource, DataTable).DefaultView
        If TypeOf MetroGrid1.DataSource Is DataView Then dv = CType(MetroGrid1.DataSource, DataView)
        If dv Is Nothing Then Exit Sub

        Dim txt As String = Trim(TextBox1.Text)
        If txt = "" Then
            dv.RowFilter = ""
        Else
            ' Characters that mean something inside a LIKE pattern are bracketed, and quotes
            ' doubled, so "50%" is searched as typed.
            txt = System.Text.RegularExpressions.Regex.Replace(txt, "[\[\]*%]", "[$0]").Replace("'", "''")
            Dim conditions As New List(Of String)
            For Each col As DataGridViewColumn In MetroGrid1.Columns
                If col.Visible AndAlso col.DataPropertyName <> "" AndAlso dv.Table.Columns.Contains(col.DataPropertyName) Then
                    conditions.Add("Convert([" & col.DataPropertyName.Replace("]", "\]") & "], 'System.String') LIKE '%" & txt & "%'")
                End If
            Next
            If conditions.Count > 0 Then dv.RowFilter = String.Join(" OR ", conditions)
        End If
        Label3.Text = FormatNumber(MetroGrid1.Rows.Count, 0)
    End Sub
End Class
