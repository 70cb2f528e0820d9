' Shows a popup that lists the distinct non-empty NetSaleVenderName values recorded for one vid in
' tblsalepurchasetran. Typing and pressing Enter narrows that list. Choosing an entry, or typing a
' name longer than three characters that matches nothing, writes the text into column 0 of the
' current row of the grid assigned through AxVsFlexGrid. Escape, or any completed choice, hides
' the popup and returns focus to that grid, so AxVsFlexGrid must be set before the user interacts.
Imports C1.Win.C1FlexGrid.Classic
Imports System.Windows.Forms

Public Class ctlAccountRefSearch

    Dim Flexgrid As C1FlexGridClassic
    Dim _AddnewRecord As Boolean = False
    Private subCustomerName() As String
    Public Property AxVsFlexGrid() As C1FlexGridClassic
        Get
            Return Flexgrid
        End Get
        Set(ByVal value As C1FlexGridClassic)
            Flexgrid = value
        End Set
    End Property

    ''' <summary>
    ''' The same view is bound to the grid and later filtered by the text box, so filtering narrows
    ''' the visible rows.
    ''' </summary>
    Dim dv1 As DataView = New DataView

    ''' <summary>
    ''' Null and empty names are excluded and the list is sorted. When no rows come back, the grid
    ''' stays unbound but the popup is still shown.
    ''' </summary>
    Public Sub DataLoad(AccId As Integer)

        dv1 = common._db.SQLtoDataView("SELECT DISTINCT NetSaleVenderName FROM tblsalepurchasetran " _
                                       & "WHERE vid=" & AccId _
                                       & " AND isnull(NetSaleVenderName,'') != '' " _
                                       & "ORDER BY NetSaleVenderName", Nothing)

        MetroGrid1.DataSource = Nothing
        If dv1.Count > 0 Then
            MetroGrid1.DataSource = dv1
            With MetroGrid1
                .AllowUserToAddRows = 0
                .AllowUserToDeleteRows = 0
                .AllowUserToOrderColumns = 0
                .AllowUserToResizeColumns = 0
                .AllowUserToResizeRows = 0
                .ColumnHeadersVisible = 0
                .RowHeadersVisible = 0

                .Columns(0).Width = 350
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(0).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

                .StyleManager = common.StyleManager
            End With
            ' Each row is given a height of 30.
            For i = 0 To MetroGrid1.Rows.Count - 1
                Dim row As Windows.Forms.DataGridViewRow = MetroGrid1.Rows(i)
                row.Height = 30
            Next
        End If
        Me.Visible = True
        TextBox1.Focus()

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then

            ' Brackets, asterisks and percent signs are each wrapped in brackets so that LIKE
            ' matches them literally, and single quotes are doubled. For example, 50% becomes like
            ' '%50[%]%'.
            dv1.RowFilter = "NetSaleVenderName like '%" & System.Text.RegularExpressions.Regex.Replace(TextBox1.Text.Trim, "[\[\]*%]", "[$0]").Replace("'", "''") & "%'"
            If dv1.Count > 0 Then

            Else
                ' An unmatched entry is accepted only when it is longer than three characters:
                ' "abcd" is written back, "abc" is ignored.
                If Len(TextBox1.Text) > 3 Then
                    Flexgrid.TextMatrix(Flexgrid.Row, 0) = TextBox1.Text
                    Me.Visible = False
                    Flexgrid.Focus()
                End If
            End If

        End If
        If Asc(e.KeyChar) = 27 Then
            Me.Visible = False
            Flexgrid.Focus()
        End If
    End Sub


    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Then
            MetroGrid1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Up and Down are left to move the grid selection. Any other key sends focus back to the
    ''' search box so typing continues there.
    ''' </summary>
    Private Sub MetroGrid1_KeyDown(sender As Object, e As KeyEventArgs) Handles MetroGrid1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                dataOut()
            Case Keys.Escape
                Me.Visible = False
                Flexgrid.Focus()
            Case Keys.Up, Keys.Down
            Case Else
                TextBox1.Focus()

        End Select

    End Sub
    Private Sub MetroGrid1_DoubleClick(sender As Object, e As EventArgs) Handles MetroGrid1.DoubleClick
        dataOut()

    End Sub
    ''' <summary>
    ''' Takes the row of the first selected cell. The popup is hidden and focus returns to the grid
    ''' even when nothing was written.
    ''' </summary>
    Private Sub dataOut()
        If MetroGrid1.RowCount > 0 Then
            Dim row As Integer = MetroGrid1.SelectedCells(0).RowIndex
            If row >= 0 And MetroGrid1.RowCount > 0 Then
                Flexgrid.TextMatrix(Flexgrid.Row, 0) = MetroGrid1.Rows(row).Cells(0).Value
            End If
        End If
        Me.Visible = False
        Flexgrid.Focus()
    End Sub

End Class
