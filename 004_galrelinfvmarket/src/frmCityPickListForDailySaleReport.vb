' A city picker dialog for the daily sale report. On load, it lists the distinct non-empty cities
' of accounts with ids 50000–59999 in a read-only grid and puts a checkbox column in front.
' Clicking a row toggles its checkbox and keeps SelectedItemList in step, so the caller can read
' the chosen cities after Button1 closes the form with DialogResult.OK.
Imports MetroFramework
Imports galrelin.helper.common

Public Class frmCityPickListForDailySaleReport

    ''' <summary>
    ''' Holds each checked city once, because the query returns distinct cities and each click
    ''' either adds or removes it.
    ''' </summary>
    Public SelectedItemList As New ArrayList

    Private Sub frmCityPickListForDailySaleReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Theme = Common.Theme
        Style = Common.Style
        Dim dt As DataView = _db.SQLtoDataView("SELECT DISTINCT City FROM tblAccounts where city<>N'' AND id BETWEEN 50000 AND 59999 ORDER BY City", Nothing)
        With MetroGrid1
            .DataSource = dt
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .ColumnHeadersVisible = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ' The checkbox cannot be edited directly, so only CellClick changes it and the list
            ' stays in step.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            ' These settings apply to City, which is still column 0 until the checkbox column is
            ' inserted.
            .Columns(0).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            .Columns(0).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = Common.StyleManager
        End With
        Dim selectIcon As New DataGridViewCheckBoxColumn With {
            .Name = "_",
            .HeaderText = "شامل",
            .FlatStyle = FlatStyle.Flat,
            .Width = 40
        }
        ' The insert moves City to index 1, so cells are looked up by name from here on.
        MetroGrid1.Columns.Insert(0, selectIcon)
    End Sub

    Private Sub MetroGrid1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellClick
        ' A RowIndex of -1 means the column header was clicked, and header clicks are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = MetroGrid1.Rows(e.RowIndex)
        Dim city As String = row.Cells("City").Value
        If Convert.ToBoolean(row.Cells("_").Value) = True Then
            row.Cells("_").Value = False
            SelectedItemList.Remove(city)
        Else
            row.Cells("_").Value = True
            SelectedItemList.Add(city)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Closing without setting DialogResult leaves it as Cancel when the form is shown modally.
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
