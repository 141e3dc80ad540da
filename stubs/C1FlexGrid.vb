' Stand-in for the ComponentOne FlexGrid (C1.Win.C1FlexGrid.C1FlexGrid) used by MxCalc's statistics data grid, with only the members the program calls.

Namespace C1.Win.C1FlexGrid

    ''' <summary>
    ''' A small grid: row 0 and column 0 are the fixed header row and column. Bound to an IList, it
    ''' shows one row per item and one column per public readable property of the item type.
    ''' Unbound, it keeps the cells given with SetData. The cursor is one cell (Row, Col), which is
    ''' also the selection (RowSel, ColSel).
    ''' </summary>
    Public Class C1FlexGrid
        Inherits System.Windows.Forms.Control

        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _rows As RowCollection
        Private ReadOnly _styles As CellStyleCollection
        Private _list As IList
        Private _props As PropertyInfo()
        Private ReadOnly _cells As New Dictionary(Of Point, Object)
        Private _row As Integer = -1
        Private _col As Integer = -1
        Private _topRow As Integer = 1
        Private ReadOnly _vScroll As New VScrollBar

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            _cols = New ColumnCollection(Me)
            _rows = New RowCollection(Me)
            _styles = New CellStyleCollection(Me)
            _cols.Count = 1
            _rows.Count = 1
            _vScroll.Visible = False
            _vScroll.Dock = DockStyle.Right
            AddHandler _vScroll.ValueChanged, Sub(s, e)
                                                  _topRow = _vScroll.Value
                                                  Invalidate()
                                              End Sub
            Controls.Add(_vScroll)
        End Sub

        Public ReadOnly Property Cols() As ColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Public ReadOnly Property Rows() As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Styles() As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        ''' <summary>Licence text the designer sets; kept, not used.</summary>
        Public Property SupportInfo() As String

        ''' <summary>An IList of objects, or Nothing. Each assignment rebuilds the rows and columns.</summary>
        Public Property DataSource() As Object
            Get
                Return _list
            End Get
            Set(ByVal value As Object)
                _cells.Clear()
                _list = CType(value, IList)
                If _list Is Nothing Then
                    _props = Nothing
                Else
                    ' Columns come from the first item's type, in declaration order.
                    Dim props As New List(Of PropertyInfo)
                    If _list.Count > 0 AndAlso _list(0) IsNot Nothing Then
                        For Each p As PropertyInfo In _list(0).GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
                            If p.CanRead AndAlso p.GetIndexParameters().Length = 0 Then props.Add(p)
                        Next
                        props.Sort(Function(a, b) a.MetadataToken.CompareTo(b.MetadataToken))
                    End If
                    _props = props.ToArray()
                    _cols.Reset(_props.Length + 1)
                    _rows.Reset(_list.Count + 1)
                    _row = 1 : _col = 1 : _topRow = 1
                End If
                ClampCursor()
                LayoutChanged()
            End Set
        End Property

        ''' <summary>Cursor row.</summary>
        Public ReadOnly Property Row() As Integer
            Get
                Return _row
            End Get
        End Property

        ''' <summary>Cursor column.</summary>
        Public ReadOnly Property Col() As Integer
            Get
                Return _col
            End Get
        End Property

        ''' <summary>Selection end row; the selection is the cursor cell.</summary>
        Public ReadOnly Property RowSel() As Integer
            Get
                Return _row
            End Get
        End Property

        ''' <summary>Selection end column; the selection is the cursor cell.</summary>
        Public ReadOnly Property ColSel() As Integer
            Get
                Return _col
            End Get
        End Property

        ''' <summary>Moves the cursor to (row, col), clamped into the grid, and scrolls it into view.</summary>
        Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer)
            _row = Math.Max(0, Math.Min(row, _rows.Count - 1))
            _col = Math.Max(0, Math.Min(col, _cols.Count - 1))
            EnsureVisible()
            Invalidate()
        End Sub

        ''' <summary>
        ''' Writes value into a cell. Bound, it goes into the item's property, converted to the
        ''' property's type; a value that does not convert, or a fixed cell, is left alone (False).
        ''' </summary>
        Public Function SetData(ByVal row As Integer, ByVal col As Integer, ByVal value As Object) As Boolean
            CheckCell(row, col)
            If _list Is Nothing Then
                _cells(New Point(col, row)) = value
            Else
                Dim p As PropertyInfo = BoundProperty(row, col)
                If p Is Nothing OrElse Not p.CanWrite Then Return False
                Dim v As Object
                Try
                    v = If(value Is Nothing, Nothing, Convert.ChangeType(value, p.PropertyType))
                Catch
                    Return False
                End Try
                p.SetValue(_list(row - 1), v, Nothing)
            End If
            Invalidate()
            Return True
        End Function

        ''' <summary>The cell's text as shown.</summary>
        Public Function GetDataDisplay(ByVal row As Integer, ByVal col As Integer) As String
            CheckCell(row, col)
            Dim v As Object = Nothing
            If _list Is Nothing Then
                _cells.TryGetValue(New Point(col, row), v)
            ElseIf row = 0 Then
                If col > 0 AndAlso col <= _props.Length Then v = _props(col - 1).Name
            Else
                Dim p As PropertyInfo = BoundProperty(row, col)
                If p IsNot Nothing Then v = p.GetValue(_list(row - 1), Nothing)
            End If
            Return If(v Is Nothing, "", Convert.ToString(v))
        End Function

        Private Function BoundProperty(ByVal row As Integer, ByVal col As Integer) As PropertyInfo
            If row < 1 OrElse row > _list.Count OrElse col < 1 OrElse col > _props.Length Then Return Nothing
            If _list(row - 1) Is Nothing Then Return Nothing
            Return _props(col - 1)
        End Function

        Private Sub CheckCell(ByVal row As Integer, ByVal col As Integer)
            If row < 0 OrElse row >= _rows.Count Then Throw New ArgumentOutOfRangeException("row")
            If col < 0 OrElse col >= _cols.Count Then Throw New ArgumentOutOfRangeException("col")
        End Sub

        ' Keeps the cursor inside the grid; with no cursor yet (-1) it goes to the first
        ' scrollable cell once there is one.
        Private Sub ClampCursor()
            _row = Math.Min(_row, _rows.Count - 1)
            _col = Math.Min(_col, _cols.Count - 1)
            If _row < 0 AndAlso _rows.Count > 1 Then _row = 1
            If _col < 0 AndAlso _cols.Count > 1 Then _col = 1
        End Sub

        ''' <summary>Called when a count, width or height changes.</summary>
        Friend Sub LayoutChanged()
            If _rows Is Nothing OrElse _cols Is Nothing Then Return
            ClampCursor()
            UpdateScroll()
            Invalidate()
        End Sub

        Private Function FixedHeight() As Integer
            Return If(_rows.Count > 0, Math.Max(0, _rows(0).Height), 0)
        End Function

        ' Sets the scroll bar so the first scrollable row shown (_topRow) runs from 1 to the
        ' row that leaves the last page full.
        Private Sub UpdateScroll()
            Dim avail As Integer = ClientSize.Height - FixedHeight()
            Dim h As Integer = 0
            Dim t As Integer = _rows.Count
            Do While t - 1 >= 1 AndAlso h + Math.Max(0, _rows(t - 1).Height) <= avail
                h += Math.Max(0, _rows(t - 1).Height)
                t -= 1
            Loop
            If t >= _rows.Count Then t = Math.Max(1, _rows.Count - 1)
            Dim maxTop As Integer = Math.Max(1, t)
            Dim top As Integer = Math.Max(1, Math.Min(_topRow, maxTop))
            _topRow = top
            If maxTop > 1 Then
                ' Setting the range may move the bar and so _topRow; top puts it back.
                _vScroll.Minimum = 1
                _vScroll.Maximum = _rows.Count - 1
                _vScroll.LargeChange = Math.Max(1, _rows.Count - maxTop)
                _vScroll.SmallChange = 1
                _vScroll.Value = top
                _topRow = top
                _vScroll.Visible = True
            Else
                _vScroll.Visible = False
            End If
        End Sub

        Private Sub EnsureVisible()
            If _row < 1 Then Return
            If _row < _topRow Then
                _topRow = _row
            Else
                Dim avail As Integer = ClientSize.Height - FixedHeight()
                Do While _topRow < _row
                    Dim h As Integer = 0
                    For r As Integer = _topRow To _row
                        h += Math.Max(0, _rows(r).Height)
                    Next
                    If h <= avail Then Exit Do
                    _topRow += 1
                Loop
            End If
            UpdateScroll()
        End Sub

        Private Function CellArea() As Rectangle
            Dim r As Rectangle = ClientRectangle
            If _vScroll.Visible Then r.Width -= _vScroll.Width
            Return r
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = CellArea()
            Using b As New SolidBrush(BackOf(_styles.EmptyArea))
                g.FillRectangle(b, ClientRectangle)
            End Using
            g.SetClip(area)
            Dim y As Integer = 0
            Dim r As Integer = 0
            Do While r < _rows.Count AndAlso y < area.Bottom
                Dim h As Integer = _rows(r).Height
                Dim x As Integer = 0
                For c As Integer = 0 To _cols.Count - 1
                    Dim w As Integer = _cols(c).Width
                    If h <= 0 OrElse w <= 0 Then Continue For
                    If x >= area.Right Then Exit For
                    Dim rc As New Rectangle(x, y, w, h)
                    x += w
                    Dim st As CellStyle
                    If r = 0 OrElse c = 0 Then
                        st = _styles.Fixed
                    ElseIf r = _row AndAlso c = _col Then
                        st = _styles.Highlight
                    ElseIf (r - 1) Mod 2 = 1 Then
                        st = _styles.Alternate
                    Else
                        st = _styles.Normal
                    End If
                    Using b As New SolidBrush(BackOf(st))
                        g.FillRectangle(b, rc)
                    End Using
                    TextRenderer.DrawText(g, GetDataDisplay(r, c), Font, New Rectangle(rc.X + 2, rc.Y, rc.Width - 4, rc.Height), ForeOf(st), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
                    Using p As New Pen(st.Border.Color)
                        g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                        g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                    End Using
                Next
                y += Math.Max(0, h)
                ' After the fixed row, drawing goes on from the first row scrolled into view.
                r = If(r = 0, _topRow, r + 1)
            Loop
            g.ResetClip()
            MyBase.OnPaint(e)
        End Sub

        ' A style colour left empty falls back to the Normal style, then to the control's own.
        Private Function BackOf(ByVal st As CellStyle) As Color
            If Not st.BackColor.IsEmpty Then Return st.BackColor
            If Not _styles.Normal.BackColor.IsEmpty Then Return _styles.Normal.BackColor
            Return BackColor
        End Function

        Private Function ForeOf(ByVal st As CellStyle) As Color
            If Not st.ForeColor.IsEmpty Then Return st.ForeColor
            If Not _styles.Normal.ForeColor.IsEmpty Then Return _styles.Normal.ForeColor
            Return ForeColor
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScroll()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If Not CellArea().Contains(e.Location) Then Return
            ' Only scrollable cells are picked; the fixed row and column are not.
            Dim y As Integer = FixedHeight()
            For r As Integer = _topRow To _rows.Count - 1
                Dim h As Integer = Math.Max(0, _rows(r).Height)
                If e.Y >= y AndAlso e.Y < y + h Then
                    Dim x As Integer = Math.Max(0, _cols(0).Width)
                    For c As Integer = 1 To _cols.Count - 1
                        Dim w As Integer = Math.Max(0, _cols(c).Width)
                        If e.X >= x AndAlso e.X < x + w Then [Select](r, c) : Return
                        x += w
                    Next
                    Return
                End If
                y += h
            Next
        End Sub
    End Class

    Public Class Column
        Private ReadOnly _grid As C1FlexGrid
        Private _width As Integer = 60

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Width in pixels; 0 hides the column.</summary>
        Public Property Width() As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
                _grid.LayoutChanged()
            End Set
        End Property

        ''' <summary>Whether the user may edit the column's cells; kept, SetData is not affected.</summary>
        Public Property AllowEditing() As Boolean = True
    End Class

    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Private _height As Integer = 18

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Height in pixels; 0 hides the row.</summary>
        Public Property Height() As Integer
            Get
                Return _height
            End Get
            Set(ByVal value As Integer)
                _height = value
                _grid.LayoutChanged()
            End Set
        End Property
    End Class

    ''' <summary>The grid's columns or rows: a count that can be set, and each by index.</summary>
    Public Class LineCollection(Of T)
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _make As Func(Of C1FlexGrid, T)
        Private ReadOnly _items As New List(Of T)

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal make As Func(Of C1FlexGrid, T))
            _grid = grid
            _make = make
        End Sub

        Public Property Count() As Integer
            Get
                Return _items.Count
            End Get
            Set(ByVal value As Integer)
                Do While _items.Count > Math.Max(0, value)
                    _items.RemoveAt(_items.Count - 1)
                Loop
                Do While _items.Count < value
                    _items.Add(_make(_grid))
                Loop
                _grid.LayoutChanged()
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                Return _items(index)
            End Get
        End Property

        ' Binding makes new columns and rows with default sizes.
        Friend Sub Reset(ByVal count As Integer)
            _items.Clear()
            Me.Count = count
        End Sub
    End Class

    Public Class ColumnCollection
        Inherits LineCollection(Of Column)
        Friend Sub New(ByVal grid As C1FlexGrid)
            MyBase.New(grid, Function(g) New Column(g))
        End Sub
    End Class

    Public Class RowCollection
        Inherits LineCollection(Of Row)
        Friend Sub New(ByVal grid As C1FlexGrid)
            MyBase.New(grid, Function(g) New Row(g))
        End Sub
    End Class

    Public Class CellBorder
        Private ReadOnly _grid As C1FlexGrid
        Private _color As System.Drawing.Color = System.Drawing.SystemColors.ControlDark

        Friend Sub New(ByVal grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Color() As System.Drawing.Color
            Get
                Return _color
            End Get
            Set(ByVal value As System.Drawing.Color)
                _color = value
                _grid.Invalidate()
            End Set
        End Property
    End Class

    Public Class CellStyle
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _border As CellBorder
        Private _back As Color
        Private _fore As Color

        Friend Sub New(ByVal grid As C1FlexGrid, ByVal back As Color, ByVal fore As Color)
            _grid = grid
            _border = New CellBorder(grid)
            _back = back
            _fore = fore
        End Sub

        ''' <summary>Cell background; Color.Empty takes the Normal style's.</summary>
        Public Property BackColor() As Color
            Get
                Return _back
            End Get
            Set(ByVal value As Color)
                _back = value
                _grid.Invalidate()
            End Set
        End Property

        ''' <summary>Cell text colour; Color.Empty takes the Normal style's.</summary>
        Public Property ForeColor() As Color
            Get
                Return _fore
            End Get
            Set(ByVal value As Color)
                _fore = value
                _grid.Invalidate()
            End Set
        End Property

        ''' <summary>Colour of the lines at the cell's right and bottom.</summary>
        Public ReadOnly Property Border() As CellBorder
            Get
                Return _border
            End Get
        End Property
    End Class

    ''' <summary>The named styles. The grid draws with Normal, Alternate, Fixed, Highlight and EmptyArea; Focus, Frozen and Search are kept.</summary>
    Public Class CellStyleCollection
        Private ReadOnly _normal, _alternate, _fixed, _highlight, _focus, _frozen, _search, _emptyArea As CellStyle

        Friend Sub New(ByVal grid As C1FlexGrid)
            _normal = New CellStyle(grid, SystemColors.Window, SystemColors.WindowText)
            _alternate = New CellStyle(grid, Color.Empty, Color.Empty)
            _fixed = New CellStyle(grid, SystemColors.Control, SystemColors.ControlText)
            _highlight = New CellStyle(grid, SystemColors.Highlight, SystemColors.HighlightText)
            _focus = New CellStyle(grid, Color.Empty, Color.Empty)
            _frozen = New CellStyle(grid, Color.Empty, Color.Empty)
            _search = New CellStyle(grid, SystemColors.Highlight, SystemColors.HighlightText)
            _emptyArea = New CellStyle(grid, SystemColors.AppWorkspace, Color.Empty)
        End Sub

        Public ReadOnly Property Normal() As CellStyle
            Get
                Return _normal
            End Get
        End Property

        Public ReadOnly Property Alternate() As CellStyle
            Get
                Return _alternate
            End Get
        End Property

        Public ReadOnly Property Fixed() As CellStyle
            Get
                Return _fixed
            End Get
        End Property

        Public ReadOnly Property Highlight() As CellStyle
            Get
                Return _highlight
            End Get
        End Property

        Public ReadOnly Property Focus() As CellStyle
            Get
                Return _focus
            End Get
        End Property

        Public ReadOnly Property Frozen() As CellStyle
            Get
                Return _frozen
            End Get
        End Property

        Public ReadOnly Property Search() As CellStyle
            Get
                Return _search
            End Get
        End Property

        Public ReadOnly Property EmptyArea() As CellStyle
            Get
                Return _emptyArea
            End Get
        End Property
    End Class

End Namespace
