' Stand-in for the ComponentOne grid control C1.Win.C1FlexGrid.C1FlexGrid, written from the way
' PELDEVIO.NET uses it: keeps rows, columns and cell data, reads the designers' ColumnInfo and
' StyleInfo, paints the cells in their styles (raising OwnerDrawCell first), selects, edits a cell
' in place, sorts (also outline nodes), saves CSV and prints through a PrintDocument.

Public Class C1FlexGrid
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Public ReadOnly Property Rows As RowCollection
    Public ReadOnly Property Cols As New ColumnCollection
    Public ReadOnly Property Styles As CellStyleCollection
    Public ReadOnly Property Tree As GridTree
    Public ReadOnly Property PrintParameters As New GridPrinter
    Public Property AllowEditing As Boolean = True
    Public Property AllowSorting As AllowSortingEnum = AllowSortingEnum.ByColumn
    Public Property AllowMerging As AllowMergingEnum
    Public Property AllowDragging As AllowDraggingEnum
    Public Property AllowResizing As AllowResizingEnum
    Public Property FocusRect As FocusRectEnum
    Public Property HighLight As HighLightEnum = HighLightEnum.Always
    Public Property DrawMode As DrawModeEnum
    Public Property SelectionMode As SelectionModeEnum
    Public Property ScrollBars As ScrollBars = ScrollBars.Both

    Public Event OwnerDrawCell As OwnerDrawCellEventHandler
    Public Event BeforeEdit As RowColEventHandler
    Public Event StartEdit As RowColEventHandler
    Public Event SetupEditor As RowColEventHandler
    Public Event ValidateEdit As ValidateEditEventHandler
    Public Event AfterEdit As RowColEventHandler
    Public Event KeyDownEdit As KeyEditEventHandler
    Public Event KeyUpEdit As KeyEditEventHandler
    Public Event KeyPressEdit As KeyPressEditEventHandler
    Public Event BeforeSort As SortColEventHandler
    Public Event AfterSort As SortColEventHandler
    Public Event BeforeCollapse As RowColEventHandler
    Public Event MouseHoverCell As EventHandler

    Private ReadOnly _vs As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}
    Private ReadOnly _hs As New HScrollBar With {.Dock = DockStyle.Bottom, .Visible = False}
    Private _col As Integer = -1, _rowSel As Integer = -1, _top, _scrollX As Integer, _page As Integer = 1
    Private _redraw As Boolean = True, _printing As Boolean, _validating As Boolean
    Private _editRow, _editCol As Integer, _tb As TextBox, _cb As ComboBox
    Private _prRow As Integer, _prFlags As PrintGridFlags, _prHead, _prFoot As String

    Public Sub New()
        Rows = New RowCollection(Me)
        Styles = New CellStyleCollection(Me)
        Tree = New GridTree(Me)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        Controls.Add(_vs) : Controls.Add(_hs)
        AddHandler _vs.Scroll, Sub(s, e)
                                   _top = e.NewValue : Invalidate()
                               End Sub
        AddHandler _hs.Scroll, Sub(s, e)
                                   _scrollX = e.NewValue : Invalidate()
                               End Sub
        ColumnInfo = "10,1,0,0,0,75,"
        Rows.Count = 50
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        _redraw = False
    End Sub
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        Redraw = True
    End Sub

