' Stand-in for the ComponentOne grid (C1.Win.C1FlexGrid): rows, columns and cell styles, as
' PELDEVIO.NET uses them. Fixed rows and columns count in the indexes.

Public Class Row
    Friend ReadOnly Grid As C1FlexGrid
    Friend Data As Object() = {}
    Friend CellStyles As New Dictionary(Of Integer, CellStyle)
    Friend Images As New Dictionary(Of Integer, Image)
    Friend RowHeight As Integer = -1
    Private _visible As Boolean = True, _node As Node
    Public Property AllowMerging As Boolean
    Friend Sub New(g As C1FlexGrid)
        Grid = g
    End Sub
    Default Public Property Item(col As Integer) As Object
        Get
            If col < 0 OrElse col >= Grid.Cols.Count Then Throw New IndexOutOfRangeException("col")
            Return If(col < Data.Length, Data(col), Nothing)
        End Get
        Set(value As Object)
            If col < 0 OrElse col >= Grid.Cols.Count Then Throw New IndexOutOfRangeException("col")
            Dim t = TryCast(Grid.Cols(col).Style.Look("DataType"), Type)
            If t IsNot Nothing AndAlso value IsNot Nothing AndAlso Not t.IsInstanceOfType(value) Then
                Try
                    value = Convert.ChangeType(value, t)
                Catch ex As Exception
                End Try
            End If
            If col >= Data.Length Then ReDim Preserve Data(Grid.Cols.Count - 1)
            Data(col) = value
            Grid.Invalidate()
        End Set
    End Property
    Public ReadOnly Property Index As Integer
        Get
            Return Grid.Rows.List.IndexOf(Me)
        End Get
    End Property
    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            _visible = value : Grid.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' This stub makes Height write-only, while the library's Row.Height can also be read.
    ''' </summary>
    Public WriteOnly Property Height As Integer
        Set(value As Integer)
            RowHeight = value : Grid.Invalidate()
        End Set
    End Property
    Public Property IsNode As Boolean
        Get
            Return _node IsNot Nothing
        End Get
        Set(value As Boolean)
            If value <> IsNode Then _node = If(value, New Node(Me), Nothing)
            Grid.Invalidate()
        End Set
    End Property
    Public ReadOnly Property Node As Node
        Get
            Return _node
        End Get
    End Property
    Public ReadOnly Property Selected As Boolean
        Get
            Return Grid.IsSelected(Index, -1)
        End Get
    End Property
End Class

Public Class RowCollection
    Friend ReadOnly List As New List(Of Row)
    Private ReadOnly _g As C1FlexGrid
    Private _fixed As Integer = 1
    Public Property DefaultSize As Integer = 17
    Friend Sub New(g As C1FlexGrid)
        _g = g
    End Sub
    Default Public ReadOnly Property Item(index As Integer) As Row
        Get
            Return List(index)
        End Get
    End Property
    Public Property Count As Integer
        Get
            Return List.Count
        End Get
        Set(value As Integer)
            If value < List.Count Then List.RemoveRange(value, List.Count - value)
            Do While List.Count < value
                List.Add(New Row(_g))
            Loop
            _g.RowsChanged()
        End Set
    End Property
    Public Property Fixed As Integer
        Get
            Return _fixed
        End Get
        Set(value As Integer)
            _fixed = value : _g.RowsChanged()
        End Set
    End Property
    Public Function Add() As Row
        Return Insert(List.Count)
    End Function
    Public Function Insert(index As Integer) As Row
        InsertRange(index, 1)
        Return List(index)
    End Function
    Public Sub InsertRange(index As Integer, count As Integer)
        For i = 1 To count
            List.Insert(index, New Row(_g))
        Next
        _g.RowsChanged()
    End Sub
    Public Sub Remove(index As Integer)
        RemoveRange(index, 1)
    End Sub
    Public Sub RemoveRange(index As Integer, count As Integer)
        List.RemoveRange(index, count)
        _g.RowsChanged()
    End Sub
End Class

Public Class Column
    Private ReadOnly _g As C1FlexGrid
    Private _width As Integer = -1, _visible As Boolean = True
    ''' <summary>
    ''' Caption, AllowEditing and AllowSorting are Friend fields in this stub rather than the
    ''' library's public properties, so code outside this assembly cannot set them.
    ''' </summary>
    Friend Caption As String, AllowEditing As Boolean = True, AllowSorting As Boolean = True
    ''' <summary>
    ''' Style and StyleFixed are Friend in this stub; the library exposes both publicly on each
    ''' column.
    ''' </summary>
    Friend ReadOnly Style, StyleFixed As CellStyle
    Public Property Editor As Control
    Public Property Sort As SortFlags
    Friend Sub New(g As C1FlexGrid)
        _g = g : Style = New CellStyle(g) : StyleFixed = New CellStyle(g)
    End Sub
    Public Property Width As Integer
        Get
            Return If(_width < 0, _g.Cols.DefaultWidth, _width)
        End Get
        Set(value As Integer)
            _width = value : _g.Invalidate()
        End Set
    End Property
    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            _visible = value : _g.Invalidate()
        End Set
    End Property
End Class

Public Class ColumnCollection
    Friend ReadOnly List As New List(Of Column)
    Friend DefaultWidth As Integer = 75
    Private _fixed As Integer
    Default Public ReadOnly Property Item(index As Integer) As Column
        Get
            Return List(index)
        End Get
    End Property
    ''' <summary>
    ''' Cols.Count is read-only in this stub, while the library lets it be set to add or drop
    ''' columns; here only Load changes the column list.
    ''' </summary>
    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property
    ''' <summary>
    ''' Cols.Fixed is read-only in this stub, though the library lets it be set; here only Load sets
    ''' it.
    ''' </summary>
    Public ReadOnly Property Fixed As Integer
        Get
            Return _fixed
        End Get
    End Property
    ''' <summary>Reads the designer's ColumnInfo: "count,fixed,0,0,0,width,Columns:i{Key:Value;...}" + tab ...</summary>
    Friend Sub Load(g As C1FlexGrid, info As String)
        Dim p = info.IndexOf("Columns:"), head = info.Substring(0, If(p < 0, info.Length, p)).Split(","c)
        List.Clear()
        For i = 1 To CInt(head(0))
            List.Add(New Column(g))
        Next
        _fixed = CInt(head(1)) : DefaultWidth = CInt(head(5))
        If p < 0 Then Return
        For Each part In info.Substring(p + 8).Split(ControlChars.Tab)
            Dim b = part.IndexOf("{"c)
            If b < 0 Then Continue For
            Dim col = List(CInt(part.Substring(0, b)))
            For Each kv In C1FlexGrid.Props(part.Substring(b + 1, part.LastIndexOf("}"c) - b - 1))
                Select Case kv.Key
                    Case "Width" : col.Width = CInt(kv.Value)
                    Case "Visible" : col.Visible = CBool(kv.Value)
                    Case "Caption" : col.Caption = kv.Value
                    Case "AllowEditing" : col.AllowEditing = CBool(kv.Value)
                    Case "AllowSorting" : col.AllowSorting = CBool(kv.Value)
                    Case "Style" : col.Style.Parse(kv.Value)
                    Case "StyleFixed" : col.StyleFixed.Parse(kv.Value)
                    Case Else : col.Style.SetProp(kv.Key, kv.Value)
                End Select
            Next
        Next
    End Sub
