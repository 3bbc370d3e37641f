' Stand-in for the common part of the Microsoft FlexGrid ActiveX controls
' (MSFlexGrid: AxMSFlexGridLib.AxMSFlexGrid, MSHFlexGrid: AxMSHierarchicalFlexGridLib.AxMSHFlexGrid),
' which cannot be had on this machine. A plain Control that keeps a text matrix and paints it:
' fixed rows/columns in grey, the current row highlighted, the current cell with a focus rectangle.
' Only the members AutoLib's forms and CommonLibrary use. Widths are in twips (1/15 px at 96 dpi).
Option Strict On
Imports System.ComponentModel

Namespace Global.FlexGridStandIn

    <ToolboxItem(False)>
    Public MustInherit Class FlexGridCore
        Inherits Control
        Implements ISupportInitialize

        Private Const DefaultColTwips As Integer = 960
        ''' <summary>
        ''' Fixed at 15 whatever the screen DPI, while the control converts with the screen's actual
        ''' twips per pixel.
        ''' </summary>
        Private Const TwipsPerPixel As Integer = 15

        Private ReadOnly _cells As New List(Of List(Of String))
        Private ReadOnly _fonts As New Dictionary(Of Long, String)   ' per-cell font name (CellFontName)
        Private ReadOnly _colTwips As New List(Of Integer)
        Private ReadOnly _colAlign As New List(Of HorizontalAlignment?)  ' Nothing = general
        Private _cols As Integer
        Private _row, _col, _rowSel, _colSel, _topRow As Integer
        Private _fixedRows As Integer = 1
        Private _fixedCols As Integer = 1
        Private _formatString As String = ""
        Private ReadOnly _vScroll As New VScrollBar()

        Protected Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or
                     ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            ' The OCX keeps its own font (VB6 default), not the container's.
            Font = New Font("Microsoft Sans Serif", 8.25F)
            TabStop = True
            ' Only a vertical scroll bar exists here, so columns beyond the right edge are neither
            ' drawn nor reachable; the control shows a horizontal scroll bar by default.
            _vScroll.Dock = DockStyle.Right
            _vScroll.Visible = False
            AddHandler _vScroll.ValueChanged, Sub(s, e)
                                                  If _vScroll.Value <> _topRow Then TopRow = _vScroll.Value
                                              End Sub
            Controls.Add(_vScroll)
            Cols = 2
            Rows = 2
            _row = 1 : _col = 1 : _rowSel = 1 : _colSel = 1 : _topRow = 1
        End Sub

        ' ---- ActiveX plumbing the designers touch ----
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State   ' accepted and ignored (may be Nothing)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' ---- size ----
        Public Property Rows As Integer
            Get
                Return _cells.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(Rows))
                While _cells.Count > value : _cells.RemoveAt(_cells.Count - 1) : End While
                While _cells.Count < value : _cells.Add(NewRow()) : End While
                If _fixedRows > value Then _fixedRows = value
                For Each k In _fonts.Keys.ToList()
                    If CInt(k >> 32) >= value Then _fonts.Remove(k)
                Next
                ClampCursor()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return _cols
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(Cols))
                _cols = value
                For Each r In _cells
                    While r.Count > value : r.RemoveAt(r.Count - 1) : End While
                    While r.Count < value : r.Add("") : End While
                Next
                While _colTwips.Count > value : _colTwips.RemoveAt(_colTwips.Count - 1) : _colAlign.RemoveAt(_colAlign.Count - 1) : End While
                While _colTwips.Count < value : _colTwips.Add(DefaultColTwips) : _colAlign.Add(Nothing) : End While
                If _fixedCols > value Then _fixedCols = value
                ClampCursor()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return _fixedRows
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > Rows Then Throw New ArgumentOutOfRangeException(NameOf(FixedRows))
                _fixedRows = value
                ClampCursor()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return _fixedCols
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > Cols Then Throw New ArgumentOutOfRangeException(NameOf(FixedCols))
                _fixedCols = value
                ClampCursor()
            End Set
        End Property

        Private Function NewRow() As List(Of String)
            Dim r As New List(Of String)(_cols)
            For i = 1 To _cols : r.Add("") : Next
            Return r
        End Function

        ' ---- current cell / selection ----
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Throw New ArgumentOutOfRangeException(NameOf(Row), "Invalid Row value")
                _row = value : _rowSel = value
                Invalidate()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Cols Then Throw New ArgumentOutOfRangeException(NameOf(Col), "Invalid Col value")
                _col = value : _colSel = value
                Invalidate()
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return _rowSel
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Throw New ArgumentOutOfRangeException(NameOf(RowSel))
                _rowSel = value : Invalidate()
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return _colSel
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Cols Then Throw New ArgumentOutOfRangeException(NameOf(ColSel))
                _colSel = value : Invalidate()
            End Set
        End Property

        ''' <summary>First visible scrollable row. Setting it scrolls (clamped to the scrollable rows).</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property TopRow As Integer
            Get
                Return _topRow
            End Get
            Set(value As Integer)
                _topRow = Math.Max(_fixedRows, Math.Min(value, MaxTopRow()))
                SyncScrollBar()
                Invalidate()
            End Set
        End Property

        ''' <summary>True when row r is (at least partly) on screen.</summary>
        Public Function RowIsVisible(r As Integer) As Boolean
            If r < 0 OrElse r >= Rows Then Return False
            If r < _fixedRows Then Return True
            Return r >= _topRow AndAlso r < _topRow + ScrollableRowsOnScreen()
        End Function

        Private Sub ClampCursor()
            Dim minR = If(Rows > _fixedRows, _fixedRows, 0)
            Dim minC = If(Cols > _fixedCols, _fixedCols, 0)
            _row = Math.Max(minR, Math.Min(_row, Rows - 1))
            _col = Math.Max(minC, Math.Min(_col, Cols - 1))
            _rowSel = Math.Max(0, Math.Min(_rowSel, Rows - 1))
            _colSel = Math.Max(0, Math.Min(_colSel, Cols - 1))
            _topRow = Math.Max(_fixedRows, Math.Min(_topRow, MaxTopRow()))
            SyncScrollBar()
            Invalidate()
        End Sub

        ' ---- content ----
        Public Property TextMatrix(r As Integer, c As Integer) As String
            Get
                ' Out-of-range cells throw IndexOutOfRangeException here, while the ActiveX
                ' control raises a COM error instead.
                CheckCell(r, c)
                Return _cells(r)(c)
            End Get
            Set(value As String)
                CheckCell(r, c)
                _cells(r)(c) = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Text of the current cell (Row, Col), not a caption.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Overrides Property Text As String
            Get
                If _row >= Rows OrElse _col >= Cols Then Return ""
                Return _cells(_row)(_col)
            End Get
            Set(value As String)
                If _row >= Rows OrElse _col >= Cols Then Exit Property
                _cells(_row)(_col) = If(value, "")
                Invalidate()
            End Set
        End Property

        ''' <summary>Font name of the current cell.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property CellFontName As String
            Get
                Dim n As String = Nothing
                If _fonts.TryGetValue(Key(_row, _col), n) Then Return n
                Return Font.Name
            End Get
            Set(value As String)
                If _row >= Rows OrElse _col >= Cols Then Exit Property
                _fonts(Key(_row, _col)) = value
                Invalidate()
            End Set
        End Property

        Private Shared Function Key(r As Integer, c As Integer) As Long
            Return (CLng(r) << 32) Or CLng(c)
        End Function

        Private Sub CheckCell(r As Integer, c As Integer)
            If r < 0 OrElse r >= Rows OrElse c < 0 OrElse c >= Cols Then
                Throw New IndexOutOfRangeException("Subscript out of range: cell (" & r & ", " & c & ")")
            End If
        End Sub

        ''' <summary>Clears the text and cell formatting of every cell; Rows and Cols stay.</summary>
        Public Sub Clear()
            For Each r In _cells
                For i = 0 To r.Count - 1 : r(i) = "" : Next
            Next
            _fonts.Clear()
            Invalidate()
        End Sub

        ''' <summary>"|" separated captions for fixed row 0; a leading &lt; &gt; or ^ sets the column's
        ''' alignment. Sets Cols to the number of captions and each width to fit its caption.</summary>
        Public Property FormatString As String
            Get
                Return _formatString
            End Get
            Set(value As String)
                _formatString = If(value, "")
                ' Only "|" is handled here, so with "A|B;X|Y" this gives three columns captioned
                ' A, "B;X" and Y; the control treats text after ";" as row captions and would make
                ' two columns with rows captioned X and Y.
                Dim parts = _formatString.Split("|"c)
                Cols = parts.Length
                If Rows < 1 Then Rows = 1
                For i = 0 To parts.Length - 1
                    Dim cap = parts(i)
                    Dim al As HorizontalAlignment? = Nothing
                    If cap.Length > 0 Then
                        Select Case cap(0)
                            Case "<"c : al = HorizontalAlignment.Left : cap = cap.Substring(1)
                            Case ">"c : al = HorizontalAlignment.Right : cap = cap.Substring(1)
                            Case "^"c : al = HorizontalAlignment.Center : cap = cap.Substring(1)
                        End Select
                    End If
                    _colAlign(i) = al
                    _cells(0)(i) = cap
                    If cap.Length > 0 Then
                        _colTwips(i) = (TextRenderer.MeasureText(cap, Font).Width + 8) * TwipsPerPixel
                    End If
                Next
                ClampCursor()
            End Set
        End Property

        ''' <summary>Column width in twips; -1 restores the default.</summary>
        Public Property ColWidth(index As Integer) As Integer
            Get
                If index < 0 OrElse index >= Cols Then Throw New IndexOutOfRangeException("Subscript out of range: column " & index)
                Return _colTwips(index)
            End Get
            Set(value As Integer)
                If index < 0 OrElse index >= Cols Then Throw New IndexOutOfRangeException("Subscript out of range: column " & index)
                _colTwips(index) = If(value < 0, DefaultColTwips, value)
                Invalidate()
            End Set
        End Property

        ''' <summary>Accepts a DataTable or DataView (or Nothing): row 0 gets the column names, the
        ''' rows follow; column 0 stays the fixed column. Anything else is ignored.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                ' Only DataTable and DataView are bound here, and any other object is stored but
                ' shown nowhere; the ActiveX controls bind ADO recordsets or data controls.
                Dim view As DataView = TryCast(value, DataView)
                If view Is Nothing AndAlso TypeOf value Is DataTable Then view = DirectCast(value, DataTable).DefaultView
                If view Is Nothing Then Exit Property
                Dim t = view.Table
                Cols = t.Columns.Count + _fixedCols
                Rows = view.Count + _fixedRows
                Clear()
                For c = 0 To t.Columns.Count - 1
                    If _fixedRows > 0 Then _cells(0)(c + _fixedCols) = t.Columns(c).ColumnName
                    For r = 0 To view.Count - 1
                        _cells(r + _fixedRows)(c + _fixedCols) = Convert.ToString(view(r)(c))
                    Next
                Next
                Invalidate()
            End Set
        End Property
        Private _dataSource As Object

        ' ---- layout ----
        Private ReadOnly Property RowPx As Integer
            Get
                Return Font.Height + 4
            End Get
        End Property

        Private Function ColPx(c As Integer) As Integer
            Return CInt(Math.Round(_colTwips(c) / TwipsPerPixel))
        End Function

        Private Function ScrollableRowsOnScreen() As Integer
            Return Math.Max(1, (ClientSize.Height - _fixedRows * RowPx) \ RowPx)
        End Function

        Private Function MaxTopRow() As Integer
            Return Math.Max(_fixedRows, Rows - ScrollableRowsOnScreen())
        End Function

        Private Sub SyncScrollBar()
            Dim need = Rows - _fixedRows > ScrollableRowsOnScreen()
            _vScroll.Visible = need
            If need Then
                _vScroll.Minimum = _fixedRows
                _vScroll.LargeChange = ScrollableRowsOnScreen()
                _vScroll.SmallChange = 1
                _vScroll.Maximum = Rows - 1
                _vScroll.Value = Math.Max(_vScroll.Minimum, Math.Min(_topRow, _vScroll.Maximum))
            End If
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            ClampCursor()
        End Sub

        ''' <summary>Rows drawn top to bottom: fixed rows, then TopRow onward.</summary>
        Private Iterator Function VisibleRows() As IEnumerable(Of Integer)
            For r = 0 To _fixedRows - 1 : Yield r : Next
            For r = _topRow To Rows - 1 : Yield r : Next
        End Function

        Private Function HitTest(p As Point, ByRef hitRow As Integer, ByRef hitCol As Integer) As Boolean
            hitRow = -1 : hitCol = -1
            Dim y = 0
            For Each r In VisibleRows()
                If p.Y >= y AndAlso p.Y < y + RowPx Then hitRow = r : Exit For
                y += RowPx
            Next
            Dim x = 0
            For c = 0 To Cols - 1
                If p.X >= x AndAlso p.X < x + ColPx(c) Then hitCol = c : Exit For
                x += ColPx(c)
            Next
            Return hitRow >= 0 AndAlso hitCol >= 0
        End Function

        ' ---- drawing ----
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(SystemColors.AppWorkspace)
            Dim rh = RowPx
            Dim width = ClientSize.Width - If(_vScroll.Visible, _vScroll.Width, 0)
            Dim selR1 = Math.Min(_row, _rowSel), selR2 = Math.Max(_row, _rowSel)
            Using gridPen As New Pen(Color.Gray)
                Dim y = 0
                For Each r In VisibleRows()
                    If y > ClientSize.Height Then Exit For
                    Dim x = 0
                    For c = 0 To Cols - 1
                        Dim w = ColPx(c)
                        If w <= 0 Then Continue For
                        If x > width Then Exit For
                        Dim rect As New Rectangle(x, y, w, rh)
                        Dim isFixed = r < _fixedRows OrElse c < _fixedCols
                        ' Selection here highlights whole rows from Row to RowSel in every
                        ' scrollable column and never uses ColSel; the control's default free
                        ' selection highlights only the cells between Col and ColSel.
                        Dim isSel = Not isFixed AndAlso r >= selR1 AndAlso r <= selR2
                        Dim back = If(isFixed, SystemColors.Control, If(isSel, SystemColors.Highlight, SystemColors.Window))
                        Dim fore = If(isSel, SystemColors.HighlightText, SystemColors.WindowText)
                        Using b As New SolidBrush(back) : g.FillRectangle(b, rect) : End Using
                        g.DrawRectangle(If(isFixed, Pens.DimGray, gridPen), x, y, w - 1, rh - 1)
                        Dim s = _cells(r)(c)
                        If s.Length > 0 Then
                            Dim fname As String = Nothing
                            Dim f = Font
                            Dim own As Font = Nothing
                            If _fonts.TryGetValue(Key(r, c), fname) AndAlso fname <> Font.Name Then
                                Try : own = New Font(fname, Font.Size, Font.Style) : f = own : Catch : End Try
                            End If
                            Dim al = _colAlign(c)
                            If Not al.HasValue Then al = If(IsNumeric(s), HorizontalAlignment.Right, HorizontalAlignment.Left)
                            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix
                            Dim inner = Rectangle.Inflate(rect, -3, 0)
                            ' Text too wide for the cell is cut at the right, whatever the alignment.
                            If TextRenderer.MeasureText(g, s, f, Size.Empty, flags).Width > inner.Width Then al = HorizontalAlignment.Left
                            Select Case al.Value
                                Case HorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
                                Case HorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                            End Select
                            TextRenderer.DrawText(g, s, f, inner, fore, flags)
                            If own IsNot Nothing Then own.Dispose()
                        End If
                        If r = _row AndAlso c = _col AndAlso Not isFixed AndAlso Focused Then
                            ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(rect, -1, -1))
                        End If
                        x += w
                    Next
                    y += rh
                Next
            End Using
        End Sub

        ' ---- input ----
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim r, c As Integer
            ' Clicks on fixed rows or columns are ignored here, and dragging does not extend
            ' RowSel or ColSel; by default the control selects a whole row or column from its
            ' header and extends the selection by drag.
            If HitTest(e.Location, r, c) AndAlso r >= _fixedRows AndAlso c >= _fixedCols Then
                _row = r : _rowSel = r : _col = c : _colSel = c
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            TopRow = _topRow - Math.Sign(e.Delta) * 3
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Rows <= _fixedRows Then Exit Sub
            Dim r = _row, c = _col
            Select Case e.KeyCode
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.PageUp : r -= ScrollableRowsOnScreen()
                Case Keys.PageDown : r += ScrollableRowsOnScreen()
                Case Keys.Home : If e.Control Then r = _fixedRows Else c = _fixedCols
                Case Keys.End : If e.Control Then r = Rows - 1 Else c = Cols - 1
                Case Keys.Left : c -= 1
                Case Keys.Right : c += 1
                Case Else : Exit Sub
            End Select
            _row = Math.Max(_fixedRows, Math.Min(r, Rows - 1)) : _rowSel = _row
            If Cols > _fixedCols Then _col = Math.Max(_fixedCols, Math.Min(c, Cols - 1)) : _colSel = _col
            If _row < _topRow Then TopRow = _row
            If _row >= _topRow + ScrollableRowsOnScreen() Then TopRow = _row - ScrollableRowsOnScreen() + 1
            e.Handled = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled Then Exit Sub
            Dim k = RaiseGridKeyPress(CShort(AscW(e.KeyChar)))
            If k = 0 Then e.Handled = True
        End Sub

        ''' <summary>Raises the derived control's KeyPressEvent; returns the (possibly changed) key.</summary>
        Protected MustOverride Function RaiseGridKeyPress(keyAscii As Short) As Short

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e) : Invalidate()
        End Sub
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e) : Invalidate()
        End Sub
    End Class

End Namespace
