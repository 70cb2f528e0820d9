' Stand-in for C1.Win.C1FlexGrid.Classic: C1FlexGridClassic, an owner-drawn editable grid whose cells are addressed by (row, col) counting the fixed rows and columns.
Imports System.ComponentModel
Imports System.Globalization
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util.BaseControls

Namespace C1.Win.C1FlexGrid.Classic

    ''' <summary>Cell alignment. The value is 3 * horizontal (left, center, right) + vertical (top, center, bottom).</summary>
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignRightCenter = 7
    End Enum

    Public Enum EditableSettings
        flexEDNone = 0
        flexEDKbdMouse = 2
    End Enum

    Public Enum SelModeSettings
        flexSelectionByRow = 1
    End Enum

    Public Enum AllowUserResizeSettings
        flexResizeNone = 0
    End Enum

    Public Enum ExplorerBarSettings
        flexExSortShow = 1
    End Enum

    Public Enum GridStyleSettings
        flexGridInset = 1
    End Enum

    ''' <summary>
    ''' Editable grid. Rows 0 .. FixedRows-1 and columns 0 .. FixedCols-1 are the fixed (header)
    ''' cells; the cursor (Row, Col) is always a scrollable cell, or -1 when there is none.
    ''' Typing, F2, Enter or a double-click edit the current cell (BeforeEdit, then AfterEdit on
    ''' commit); Space or a click toggles a Boolean column; the button of a "..." column raises
    ''' CellButtonClick. CellChanged fires only when a cell's text really changes, and
    ''' RowColChange / AfterRowColChange only when the cursor really moves.
    ''' </summary>
    Public Class C1FlexGridClassic
        Inherits Control
        Implements ISupportInitialize

        Public Event BeforeEdit(sender As Object, e As RowColEventArgs)
        Public Event AfterEdit(sender As Object, e As RowColEventArgs)
        Public Event CellChanged(sender As Object, e As RowColEventArgs)
        Public Event CellButtonClick(sender As Object, e As RowColEventArgs)
        Public Event MouseEnterCell(sender As Object, e As RowColEventArgs)
        Public Event MouseLeaveCell(sender As Object, e As RowColEventArgs)
        Public Event AfterRowColChange(sender As Object, e As RangeEventArgs)
        Public Event RowColChange As EventHandler

        Private Const DefaultColWidth As Integer = 75
        Private Const ButtonWidth As Integer = 18

        Private Class ColInfo
            Public Width As Integer = -1
            Public Hidden As Boolean
            Public Align As Integer = -1
            Public FixedAlign As Integer = -1
            Public Format As String = ""
            Public ComboList As String = ""
            Public Key As String = ""
            Public DataType As Type
        End Class

        Private ReadOnly _cells As New List(Of String())
        Private ReadOnly _colInfo As New List(Of ColInfo)
        Private ReadOnly _userData As New Dictionary(Of Long, Object)
        Private ReadOnly _selRows As New HashSet(Of Integer)
        Private _rows As Integer
        Private _cols As Integer
        Private _fixedRows As Integer = 1
        Private _fixedCols As Integer = 1
        Private _row As Integer = -1
        Private _col As Integer = -1
        Private _topRow As Integer
        Private _leftCol As Integer
        Private _hoverRow As Integer = -1
        Private _hoverCol As Integer = -1
        Private _init As Boolean
        Private _quiet As Boolean
        Private _snapRow As Boolean
        Private _snapCol As Boolean

        Private _editable As EditableSettings = EditableSettings.flexEDNone
        Private _editing As Boolean
        Private _editRow As Integer
        Private _editCol As Integer
        Private _closingEditor As Boolean
        Private ReadOnly _editor As GridEditor

        Private ReadOnly _vBar As New VScrollBar
        Private ReadOnly _hBar As New HScrollBar
        Private _syncingBars As Boolean
        Private _inLayout As Boolean
        Private _colX() As Integer = {}
        Private _colW() As Integer = {}

        Private _dataSource As Object
        Private _view As DataView
        Private _byKey As Boolean
        Private _pushing As Boolean

        Private _columnInfo As String = ""
        Private _scrollBars As System.Windows.Forms.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Private _borderStyle As BorderStyleEnum = BorderStyleEnum.None
        Private _extendLastCol As Boolean
        Private _rowHeightMin As Integer
        Private _rowHeightMax As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            ForeColor = SystemColors.WindowText
            _editor = New GridEditor(Me)
            _editor.Visible = False
            _editor.BorderStyle = System.Windows.Forms.BorderStyle.None
            _vBar.Visible = False
            _hBar.Visible = False
            Controls.Add(_editor)
            Controls.Add(_vBar)
            Controls.Add(_hBar)
            AddHandler _vBar.ValueChanged, AddressOf Bar_ValueChanged
            AddHandler _hBar.ValueChanged, AddressOf Bar_ValueChanged
            SetColsCore(10)
            SetRowsCore(50)
            NormalizeCursor()
        End Sub

#Region "ISupportInitialize"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init = True
        End Sub

        ' The cursor is placed silently: the designer's settings are not a move.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = False
            _quiet = True
            NormalizeCursor()
            _quiet = False
            UpdateLayout()
        End Sub
#End Region

#Region "Structure: rows, columns, fixed cells"
        Public Property Rows As Integer
            Get
                Return _rows
            End Get
            Set(value As Integer)
                EndEditing(False)
                SetRowsCore(value)
                StructureChanged()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return _cols
            End Get
            Set(value As Integer)
                EndEditing(False)
                SetColsCore(value)
                StructureChanged()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return _fixedRows
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value = _fixedRows Then Return
                EndEditing(False)
                _snapRow = _row >= 0 AndAlso _row = FR
                _fixedRows = value
                If _view IsNot Nothing Then LoadFromView(Not _byKey) Else StructureChanged()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return _fixedCols
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                If value = _fixedCols Then Return
                EndEditing(False)
                _snapCol = _col >= 0 AndAlso _col = FC
                _fixedCols = value
                If _view IsNot Nothing AndAlso Not _byKey Then LoadFromView(True) Else StructureChanged()
            End Set
        End Property

        ''' <summary>Designer layout string "cols,fixedCols,...": only the first two numbers are used.</summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = If(value, "")
                Dim parts() As String = _columnInfo.Split(","c)
                Dim n As Integer
                If parts.Length > 0 AndAlso Integer.TryParse(parts(0), n) Then Cols = n
                If parts.Length > 1 AndAlso Integer.TryParse(parts(1), n) Then FixedCols = n
            End Set
        End Property

        ' Fixed counts as they apply to the current size (Rows = 0 keeps FixedRows for later).
        Private ReadOnly Property FR As Integer
            Get
                Return Math.Min(_fixedRows, _rows)
            End Get
        End Property

        Private ReadOnly Property FC As Integer
            Get
                Return Math.Min(_fixedCols, _cols)
            End Get
        End Property

        Private Sub SetRowsCore(n As Integer)
            n = Math.Max(0, n)
            If n < _cells.Count Then
                _cells.RemoveRange(n, _cells.Count - n)
                _selRows.RemoveWhere(Function(r) r >= n)
                For Each k As Long In _userData.Keys.Where(Function(x) x \ 65536L >= n).ToList()
                    _userData.Remove(k)
                Next
            End If
            While _cells.Count < n
                _cells.Add(New String(_cols - 1) {})
            End While
            _rows = n
        End Sub

        Private Sub SetColsCore(n As Integer)
            n = Math.Max(0, n)
            If n = _cols Then Return
            For i As Integer = 0 To _cells.Count - 1
                Dim a() As String = _cells(i)
                ReDim Preserve a(n - 1)
                _cells(i) = a
            Next
            If n < _colInfo.Count Then _colInfo.RemoveRange(n, _colInfo.Count - n)
            While _colInfo.Count < n
                _colInfo.Add(New ColInfo)
            End While
            _cols = n
        End Sub

        Private Sub StructureChanged()
            NormalizeCursor()
            UpdateLayout()
        End Sub
