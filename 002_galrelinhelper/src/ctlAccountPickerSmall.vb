''' <summary>
''' A single-row account picker built on a three-column grid: the user types an account id into
''' column 0, and common.FlexGridPickAccount is called with the grid, the list type and a private
''' label to look up the account. The ellipsis button in column 1 opens a shared ctlAccountSearch
''' popup that writes back into this same grid. RowLoadedAndAccepted is raised once an id edit
''' leaves a positive id and a name. MyParent must be set before the button is clicked, because the
''' popup is centred on and added to that form. The id and account_name properties read and write
''' the grid cells directly.
''' </summary>
Public Class ctlAccountPickerSmall
    Private account_search_box As ctlAccountSearch = New ctlAccountSearch
    Private MyParentForm As Form
    Private ListType1 As String = Nothing
    Private title As String = Nothing
    Private balance As Boolean = False
    Private dload As Integer = 0
    Dim Label1 As New Label

    Public Event RowLoadedAndAccepted(id As String, name As String)

    ''' <summary>
    ''' Raises the event only when column 0 has a positive numeric value and column 1 holds at least
    ''' two characters. For example, id "12" with name "A" does not raise it, but "12" with "Ab"
    ''' does.
    ''' </summary>
    Private Sub EventTriger()
        If Val(C1FlexGridClassic1.TextMatrix(0, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(0, 1)) > 1 Then
            RaiseEvent RowLoadedAndAccepted(C1FlexGridClassic1.TextMatrix(0, 0), C1FlexGridClassic1.TextMatrix(0, 1))
        End If
    End Sub


    ''' <summary>
    ''' Setting Rows to 0 and then to 1 clears any earlier content. With no fixed rows or columns,
    ''' row 0 is the only data row. Column 2 exists but stays hidden.
    ''' </summary>
    Private Sub ctlAccountPickerSmall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = common.ThemeBackColor
        With C1FlexGridClassic1
            .Rows = 0
            .Refresh()
            .Rows = 1
            .Cols = 3
            .FixedRows = 0
            .FixedCols = 0
            .ColWidth(0) = 50
            .ColWidth(1) = 150


            .ColAlignment(0) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterTop
            .ColAlignment(1) = C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignLeftTop
            .TextMatrix(0, 0) = ""
            .TextMatrix(0, 1) = ""

            .ColHidden(2) = True
            .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
            ' A combo list of "..." makes column 1 show an ellipsis button, which raises
            ' CellButtonClick.
            .ColComboList(1) = "..."
            .GridColor = common.ThemeBackColor
        End With
    End Sub

    ''' <summary>
    ''' This runs on any cell change, so the lookup repeats whenever the id is positive. The event
    ''' is raised only for changes in column 0.
    ''' </summary>
    Private Sub C1FlexGridClassic1_CellChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.CellChanged
        If Val(Trim(C1FlexGridClassic1.TextMatrix(0, 0))) > 0 Then
            common.FlexGridPickAccount(C1FlexGridClassic1, Me.ListType1, 0, Label1)
            If e.Col = 0 Then
                EventTriger()
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Val returns 0 for text that is not numeric, so "abc" or "0" clears both the id and the name.
    ''' </summary>
    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        If e.Col = 0 Then
            If Val(Trim(C1FlexGridClassic1.TextMatrix(0, 0))) > 0 Then
                common.FlexGridPickAccount(C1FlexGridClassic1, Me.ListType1, 0, Label1)
            Else
                C1FlexGridClassic1.TextMatrix(0, 0) = Nothing
                C1FlexGridClassic1.TextMatrix(0, 1) = Nothing
            End If
        End If

    End Sub


    Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick

        If e.Col = 1 Then
            ' Centres the popup on the parent's client area and moves it without resizing. For
            ' example, an 800-wide client and a 400-wide popup give x = 200.
            account_search_box.SetBounds(CInt((MyParentForm.ClientSize.Width - account_search_box.Width) / 2), CInt((MyParentForm.ClientSize.Height - account_search_box.Height) / 2), 0, 0, BoundsSpecified.Location)
            ' The popup is added only once, so repeated clicks reuse the same instance.
            If Not MyParentForm.Controls.Contains(account_search_box) Then
                MyParentForm.Controls.Add(account_search_box)
            End If
            With account_search_box
                .AxVsFlexGrid = Me.C1FlexGridClassic1
                .ListType = Me.ListType1
                ' The stored LoadDataWithBalance value is passed on as the popup's load argument.
                .DataLoad(Me.dload)
            End With
        End If
    End Sub
    Public Property MyParent() As Form
        Get
            Return MyParentForm
        End Get
        Set(ByVal value As Form)
            MyParentForm = value
        End Set
    End Property
    Public Property ListType() As String
        Get
            Return Me.ListType1
        End Get
        Set(ByVal value As String)
            Me.ListType1 = value
        End Set
    End Property
    Public Property ShowAccountBalance() As Boolean
        Get
            Return Me.balance
        End Get
        Set(ByVal value As Boolean)
            Me.balance = value
        End Set
    End Property
    Public Property LoadDataWithBalance() As Integer
        Get
            Return Me.dload
        End Get
        Set(ByVal value As Integer)
            Me.dload = value
        End Set
    End Property
    Public Property MyTitle() As String
        Get
            Return Me.title
        End Get
        Set(ByVal value As String)
            Me.title = value
        End Set
    End Property
    Public Property id() As String
        Get
            Return C1FlexGridClassic1.TextMatrix(0, 0)
        End Get
        Set(ByVal value As String)
            C1FlexGridClassic1.TextMatrix(0, 0) = value
        End Set
    End Property
    Public Property account_name() As String
        Get
            Return C1FlexGridClassic1.TextMatrix(0, 1)
        End Get
        Set(ByVal value As String)
            C1FlexGridClassic1.TextMatrix(0, 1) = value
        End Set
    End Property


End Class