#Region " Layout strings and data "
    ''' <summary>Splits "Key:Value;Key:""quoted "" value"";" into pairs.</summary>
    Friend Shared Function Props(s As String) As List(Of KeyValuePair(Of String, String))
        Dim l As New List(Of KeyValuePair(Of String, String)), i = 0
        Do
            Dim k = s.IndexOf(":"c, i)
            If k < 0 Then Exit Do
            Dim key = s.Substring(i, k - i).Trim(), v As New System.Text.StringBuilder
            i = k + 1
            If i < s.Length AndAlso s(i) = """"c Then
                i += 1
                Do While i < s.Length AndAlso Not (s(i) = """"c AndAlso (i + 1 >= s.Length OrElse s(i + 1) <> """"c))
                    If s(i) = """"c Then i += 1
                    v.Append(s(i)) : i += 1
                Loop
                i += 1
            End If
            Dim e = s.IndexOf(";"c, i)
            If e < 0 Then e = s.Length
            v.Append(s, i, e - i)
            l.Add(New KeyValuePair(Of String, String)(key, v.ToString()))
            i = e + 1
        Loop
        Return l
    End Function

    Public WriteOnly Property ColumnInfo As String
        Set(value As String)
            Cols.Load(Me, value)
            For c = 0 To Cols.Count - 1
                If Cols(c).Caption IsNot Nothing AndAlso Rows.Fixed > 0 AndAlso Rows.Count > 0 Then Rows(0)(c) = Cols(c).Caption
            Next
            Invalidate()
        End Set
    End Property

    Public WriteOnly Property StyleInfo As String
        Set(value As String)
            Styles.Load(value) : Invalidate()
        End Set
    End Property

    Default Public Property Item(row As Integer, col As Integer) As Object
        Get
            Return Rows(row)(col)
        End Get
        Set(value As Object)
            Rows(row)(col) = value
        End Set
    End Property

    Public Function GetData(row As Integer, col As Integer) As Object
        Return Rows(row)(col)
    End Function

    ''' <summary>
    ''' This stub stores the value unchanged and always returns True. The real grid converts the
    ''' value to the column's DataType and returns False when that conversion fails.
    ''' </summary>
    Public Function SetData(row As Integer, col As Integer, value As Object) As Boolean
        Rows(row)(col) = value
        Return True
    End Function

    ''' <summary>The cell's value as shown, with the column's Format applied to numbers.</summary>
    Friend Function DisplayText(row As Integer, col As Integer) As String
        Dim v = Rows(row)(col), f = TryCast(Cols(col).Style.Look("Format"), String)
        If f IsNot Nothing AndAlso row >= Rows.Fixed AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(f, Nothing)
        Return Convert.ToString(v)
    End Function

    ''' <summary>
    ''' The flags are ignored, and the cells' data is always set to Nothing. The real grid clears
    ''' styles or user data when ClearFlags asks for them, and leaves the data alone when the flags
    ''' do not include content.
    ''' </summary>
    Public Sub Clear(flags As ClearFlags, row1 As Integer, col1 As Integer, Optional row2 As Integer = -1, Optional col2 As Integer = -1)
        For r = row1 To If(row2 < 0, row1, row2)
            For c = col1 To If(col2 < 0, col1, col2)
                If r < Rows.Count AndAlso c < Cols.Count Then Rows(r)(c) = Nothing
            Next
        Next
    End Sub

    Public Sub SetCellStyle(row As Integer, col As Integer, style As CellStyle)
        Rows(row).CellStyles(col) = style : Invalidate()
    End Sub

    Public Function GetCellStyle(row As Integer, col As Integer) As CellStyle
        Dim s As CellStyle = Nothing
        Rows(row).CellStyles.TryGetValue(col, s)
        Return s
    End Function

    Public Sub SetCellImage(row As Integer, col As Integer, newImage As Image)
        Rows(row).Images(col) = newImage : Invalidate()
    End Sub

    Public Function GetCellRange(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As CellRange
        Return New CellRange(Me, row1, col1, row2, col2)
    End Function

    ''' <summary>First row from rowStart whose cell in col equals objFind (or has the same text).</summary>
    Public Function FindRow(objFind As Object, Optional rowStart As Integer = 0, Optional col As Integer = 0, Optional wrap As Boolean = False) As Integer
        Return Find(rowStart, col, wrap, Function(v) Equals(v, objFind) OrElse (v IsNot Nothing AndAlso objFind IsNot Nothing AndAlso v.ToString() = objFind.ToString()))
    End Function

    Public Function FindRow(strFind As String, rowStart As Integer, col As Integer, caseSensitive As Boolean, fullMatch As Boolean, wrap As Boolean) As Integer
        Dim cmp = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        Return Find(rowStart, col, wrap, Function(v) If(fullMatch, String.Equals(Convert.ToString(v), strFind, cmp), Convert.ToString(v).StartsWith(strFind, cmp)))
    End Function

    Private Function Find(rowStart As Integer, col As Integer, wrap As Boolean, match As Func(Of Object, Boolean)) As Integer
        For r = Math.Max(rowStart, 0) To Rows.Count - 1
            If match(Rows(r)(col)) Then Return r
        Next
        For r = Rows.Fixed To If(wrap, Math.Min(rowStart, Rows.Count) - 1, -1)
            If match(Rows(r)(col)) Then Return r
        Next
        Return -1
    End Function

    Friend Sub RowsChanged()
        If _row >= Rows.Count OrElse _row < Rows.Fixed Then _row = If(Rows.Count > Rows.Fixed AndAlso _row >= 0, Rows.Count - 1, -1)
        If _rowSel >= Rows.Count OrElse _rowSel < Rows.Fixed Then _rowSel = _row
        Invalidate()
    End Sub
#End Region