#End Region

#Region "Cells"
        ''' <summary>The text of a cell; never Nothing. Out-of-range reads give "" and writes are ignored.</summary>
        Public Property TextMatrix(row As Integer, col As Integer) As String
            Get
                ' Indexes outside the grid give "" here, and SetText ignores such writes;
                ' C1FlexGrid throws for a row or column out of range instead.
                If Not ValidCell(row, col) Then Return ""
                Return If(_cells(row)(col), "")
            End Get
            Set(value As String)
                SetText(row, col, value, True)
            End Set
        End Property

        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                ' The getter always goes through TextMatrix, so Item returns the cell's text as a
                ' String, with Nothing and DBNull stored as "" and Booleans as "True"/"False".
                ' C1FlexGrid keeps cell data as objects and returns the stored value itself.
                Return TextMatrix(row, col)
            End Get
            Set(value As Object)
                TextMatrix(row, col) = ToText(value)
            End Set
        End Property

        Public Function GetUserData(row As Integer, col As Integer) As Object
            Dim v As Object = Nothing
            _userData.TryGetValue(row * 65536L + col, v)
            Return v
        End Function

        Public Sub SetUserData(row As Integer, col As Integer, data As Object)
            If Not ValidCell(row, col) Then Return
            _userData(row * 65536L + col) = data
        End Sub

        Private Function ValidCell(row As Integer, col As Integer) As Boolean
            Return row >= 0 AndAlso row < _rows AndAlso col >= 0 AndAlso col < _cols
        End Function

        Private Sub SetText(row As Integer, col As Integer, value As String, push As Boolean)
            If Not ValidCell(row, col) Then Return
            Dim v As String = If(value, "")
            If If(_cells(row)(col), "") = v Then Return
            _cells(row)(col) = v
            If push Then PushToSource(row, col, v)
            Invalidate()
            If Not _init Then RaiseEvent CellChanged(Me, New RowColEventArgs(row, col))
        End Sub

        Private Shared Function ToText(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Boolean Then Return If(CBool(value), "True", "False")
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        Private Shared Function IsTrue(text As String) As Boolean
            Dim b As Boolean
            If Boolean.TryParse(text, b) Then Return b
            Dim d As Double
            Return Double.TryParse(text, d) AndAlso d <> 0
        End Function
#End Region

#Region "Column settings"
        Private Function ValidCol(col As Integer) As Boolean
            Return col >= 0 AndAlso col < _cols
        End Function

        Public Property ColWidth(col As Integer) As Integer
            Get
                If Not ValidCol(col) Then Return 0
                Return If(_colInfo(col).Width < 0, DefaultColWidth, _colInfo(col).Width)
            End Get
            Set(value As Integer)
                If Not ValidCol(col) Then Return
                _colInfo(col).Width = Math.Max(0, value)
                UpdateLayout()
            End Set
        End Property

        Public Property ColHidden(col As Integer) As Boolean
            Get
                Return ValidCol(col) AndAlso _colInfo(col).Hidden
            End Get
            Set(value As Boolean)
                If Not ValidCol(col) Then Return
                _colInfo(col).Hidden = value
                UpdateLayout()
            End Set
        End Property

        Public Property ColAlignment(col As Integer) As AlignmentSettings
            Get
                Return CType(If(ValidCol(col), _colInfo(col).Align, -1), AlignmentSettings)
            End Get
            Set(value As AlignmentSettings)
                If Not ValidCol(col) Then Return
                _colInfo(col).Align = CInt(value)
                Invalidate()
            End Set
        End Property

        Public Property FixedAlignment(col As Integer) As AlignmentSettings
            Get
                Return CType(If(ValidCol(col), _colInfo(col).FixedAlign, -1), AlignmentSettings)
            End Get
            Set(value As AlignmentSettings)
                If Not ValidCol(col) Then Return
                _colInfo(col).FixedAlign = CInt(value)
                Invalidate()
            End Set
        End Property

        ''' <summary>Display format for numbers in the column (e.g. "N2"); TextMatrix keeps the raw text.</summary>
        Public Property ColFormat(col As Integer) As String
            Get
                Return If(ValidCol(col), _colInfo(col).Format, "")
            End Get
            Set(value As String)
                If Not ValidCol(col) Then Return
                _colInfo(col).Format = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>"..." gives the current cell of the column a button that raises CellButtonClick.</summary>
        Public Property ColComboList(col As Integer) As String
            Get
                Return If(ValidCol(col), _colInfo(col).ComboList, "")
            End Get
            Set(value As String)
                If Not ValidCol(col) Then Return
                _colInfo(col).ComboList = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Column name used by SetDataBinding(..., preserveLayout:=True).</summary>
        Public Property ColKey(col As Integer) As String
            Get
                Return If(ValidCol(col), _colInfo(col).Key, "")
            End Get
            Set(value As String)
                If Not ValidCol(col) Then Return
                _colInfo(col).Key = If(value, "")
            End Set
        End Property

        ''' <summary>GetType(Boolean) makes the column's cells check boxes holding "True"/"False".</summary>
        Public Property ColDataType(col As Integer) As Type
            Get
                Return If(ValidCol(col), _colInfo(col).DataType, Nothing)
            End Get
            Set(value As Type)
                If Not ValidCol(col) Then Return
                _colInfo(col).DataType = value
                Invalidate()
            End Set
        End Property

        Public Property IsSelected(row As Integer) As Boolean
            Get
                Return _selRows.Contains(row)
            End Get
            Set(value As Boolean)
                If value Then _selRows.Add(row) Else _selRows.Remove(row)
                Invalidate()
            End Set
        End Property

        ''' <summary>Widens columns col1..col2 to their widest text plus extraSpace; empty columns keep their width.</summary>
        Public Sub AutoSizeCols(col1 As Integer, col2 As Integer, extraSpace As Integer)
            For c As Integer = Math.Max(0, col1) To Math.Min(col2, _cols - 1)
                Dim w As Integer = 0
                For r As Integer = 0 To _rows - 1
                    Dim t As String = _cells(r)(c)
                    If Not String.IsNullOrEmpty(t) Then w = Math.Max(w, TextRenderer.MeasureText(t, Font).Width)
                Next
                If w > 0 Then _colInfo(c).Width = w + 4 + extraSpace
            Next
            UpdateLayout()
        End Sub

        Private Function IsCheckCol(col As Integer) As Boolean
            Return ValidCol(col) AndAlso _colInfo(col).DataType Is GetType(Boolean)
        End Function

        Private Function HasButton(col As Integer) As Boolean
            ' Only the exact list "..." gives the cursor cell a button. A pipe-separated list such
            ' as "a|b|c" is kept but draws neither a button nor a drop-down in this stub.
            ' C1FlexGrid shows a drop-down list for it.
            Return ValidCol(col) AndAlso _colInfo(col).ComboList = "..." AndAlso _editable <> EditableSettings.flexEDNone
        End Function