End Class

''' <summary>A cell style. Properties it does not set come from the column's style and then Normal.</summary>
Public Class CellStyle
    Friend ReadOnly P As New Dictionary(Of String, Object)
    Private ReadOnly _g As C1FlexGrid
    Friend Sub New(g As C1FlexGrid)
        _g = g
    End Sub
    ''' <summary>The first value of key in this style, then colStyle, then Normal.</summary>
    Friend Function Look(key As String, Optional colStyle As CellStyle = Nothing) As Object
        Dim n = _g.Styles.Normal
        For Each s In {If(Me Is n, Nothing, Me), colStyle, n}
            If s IsNot Nothing AndAlso s.P.ContainsKey(key) Then Return s.P(key)
        Next
        Return Nothing
    End Function
    Public Property BackColor As Color
        Get
            Return CType(If(Look("BackColor"), SystemColors.Window), Color)
        End Get
        Set(value As Color)
            P("BackColor") = value : _g.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' ForeColor is read-only in this stub, though the library lets it be set.
    ''' </summary>
    Public ReadOnly Property ForeColor As Color
        Get
            Return CType(If(Look("ForeColor"), SystemColors.WindowText), Color)
        End Get
    End Property
    ''' <summary>
    ''' Font is read-only in this stub, though the library lets it be set.
    ''' </summary>
    Public ReadOnly Property Font As Font
        Get
            Return CType(If(Look("Font"), _g.Font), Font)
        End Get
    End Property
    ''' <summary>Reads "Key:Value;..." as the designers write it (BackColor, ForeColor, Font, Border, TextAlign, ...).</summary>
    Friend Sub Parse(s As String)
        For Each kv In C1FlexGrid.Props(s)
            SetProp(kv.Key, kv.Value)
        Next
    End Sub
    Friend Sub SetProp(key As String, v As String)
        Select Case key
            Case "BackColor", "ForeColor" : P(key) = ToColor(v)
            Case "Border" ' Flat,1,<colour>,Both
                Dim a = v.Split(","c)
                P(key) = ToColor(String.Join(",", a, 2, a.Length - 3))
            Case "Font" ' Arial, 9.75pt, style=Bold
                Dim a = v.Split(","c), st = FontStyle.Regular
                For i = 2 To a.Length - 1
                    st = st Or CType([Enum].Parse(GetType(FontStyle), a(i).Replace("style=", "").Trim()), FontStyle)
                Next
                P(key) = New Font(a(0).Trim(), Single.Parse(a(1).Replace("pt", ""), Globalization.CultureInfo.InvariantCulture), st)
            Case "DataType" : P(key) = Type.GetType(v)
            Case "TextAlign", "Format", "ComboList" : P(key) = v
        End Select
    End Sub
    Private Shared Function ToColor(v As String) As Color
        Dim a = v.Split(","c)
        If a.Length = 3 Then Return Color.FromArgb(CInt(a(0)), CInt(a(1)), CInt(a(2)))
        Return Color.FromName(v.Trim())
    End Function
End Class

Public Class CellStyleCollection
    Private ReadOnly _d As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _g As C1FlexGrid
    Friend Sub New(g As C1FlexGrid)
        _g = g
    End Sub
    ''' <summary>The named style, found without regard to case; Nothing when there is none.</summary>
    Default Public ReadOnly Property Item(name As String) As CellStyle
        Get
            Dim s As CellStyle = Nothing
            _d.TryGetValue(name, s)
            Return s
        End Get
    End Property
    Friend Function GetOrAdd(name As String) As CellStyle
        If Not _d.ContainsKey(name) Then _d(name) = New CellStyle(_g)
        Return _d(name)
    End Function
    Public ReadOnly Property Normal As CellStyle
        Get
            Return GetOrAdd("Normal")
        End Get
    End Property
    Public ReadOnly Property Alternate As CellStyle
        Get
            Return GetOrAdd("Alternate")
        End Get
    End Property
    Public ReadOnly Property Highlight As CellStyle
        Get
            Return GetOrAdd("Highlight")
        End Get
    End Property
    Public ReadOnly Property EmptyArea As CellStyle
        Get
            Return GetOrAdd("EmptyArea")
        End Get
    End Property
    Friend ReadOnly Property Fixed As CellStyle
        Get
            Return GetOrAdd("Fixed")
        End Get
    End Property
    ''' <summary>Reads the designer's StyleInfo: "Name{Key:Value;...}" separated by tabs.</summary>
    Friend Sub Load(info As String)
        For Each part In info.Split(ControlChars.Tab)
            Dim b = part.IndexOf("{"c)
            If b <= 0 Then Continue For
            Dim s = GetOrAdd(part.Substring(0, b))
            s.P.Clear()
            s.Parse(part.Substring(b + 1, part.LastIndexOf("}"c) - b - 1))
        Next
    End Sub
End Class