#Region " Sorting and outline "
    Friend Shared Function LevelOf(r As Row) As Integer
        Return If(r.IsNode, r.Node.Level, Integer.MaxValue)
    End Function

    Public Sub Sort(order As SortFlags, col As Integer)
        SortRows(Rows.Fixed, Rows.Count, Integer.MaxValue, order, col, col)
    End Sub

    ''' <summary>Sorts rows first..last-1 in blocks: a block starts at each row whose level is at most
    ''' level and holds the deeper rows after it. Blocks compare by columns col1..col2 of their first row.</summary>
    Friend Sub SortRows(first As Integer, last As Integer, level As Integer, order As SortFlags, col1 As Integer, col2 As Integer)
        Dim blocks As New List(Of List(Of Row))
        For i = first To last - 1
            If blocks.Count = 0 OrElse LevelOf(Rows(i)) <= level Then blocks.Add(New List(Of Row))
            blocks(blocks.Count - 1).Add(Rows(i))
        Next
        Dim cmp As Comparison(Of List(Of Row)) =
            Function(a, b)
                For c = col1 To col2
                    Dim d = Compare(a(0)(c), b(0)(c))
                    If d <> 0 Then Return If(order = SortFlags.Descending, -d, d)
                Next
                Return 0
            End Function
        Dim sorted = blocks.OrderBy(Function(b) b, Comparer(Of List(Of Row)).Create(cmp)).SelectMany(Function(b) b).ToList()
        Rows.List.RemoveRange(first, sorted.Count)
        Rows.List.InsertRange(first, sorted)
        For c = 0 To Cols.Count - 1
            Cols(c).Sort = If(c >= col1 AndAlso c <= col2, order, SortFlags.None)
        Next
        Invalidate()
    End Sub

    Private Shared Function Compare(a As Object, b As Object) As Integer
        If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, 0, 1) - If(b Is Nothing, 0, 1)
        If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
        Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
    End Function

    Private Sub HeaderSort(col As Integer)
        Dim e As New SortColEventArgs(col)
        RaiseEvent BeforeSort(Me, e)
        If Not e.Handled Then Sort(If(Cols(col).Sort = SortFlags.Ascending, SortFlags.Descending, SortFlags.Ascending), col)
        RaiseEvent AfterSort(Me, e)
    End Sub

    ''' <summary>Which rows show: visible ones not under a collapsed node.</summary>
    Private Function Shown() As Boolean()
        Dim f(Rows.Count - 1) As Boolean, hide = -1
        For r = 0 To Rows.Count - 1
            Dim lvl = LevelOf(Rows(r))
            If hide >= 0 AndAlso lvl <= hide Then hide = -1
            f(r) = Rows(r).Visible AndAlso hide < 0
            If f(r) AndAlso Rows(r).IsNode AndAlso Rows(r).Node.Collapsed Then hide = lvl
        Next
        Return f
    End Function

    Private Function NodeHasChildren(r As Integer) As Boolean
        Return Rows(r).IsNode AndAlso r + 1 < Rows.Count AndAlso LevelOf(Rows(r + 1)) > Rows(r).Node.Level
    End Function
#End Region

#Region " Selection and scrolling "
    ''' <summary>
    ''' Row and ColSel are read-only in this stub. In the real grid, code can set them to move the
    ''' cursor or to extend the selection.
    ''' </summary>
    Public ReadOnly Property Row As Integer = -1
    Public ReadOnly Property ColSel As Integer = -1
    Public ReadOnly Property MouseRow As Integer = -1
    Public ReadOnly Property MouseCol As Integer = -1
    Public ReadOnly Property Editor As Control
    Public Property RowSel As Integer
        Get
            Return _rowSel
        End Get
        Set(value As Integer)
            ' In this stub, setting RowSel also moves Row, so the selection shrinks to that single
            ' row. In the real grid, setting RowSel only moves the far end of the selection and
            ' keeps Row where it is.
            _row = value : _rowSel = value : Invalidate()
        End Set
    End Property
    Public Property Redraw As Boolean
        Get
            Return _redraw
        End Get
        Set(value As Boolean)
            _redraw = value
            If value Then Invalidate()
        End Set
    End Property

    Public ReadOnly Property Selection As CellRange
        Get
            Dim whole = SelectionMode = SelectionModeEnum.Row
            Return New CellRange(Me, Math.Min(_row, _rowSel), If(whole, Cols.Fixed, Math.Min(_col, _colSel)),
                                 Math.Max(_row, _rowSel), If(whole, Cols.Count - 1, Math.Max(_col, _colSel)))
        End Get
    End Property

    Friend Function IsSelected(r As Integer, c As Integer) As Boolean
        If _row < 0 OrElse r < Rows.Fixed OrElse r < Math.Min(_row, _rowSel) OrElse r > Math.Max(_row, _rowSel) Then Return False
        Return c < 0 OrElse SelectionMode = SelectionModeEnum.Row OrElse (c >= Math.Min(_col, _colSel) AndAlso c <= Math.Max(_col, _colSel))
    End Function

    Public Overloads Sub [Select](row As Integer, col As Integer, Optional show As Boolean = True)
        _row = row : _rowSel = row : _col = col : _colSel = col
        If show AndAlso row >= Rows.Fixed Then
            UpdateScroll()
            Dim k = ScrollIndex(row)
            _top = Math.Max(Math.Min(_top, k), k - _page + 1)
        End If
        Invalidate()
    End Sub

    ''' <summary>Position of row among the shown scrollable rows.</summary>
    Private Function ScrollIndex(row As Integer) As Integer
        Dim f = Shown(), k = 0
        For r = Rows.Fixed To Math.Min(row, Rows.Count) - 1
            If f(r) Then k += 1
        Next
        Return k
    End Function

    Private Function ScrollRowAt(k As Integer) As Integer
        Dim f = Shown()
        For r = Rows.Fixed To Rows.Count - 1
            If f(r) Then k -= 1
            If f(r) AndAlso k < 0 Then Return r
        Next
        Return Rows.Count
    End Function

    ''' <summary>The first scrollable row shown at the top.</summary>
    Public Property TopRow As Integer
        Get
            Return ScrollRowAt(_top)
        End Get
        Set(value As Integer)
            _top = Math.Max(0, ScrollIndex(value)) : Invalidate()
        End Set
    End Property

    Private Function RowH(r As Integer) As Integer
        Return If(Rows(r).RowHeight < 0, Rows.DefaultSize, Rows(r).RowHeight)
    End Function

    Private Function ColW(c As Integer) As Integer
        Return If(Cols(c).Visible, Math.Max(Cols(c).Width, 0), 0)
    End Function

    ''' <summary>{row, y, height} of the rows on screen: the fixed rows, then the shown rows from _top.</summary>
    Private Function RowSpans(f As Boolean(), top As Integer, height As Integer) As List(Of Integer())
        Dim l As New List(Of Integer()), y = 0, k = 0
        For r = 0 To Rows.Count - 1
            If Not f(r) OrElse y >= height Then Continue For
            If r >= Rows.Fixed Then k += 1
            If r >= Rows.Fixed AndAlso k <= top Then Continue For
            l.Add({r, y, RowH(r)}) : y += RowH(r)
        Next
        Return l
    End Function

    ''' <summary>{col, x, width} of the columns on screen: the fixed columns, then the others scrolled by scrollX.</summary>
    Private Function ColSpans(scrollX As Integer, width As Integer) As List(Of Integer())
        Dim l As New List(Of Integer()), x = 0
        For c = 0 To Math.Min(Cols.Fixed, Cols.Count) - 1
            If ColW(c) > 0 Then l.Add({c, x, ColW(c)}) : x += ColW(c)
        Next
        Dim fx = x
        x -= scrollX
        For c = Cols.Fixed To Cols.Count - 1
            If ColW(c) > 0 AndAlso x + ColW(c) > fx AndAlso x < width Then l.Add({c, x, ColW(c)})
            x += ColW(c)
        Next
        Return l
    End Function

    Private Sub CellAt(p As Point, ByRef r As Integer, ByRef c As Integer)
        r = -1 : c = -1
        For Each rs In RowSpans(Shown(), _top, ClientSize.Height)
            If p.Y >= rs(1) AndAlso p.Y < rs(1) + rs(2) Then r = rs(0)
        Next
        For Each cs In ColSpans(_scrollX, ClientSize.Width)
            If c < 0 AndAlso p.X >= cs(1) AndAlso p.X < cs(1) + cs(2) Then c = cs(0)
        Next
        If r < 0 OrElse c < 0 Then r = -1 : c = -1
    End Sub

    Private Function CellRect(r As Integer, c As Integer) As Rectangle
        For Each rs In RowSpans(Shown(), _top, ClientSize.Height)
            If rs(0) <> r Then Continue For
            For Each cs In ColSpans(_scrollX, ClientSize.Width)
                If cs(0) = c Then Return New Rectangle(cs(1), rs(1), cs(2), rs(2))
            Next
        Next
        Return Rectangle.Empty
    End Function

    ''' <summary>Shows the scroll bars the content needs (as ScrollBars allows) and keeps the scroll position in range.</summary>
    Private Function UpdateScroll() As Boolean()
        Dim f = Shown(), total = 0, fixedH = 0, totW = 0
        For r = 0 To Rows.Count - 1
            If f(r) AndAlso r < Rows.Fixed Then fixedH += RowH(r)
            If f(r) AndAlso r >= Rows.Fixed Then total += 1
        Next
        For c = 0 To Cols.Count - 1
            totW += ColW(c)
        Next
        Dim canH = (ScrollBars And ScrollBars.Horizontal) <> 0, canV = (ScrollBars And ScrollBars.Vertical) <> 0
        Dim needH = canH AndAlso totW > ClientSize.Width
        _page = Math.Max(1, (ClientSize.Height - fixedH - If(needH, _hs.Height, 0)) \ Math.Max(1, Rows.DefaultSize))
        Dim needV = canV AndAlso total > _page
        If needV AndAlso Not needH AndAlso canH AndAlso totW > ClientSize.Width - _vs.Width Then
            needH = True
            _page = Math.Max(1, (ClientSize.Height - fixedH - _hs.Height) \ Math.Max(1, Rows.DefaultSize))
        End If
        _top = Math.Max(0, Math.Min(_top, total - _page))
        Dim viewW = ClientSize.Width - If(needV, _vs.Width, 0)
        _scrollX = If(needH, Math.Max(0, Math.Min(_scrollX, totW - viewW)), 0)
        _vs.Maximum = Math.Max(0, total - 1) : _vs.LargeChange = _page : _vs.Value = _top : _vs.Visible = needV
        _hs.Maximum = Math.Max(0, totW - 1) : _hs.LargeChange = Math.Max(1, viewW) : _hs.SmallChange = 20 : _hs.Value = _scrollX : _hs.Visible = needH
        Return f
    End Function