#End Region

#Region "Cursor"
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                If value < FR OrElse value >= _rows OrElse _cols <= FC Then Return
                MoveTo(value, If(_col >= FC AndAlso _col < _cols, _col, FC))
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                If value < FC OrElse value >= _cols OrElse _rows <= FR Then Return
                MoveTo(If(_row >= FR AndAlso _row < _rows, _row, FR), value)
            End Set
        End Property

        Public Overloads Sub [Select](row As Integer, col As Integer)
            If row < FR OrElse row >= _rows OrElse col < FC OrElse col >= _cols Then Return
            MoveTo(row, col)
        End Sub

        ' Keeps the cursor on a scrollable cell, or -1 when there is none. A cursor on the first
        ' scrollable row/column stays on the first one when the fixed counts change.
        Private Sub NormalizeCursor()
            If _init Then Return
            Dim r As Integer = If(_snapRow, -1, _row)
            Dim c As Integer = If(_snapCol, -1, _col)
            _snapRow = False
            _snapCol = False
            If _rows <= FR OrElse _cols <= FC Then
                r = -1
                c = -1
            Else
                r = Math.Min(Math.Max(r, FR), _rows - 1)
                c = Math.Min(Math.Max(c, FC), _cols - 1)
            End If
            MoveTo(r, c)
        End Sub

        Private Sub MoveTo(r As Integer, c As Integer)
            If r = _row AndAlso c = _col Then Return
            If _editing Then
                EndEditing(True)
                ' The AfterEdit handler may have changed the grid under the target cell.
                If (r >= 0 AndAlso (r < FR OrElse r >= _rows)) OrElse (c >= 0 AndAlso (c < FC OrElse c >= _cols)) Then Return
                If r = _row AndAlso c = _col Then Return
            End If
            Dim oldRow As Integer = _row
            Dim oldCol As Integer = _col
            _row = r
            _col = c
            _selRows.Clear()
            EnsureVisible()
            Invalidate()
            If _init OrElse _quiet Then Return
            RaiseEvent RowColChange(Me, EventArgs.Empty)
            RaiseEvent AfterRowColChange(Me, New RangeEventArgs(New CellRange(oldRow, oldCol), New CellRange(r, c)))
        End Sub

        Private Sub MoveBy(dr As Integer, dc As Integer)
            If _row < 0 OrElse _col < 0 Then Return
            Dim r As Integer = Math.Max(FR, Math.Min(_rows - 1, _row + dr))
            Dim c As Integer = _col
            If dc <> 0 Then
                Dim i As Integer = _col + dc
                While i >= FC AndAlso i < _cols AndAlso _colInfo(i).Hidden
                    i += dc
                End While
                If i >= FC AndAlso i < _cols Then c = i
            End If
            MoveTo(r, c)
        End Sub

        Private Function EdgeCol(first As Boolean) As Integer
            Dim result As Integer = _col
            For c As Integer = FC To _cols - 1
                If Not _colInfo(c).Hidden Then
                    result = c
                    If first Then Exit For
                End If
            Next
            Return result
        End Function
#End Region

