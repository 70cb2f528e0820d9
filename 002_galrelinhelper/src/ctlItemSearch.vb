''' <summary>
''' A pop-up product search that loads tblproducts into a grid, filters it by title, and writes the
''' chosen row into the current row of an attached C1 FlexGrid. The host must assign AxVsFlexGrid
''' before any handler runs, since Escape, selection and copying all use that grid. DataLoad
''' queries, styles and shows the list and stores oType, which decides whether a third column is
''' copied. Enter in the text box filters the shared DataView, Down moves to the grid, and Enter or
''' double-click there copies the selection and hides the control. The control also hides itself
''' once focus has left the control, its grid and its text box.
''' </summary>
Public Class ctlItemSearch

    ''' <summary>
    ''' Target grid that receives the selection and gets focus back on close; set only through
    ''' AxVsFlexGrid.
    ''' </summary>
    Private Flexgrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    ''' <summary>
    ''' A value above zero makes dataOut also copy the Packing column.
    ''' </summary>
    Private oType As Integer
    ''' <summary>
    ''' Shared by DataLoad and the filter handler; each DataLoad replaces it, so any earlier filter
    ''' is dropped.
    ''' </summary>
    Private dv As New DataView


    Private Sub ctlItemSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts hidden; only DataLoad makes it visible.
        Me.Visible = False


    End Sub

    Public Sub DataLoad(ByVal oType As Integer)
        ' The column order ID, pTitle, Packing, pGroup matters: the width and font indexes below
        ' and the cell indexes in dataOut rely on it.
        Me.dv = common.Common._db.SQLtoDataView("SELECT ID,pTitle,Packing,pGroup FROM tblproducts", Nothing)
        MetroGrid1.DataSource = Me.dv
        With Me.MetroGrid1
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToAddRows = False
            .Columns(0).Width = 50
            .Columns(1).Width = 275
            .Columns(2).Width = 100
            .Columns(3).Width = 100

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 13, FontStyle.Regular)
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .StyleManager = common.Common.StyleManager()

        End With
        ' Sets a fixed 30-pixel height on the rows present after this load.
        For i As Integer = 0 To Me.MetroGrid1.Rows.Count - 1
            With Me.MetroGrid1.Rows(i)
                .Height = 30
            End With
        Next
        Me.BringToFront()
        Me.Invalidate()
        Me.Visible = True


        TextBox1.Focus()
        ' Stored after display; dataOut reads it when copying.
        Me.oType = oType
    End Sub

    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Character code 13 is Enter, so filtering runs only on Enter, not on every keystroke.
        If Asc(e.KeyChar) = 13 Then


            Try
                ' Characters with special meaning in a RowFilter LIKE pattern are removed first;
                ' for example "50% [x]" becomes the pattern '%50 x%'. Empty input gives '%%'.
                dv.RowFilter = String.Format("pTitle like '%{0}%'", TextBox1.Text.Trim.Replace("[", "").Replace("]", "").Replace("'", "").Replace("*", "").Replace("%", ""))

            Catch ex As Exception
                log.log.WriteError(ex.ToString)
            End Try

        End If
        ' Character code 27 is Escape.
        If Asc(e.KeyChar) = 27 Then
            Me.Visible = False
            Flexgrid.Focus()

        End If
    End Sub


    Private Sub TextBox1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Then
            MetroGrid1.Focus()
        End If
    End Sub


    Private Sub MetroGrid1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles MetroGrid1.DoubleClick
        dataOut()
    End Sub

    Private Sub MetroGrid1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MetroGrid1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Visible = False
            Flexgrid.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            dataOut()
        ElseIf e.KeyCode = Keys.Down Then
        ElseIf e.KeyCode = Keys.Up Then
        ElseIf e.KeyCode = Keys.PageDown Then
        ElseIf e.KeyCode = Keys.PageUp Then
        Else
            ' Arrow and paging keys hit the empty branches above so the grid keeps focus for
            ' navigation; any other key returns focus to the search box.
            TextBox1.Focus()
        End If
    End Sub

    Private Sub dataOut()
        ' With nothing selected the control stays open and nothing is written.
        If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub

        ' The row of the first selected cell decides which product is copied.
        Dim index As Integer = MetroGrid1.SelectedCells(0).RowIndex
        ' Fills the FlexGrid's current row: column 0 gets the ID, column 1 the title, and column 2
        ' the Packing when oType is above zero.
        Flexgrid.TextMatrix(Flexgrid.Row, 0) = CStr(MetroGrid1.Rows(index).Cells(0).Value)
        Flexgrid.TextMatrix(Flexgrid.Row, 1) = Convert.ToString(MetroGrid1.Rows(index).Cells(1).Value)
        If oType > 0 Then
            Flexgrid.TextMatrix(Flexgrid.Row, 2) = Convert.ToString(MetroGrid1.Rows(index).Cells(2).Value)

        End If
        Me.Visible = False
        Flexgrid.Focus()

    End Sub

    Private Sub ctlItemSearch_LostFocus(sender As System.Object, e As System.EventArgs) Handles MyBase.LostFocus
        ' The three LostFocus handlers share this test, so moving focus between the search box and
        ' the grid does not close the control.
        If Me.Focused = False And MetroGrid1.Focused = False And TextBox1.Focused = False Then
            Me.Visible = False
        End If
    End Sub

    Private Sub MetroGrid1_LostFocus(sender As Object, e As System.EventArgs) Handles MetroGrid1.LostFocus
        If Me.Focused = False And MetroGrid1.Focused = False And TextBox1.Focused = False Then
            Me.Visible = False
        End If
    End Sub
    Private Sub TextBox1_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox1.LostFocus
        If Me.Focused = False And MetroGrid1.Focused = False And TextBox1.Focused = False Then
            Me.Visible = False
        End If
    End Sub

    Public Property AxVsFlexGrid() As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Get
            Return Flexgrid

        End Get
        Set(value As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
            Flexgrid = value
        End Set
    End Property

End Class