#End Region

#Region " Painting "
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If Not _redraw Then Return
        Dim f = UpdateScroll()
        e.Graphics.Clear(If(Styles.EmptyArea.P.ContainsKey("BackColor"), Styles.EmptyArea.BackColor, BackColor))
        Try ' rows may change under the paint when the program fills a grid from a worker thread
            PaintCells(e.Graphics, RowSpans(f, _top, ClientSize.Height), ColSpans(_scrollX, ClientSize.Width))
        Catch ex As ArgumentOutOfRangeException
        End Try
        MyBase.OnPaint(e)
    End Sub

    Private Sub PaintCells(g As Graphics, rowSpans As List(Of Integer()), colSpans As List(Of Integer()))
        For Each rs In rowSpans
            ' This stub merges only fixed rows, and only across neighbouring columns. Depending on
            ' AllowMerging, the real grid can also merge scrollable cells, and it merges down
            ' columns whose AllowMerging is set.
            Dim r = rs(0), merge = r < Rows.Fixed AndAlso AllowMerging <> AllowMergingEnum.None AndAlso Rows(r).AllowMerging
            Dim cells As New List(Of Integer()), i = 0
            Do While i < colSpans.Count ' fixed rows may merge equal neighbouring cells
                Dim c = colSpans(i)(0), x = colSpans(i)(1), w = colSpans(i)(2), t = DisplayText(r, c)
                i += 1
                Do While merge AndAlso t <> "" AndAlso i < colSpans.Count AndAlso colSpans(i)(1) = x + w AndAlso DisplayText(r, colSpans(i)(0)) = t
                    w += colSpans(i)(2) : i += 1
                Loop
                cells.Add({c, x, w})
            Loop
            For k = cells.Count - 1 To 0 Step -1 ' scrolled columns first, the fixed ones over them
                DrawCell(g, r, cells(k)(0), New Rectangle(cells(k)(1), rs(1), cells(k)(2), rs(2)))
            Next
        Next
    End Sub

    Private Sub DrawCell(g As Graphics, r As Integer, c As Integer, rc As Rectangle)
        Dim isFixed = r < Rows.Fixed OrElse c < Cols.Fixed
        Dim cs = If(isFixed, Cols(c).StyleFixed, Cols(c).Style), st = Styles.Fixed
        If Not isFixed Then
            st = If(GetCellStyle(r, c), If(Not _printing AndAlso HighLight <> HighLightEnum.Never AndAlso (HighLight = HighLightEnum.Always OrElse ContainsFocus) AndAlso IsSelected(r, c),
                    Styles.Highlight, If((r - Rows.Fixed) Mod 2 = 1, Styles.Alternate, Styles.Normal)))
        End If
        Dim txt = DisplayText(r, c)
        If DrawMode = DrawModeEnum.OwnerDraw Then
            Dim e As New OwnerDrawCellEventArgs(r, c, txt, st)
            RaiseEvent OwnerDrawCell(Me, e)
            If e.Style IsNot Nothing Then st = e.Style
        End If
        Using b As New SolidBrush(CType(If(st.Look("BackColor", cs), SystemColors.Window), Color))
            g.FillRectangle(b, rc)
        End Using
        Using p As New Pen(CType(If(st.Look("Border", cs), SystemColors.ControlLight), Color))
            g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
        End Using
        Dim x = rc.X + 2
        If c = Tree.Column AndAlso Rows(r).IsNode Then ' outline: indent, and a +/- box where the node has children
            x += Rows(r).Node.Level * Tree.Indent
            If NodeHasChildren(r) Then
                Dim box As New Rectangle(x, rc.Top + (rc.Height - 9) \ 2, 8, 8)
                g.DrawRectangle(Pens.Gray, box)
                g.DrawLine(Pens.Black, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
                If Rows(r).Node.Collapsed Then g.DrawLine(Pens.Black, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
            End If
            x += 12
        End If
        Dim img As Image = Nothing
        If Rows(r).Images.TryGetValue(c, img) AndAlso img IsNot Nothing Then
            g.DrawImage(img, x, rc.Top + (rc.Height - img.Height) \ 2, img.Width, img.Height)
            x += img.Width + 2
        End If
        If Not isFixed AndAlso Cols(c).Style.Look("DataType") Is GetType(Boolean) Then
            ControlPaint.DrawCheckBox(g, rc.Left + (rc.Width - 13) \ 2, rc.Top + (rc.Height - 13) \ 2, 13, 13,
                                      If(ToBool(Rows(r)(c)), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            Return
        End If
        Dim align = CStr(If(st.Look("TextAlign", cs), "General"))
        If align.StartsWith("General") Then align = If(IsNumeric(Rows(r)(c)) AndAlso Not TypeOf Rows(r)(c) Is String AndAlso Not isFixed, "Right", "Left")
        Using sf As New StringFormat(StringFormatFlags.NoWrap) With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter,
                .Alignment = If(align.StartsWith("Right"), StringAlignment.Far, If(align.StartsWith("Center"), StringAlignment.Center, StringAlignment.Near))},
              fb As New SolidBrush(CType(If(st.Look("ForeColor", cs), SystemColors.WindowText), Color))
            g.DrawString(txt, CType(If(st.Look("Font", cs), Font), Font), fb, New RectangleF(x, rc.Top, rc.Right - x - 2, rc.Height), sf)
        End Using
    End Sub

    Private Shared Function ToBool(v As Object) As Boolean
        Dim b As Boolean
        Return Boolean.TryParse(Convert.ToString(v), b) AndAlso b
    End Function

    Public Sub AutoSizeCols()
        Using g = CreateGraphics()
            For c = 0 To Cols.Count - 1
                Dim w = 0
                For r = 0 To Rows.Count - 1
                    w = Math.Max(w, CInt(g.MeasureString(DisplayText(r, c), Styles.Normal.Font).Width))
                Next
                Cols(c).Width = w + 8
            Next
        End Using
    End Sub
#End Region

#Region " Mouse and keyboard "
    Private Sub Track(p As Point)
        Dim r, c As Integer
        CellAt(p, r, c)
        If r = _mouseRow AndAlso c = _mouseCol Then Return
        _mouseRow = r : _mouseCol = c
        If r >= 0 Then RaiseEvent MouseHoverCell(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        Track(e.Location)
        MyBase.OnMouseMove(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        Track(e.Location)
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        Track(e.Location)
        FinishEditing(False)
        Focus()
        Dim r = _mouseRow, c = _mouseCol
        If e.Button = MouseButtons.Left AndAlso r >= 0 Then
            If r < Rows.Fixed Then
                If AllowSorting <> AllowSortingEnum.None AndAlso Cols(c).AllowSorting Then HeaderSort(c)
            ElseIf c >= Cols.Fixed Then
                [Select](r, c, False)
                Dim x = CellRect(r, c).X + 2 + If(Rows(r).IsNode, Rows(r).Node.Level * Tree.Indent, 0)
                If c = Tree.Column AndAlso NodeHasChildren(r) AndAlso e.X >= x AndAlso e.X < x + 12 Then
                    Dim a As New RowColEventArgs(r, c)
                    RaiseEvent BeforeCollapse(Me, a)
                    If Not a.Cancel Then Rows(r).Node.Collapsed = Not Rows(r).Node.Collapsed
                ElseIf Cols(c).Style.Look("DataType") Is GetType(Boolean) Then
                    StartEditing(r, c, Nothing)
                End If
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        If _mouseRow >= Rows.Fixed AndAlso Cols(_mouseCol).Style.Look("DataType") IsNot GetType(Boolean) Then StartEditing(_mouseRow, _mouseCol, Nothing)
        MyBase.OnDoubleClick(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        _top = Math.Max(0, _top - Math.Sign(e.Delta) * 3) : Invalidate()
        MyBase.OnMouseWheel(e)
    End Sub

    Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
        Select Case keyData And Keys.KeyCode
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End : Return True
        End Select
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.Handled Then Return
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                Dim f = Shown(), r = Math.Max(_row, Rows.Fixed - 1)
                Dim n = If(e.KeyCode = Keys.Up, -1, If(e.KeyCode = Keys.Down, 1, If(e.KeyCode = Keys.PageUp, -_page, If(e.KeyCode = Keys.PageDown, _page, If(e.KeyCode = Keys.Home, -Rows.Count, Rows.Count)))))
                For i = 1 To Math.Abs(n)
                    Dim k = r + Math.Sign(n)
                    Do While k >= Rows.Fixed AndAlso k < Rows.Count AndAlso Not f(k)
                        k += Math.Sign(n)
                    Loop
                    If k < Rows.Fixed OrElse k >= Rows.Count Then Exit For
                    r = k
                Next
                If r >= Rows.Fixed Then [Select](r, Math.Max(_col, Cols.Fixed))
            Case Keys.Left, Keys.Right
                If _row >= 0 Then [Select](_row, Math.Max(Cols.Fixed, Math.Min(Cols.Count - 1, _col + If(e.KeyCode = Keys.Left, -1, 1))))
            Case Keys.F2, Keys.Space
                If _row >= Rows.Fixed AndAlso _col >= 0 Then StartEditing(_row, _col, Nothing)
        End Select
    End Sub

    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> " "c AndAlso _row >= Rows.Fixed AndAlso _col >= 0 Then StartEditing(_row, _col, e.KeyChar.ToString())
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        Invalidate() : MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        Invalidate() : MyBase.OnLeave(e)
    End Sub
#End Region

#Region " Editing "
    ''' <summary>BeforeEdit, StartEdit, then a check box toggles, or the column's editor (its own, a
    ''' combo for a ComboList, else a text box) opens over the cell after SetupEditor.</summary>
    Private Sub StartEditing(r As Integer, c As Integer, typed As String)
        If Not AllowEditing OrElse Not Cols(c).AllowEditing OrElse c < Cols.Fixed OrElse r < Rows.Fixed Then Return
        Dim e As New RowColEventArgs(r, c)
        RaiseEvent BeforeEdit(Me, e)
        If Not e.Cancel Then RaiseEvent StartEdit(Me, e)
        If e.Cancel Then Return
        If Cols(c).Style.Look("DataType") Is GetType(Boolean) Then
            Rows(r)(c) = Not ToBool(Rows(r)(c))
            RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
            Return
        End If
        Dim ed = Cols(c).Editor, list = TryCast(Cols(c).Style.Look("ComboList"), String)
        If ed Is Nothing AndAlso list IsNot Nothing Then
            If _cb Is Nothing Then _cb = New ComboBox
            _cb.Items.Clear() : _cb.Items.AddRange(list.Split("|"c))
            ed = _cb
        ElseIf ed Is Nothing Then
            If _tb Is Nothing Then _tb = New TextBox With {.BorderStyle = BorderStyle.None}
            ed = _tb
        End If
        _editor = ed : _editRow = r : _editCol = c
        ed.Font = CType(If(Styles.Normal.Look("Font", Cols(c).Style), Font), Font)
        ed.Bounds = CellRect(r, c)
        ed.Text = If(typed, Convert.ToString(Rows(r)(c)))
        Controls.Add(ed) : ed.Visible = True : ed.BringToFront()
        RaiseEvent SetupEditor(Me, New RowColEventArgs(r, c))
        AddHandler ed.KeyDown, AddressOf EdKeyDown
        AddHandler ed.KeyUp, AddressOf EdKeyUp
        AddHandler ed.KeyPress, AddressOf EdKeyPress
        AddHandler ed.LostFocus, AddressOf EdLostFocus
        ed.Focus()
        If TypeOf ed Is TextBoxBase Then DirectCast(ed, TextBoxBase).Select(If(typed Is Nothing, 0, ed.Text.Length), If(typed Is Nothing, ed.Text.Length, 0))
    End Sub

    ''' <summary>Closes the editor. Unless cancel, ValidateEdit runs first (it may cancel by calling
    ''' FinishEditing(True)), then the editor text goes into the cell and AfterEdit follows.</summary>
    Public Function FinishEditing(cancel As Boolean) As Boolean
        If _editor Is Nothing Then Return True
        Dim ed = _editor, r = _editRow, c = _editCol
        If Not cancel Then
            If _validating Then Return False
            _validating = True
            Try
                ' ValidateEditEventArgs.Cancel is never read here, so a handler can reject an edit
                ' only by calling FinishEditing(True), which discards the edit. In the real grid,
                ' setting Cancel leaves the editor open so the user can correct the value.
                RaiseEvent ValidateEdit(Me, New ValidateEditEventArgs(r, c))
            Finally
                _validating = False
            End Try
            If _editor IsNot ed Then Return False
        End If
        RemoveHandler ed.KeyDown, AddressOf EdKeyDown
        RemoveHandler ed.KeyUp, AddressOf EdKeyUp
        RemoveHandler ed.KeyPress, AddressOf EdKeyPress
        RemoveHandler ed.LostFocus, AddressOf EdLostFocus
        _editor = Nothing
        ed.Visible = False : Controls.Remove(ed)
        Focus()
        If Not cancel Then
            ' The editor's text is stored as a plain string. The real grid first converts it to
            ' the column's DataType.
            Rows(r)(c) = ed.Text
            RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
        End If
        Invalidate()
        Return True
    End Function

    Private Sub EdKeyDown(sender As Object, e As KeyEventArgs)
        Dim a As New KeyEditEventArgs(e.KeyData)
        RaiseEvent KeyDownEdit(Me, a)
        If Not a.Handled AndAlso (e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape) Then
            FinishEditing(e.KeyCode = Keys.Escape) : a.Handled = True
        End If
        If a.Handled Then e.Handled = True : e.SuppressKeyPress = True
    End Sub

    Private Sub EdKeyUp(sender As Object, e As KeyEventArgs)
        Dim a As New KeyEditEventArgs(e.KeyData)
        RaiseEvent KeyUpEdit(Me, a)
        e.Handled = a.Handled
    End Sub

    Private Sub EdKeyPress(sender As Object, e As KeyPressEventArgs)
        Dim a As New KeyPressEditEventArgs(e.KeyChar)
        RaiseEvent KeyPressEdit(Me, a)
        e.Handled = a.Handled
    End Sub

    Private Sub EdLostFocus(sender As Object, e As EventArgs)
        If Not _validating AndAlso (_cb Is Nothing OrElse Not _cb.DroppedDown) Then FinishEditing(False)
    End Sub
#End Region

#Region " Saving and printing "
    ''' <summary>Writes the grid as comma-separated text (the shown texts, quoted where needed).</summary>
    Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As System.Text.Encoding)
        ' The format argument is ignored, so the output is always comma-separated text. The real
        ' grid writes tab-separated text or other formats when FileFormatEnum asks for them.
        Dim f = Shown(), fixedToo = (flags And FileFlags.IncludeFixedCells) <> 0, shownOnly = (flags And FileFlags.VisibleOnly) <> 0
        Using w As New IO.StreamWriter(fileName, False, encoding)
            For r = If(fixedToo, 0, Rows.Fixed) To Rows.Count - 1
                If shownOnly AndAlso Not f(r) Then Continue For
                Dim cells As New List(Of String)
                For c = If(fixedToo, 0, Cols.Fixed) To Cols.Count - 1
                    If shownOnly AndAlso Not Cols(c).Visible Then Continue For
                    Dim s = DisplayText(r, c)
                    If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    cells.Add(s)
                Next
                w.WriteLine(String.Join(",", cells))
            Next
        End Using
    End Sub

    ''' <summary>Prints the grid through PrintParameters.PrintDocument: header and footer text on each
    ''' page, the fixed rows repeated, at screen size or shrunk to the page width.</summary>
    Public Function PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String) As Boolean
        Dim pd = PrintParameters.PrintDocument
        pd.DocumentName = docName
        ' Only ShowPageSetupDialog and FitToPageWidth are acted on. With ShowPreviewDialog or
        ' ShowPrintDialog, the real grid shows a preview or a print dialog, whereas this stub
        ' prints straight away.
        If (flags And PrintGridFlags.ShowPageSetupDialog) <> 0 Then
            Using d As New PageSetupDialog With {.Document = pd}
                If d.ShowDialog(Me) <> DialogResult.OK Then Return False
            End Using
        End If
        _prRow = Rows.Fixed : _prFlags = flags : _prHead = header : _prFoot = footer
        AddHandler pd.PrintPage, AddressOf PrintPage
        Try
            pd.Print()
        Finally
            RemoveHandler pd.PrintPage, AddressOf PrintPage
        End Try
        Return True
    End Function

    Private Sub PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        Dim g = e.Graphics, m = e.MarginBounds, fh = CInt(Font.GetHeight(g)) + 4
        g.DrawString(_prHead, Font, Brushes.Black, m.Left, m.Top)
        g.DrawString(_prFoot, Font, Brushes.Black, m.Left, m.Bottom - fh)
        Dim cols = ColSpans(0, Integer.MaxValue), totW = 1
        For Each cs In cols
            totW = Math.Max(totW, cs(1) + cs(2))
        Next
        Dim sc = If((_prFlags And PrintGridFlags.FitToPageWidth) <> 0 AndAlso totW > m.Width, CSng(m.Width / totW), 1.0F)
        Dim f = Shown(), rows As New List(Of Integer()), y = 0, avail = (m.Height - 2 * fh) / sc, more = False, onPage = 0
        For r = 0 To Me.Rows.Count - 1
            If Not f(r) OrElse (r >= Me.Rows.Fixed AndAlso r < _prRow) Then Continue For
            If r >= Me.Rows.Fixed AndAlso y + RowH(r) > avail AndAlso onPage > 0 Then more = True : Exit For
            rows.Add({r, y, RowH(r)}) : y += RowH(r)
            If r >= Me.Rows.Fixed Then _prRow = r + 1 : onPage += 1
        Next
        g.TranslateTransform(m.Left, m.Top + fh) : g.ScaleTransform(sc, sc)
        _printing = True
        Try
            PaintCells(g, rows, cols)
        Finally
            _printing = False
        End Try
        e.HasMorePages = more
    End Sub
#End Region

End Class
