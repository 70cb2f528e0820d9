' Provides a one-row picker: column 0 holds an item id, column 1 the name with a "..." button, and
' column 2 is hidden. Cell changes and id edits pass the grid to common.Common.FlexGridPickItem to
' refresh CurrentItem, then call EventTriger to raise RowLoadedAndAccepted. The button centres a
' shared ctlItemSearch on the MyParent form and binds it to this grid. MyParent must be set before
' the button is used.
Imports C1.Win.C1FlexGrid
Imports galrelin.helper.common.Common
Imports galrelin.helper.common
Imports System.Windows.Forms

Public Class ctlItemPickerSmall
    Dim item_search_box As New ctlItemSearch
    Dim MyParentForm As Form
    Dim CurrentItem As New StructureItem

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Public Event RowLoadedAndAccepted(ByVal id As String, ByVal name As String)

  Private Sub EventTriger()
    ' Val reads a leading number, so an empty or non-numeric id gives 0 and no event. An id of "7"
    ' with the name "A" also fails, because the name must be longer than one character.
    If Val(C1FlexGridClassic1.TextMatrix(0, 0)) > 0 And Len(C1FlexGridClassic1.TextMatrix(0, 1)) > 1 Then
      RaiseEvent RowLoadedAndAccepted(C1FlexGridClassic1.TextMatrix(0, 0), C1FlexGridClassic1.TextMatrix(0, 1))
    End If

  End Sub

  Private Sub ctlItemPickerSmall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Me.BackColor = common.Common.ThemeBackColor
    With C1FlexGridClassic1
      ' Dropping to zero rows and refreshing clears old content before one non-fixed row is
      ' rebuilt. Row 0 is the only row the properties and handlers read.
      .Rows = 0
      .Refresh()
      .Rows = 1
      .Cols = 3
      .FixedRows = 0
      .FixedCols = 0
      .ColWidth(0) = 50
      .ColWidth(1) = 150
      .ColAlignment(0) = helper.common.Common.TextAlign.centreAlign
      .ColAlignment(1) = helper.common.Common.TextAlign.leftAlign
      .TextMatrix(0, 0) = ""
      .TextMatrix(0, 1) = ""
      .ColHidden(2) = True
      .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDKbdMouse
      ' A "..." combo list gives column 1 an ellipsis button, which raises CellButtonClick.
      .ColComboList(1) = "..."
      .GridColor = common.Common.ThemeBackColor
    End With

  End Sub
  Private Sub C1FlexGridClassic1_CellChanged(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.CellChanged
    CurrentItem = common.Common.FlexGridPickItem(C1FlexGridClassic1, CurrentItem)
    EventTriger()

  End Sub

  Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
    ' Only edits to column 0, the id, rerun the pick and the event check here.
    If e.Col = 0 Then
      CurrentItem = common.Common.FlexGridPickItem(C1FlexGridClassic1, CurrentItem)
      EventTriger()
    End If

  End Sub

  Private Sub C1FlexGridClassic1_CellButtonClick(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.CellButtonClick
    If e.Col = 1 Then
      ' Only the location is applied, centring the box in the parent's client area. For example,
      ' an 800x600 client area and a 400x300 box give (200, 150).
      item_search_box.SetBounds((MyParentForm.ClientSize.Width - item_search_box.Width) / 2, (MyParentForm.ClientSize.Height - item_search_box.Height) / 2, 0, 0, BoundsSpecified.Location)
      ' One search box instance is reused across clicks, so it is added to the parent only once.
      If Not MyParentForm.Controls.Contains(item_search_box) Then
        MyParentForm.Controls.Add(item_search_box)
      End If
      With item_search_box
        .AxVsFlexGrid = C1FlexGridClassic1
        .DataLoad(0)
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

  Public Property id() As String
    Get
      Return C1FlexGridClassic1.TextMatrix(0, 0)
    End Get
    Set(value As String)
      C1FlexGridClassic1.TextMatrix(0, 0) = value
    End Set
  End Property

  Public Property item_name() As String
    Get
      Return C1FlexGridClassic1.TextMatrix(0, 1)
    End Get
    Set(value As String)
      C1FlexGridClassic1.TextMatrix(0, 1) = value
    End Set
  End Property

  Public Property item() As StructureItem
    Get
      Return CurrentItem
    End Get
    Set(value As StructureItem)
      ' Setting item replaces only CurrentItem. The grid cells keep their text until id or
      ' item_name is set.
      CurrentItem = value
    End Set
  End Property


End Class