#Region "Editing"
        Public Property Editable As EditableSettings
            Get
                Return _editable
            End Get
            Set(value As EditableSettings)
                _editable = value
                If value = EditableSettings.flexEDNone Then EndEditing(False)
                Invalidate()
            End Set
        End Property

        Private Function CanEditCursor() As Boolean
            Return _editable <> EditableSettings.flexEDNone AndAlso Enabled AndAlso
                   _row >= FR AndAlso _row < _rows AndAlso _col >= FC AndAlso _col < _cols AndAlso Not _colInfo(_col).Hidden
        End Function

        ' BeforeEdit may move the cursor (handlers redirect the edit); the cell under the cursor
        ' afterwards is the one edited. initial = Nothing edits the current text.
        Private Sub BeginEditAt(initial As String)
            If _editing OrElse Not CanEditCursor() OrElse IsCheckCol(_col) Then Return
            ' These event arguments carry no Cancel flag, unlike C1FlexGrid's RowColEventArgs. A
            ' handler can stop the edit only by moving the cursor to a cell that cannot be edited,
            ' or by setting Editable to flexEDNone. The checks on the next line catch both.
            RaiseEvent BeforeEdit(Me, New RowColEventArgs(_row, _col))
            If _editing OrElse Not CanEditCursor() OrElse IsCheckCol(_col) Then Return
            _editRow = _row
            _editCol = _col
            _editing = True
            EnsureVisible()
            _editor.Font = Font
            _editor.BackColor = BackColor
            _editor.ForeColor = ForeColor
            _editor.Text = If(initial, TextMatrix(_row, _col))
            PlaceEditor()
            _editor.Visible = True
            _editor.Focus()
            If initial Is Nothing Then _editor.SelectAll() Else _editor.SelectionStart = _editor.TextLength
        End Sub

        ' Closes the editor; on commit stores the text (CellChanged if it differs) and raises AfterEdit
        ' with the cursor still on the edited cell.
        Private Sub EndEditing(commit As Boolean)
            If Not _editing Then Return
            _editing = False
            Dim r As Integer = _editRow
            Dim c As Integer = _editCol
            Dim t As String = _editor.Text
            _closingEditor = True
            Try
                If _editor.ContainsFocus Then Focus()
                _editor.Visible = False
            Finally
                _closingEditor = False
            End Try
            Invalidate()
            If Not commit Then Return
            SetText(r, c, t, True)
            RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
        End Sub

        Private Sub ToggleCheck()
            If Not CanEditCursor() OrElse Not IsCheckCol(_col) Then Return
            ' As in BeginEditAt, a handler cannot cancel through the arguments. The toggle is
            ' skipped only when the re-check finds the cursor no longer on an editable Boolean
            ' cell.
            RaiseEvent BeforeEdit(Me, New RowColEventArgs(_row, _col))
            If Not CanEditCursor() OrElse Not IsCheckCol(_col) Then Return
            Dim r As Integer = _row
            Dim c As Integer = _col
            SetText(r, c, If(IsTrue(TextMatrix(r, c)), "False", "True"), True)
            RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
        End Sub

        Private Sub PlaceEditor()
            Dim rc As Rectangle = CellRect(_editRow, _editCol)
            If rc.IsEmpty Then Return
            If HasButton(_editCol) Then rc = ContentRect(rc)
            rc.Inflate(-2, -1)
            _editor.SetBounds(rc.X, rc.Y + Math.Max(0, (rc.Height - _editor.Height) \ 2), Math.Max(1, rc.Width), 0, BoundsSpecified.X Or BoundsSpecified.Y Or BoundsSpecified.Width)
        End Sub

        Private Sub EditorCommit(moveRows As Integer)
            If Not _editing Then Return
            Dim r As Integer = _row
            Dim c As Integer = _col
            EndEditing(True)
            ' A cursor moved by the AfterEdit handler wins over the arrow key.
            If moveRows <> 0 AndAlso _row = r AndAlso _col = c Then MoveBy(moveRows, 0)
        End Sub

        Private Sub EditorLostFocus()
            If _closingEditor OrElse Not _editing OrElse Not IsHandleCreated Then Return
            BeginInvoke(New MethodInvoker(Sub()
                                              If _editing AndAlso Not _editor.ContainsFocus Then EndEditing(True)
                                          End Sub))
        End Sub

        Private Class GridEditor
            Inherits TextBox

            Private ReadOnly _grid As C1FlexGridClassic

            Public Sub New(grid As C1FlexGridClassic)
                _grid = grid
            End Sub

            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Enter, Keys.Escape, Keys.Up, Keys.Down
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function

            Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
                MyBase.OnKeyDown(e)
                If e.Handled Then Return
                Select Case e.KeyCode
                    Case Keys.Enter
                        _grid.EditorCommit(0)
                    Case Keys.Escape
                        _grid.EndEditing(False)
                    Case Keys.Up
                        _grid.EditorCommit(-1)
                    Case Keys.Down
                        _grid.EditorCommit(1)
                    Case Else
                        Return
                End Select
                e.Handled = True
                e.SuppressKeyPress = True
            End Sub

            Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
                If e.KeyChar = ChrW(13) OrElse e.KeyChar = ChrW(27) Then e.Handled = True
                MyBase.OnKeyPress(e)
            End Sub

            Protected Overrides Sub OnLostFocus(e As EventArgs)
                MyBase.OnLostFocus(e)
                _grid.EditorLostFocus()
            End Sub
        End Class
#End Region

