' Stand-in for the ComponentOne grid (C1.Win.C1FlexGrid): the enums, event arguments and handlers,
' and the small helper objects (cell range, outline tree, printer) that PELDEVIO.NET uses.

Public Enum SortFlags
    None = 0
    Ascending = 1
    Descending = 2
End Enum

<Flags> Public Enum FileFlags
    IncludeFixedCells = 1
    VisibleOnly = 2
End Enum

Public Enum FileFormatEnum
    TextComma
End Enum

<Flags> Public Enum PrintGridFlags
    ActualSize = 1
    FitToPageWidth = 2
    ShowPageSetupDialog = 4
End Enum

Public Enum ClearFlags
    Content
End Enum

Public Enum HighLightEnum
    Never
    Always
    WithFocus
End Enum

Public Enum DrawModeEnum
    Normal
    OwnerDraw
End Enum

Public Enum SelectionModeEnum
    Cell
    Row
End Enum

Public Enum AllowSortingEnum
    None
    ByColumn
End Enum

Public Enum AllowMergingEnum
    None
    FixedOnly
End Enum

Public Enum FocusRectEnum
    None
    Solid
End Enum

Public Enum AllowDraggingEnum
    None
End Enum

Public Enum AllowResizingEnum
    None
End Enum

Public Delegate Sub OwnerDrawCellEventHandler(sender As Object, e As OwnerDrawCellEventArgs)
Public Delegate Sub RowColEventHandler(sender As Object, e As RowColEventArgs)
Public Delegate Sub SortColEventHandler(sender As Object, e As SortColEventArgs)
Public Delegate Sub ValidateEditEventHandler(sender As Object, e As ValidateEditEventArgs)
Public Delegate Sub KeyEditEventHandler(sender As Object, e As KeyEditEventArgs)
Public Delegate Sub KeyPressEditEventHandler(sender As Object, e As KeyPressEditEventArgs)

Public Class RowColEventArgs
    Inherits EventArgs
    Public ReadOnly Property Row As Integer
    Public ReadOnly Property Col As Integer
    Public Property Cancel As Boolean
    Friend Sub New(r As Integer, c As Integer)
        Row = r : Col = c
    End Sub
End Class

''' <summary>
''' Unlike the ComponentOne class, this stub has no Cancel, so a handler cannot refuse the edit.
''' </summary>
Public Class ValidateEditEventArgs
    Inherits EventArgs
    Public ReadOnly Property Row As Integer
    Public ReadOnly Property Col As Integer
    Friend Sub New(r As Integer, c As Integer)
        Row = r : Col = c
    End Sub
End Class

Public Class OwnerDrawCellEventArgs
    Inherits EventArgs
    Public ReadOnly Property Row As Integer
    Public ReadOnly Property Col As Integer
    Public ReadOnly Property Text As String
    Public Property Style As CellStyle
    Friend Sub New(r As Integer, c As Integer, t As String, s As CellStyle)
        Row = r : Col = c : Text = t : Style = s
    End Sub
End Class

''' <summary>
''' Unlike the ComponentOne class, which also carries the sort Order asked for, this stub gives
''' handlers only the column and Handled.
''' </summary>
Public Class SortColEventArgs
    Inherits EventArgs
    Public ReadOnly Property Col As Integer
    Public Property Handled As Boolean
    Friend Sub New(c As Integer)
        Col = c
    End Sub
End Class

''' <summary>
''' The ComponentOne class also gives the Row and Col being edited; this stub passes only the key.
''' </summary>
Public Class KeyEditEventArgs
    Inherits KeyEventArgs
    Friend Sub New(k As Keys)
        MyBase.New(k)
    End Sub
End Class

Public Class KeyPressEditEventArgs
    Inherits KeyPressEventArgs
    Friend Sub New(ch As Char)
        MyBase.New(ch)
    End Sub
End Class

''' <summary>A block of cells; writing Data fills every cell of it.</summary>
Public Class CellRange
    Public r1 As Integer
    ''' <summary>
    ''' TopRow and the other edges keep the corners as they were passed, where ComponentOne gives
    ''' the smaller and the larger index, so a range given bottom-up or right-to-left makes Data
    ''' write no cell here.
    ''' </summary>
    Public ReadOnly Property TopRow As Integer
    Public ReadOnly Property BottomRow As Integer
    Public ReadOnly Property LeftCol As Integer
    Public ReadOnly Property RightCol As Integer
    Private ReadOnly _g As C1FlexGrid
    Friend Sub New(g As C1FlexGrid, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
        _g = g : r1 = row1 : TopRow = row1 : LeftCol = col1 : BottomRow = row2 : RightCol = col2
    End Sub
    Public WriteOnly Property Data As Object
        Set(value As Object)
            For r = TopRow To BottomRow
                For c = LeftCol To RightCol
                    _g.SetData(r, c, value)
                Next
            Next
        End Set
    End Property
    Public ReadOnly Property DataDisplay As String
        Get
            Return _g.DisplayText(TopRow, LeftCol)
        End Get
    End Property
End Class

''' <summary>Outline settings: the column that shows the +/- boxes and the indent per level.</summary>
Public Class GridTree
    Private ReadOnly _g As C1FlexGrid
    Public Property Column As Integer = -1
    Public Property Indent As Integer = 16
    Public Property LineStyle As Drawing2D.DashStyle
    Friend Sub New(g As C1FlexGrid)
        _g = g
    End Sub
    ''' <summary>Sorts the nodes of the given level (with the rows under each) by columns col1..col2.</summary>
    Public Sub Sort(level As Integer, order As SortFlags, col1 As Integer, col2 As Integer)
        _g.SortRows(_g.Rows.Fixed, _g.Rows.Count, level, order, col1, col2)
    End Sub
End Class

''' <summary>Outline state of a row: its level and whether the rows under it are hidden.</summary>
Public Class Node
    Private ReadOnly _r As Row
    Private _collapsed As Boolean
    Public Property Level As Integer
    Friend Sub New(r As Row)
        _r = r
    End Sub
    Public Property Collapsed As Boolean
        Get
            Return _collapsed
        End Get
        Set(value As Boolean)
            _collapsed = value : _r.Grid.Invalidate()
        End Set
    End Property
    ''' <summary>Sorts the child nodes of this node (with their own children) by columns col1..col2.</summary>
    Public Sub Sort(order As SortFlags, col1 As Integer, col2 As Integer)
        Dim rows = _r.Grid.Rows, i = _r.Index, e = i + 1
        Do While e < rows.Count AndAlso C1FlexGrid.LevelOf(rows(e)) > Level
            e += 1
        Loop
        _r.Grid.SortRows(i + 1, e, Level + 1, order, col1, col2)
    End Sub
End Class

''' <summary>Printing settings of the grid: PrintGrid prints through this PrintDocument.</summary>
Public Class GridPrinter
    Public ReadOnly Property PrintDocument As New Printing.PrintDocument
End Class
