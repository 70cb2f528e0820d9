' Stand-in for C1.Win.C1FlexGrid: the event-argument types and enums the project's grids use.

Namespace C1.Win.C1FlexGrid

    ''' <summary>The cell an event is about; Row and Col count fixed rows and columns.</summary>
    Public Class RowColEventArgs
        Inherits EventArgs

        Private ReadOnly _row As Integer
        Private ReadOnly _col As Integer

        Public Sub New(row As Integer, col As Integer)
            _row = row
            _col = col
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return _row
            End Get
        End Property

        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
    End Class

    ''' <summary>A cell position; -1 when the grid has no current cell.</summary>
    Public Structure CellRange
        Public r1 As Integer
        Public c1 As Integer

        Public Sub New(row As Integer, col As Integer)
            r1 = row
            c1 = col
        End Sub
    End Structure

    ''' <summary>The current cell before and after a move.</summary>
    Public Class RangeEventArgs
        Inherits EventArgs

        Private ReadOnly _old As CellRange
        Private ReadOnly _new As CellRange

        Public Sub New(oldRange As CellRange, newRange As CellRange)
            _old = oldRange
            _new = newRange
        End Sub

        Public ReadOnly Property OldRange As CellRange
            Get
                Return _old
            End Get
        End Property

        Public ReadOnly Property NewRange As CellRange
            Get
                Return _new
            End Get
        End Property
    End Class

    Public Enum AllowMergingEnum
        None = 0
    End Enum

    Public Enum AllowDraggingEnum
        None = 0
    End Enum

    <Flags>
    Public Enum ScrollFlags
        DelayedScroll = 1
        AlwaysVisible = 2
    End Enum

    Public Enum FocusRectEnum
        Heavy = 2
    End Enum

    Public Enum ShowThemedHeadersEnum
        Rows = 1
    End Enum

    Public Enum ShowSortPositionEnum
        None = 0
    End Enum

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls

    Public Enum BorderStyleEnum
        None = 0
        FixedSingle = 1
    End Enum

End Namespace