#Region "Data binding"
        ''' <summary>Binds a DataView (or DataTable) by position: view column j is grid column FixedCols + j.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                Bind(value, False)
            End Set
        End Property

        ''' <summary>With preserveLayout the columns keep their layout and take the view column named by ColKey.</summary>
        Public Sub SetDataBinding(dataSource As Object, dataMember As String, preserveLayout As Boolean)
            ' dataMember is ignored here, so a DataSet plus a table name binds nothing. C1FlexGrid
            ' uses dataMember to pick the table or list inside the source.
            Bind(dataSource, preserveLayout)
        End Sub

        Private Sub Bind(source As Object, byKey As Boolean)
            EndEditing(False)
            If _view IsNot Nothing Then RemoveHandler _view.ListChanged, AddressOf View_ListChanged
            _dataSource = source
            _view = TryCast(source, DataView)
            ' Only a DataView or a DataTable (through its DefaultView) is bound. Any other source,
            ' such as a BindingSource, a DataSet or a list, is still returned by DataSource but
            ' leaves the grid unbound. C1FlexGrid can bind those sources too.
            If _view Is Nothing AndAlso TypeOf source Is DataTable Then _view = DirectCast(source, DataTable).DefaultView
            _byKey = byKey
            If _view Is Nothing Then
                StructureChanged()
                Return
            End If
            AddHandler _view.ListChanged, AddressOf View_ListChanged
            LoadFromView(Not byKey)
        End Sub

        Private Sub View_ListChanged(sender As Object, e As ListChangedEventArgs)
            If _pushing OrElse sender IsNot _view Then Return
            LoadFromView(False)
        End Sub

        Private Function BoundIndex(col As Integer) As Integer
            If _view Is Nothing OrElse _view.Table Is Nothing OrElse Not ValidCol(col) Then Return -1
            If _byKey Then
                If _colInfo(col).Key = "" Then Return -1
                Return _view.Table.Columns.IndexOf(_colInfo(col).Key)
            End If
            Dim k As Integer = col - _fixedCols
            If k < 0 OrElse k >= _view.Table.Columns.Count Then Return -1
            Return k
        End Function

        ' Rows = FixedRows + view rows; the fixed rows keep their text unless captions are asked for.
        Private Sub LoadFromView(captions As Boolean)
            EndEditing(False)
            If Not _byKey AndAlso _view.Table IsNot Nothing Then SetColsCore(_fixedCols + _view.Table.Columns.Count)
            Dim n As Integer = _view.Count
            SetRowsCore(_fixedRows + n)
            Dim map(_cols - 1) As Integer
            For c As Integer = 0 To _cols - 1
                map(c) = BoundIndex(c)
            Next
            For i As Integer = 0 To n - 1
                Dim drv As DataRowView = _view(i)
                Dim a(_cols - 1) As String
                For c As Integer = 0 To _cols - 1
                    If map(c) >= 0 Then a(c) = ToText(drv(map(c)))
                Next
                _cells(_fixedRows + i) = a
            Next
            If captions AndAlso _fixedRows > 0 Then
                For c As Integer = 0 To _cols - 1
                    If map(c) >= 0 Then _cells(_fixedRows - 1)(c) = _view.Table.Columns(map(c)).ColumnName
                Next
            End If
            StructureChanged()
            Invalidate()
        End Sub

        ' Writes an edited bound cell back to its DataRow; text the column type cannot take stays in the grid only.
        Private Sub PushToSource(row As Integer, col As Integer, text As String)
            If _view Is Nothing Then Return
            Dim i As Integer = row - _fixedRows
            Dim k As Integer = BoundIndex(col)
            If i < 0 OrElse i >= _view.Count OrElse k < 0 Then Return
            Dim dc As DataColumn = _view.Table.Columns(k)
            Dim before As Integer = _view.Count
            _pushing = True
            Try
                If text = "" Then
                    If dc.AllowDBNull Then _view(i).Row(k) = DBNull.Value
                Else
                    _view(i).Row(k) = Convert.ChangeType(text, dc.DataType, CultureInfo.CurrentCulture)
                End If
            Catch ex As Exception
            Finally
                _pushing = False
            End Try
            If _view.Count <> before Then LoadFromView(False)
        End Sub
#End Region

