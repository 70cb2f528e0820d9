' A pop-up item picker that fills a result grid, lets the user narrow it from a text box, and
' copies the chosen row into a host grid supplied by the caller. DataLoad prepares and fills the
' result grid, remembers a type code and shows the control. Typing in TextBox1 and pressing Enter
' runs ItemSearch over ArraySearchBoxItemList. Double-click or Enter on a result runs dataOut,
' which writes to the host grid's current row and to SearchItem(0). Escape or a pick hides the
' control, re-enables the caller's group box and refocuses the host grid, so both GroupBox and
' AxVsFlexGrid must be set before then.
Imports C1.Win.C1FlexGrid

Public Class ctlItemSearch
    ''' <summary>
    ''' Host grid: dataOut writes into its current Row and focus returns to it on close.
    ''' </summary>
    Dim Flexgrid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    ''' <summary>
    ''' Group box that this control only re-enables when it closes.
    ''' </summary>
    Dim gBox As GroupBox
    ''' <summary>
    ''' Set by DataLoad; chooses which host columns dataOut fills.
    ''' </summary>
    Private oType1 As Integer
    Public Property GroupBox() As GroupBox
        Get
            Return gBox
        End Get
        Set(ByVal Value As GroupBox)
            gBox = Value
        End Set
    End Property

    Public Property AxVsFlexGrid() As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
        Get
            Return Flexgrid
        End Get
        Set(ByVal Value As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
            Flexgrid = Value
        End Set
    End Property

    ''' <summary>
    ''' Call before each use: it rebuilds the grid, reloads items and only then makes the control
    ''' visible.
    ''' </summary>
    Public Sub DataLoad(ByVal oType As Integer)
        With Me.C1FlexGridClassic1
            ' Dropping to zero rows before setting two clears results left over from an earlier
            ' search.
            .Rows = 0
            .Refresh()
            .Rows = 2
            .Cols = 14
            .FixedRows = 1
            .FixedCols = 0
            .ColWidth(0) = 100
            .ColWidth(1) = 100
            .ColWidth(2) = 100
            .ColWidth(3) = 100
            .ColFormat(3) = 6

            .FixedAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterCenter

            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftCenter
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(2) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter
            .ColAlignment(3) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignRightCenter

            .TextMatrix(0, 0) = "کوڈ نمبر"
            .TextMatrix(0, 1) = "نام"
            .TextMatrix(0, 2) = "مقدار"
            .TextMatrix(0, 3) = "قسم"

            ' Columns 4 to 9 stay hidden but still carry the values dataOut copies into
            ' SearchItem.
            .ColHidden(4) = True
            .ColHidden(5) = True
            .ColHidden(6) = True
            .ColHidden(7) = True
            .ColHidden(8) = True
            .ColHidden(9) = True
        End With
        ' Centres GroupBox1: for a width of 600 and a box of 400, Left becomes 100.
        Me.GroupBox1.Left = (Me.Width - Me.GroupBox1.Width) / 2
        ItemSearchDilogDataLoad(Me.C1FlexGridClassic1)
        ' Stored after loading, so a pick always uses the type from the latest DataLoad.
        oType1 = oType
        Me.Visible = True
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Character 13 is Enter, which runs the search with the typed text.
        If Asc(e.KeyChar) = 13 Then
            ItemSearch(TextBox1.Text, ArraySearchBoxItemList, Me.C1FlexGridClassic1)
        End If

        ' Character 27 is Escape, which closes without writing anything to the host grid.
        If Asc(e.KeyChar) = 27 Then
            Me.Visible = False
            Me.gBox.Enabled = True
            Me.Flexgrid.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Down arrow hands focus to the results so the arrow keys can then move through rows.
        If (e.KeyCode = Keys.Down) Then
            C1FlexGridClassic1.Focus()
        End If
    End Sub
    Private Sub C1FlexGridClassic1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGridClassic1.DoubleClick

        dataOut()
    End Sub
    Private Sub C1FlexGridClassic1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FlexGridClassic1.KeyDown
        ' Escape in the results closes the same way as in the text box, with nothing copied.
        If (e.KeyValue = Keys.Escape) Then
            Me.Visible = False
            Me.gBox.Enabled = True
            Me.Flexgrid.Focus()
            Exit Sub
        End If

        If (e.KeyValue = Keys.Enter) Then
            dataOut()
            Exit Sub
        End If

        ' Any key other than Escape, Enter or the Up and Down arrows sends focus back to the text
        ' box, so typing carries on the search.
        If e.KeyCode <> Keys.Up AndAlso e.KeyCode <> Keys.Down Then
            TextBox1.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Host columns filled: type 2 gets code and name in 0 and 1; type 3 gets code, name and
    ''' quantity in 2, 3 and 4; type 10 gets only the code in 3; any other type gets code, name and
    ''' quantity in 0, 1 and 2.
    ''' </summary>
    Private Sub dataOut()
        Select Case oType1
            Case 2
                Flexgrid.TextMatrix(Flexgrid.Row, 0) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0)
                Flexgrid.TextMatrix(Flexgrid.Row, 1) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 1)
            Case 3
                Flexgrid.TextMatrix(Flexgrid.Row, 2) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0)
                Flexgrid.TextMatrix(Flexgrid.Row, 3) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 1)
                Flexgrid.TextMatrix(Flexgrid.Row, 4) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 2)
            Case 10
                'v.1.4
                Flexgrid.TextMatrix(Flexgrid.Row, 3) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0)
            Case Else
                Flexgrid.TextMatrix(Flexgrid.Row, 0) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 0)
                Flexgrid.TextMatrix(Flexgrid.Row, 1) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 1)
                Flexgrid.TextMatrix(Flexgrid.Row, 2) = C1FlexGridClassic1.TextMatrix(C1FlexGridClassic1.Row, 2)
        End Select

        Dim li As Integer = 0
        ' Keeps a single element at index 0, so SearchItem holds only the latest pick.
        ReDim Preserve SearchItem(0)
        SearchItem(li).ID = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 0)
        SearchItem(li).pTitle = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 1)
        SearchItem(li).Packing = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 2)
        SearchItem(li).pGroup = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 3)
        SearchItem(li).CommType = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 4)
        SearchItem(li).PurcComm = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 5)
        SearchItem(li).SaleComm = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 6)
        SearchItem(li).PAmountType = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 7)
        SearchItem(li).SAmountType = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 8)

        'V.2.9
        Try
            ' If reading one of columns 10 to 12 throws, the remaining ones in this block are
            ' skipped and keep their earlier values, which ReDim Preserve retained; the error only
            ' goes to the console.
            SearchItem(li).ScommType = IIf(IsDBNull(Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 10)), "", Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 10))
            SearchItem(li).ScommNet = IIf(IsDBNull(Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 11)), "", Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 11))
            SearchItem(li).ScommCr = IIf(IsDBNull(Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 12)), "", Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 12))
        Catch ex As Exception
            Console.WriteLine("debug:" & ex.ToString())
        End Try

        ' Outside the Try, so a failure here is not caught by this method.
        SearchItem(li).smarketfee = Me.C1FlexGridClassic1.TextMatrix(Me.C1FlexGridClassic1.Row, 13)

        ' Closing restores the caller's state: group box enabled and host grid focused.
        Me.Visible = False
        Me.gBox.Enabled = True
        Flexgrid.Focus()

    End Sub

    ''' <summary>
    ''' The result grid gets a fixed 400 by 220 size whenever the control loads.
    ''' </summary>
    Private Sub ctlItemSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.C1FlexGridClassic1.Width = 400
        Me.C1FlexGridClassic1.Height = 220
    End Sub
End Class
