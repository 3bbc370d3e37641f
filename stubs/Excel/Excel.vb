' Stand-in for Microsoft Excel automation (Microsoft.Office.Interop.Excel: Application, Workbooks,
' Workbook, Worksheet, Range, Font, Borders), which cannot be had here. It keeps the cells that are
' written in memory (readable back: Worksheet.CellText("B3"), Range.Text, Range.Value) and, when
' Visible is set True, shows them in a plain window titled with Caption.
' Tests reach the last Application made through Application.LastCreated.
Option Strict On
Imports System.Text.RegularExpressions

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignGeneral = 1
        xlHAlignLeft = -4131
        xlHAlignCenter = -4108
        xlHAlignRight = -4152
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlLineStyleNone = -4142
    End Enum

    Public Class Application
        Private Shared _last As Application
        Private _caption As String = "Microsoft Excel"
        Private _visible As Boolean
        Private _window As SheetWindow

        Public Sub New()
            Workbooks = New Workbooks(Me)
            _last = Me
        End Sub

        ''' <summary>The Application made most recently (for tests: the program's instance is local).</summary>
        Public Shared ReadOnly Property LastCreated As Application
            Get
                Return _last
            End Get
        End Property

        Public ReadOnly Property Workbooks As Workbooks

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return If(Workbooks.Count = 0, Nothing, Workbooks.Item(Workbooks.Count))
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return If(ActiveWorkbook Is Nothing, Nothing, ActiveWorkbook.ActiveSheet)
            End Get
        End Property

        ''' <summary>All cells of the active sheet. Throws when no workbook is open, as Excel does.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return RequireSheet().Cells
            End Get
        End Property

        Public Function Range(ByVal address As String) As Range
            Return RequireSheet().Range(address)
        End Function

        Private Function RequireSheet() As Worksheet
            ' Throws InvalidOperationException in this stub, while Excel itself raises a
            ' COMException when Cells or Range is used with no workbook open.
            If ActiveSheet Is Nothing Then Throw New InvalidOperationException("Excel: no workbook is open (call Workbooks.Add first).")
            Return ActiveSheet
        End Function

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                If _window IsNot Nothing Then _window.Text = _caption
            End Set
        End Property

        ''' <summary>True shows the active sheet in a window titled Caption; False hides it.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    If _window Is Nothing OrElse _window.IsDisposed Then _window = New SheetWindow(Me)
                    _window.Text = _caption
                    _window.Show()
                    _window.BringToFront()
                ElseIf _window IsNot Nothing AndAlso Not _window.IsDisposed Then
                    _window.Hide()
                End If
            End Set
        End Property

        ''' <summary>The window shown while Visible (Nothing before).</summary>
        Public ReadOnly Property Window As Form
            Get
                Return _window
            End Get
        End Property

        Public Sub Quit()
            ' Only the window closes here, so the workbooks and cells stay in memory and the
            ' object keeps working; after Quit in Excel the application ends and later calls on it
            ' fail.
            If _window IsNot Nothing AndAlso Not _window.IsDisposed Then _window.Close()
            _window = Nothing
            _visible = False
        End Sub

        Friend Sub Changed()
            If _window IsNot Nothing AndAlso Not _window.IsDisposed Then _window.RefreshSheet()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Private ReadOnly _books As New List(Of Workbook)
        Friend Sub New(app As Application)
            _app = app
        End Sub
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            ' Template is ignored, so each new workbook starts with a single sheet named Sheet1,
            ' while Excel builds it from the template file or sheet type given.
            Dim b As New Workbook(_app)
            _books.Add(b)
            _app.Changed()
            Return b
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return _books.Count
            End Get
        End Property
        ''' <summary>1-based, as in Excel.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Workbook
            Get
                ' Only numeric indexes work, and an index past Count throws
                ' ArgumentOutOfRangeException from the list; Excel also takes a workbook name.
                Return _books(index - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Friend Sub New(app As Application)
            Me.Application = app
            ActiveSheet = New Worksheet(Me, "Sheet1")
        End Sub
        Public ReadOnly Property Application As Application
        Public ReadOnly Property ActiveSheet As Worksheet
    End Class

    Friend Class CellData
        Public Value As Object
        Public Bold As Boolean
        Public Size As Double = 11
        Public HAlign As Integer = XlHAlign.xlHAlignGeneral
        Public Border As Integer = XlLineStyle.xlLineStyleNone
    End Class

    Public Class Worksheet
        Friend ReadOnly Data As New Dictionary(Of Point, CellData)          ' key: X = column, Y = row (1-based)
        Friend ReadOnly ColWidths As New Dictionary(Of Integer, Double)
        Friend ReadOnly Merges As New List(Of Rectangle)                    ' in cell coordinates

        Friend Sub New(book As Workbook, name As String)
            Parent = book
            Me.Name = name
        End Sub
        Public ReadOnly Property Parent As Workbook
        Public Property Name As String

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        Public Function Range(ByVal address As String) As Range
            Return Cells.Range(address)
        End Function

        ''' <summary>Text of one cell, e.g. CellText("B3"); "" when empty.</summary>
        Public Function CellText(ByVal address As String) As String
            Return Range(address).Text
        End Function

        ''' <summary>Last used row and column (0 when the sheet is empty).</summary>
        Public ReadOnly Property LastRow As Integer
            Get
                Return If(Data.Count = 0, 0, Data.Keys.Max(Function(p) p.Y))
            End Get
        End Property
        Public ReadOnly Property LastColumn As Integer
            Get
                Return If(Data.Count = 0, 0, Data.Keys.Max(Function(p) p.X))
            End Get
        End Property

        Friend Function GetCell(row As Integer, col As Integer, create As Boolean) As CellData
            Dim c As CellData = Nothing
            Dim k As New Point(col, row)
            If Not Data.TryGetValue(k, c) AndAlso create Then
                c = New CellData()
                Data(k) = c
            End If
            Return c
        End Function

        Friend Function ColumnWidth(col As Integer) As Double
            Dim w As Double
            Return If(ColWidths.TryGetValue(col, w), w, 8.43)
        End Function

        Friend Sub Changed()
            Parent.Application.Changed()
        End Sub

        Public Shared Function ColumnName(col As Integer) As String
            Dim s = ""
            While col > 0
                Dim m = (col - 1) Mod 26
                s = ChrW(65 + m) & s
                col = (col - 1) \ 26
            End While
            Return s
        End Function
    End Class

    ''' <summary>A rectangle of cells (1-based rows and columns).</summary>
    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer

        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _sheet = sheet
            _r1 = Math.Min(r1, r2) : _r2 = Math.Max(r1, r2)
            _c1 = Math.Min(c1, c2) : _c2 = Math.Max(c1, c2)
        End Sub

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return _sheet
            End Get
        End Property
        Friend ReadOnly Property Address As String
            Get
                Dim a = "$" & Worksheet.ColumnName(_c1) & "$" & _r1
                If _r1 = _r2 AndAlso _c1 = _c2 Then Return a
                Return a & ":$" & Worksheet.ColumnName(_c2) & "$" & _r2
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>"A1", "A1:K1", "A3:K7" (with or without $), relative to this range's top-left cell.</summary>
        Public Function Range(ByVal address As String) As Range
            Dim parts = If(address, "").Replace("$", "").Trim().Split(":"c)
            ' Only one cell or one pair such as A1:B2 is accepted here; unions such as "A1,C3" and
            ' defined names throw ArgumentException, though Excel accepts both.
            If parts.Length < 1 OrElse parts.Length > 2 Then Throw New ArgumentException("Bad range address: " & address)
            Dim a = ParseCell(parts(0), address)
            Dim b = If(parts.Length = 2, ParseCell(parts(1), address), a)
            Return New Range(_sheet, _r1 + a.Y - 1, _c1 + a.X - 1, _r1 + b.Y - 1, _c1 + b.X - 1)
        End Function

        Private Shared Function ParseCell(s As String, whole As String) As Point
            ' No upper bound is checked here, so "ZZZ1" or row 9999999 parse and give a range
            ' beyond the sheet's 16384 columns and 1048576 rows, where Excel rejects the address.
            Dim m = Regex.Match(s.Trim().ToUpperInvariant(), "^([A-Z]{1,3})([0-9]{1,7})$")
            If Not m.Success Then Throw New ArgumentException("Bad range address: " & whole)
            Dim col = 0
            For Each ch In m.Groups(1).Value
                col = col * 26 + (AscW(ch) - 64)
            Next
            Dim row = Integer.Parse(m.Groups(2).Value)
            If row < 1 Then Throw New ArgumentException("Bad range address: " & whole)
            Return New Point(col, row)
        End Function

        Private Iterator Function EachCell() As IEnumerable(Of CellData)
            ' This stub refuses ranges over a million cells, so setting Value or formatting on
            ' whole columns or on Cells (1048576 × 16384 cells) throws NotSupportedException,
            ' while Excel accepts it.
            If CLng(_r2 - _r1 + 1) * (_c2 - _c1 + 1) > 1000000 Then
                Throw New NotSupportedException("Excel stand-in: range too large to format cell by cell: " & Address)
            End If
            For r = _r1 To _r2
                For c = _c1 To _c2
                    Yield _sheet.GetCell(r, c, True)
                Next
            Next
        End Function

        Private Function TopLeft() As CellData
            Return If(_sheet.GetCell(_r1, _c1, False), New CellData())
        End Function

        ''' <summary>Value of the top-left cell; setting writes every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' Gives the top-left value for any range, while Excel returns a two-dimensional
                ' array for a multi-cell range.
                Return TopLeft().Value
            End Get
            Set(value As Object)
                ' An array assigned here is stored whole in every cell, while Excel spreads its
                ' elements over the cells.
                For Each c In EachCell() : c.Value = value : Next
                _sheet.Changed()
            End Set
        End Property

        ''' <summary>The top-left cell's value as text.</summary>
        Public ReadOnly Property Text As String
            Get
                ' Gives the top-left raw value converted with the current culture and ignores
                ' number format and column width; Excel gives the displayed text, or Null when the
                ' cells show different text.
                Return Convert.ToString(TopLeft().Value)
            End Get
        End Property

        ''' <summary>Merges the range into one cell showing the top-left value.</summary>
        Public Sub Merge(Optional ByVal Across As Object = Nothing)
            ' Across is ignored, so one block is always made and never one per row as Excel does
            ' with Across True; the other cells keep their values here, where Excel keeps only the
            ' top-left one.
            Dim rect = New Rectangle(_c1, _r1, _c2 - _c1 + 1, _r2 - _r1 + 1)
            _sheet.Merges.RemoveAll(Function(m) m.IntersectsWith(rect))
            If rect.Width > 1 OrElse rect.Height > 1 Then _sheet.Merges.Add(rect)
            _sheet.Changed()
        End Sub

        Public ReadOnly Property MergeCells As Boolean
            Get
                Dim rect = New Rectangle(_c1, _r1, _c2 - _c1 + 1, _r2 - _r1 + 1)
                ' True only when the range is exactly one merged block, so a single cell inside a
                ' merge gives False here, though Excel reports True.
                Return _sheet.Merges.Any(Function(m) m = rect)
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        ''' <summary>XlHAlign value (also 2/3/4 = left/center/right, as Excel accepts).</summary>
        Public Property HorizontalAlignment As Object
            Get
                Return TopLeft().HAlign
            End Get
            Set(value As Object)
                Dim v = Convert.ToInt32(value)
                For Each c In EachCell() : c.HAlign = v : Next
                _sheet.Changed()
            End Set
        End Property

        ''' <summary>Width in characters of the range's first column; setting sets every column of it.</summary>
        Public Property ColumnWidth As Object
            Get
                Return _sheet.ColumnWidth(_c1)
            End Get
            Set(value As Object)
                ' No range check is made here: Excel rejects widths above 255, while this stub
                ' stores any value.
                Dim w = Convert.ToDouble(value)
                For c = _c1 To Math.Min(_c2, 16384)
                    _sheet.ColWidths(c) = w
                Next
                _sheet.Changed()
            End Set
        End Property

        Friend Sub SetBold(b As Boolean)
            For Each c In EachCell() : c.Bold = b : Next
            _sheet.Changed()
        End Sub
        Friend Function GetBold() As Boolean
            Return TopLeft().Bold
        End Function
        Friend Sub SetSize(s As Double)
            For Each c In EachCell() : c.Size = s : Next
            _sheet.Changed()
        End Sub
        Friend Function GetSize() As Double
            Return TopLeft().Size
        End Function
        Friend Sub SetBorder(style As Integer)
            For Each c In EachCell() : c.Border = style : Next
            _sheet.Changed()
        End Sub
        Friend Function GetBorder() As Integer
            Return TopLeft().Border
        End Function
    End Class

    Public Class Font
        Private ReadOnly _range As Range
        Friend Sub New(r As Range)
            _range = r
        End Sub
        Public Property Bold As Object
            Get
                Return _range.GetBold()
            End Get
            Set(value As Object)
                _range.SetBold(Convert.ToBoolean(value))
            End Set
        End Property
        Public Property Size As Object
            Get
                Return _range.GetSize()
            End Get
            Set(value As Object)
                _range.SetSize(Convert.ToDouble(value))
            End Set
        End Property
    End Class

    Public Class Borders
        Private ReadOnly _range As Range
        Friend Sub New(r As Range)
            _range = r
        End Sub
        ''' <summary>XlLineStyle: 1 (xlContinuous) draws a box round every cell; -4142 none.</summary>
        Public Property LineStyle As Object
            Get
                Return _range.GetBorder()
            End Get
            Set(value As Object)
                _range.SetBorder(Convert.ToInt32(value))
            End Set
        End Property
    End Class

    ''' <summary>The plain window that shows the active sheet.</summary>
    Friend Class SheetWindow
        Inherits Form

        Private ReadOnly _app As Application
        Private ReadOnly _view As New SheetView()

        Public Sub New(app As Application)
            _app = app
            Size = New Size(900, 500)
            StartPosition = FormStartPosition.CenterScreen
            _view.Dock = DockStyle.Fill
            Controls.Add(_view)
            RefreshSheet()
        End Sub

        Public Sub RefreshSheet()
            _view.Sheet = _app.ActiveSheet
            _view.UpdateExtent()
            _view.Invalidate()
        End Sub
    End Class

    Friend Class SheetView
        Inherits ScrollableControl

        Public Sheet As Worksheet
        Private Const HeaderW As Integer = 40
        Private Const HeaderH As Integer = 20

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            AutoScroll = True
        End Sub

        Private Function LastRow() As Integer
            Return If(Sheet Is Nothing, 0, Math.Max(Sheet.LastRow, Sheet.Merges.Select(Function(m) m.Bottom - 1).DefaultIfEmpty(0).Max())) + 3
        End Function
        Private Function LastCol() As Integer
            Return If(Sheet Is Nothing, 0, Math.Max(Sheet.LastColumn, Sheet.Merges.Select(Function(m) m.Right - 1).DefaultIfEmpty(0).Max())) + 2
        End Function

        Private Function ColPx(c As Integer) As Integer
            Return CInt(Sheet.ColumnWidth(c) * 7 + 5)
        End Function
        Private Function RowPx(r As Integer, nC As Integer) As Integer
            Dim maxSize = 11.0
            For c = 1 To nC
                Dim d = Sheet.GetCell(r, c, False)
                If d IsNot Nothing AndAlso d.Size > maxSize Then maxSize = d.Size
            Next
            Return CInt(Math.Max(20, maxSize * 96 / 72 * 1.3 + 2))
        End Function

        Public Sub UpdateExtent()
            If Sheet Is Nothing Then AutoScrollMinSize = Size.Empty : Exit Sub
            Dim w = HeaderW, h = HeaderH
            For c = 1 To LastCol() : w += ColPx(c) : Next
            Dim nC = LastCol()
            For r = 1 To LastRow() : h += RowPx(r, nC) : Next
            AutoScrollMinSize = New Size(w, h)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            g.Clear(Color.White)
            If Sheet Is Nothing Then Exit Sub
            g.TranslateTransform(AutoScrollPosition.X, AutoScrollPosition.Y)
            Dim nR = LastRow(), nC = LastCol()
            Dim xs(nC + 1) As Integer, ys(nR + 1) As Integer
            xs(1) = HeaderW
            For c = 1 To nC : xs(c + 1) = xs(c) + ColPx(c) : Next
            ys(1) = HeaderH
            For r = 1 To nR : ys(r + 1) = ys(r) + RowPx(r, nC) : Next
            Dim headBack = Color.FromArgb(230, 230, 230)
            Using hb As New SolidBrush(headBack), light As New Pen(Color.FromArgb(218, 220, 221))
                ' headers and light gridlines
                g.FillRectangle(hb, 0, 0, xs(nC + 1), HeaderH)
                g.FillRectangle(hb, 0, 0, HeaderW, ys(nR + 1))
                For c = 1 To nC
                    g.DrawLine(light, xs(c + 1) - 1, 0, xs(c + 1) - 1, ys(nR + 1))
                    TextRenderer.DrawText(g, Worksheet.ColumnName(c), Me.Font, New Rectangle(xs(c), 0, xs(c + 1) - xs(c), HeaderH), Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Next
                For r = 1 To nR
                    g.DrawLine(light, 0, ys(r + 1) - 1, xs(nC + 1), ys(r + 1) - 1)
                    TextRenderer.DrawText(g, r.ToString(), Me.Font, New Rectangle(0, ys(r), HeaderW, ys(r + 1) - ys(r)), Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Next
                ' cells
                For r = 1 To nR
                    For c = 1 To nC
                        Dim cellRect = New Rectangle(xs(c), ys(r), xs(c + 1) - xs(c), ys(r + 1) - ys(r))
                        Dim cc = c, rr = r
                        Dim merged = Sheet.Merges.FirstOrDefault(Function(m) m.Contains(cc, rr))
                        If Not merged.IsEmpty Then
                            If merged.X <> c OrElse merged.Y <> r Then Continue For   ' drawn by its top-left cell
                            cellRect = Rectangle.FromLTRB(xs(c), ys(r), xs(merged.Right), ys(merged.Bottom))
                            g.FillRectangle(Brushes.White, cellRect.X, cellRect.Y, cellRect.Width - 1, cellRect.Height - 1)
                        End If
                        Dim d = Sheet.GetCell(r, c, False)
                        If d Is Nothing Then Continue For
                        Dim s = Convert.ToString(d.Value)
                        If s <> "" Then
                            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix
                            Dim isNum = d.Value IsNot Nothing AndAlso Not TypeOf d.Value Is String AndAlso IsNumeric(d.Value)
                            Select Case d.HAlign
                                Case XlHAlign.xlHAlignCenter, 3, 7 : flags = flags Or TextFormatFlags.HorizontalCenter
                                Case XlHAlign.xlHAlignRight, 4 : flags = flags Or TextFormatFlags.Right
                                Case XlHAlign.xlHAlignLeft, 2
                                Case Else : If isNum Then flags = flags Or TextFormatFlags.Right
                            End Select
                            Using f As New System.Drawing.Font("Calibri", CSng(d.Size), If(d.Bold, FontStyle.Bold, FontStyle.Regular))
                                TextRenderer.DrawText(g, s, f, Rectangle.Inflate(cellRect, -2, 0), Color.Black, flags)
                            End Using
                        End If
                        If d.Border = XlLineStyle.xlContinuous Then
                            g.DrawRectangle(Pens.Black, cellRect.X, cellRect.Y, cellRect.Width - 1, cellRect.Height - 1)
                        End If
                    Next
                Next
            End Using
        End Sub
    End Class

End Namespace