#Region "Appearance properties"
        Public Property ExtendLastCol As Boolean
            Get
                Return _extendLastCol
            End Get
            Set(value As Boolean)
                _extendLastCol = value
                UpdateLayout()
            End Set
        End Property

        Public Property RowHeightMin As Integer
            Get
                Return _rowHeightMin
            End Get
            Set(value As Integer)
                _rowHeightMin = value
                UpdateLayout()
            End Set
        End Property

        Public Property RowHeightMax As Integer
            Get
                Return _rowHeightMax
            End Get
            Set(value As Integer)
                _rowHeightMax = value
                UpdateLayout()
            End Set
        End Property

        Public Property ScrollBars As System.Windows.Forms.ScrollBars
            Get
                Return _scrollBars
            End Get
            Set(value As System.Windows.Forms.ScrollBars)
                _scrollBars = value
                UpdateLayout()
            End Set
        End Property

        Public Property BorderStyle As BorderStyleEnum
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyleEnum)
                _borderStyle = value
                UpdateLayout()
            End Set
        End Property

        ' Read when painting.
        Public Property BackColorBkg As Color = SystemColors.AppWorkspace
        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property BackColorSel As Color = SystemColors.Highlight
        Public Property ForeColorFixed As Color = SystemColors.ControlText
        Public Property ForeColorSel As Color = SystemColors.HighlightText
        Public Property GridColor As Color = SystemColors.ControlDark
        Public Property GridColorFixed As Color = SystemColors.ControlDark
        Public Property SelectionMode As SelModeSettings

        ' Kept for the designer code; they do not change how this grid behaves.
        Public Property AllowMergingFixed As AllowMergingEnum
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowNodeCellCheck As Boolean
        ''' <summary>
        ''' C1FlexGrid lets the user drag column or row borders according to this setting. This stub
        ''' never resizes on a mouse drag, whatever the value.
        ''' </summary>
        Public Property AllowUserResizing As AllowUserResizeSettings
        ''' <summary>
        ''' When this is True, C1FlexGrid adjusts column widths to the data after binding. Here
        ''' widths change only through ColWidth or AutoSizeCols.
        ''' </summary>
        Public Property AutoResize As Boolean
        Public Property CellButtonPicture As Image
        ''' <summary>
        ''' With flexExSortShow, C1FlexGrid sorts when a column header is clicked and marks the sort
        ''' column. Here a click on a fixed cell only ends editing (OnMouseDown), and rows keep the
        ''' view's order.
        ''' </summary>
        Public Property ExplorerBar As ExplorerBarSettings
        Public Property FocusRect As FocusRectEnum
        ''' <summary>
        ''' C1FlexGrid draws flexGridInset lines with a 3-D inset look. DrawCell here always draws
        ''' flat one-pixel lines in GridColor or GridColorFixed.
        ''' </summary>
        Public Property GridLines As GridStyleSettings
        Public Property NodeClosedPicture As Image
        Public Property NodeOpenPicture As Image
        Public Property OutlineCol As Integer = -1
        Public Property ScrollOptions As ScrollFlags
        Public Property SheetBorder As Color = SystemColors.ControlDark
        Public Property ShowCursor As Boolean
        Public Property ShowSortPosition As ShowSortPositionEnum
        Public Property ShowThemedHeaders As ShowThemedHeadersEnum
        Public Property StyleInfo As String
        Public Property TreeColor As Color = Color.DarkGray
#End Region

#Region "Layout"
        Private ReadOnly Property IsRtl As Boolean
            Get
                Return RightToLeft = System.Windows.Forms.RightToLeft.Yes
            End Get
        End Property

        Private Function RowHeightPx() As Integer
            Dim h As Integer = Font.Height + 6
            If _rowHeightMin > 0 AndAlso h < _rowHeightMin Then h = _rowHeightMin
            If _rowHeightMax > 0 AndAlso h > _rowHeightMax Then h = _rowHeightMax
            Return Math.Max(h, 4)
        End Function

        Private Function Wid(col As Integer) As Integer
            If _colInfo(col).Hidden Then Return 0
            Return If(_colInfo(col).Width < 0, DefaultColWidth, _colInfo(col).Width)
        End Function

        Private Function BorderInset() As Integer
            Return If(_borderStyle = BorderStyleEnum.FixedSingle, 1, 0)
        End Function

        ' The cell area inside the border and beside the scroll bars (the vertical bar is on the left when right-to-left).
        Private Function DataArea() As Rectangle
            Dim b As Integer = BorderInset()
            Dim a As New Rectangle(b, b, Math.Max(0, ClientSize.Width - 2 * b), Math.Max(0, ClientSize.Height - 2 * b))
            If _vBar.Visible Then
                a.Width = Math.Max(0, a.Width - _vBar.Width)
                If IsRtl Then a.X += _vBar.Width
            End If
            If _hBar.Visible Then a.Height = Math.Max(0, a.Height - _hBar.Height)
            Return a
        End Function

        Private Function VisibleDataRows() As Integer
            Dim rh As Integer = RowHeightPx()
            Return Math.Max(1, (DataArea().Height - FR * rh) \ rh)
        End Function

        ' Logical (left-to-right) x and width of every column as scrolled; width 0 = not shown.
        Private Sub ComputeCols(areaWidth As Integer)
            ReDim _colX(_cols - 1)
            ReDim _colW(_cols - 1)
            Dim x As Integer = 0
            Dim lastShown As Integer = -1
            For c As Integer = 0 To _cols - 1
                If c >= FC AndAlso c < _leftCol Then Continue For
                Dim w As Integer = Wid(c)
                _colX(c) = x
                _colW(c) = w
                x += w
                If w > 0 Then lastShown = c
            Next
            If _extendLastCol AndAlso lastShown >= 0 AndAlso x < areaWidth AndAlso lastShown = EdgeColAll() Then
                _colW(lastShown) += areaWidth - x
            End If
        End Sub

        Private Function EdgeColAll() As Integer
            For c As Integer = _cols - 1 To 0 Step -1
                If Not _colInfo(c).Hidden Then Return c
            Next
            Return -1
        End Function

        Private Function CellRect(r As Integer, c As Integer) As Rectangle
            If Not ValidCell(r, c) Then Return Rectangle.Empty
            Dim a As Rectangle = DataArea()
            Dim rh As Integer = RowHeightPx()
            ComputeCols(a.Width)
            If _colW(c) <= 0 OrElse _colX(c) >= a.Width Then Return Rectangle.Empty
            Dim y As Integer
            If r < FR Then
                y = r * rh
            ElseIf r >= _topRow Then
                y = (FR + r - _topRow) * rh
            Else
                Return Rectangle.Empty
            End If
            If y >= a.Height Then Return Rectangle.Empty
            Dim x As Integer = If(IsRtl, a.Right - _colX(c) - _colW(c), a.Left + _colX(c))
            Return New Rectangle(x, a.Top + y, _colW(c), rh)
        End Function

        Private Function HitTest(p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            r = -1
            c = -1
            Dim a As Rectangle = DataArea()
            If Not a.Contains(p) OrElse _rows = 0 OrElse _cols = 0 Then Return False
            ComputeCols(a.Width)
            Dim rh As Integer = RowHeightPx()
            Dim lx As Integer = If(IsRtl, a.Right - 1 - p.X, p.X - a.Left)
            Dim ly As Integer = p.Y - a.Top
            r = If(ly < FR * rh, ly \ rh, _topRow + (ly - FR * rh) \ rh)
            If r >= _rows Then
                r = -1
                Return False
            End If
            For i As Integer = 0 To _cols - 1
                If _colW(i) > 0 AndAlso lx >= _colX(i) AndAlso lx < _colX(i) + _colW(i) Then
                    c = i
                    Return True
                End If
            Next
            r = -1
            Return False
        End Function

        Private Function ButtonRect(cell As Rectangle) As Rectangle
            Dim w As Integer = Math.Min(ButtonWidth, cell.Width \ 2)
            Return New Rectangle(If(IsRtl, cell.Left, cell.Right - w), cell.Top, w, cell.Height)
        End Function

        Private Function ContentRect(cell As Rectangle) As Rectangle
            Dim w As Integer = Math.Min(ButtonWidth, cell.Width \ 2)
            Return New Rectangle(If(IsRtl, cell.Left + w, cell.Left), cell.Top, cell.Width - w, cell.Height)
        End Function

        Private Sub ClampScroll()
            Dim maxTop As Integer = Math.Max(FR, _rows - VisibleDataRows())
            _topRow = Math.Max(FR, Math.Min(_topRow, maxTop))
            _leftCol = Math.Max(FC, Math.Min(_leftCol, Math.Max(FC, _cols - 1)))
        End Sub

        Private Sub EnsureVisible()
            If _row >= FR Then
                Dim vis As Integer = VisibleDataRows()
                If _row < _topRow Then _topRow = _row
                If _row >= _topRow + vis Then _topRow = _row - vis + 1
            End If
            If _col >= FC Then
                If _col < _leftCol Then _leftCol = _col
                Dim w As Integer = DataArea().Width
                ComputeCols(w)
                While _leftCol < _col AndAlso _colX(_col) + _colW(_col) > w
                    _leftCol += 1
                    ComputeCols(w)
                End While
            End If
            ClampScroll()
            SyncBars()
        End Sub

        Private Sub UpdateLayout()
            If _inLayout Then Return
            _inLayout = True
            Try
                Dim b As Integer = BorderInset()
                Dim w As Integer = Math.Max(0, ClientSize.Width - 2 * b)
                Dim h As Integer = Math.Max(0, ClientSize.Height - 2 * b)
                Dim totalH As Integer = _rows * RowHeightPx()
                Dim totalW As Integer = 0
                For c As Integer = 0 To _cols - 1
                    totalW += Wid(c)
                Next
                Dim allowV As Boolean = _scrollBars = System.Windows.Forms.ScrollBars.Vertical OrElse _scrollBars = System.Windows.Forms.ScrollBars.Both
                Dim allowH As Boolean = _scrollBars = System.Windows.Forms.ScrollBars.Horizontal OrElse _scrollBars = System.Windows.Forms.ScrollBars.Both
                Dim needV As Boolean = False
                Dim needH As Boolean = False
                For pass As Integer = 1 To 2
                    needV = allowV AndAlso totalH > h - If(needH, _hBar.Height, 0)
                    needH = allowH AndAlso totalW > w - If(needV, _vBar.Width, 0)
                Next
                _vBar.Visible = needV
                _hBar.Visible = needH
                If needV Then _vBar.SetBounds(If(IsRtl, b, b + w - _vBar.Width), b, _vBar.Width, Math.Max(0, h - If(needH, _hBar.Height, 0)))
                If needH Then _hBar.SetBounds(If(IsRtl AndAlso needV, b + _vBar.Width, b), b + h - _hBar.Height, Math.Max(0, w - If(needV, _vBar.Width, 0)), _hBar.Height)
                ClampScroll()
                SyncBars()
                If _editing Then PlaceEditor()
            Finally
                _inLayout = False
            End Try
            Invalidate()
        End Sub

        Private Sub SyncBars()
            _syncingBars = True
            Try
                Dim scrollRows As Integer = Math.Max(0, _rows - FR)
                _vBar.Minimum = 0
                _vBar.Maximum = Math.Max(0, scrollRows - 1)
                _vBar.SmallChange = 1
                _vBar.LargeChange = Math.Max(1, Math.Min(VisibleDataRows(), Math.Max(1, scrollRows)))
                _vBar.Value = Math.Max(0, Math.Min(_topRow - FR, _vBar.Maximum - _vBar.LargeChange + 1))
                Dim scrollCols As Integer = Math.Max(0, _cols - FC)
                _hBar.Minimum = 0
                _hBar.Maximum = Math.Max(0, scrollCols - 1)
                _hBar.SmallChange = 1
                _hBar.LargeChange = 1
                _hBar.Value = Math.Max(0, Math.Min(_leftCol - FC, _hBar.Maximum))
            Finally
                _syncingBars = False
            End Try
        End Sub

        Private Sub Bar_ValueChanged(sender As Object, e As EventArgs)
            If _syncingBars Then Return
            EndEditing(True)
            _topRow = FR + _vBar.Value
            _leftCol = FC + _hBar.Value
            ClampScroll()
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdateLayout()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            UpdateLayout()
        End Sub

        Protected Overrides Sub OnRightToLeftChanged(e As EventArgs)
            MyBase.OnRightToLeftChanged(e)
            UpdateLayout()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            If Not Enabled Then EndEditing(False)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Using bk As New SolidBrush(BackColorBkg)
                g.FillRectangle(bk, ClientRectangle)
            End Using
            If _rows > 0 AndAlso _cols > 0 Then
                Dim a As Rectangle = DataArea()
                Dim rh As Integer = RowHeightPx()
                ComputeCols(a.Width)
                g.SetClip(a)
                Dim y As Integer = 0
                Dim r As Integer = 0
                While r < _rows AndAlso y < a.Height
                    If r = FR AndAlso _topRow > r Then r = _topRow
                    If r >= _rows Then Exit While
                    For c As Integer = 0 To _cols - 1
                        If _colW(c) <= 0 OrElse _colX(c) >= a.Width Then Continue For
                        Dim x As Integer = If(IsRtl, a.Right - _colX(c) - _colW(c), a.Left + _colX(c))
                        DrawCell(g, r, c, New Rectangle(x, a.Top + y, _colW(c), rh))
                    Next
                    y += rh
                    r += 1
                End While
                g.ResetClip()
            End If
            If _borderStyle = BorderStyleEnum.FixedSingle Then
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawCell(g As Graphics, r As Integer, c As Integer, rc As Rectangle)
            Dim isFixed As Boolean = r < FR OrElse c < FC
            Dim isCursor As Boolean = r = _row AndAlso c = _col
            Dim isSel As Boolean = Not isFixed AndAlso Not isCursor AndAlso
                (_selRows.Contains(r) OrElse (r = _row AndAlso SelectionMode = SelModeSettings.flexSelectionByRow))
            Dim back As Color = If(isFixed, BackColorFixed, If(isSel, BackColorSel, BackColor))
            Dim fore As Color = If(isFixed, ForeColorFixed, If(isSel, ForeColorSel, ForeColor))
            If Not Enabled AndAlso Not isFixed Then fore = SystemColors.GrayText
            Using br As New SolidBrush(back)
                g.FillRectangle(br, rc)
            End Using

            Dim content As Rectangle = rc
            If isCursor AndAlso HasButton(c) Then
                Dim btn As Rectangle = ButtonRect(rc)
                content = ContentRect(rc)
                ControlPaint.DrawButton(g, btn, ButtonState.Normal)
                If CellButtonPicture IsNot Nothing Then
                    Dim img As Image = CellButtonPicture
                    g.DrawImage(img, btn.X + (btn.Width - img.Width) \ 2, btn.Y + (btn.Height - img.Height) \ 2, img.Width, img.Height)
                Else
                    TextRenderer.DrawText(g, "...", SystemFonts.DefaultFont, btn, SystemColors.ControlText,
                                          TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
                End If
            End If

            Dim text As String = If(_cells(r)(c), "")
            If Not isFixed AndAlso IsCheckCol(c) Then
                Dim box As New Rectangle(rc.X + (rc.Width - 13) \ 2, rc.Y + (rc.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(IsTrue(text), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf text <> "" Then
                TextRenderer.DrawText(g, DisplayText(text, r, c), Font, Rectangle.Inflate(content, -3, 0), fore, TextFlags(text, c, isFixed))
            End If

            Using p As New Pen(If(isFixed, GridColorFixed, GridColor))
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                Dim xl As Integer = If(IsRtl, rc.Left, rc.Right - 1)
                g.DrawLine(p, xl, rc.Top, xl, rc.Bottom - 1)
            End Using

            If isCursor Then
                Dim heavy As Boolean = FocusRect = FocusRectEnum.Heavy
                Using p As New Pen(ForeColor, If(heavy, 2, 1))
                    If heavy Then
                        g.DrawRectangle(p, rc.X + 1, rc.Y + 1, rc.Width - 3, rc.Height - 3)
                    Else
                        g.DrawRectangle(p, rc.X, rc.Y, rc.Width - 2, rc.Height - 2)
                    End If
                End Using
            End If
        End Sub

        Private Function DisplayText(text As String, r As Integer, c As Integer) As String
            Dim fmt As String = _colInfo(c).Format
            If r < FR OrElse fmt = "" OrElse fmt.All(Function(ch) Char.IsDigit(ch)) Then Return text
            Dim d As Double
            ' Only text that parses as a Double is formatted. A date in a column whose format is a
            ' date pattern is therefore shown as stored, while C1FlexGrid applies the format to
            ' dates as well. For example, ColFormat "N2" turns "1234.5" into "1,234.50" under an
            ' English culture.
            If Not Double.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return text
            Try
                Return d.ToString(fmt, CultureInfo.CurrentCulture)
            Catch ex As FormatException
                Return text
            End Try
        End Function

        Private Function TextFlags(text As String, c As Integer, isFixed As Boolean) As TextFormatFlags
            Dim v As Integer = _colInfo(c).Align
            If isFixed AndAlso _colInfo(c).FixedAlign >= 0 Then v = _colInfo(c).FixedAlign
            Dim horiz As Integer
            Dim vert As Integer = 1
            If v < 0 OrElse v > 8 Then
                Dim d As Double
                horiz = If(Not isFixed AndAlso Double.TryParse(text, d), 2, 0)
            Else
                horiz = v \ 3
                vert = v Mod 3
            End If
            If IsRtl AndAlso horiz <> 1 Then horiz = 2 - horiz
            Dim f As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            f = f Or If(horiz = 0, TextFormatFlags.Left, If(horiz = 1, TextFormatFlags.HorizontalCenter, TextFormatFlags.Right))
            f = f Or If(vert = 0, TextFormatFlags.Top, If(vert = 1, TextFormatFlags.VerticalCenter, TextFormatFlags.Bottom))
            Return f
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
#End Region

#Region "Keyboard and mouse"
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown, Keys.Enter, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.Alt OrElse _editing Then Return
            Select Case e.KeyCode
                Case Keys.Up
                    MoveBy(-1, 0)
                Case Keys.Down
                    MoveBy(1, 0)
                Case Keys.Left
                    MoveBy(0, If(IsRtl, 1, -1))
                Case Keys.Right
                    MoveBy(0, If(IsRtl, -1, 1))
                Case Keys.PageUp
                    MoveBy(-VisibleDataRows(), 0)
                Case Keys.PageDown
                    MoveBy(VisibleDataRows(), 0)
                Case Keys.Home
                    If e.Control Then
                        MoveBy(-_rows, 0)
                    ElseIf _row >= 0 Then
                        MoveTo(_row, EdgeCol(True))
                    End If
                Case Keys.End
                    If e.Control Then
                        MoveBy(_rows, 0)
                    ElseIf _row >= 0 Then
                        MoveTo(_row, EdgeCol(False))
                    End If
                Case Keys.F2, Keys.Enter
                    BeginEditAt(Nothing)
                Case Else
                    Return
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse _editing OrElse _row < 0 OrElse _col < 0 Then Return
            If IsCheckCol(_col) Then
                If e.KeyChar = " "c Then
                    ToggleCheck()
                    e.Handled = True
                End If
            ElseIf Not Char.IsControl(e.KeyChar) Then
                BeginEditAt(e.KeyChar.ToString())
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If CanFocus AndAlso Not ContainsFocus Then Focus()
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim r, c As Integer
            If Not HitTest(e.Location, r, c) OrElse r < FR OrElse c < FC Then
                EndEditing(True)
                Return
            End If
            Dim wasCursor As Boolean = r = _row AndAlso c = _col
            Dim onButton As Boolean = wasCursor AndAlso HasButton(c) AndAlso ButtonRect(CellRect(r, c)).Contains(e.Location)
            EndEditing(True)
            If Not wasCursor Then MoveTo(r, c)
            If _row <> r OrElse _col <> c Then Return
            If onButton Then
                RaiseEvent CellButtonClick(Me, New RowColEventArgs(r, c))
            ElseIf e.Clicks = 1 AndAlso IsCheckCol(c) Then
                ToggleCheck()
            End If
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim p As Point = PointToClient(MousePosition)
            Dim r, c As Integer
            If _editing OrElse Not HitTest(p, r, c) OrElse r <> _row OrElse c <> _col OrElse IsCheckCol(c) Then Return
            If HasButton(c) AndAlso ButtonRect(CellRect(r, c)).Contains(p) Then Return
            BeginEditAt(Nothing)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _rows <= FR Then Return
            EndEditing(True)
            _topRow -= Math.Sign(e.Delta) * 3
            ClampScroll()
            SyncBars()
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim r, c As Integer
            HitTest(e.Location, r, c)
            SetHover(r, c)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            SetHover(-1, -1)
        End Sub

        Private Sub SetHover(r As Integer, c As Integer)
            If r = _hoverRow AndAlso c = _hoverCol Then Return
            Dim oldRow As Integer = _hoverRow
            Dim oldCol As Integer = _hoverCol
            _hoverRow = r
            _hoverCol = c
            If oldRow >= 0 AndAlso oldCol >= 0 Then RaiseEvent MouseLeaveCell(Me, New RowColEventArgs(oldRow, oldCol))
            If r >= 0 AndAlso c >= 0 Then RaiseEvent MouseEnterCell(Me, New RowColEventArgs(r, c))
        End Sub
#End Region

    End Class

End Namespace
