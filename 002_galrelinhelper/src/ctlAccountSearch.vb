' Provides a pop-up account picker that overlays a host FlexGrid and fills the current row of that
' grid with the chosen account. The host sets ListType and AxVsFlexGrid, then calls DataLoad,
' which queries the accounts table into a DataView, binds it to MetroGrid1, and shows the control
' with the search box focused. Pressing Enter in the box filters that shared DataView in memory.
' Double-click or Enter on the grid runs dataOut, which writes the selected row into the host
' grid. Escape, or focus leaving all three controls, hides the picker.
Imports C1.Win.C1FlexGrid.Classic

Public Class ctlAccountSearch
    Private ListType1 As String = Nothing
    Dim Flexgrid As C1FlexGridClassic
    Dim balance As Boolean = False
    ''' <summary>
    ''' Copy of the oType argument from the last DataLoad, read by dataOut to decide whether balance
    ''' columns are written.
    ''' </summary>
    Dim oType1 As Integer
    ''' <summary>
    ''' Shared between DataLoad, which replaces it, and the search box, which sets its RowFilter, so
    ''' filtering never requeries the database.
    ''' </summary>
    Dim dv As New DataView

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Public Property ListType As String
        Get
            Return ListType1
        End Get
        Set(value As String)
            ListType1 = value
        End Set
    End Property
    Public Property AxVsFlexGrid As C1FlexGridClassic
        Get
            Return Flexgrid
        End Get
        Set(value As C1FlexGridClassic)
            Flexgrid = value
        End Set
    End Property
    Public Property ShowAccountBalance1 As Boolean
        Get
            Return balance
        End Get
        Set(value As Boolean)
            balance = value
        End Set
    End Property
    Private Sub ctlAccountSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept hidden until DataLoad shows it.
        Me.Visible = False
    End Sub
    Private Sub MetroGrid1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles MetroGrid1.CellFormatting
        ' Column 3 holds obalance; Val gives a Double that Integer rounds, so 0.4 becomes 0 and is
        ' shown in light gray.
        If e.ColumnIndex = 3 Then
            If e.Value IsNot Nothing Then
                Dim s As Integer = Val(e.Value.ToString)
                If s > 0 Then
                    e.CellStyle.ForeColor = Color.DeepSkyBlue
                End If
                If s < 0 Then
                    e.CellStyle.ForeColor = Color.Tomato
                End If
                If s = 0 Then
                    e.CellStyle.ForeColor = Color.LightGray
                End If
            End If
        End If
    End Sub
    Public Sub DataLoad(ByVal oType As Integer)
        TextBox1.Text = Nothing
        ' The host's ListType is turned into a WHERE clause; an empty filter leaves the query
        ' unrestricted.
        Dim Sq As String = common.Common.AccountListTypeFilter(ListType1)
        Sq = IIf(Sq.Length > 0, "WHERE (" & Sq & ")", "")
        Try
            ' Parent may be Nothing, and the Try then leaves the filter as it was; under a parent
            ' whose name contains frmDailySale, accounts with Type2 = 1 are excluded.
            If Me.Parent.ToString.Contains("frmDailySale") Then Sq = IIf(Sq.Length > 0, Sq & " AND Type2 !=1", "WHERE Type2 != 1")
        Catch ex As Exception

        End Try
        ' Column positions used below and in dataOut follow this SELECT order: 0 id, 1 AcTitle, 2
        ' City, 3 obalance, 4 AcTitleEng.
        dv = common.Common._db.SQLtoDataView("SELECT id,AcTitle,City,obalance,AcTitleEng FROM tblaccounts " & Sq, Nothing)

        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False : .AllowUserToDeleteRows = False : .AllowUserToOrderColumns = False : .AllowUserToResizeColumns = False : .AllowUserToResizeRows = False : .ColumnHeadersVisible = False : .RowHeadersVisible = False
            ' A two-section number format gives positive and zero balances the first prefix and
            ' negative balances the second, for example -500 displays as the second prefix
            ' followed by 500.
            .Columns(0).Width = 50 : .Columns(1).Width = 220 : .Columns(2).Width = 110 : .Columns(3).Width = 120 : .Columns(3).DefaultCellStyle.Format = "جمع۔ #,0;بنام۔ #,0"
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 13, FontStyle.Regular)
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 11, FontStyle.Regular)
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' AcTitleEng stays hidden but is still searched through the RowFilter.
            .Columns(4).Visible = False
            .StyleManager = common.Common.StyleManager()
        End With

        Me.BringToFront() : Me.Invalidate() : Me.Visible = True
        TextBox1.Focus()
        oType1 = oType
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            Try
                ' Characters that would break the LIKE expression are stripped first, so typing
                ' Ali's searches for Alis in title, English title, city or id text.
                dv.RowFilter = String.Format("AcTitle like '%{0}%' OR AcTitleEng LIKE '%{0}%' OR City like '%{0}%' OR Convert([id], System.String) like '%{0}%'", TextBox1.Text.Trim.Replace("[", "").Replace("]", "").Replace("'", "").Replace("*", "").Replace("%", ""))
            Catch ex As Exception
                log.log.WriteError(ex.ToString)
            End Try
        End If
        ' Escape hides the picker and returns focus to the host grid, so AxVsFlexGrid must be
        ' assigned beforehand.
        If Asc(e.KeyChar) = 27 Then
            Me.Visible = False : Flexgrid.Focus()
        End If

    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Then
            MetroGrid1.Focus()
        End If
    End Sub
    Private Sub MetroGrid1_DoubleClick(sender As Object, e As EventArgs) Handles MetroGrid1.DoubleClick
        dataOut()
    End Sub
    Private Sub MetroGrid1_KeyDown(sender As Object, e As KeyEventArgs) Handles MetroGrid1.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Visible = False : Flexgrid.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            dataOut()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Next Or e.KeyCode = Keys.Prior Then
        Else
            TextBox1.Focus()
        End If
    End Sub
    Private Sub dataOut()
        Try
            Dim RowIndex As Integer = MetroGrid1.SelectedCells(0).RowIndex
            ' Writes id and title into columns 0 and 1 of the host grid's current row.
            Flexgrid.TextMatrix(Flexgrid.Row, 0) = MetroGrid1.Rows(RowIndex).Cells(0).Value
            Flexgrid.TextMatrix(Flexgrid.Row, 1) = MetroGrid1.Rows(RowIndex).Cells(1).Value
            If oType1 > 0 Then 'opening
                Dim ttype1 As String = ""
                If IsDBNull(MetroGrid1.Rows(RowIndex).Cells(3).Value) = False Then
                    ' Any balance not above zero, including 0, gets the second label, and a DBNull
                    ' balance gets no label.
                    If Val(MetroGrid1.Rows(RowIndex).Cells(3).Value) > 0 Then
                        ttype1 = "جمع"
                    Else
                        ttype1 = "بنام"
                    End If
                End If
                Flexgrid.TextMatrix(Flexgrid.Row, 2) = ttype1 & MetroGrid1.Rows(RowIndex).Cells(3).Value
                ' Column 2 gets the label joined to the raw balance, while column 5 gets the bare
                ' value.
                Flexgrid.TextMatrix(Flexgrid.Row, 5) = MetroGrid1.Rows(RowIndex).Cells(3).Value
            End If

            Me.Visible = False : Flexgrid.Focus()

        Catch ex As Exception
            ' On any error the picker still closes and focus returns, so the host grid is not left
            ' behind a visible overlay.
            Me.Visible = False : Flexgrid.Focus()
            log.log.WriteError(ex.ToString)
        End Try
    End Sub
    Private Sub ctlAccountSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Hides only when none of the picker, its grid or its search box has focus, so moving
        ' between them keeps it open.
        If Not ((Me.Focused) Or (MetroGrid1.Focused) Or (TextBox1.Focused)) Then
            Me.Visible = False
        End If
    End Sub
    Private Sub MetroGrid1_LostFocus(sender As Object, e As EventArgs) Handles MetroGrid1.LostFocus
        If Not ((Me.Focused) Or (MetroGrid1.Focused) Or (TextBox1.Focused)) Then
            Me.Visible = False
        End If
    End Sub
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If Not ((Me.Focused) Or (MetroGrid1.Focused) Or (TextBox1.Focused)) Then
            Me.Visible = False
        End If
    End Sub
End Class
