' Small stand-in for the ComponentOne FlexGrid control library, which is not available here.
' Written from the callers in src/: it has only the members those files use. The grid is an
' owner-drawn Control that keeps its own rows, columns, cell values and styles, paints them,
' scrolls, selects with mouse and keyboard, edits cells in place with a TextBox (Boolean cells
' toggle as check boxes), sorts, saves text/CSV/Excel files and prints through a PrintDocument.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    <Flags()> Public Enum SortFlags
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum FileFormatEnum
        TextComma = 0
        TextTab = 1
        TextCustom = 2
        Excel = 3
        Excel2007 = 4
    End Enum

    <Flags()> Public Enum FileFlags
        None = 0
        IncludeFixedCells = 1
        VisibleOnly = 2
    End Enum

    Public Enum AllowSortingEnum
        None = 0
        SingleColumn = 1
    End Enum

    <Flags()> Public Enum PrintGridFlags
        ActualSize = 0
        FitToPageWidth = 1
        FitToPage = 2
        ShowPrintDialog = 16
    End Enum

    Public Enum SelectionModeEnum
        [Default] = 0
        Row = 3
        RowRange = 4
    End Enum

    Public Enum VisualStyle
        Custom = 0
        System = 1
        Office2007Blue = 2
        Office2007Silver = 3
    End Enum

    Public Enum ShowButtonsEnum
        WithFocus = 0
    End Enum

    Public Enum HighLightEnum
        Never = 0
        Always = 1
    End Enum

    Public Enum ShowThemedHeadersEnum
        None = 0
        Rows = 1
        Columns = 2
    End Enum

    Namespace Util.BaseControls
        Public Enum BorderStyleEnum
            None = 0
            FixedSingle = 1
            Fixed3D = 2
            Light3D = 3
        End Enum
    End Namespace

    Public Class RowColEventArgs
        Inherits EventArgs
        Private ReadOnly _row As Integer
        Private ReadOnly _col As Integer
        Public Cancel As Boolean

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

    Public Delegate Sub RowColEventHandler(sender As Object, e As RowColEventArgs)

    ''' <summary>Display attributes for cells; empty values fall back to the grid's own.</summary>
    Public Class CellStyle
        Friend ReadOnly Name As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    ''' <summary>
    ''' The grid's own Normal and Fixed looks are kept outside this collection. A style fetched here
    ''' by any name, including "Normal" or "Fixed", only shows where SetCellStyle assigns it. In the
    ''' real control Styles.Normal and Styles.Fixed belong to the collection, and editing them
    ''' restyles the whole grid.
    ''' </summary>
    Public Class CellStyleCollection
        Private ReadOnly _list As New List(Of CellStyle)

        ''' <summary>Adds a style, or returns the one that already has this name.</summary>
        Public Function Add(name As String) As CellStyle
            For Each s As CellStyle In _list
                If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
            Next
            Dim st As New CellStyle(name)
            _list.Add(st)
            Return st
        End Function
    End Class

    ''' <summary>Block of cells between rows r1, r2 and columns c1, c2.</summary>
    Public Structure CellRange
        Public r1 As Integer
        Public c1 As Integer
        Public r2 As Integer
        Public c2 As Integer

        Friend Sub New(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
            r1 = row1
            c1 = col1
            r2 = row2
            c2 = col2
        End Sub
    End Structure

    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Friend _height As Integer = -1
        Friend ReadOnly _data As New List(Of Object)
        Friend _styles As List(Of CellStyle)

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Height in pixels (the rows' DefaultSize while none was set); 0 hides the row.</summary>
        Public Property Height As Integer
            Get
                ' The getter gives the default height while none was set. The real Row.Height
                ' returns -1 in that case and leaves the displayed size to HeightDisplay.
                Return If(_height < 0, _grid.Rows.DefaultSize, _height)
            End Get
            Set(value As Integer)
                _height = value
                _grid.LayoutChanged()
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return _grid.Rows._list.IndexOf(Me)
            End Get
        End Property

        Friend Function GetValue(col As Integer) As Object
            If col < _data.Count Then Return _data(col)
            Return Nothing
        End Function

        Friend Sub SetValue(col As Integer, value As Object)
            While _data.Count <= col
                _data.Add(Nothing)
            End While
            _data(col) = value
        End Sub

        Friend Function GetStyle(col As Integer) As CellStyle
            If _styles IsNot Nothing AndAlso col < _styles.Count Then Return _styles(col)
            Return Nothing
        End Function

        Friend Sub SetStyle(col As Integer, style As CellStyle)
            If _styles Is Nothing Then _styles = New List(Of CellStyle)
            While _styles.Count <= col
                _styles.Add(Nothing)
            End While
            _styles(col) = style
        End Sub
    End Class

    Public Class Column
        Private ReadOnly _grid As C1FlexGrid
        Private _width As Integer = -1
        Friend Visible As Boolean = True

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        ''' <summary>Width in pixels (the default width while none was set).</summary>
        Public Property Width As Integer
            Get
                ' The getter gives the default width while none was set. The real Column.Width
                ' returns -1 in that case and reports the displayed size through WidthDisplay.
                Return If(_width < 0, ColumnCollection.DefaultSize, _width)
            End Get
            Set(value As Integer)
                _width = value
                _grid.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class RowCollection
        Implements IEnumerable
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly _list As New List(Of Row)
        Private _fixed As Integer = 1
        Private _defaultSize As Integer = -1
        Private _minSize As Integer

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Count As Integer
            Get
                Return _list.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                While _list.Count < value
                    _list.Add(New Row(_grid))
                End While
                If _list.Count > value Then _list.RemoveRange(value, _list.Count - value)
                _fixed = Math.Min(_fixed, value)
                _grid.StructureChanged()
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value)
                If _fixed > _list.Count Then Count = _fixed
                _grid.StructureChanged()
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                If index < 0 OrElse index >= _list.Count Then Throw New IndexOutOfRangeException("Row index " & index & " is out of range.")
                Return _list(index)
            End Get
        End Property

        ''' <summary>Height of rows whose Height is -1.</summary>
        Public Property DefaultSize As Integer
            Get
                Return If(_defaultSize > 0, _defaultSize, _grid.Font.Height + 4)
            End Get
            Set(value As Integer)
                _defaultSize = value
                _grid.LayoutChanged()
            End Set
        End Property

        Public Property MinSize As Integer
            Get
                Return _minSize
            End Get
            Set(value As Integer)
                _minSize = value
                _grid.LayoutChanged()
            End Set
        End Property

        Public Sub Remove(index As Integer)
            Dim unused As Row = Item(index)
            _list.RemoveAt(index)
            If index < _fixed Then _fixed -= 1
            _grid.StructureChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class ColumnCollection
        ''' <summary>
        ''' The default column width is a fixed 75 pixels that cannot be changed here. The real
        ''' column collection has a settable DefaultSize, as the row collection has.
        ''' </summary>
        Friend Const DefaultSize As Integer = 75
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly _list As New List(Of Column)
        Private _fixed As Integer = 1

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Count As Integer
            Get
                Return _list.Count
            End Get
            Set(value As Integer)
                value = Math.Max(0, value)
                While _list.Count < value
                    _list.Add(New Column(_grid))
                End While
                If _list.Count > value Then
                    _list.RemoveRange(value, _list.Count - value)
                    For Each r As Row In _grid.Rows._list
                        If r._data.Count > value Then r._data.RemoveRange(value, r._data.Count - value)
                        If r._styles IsNot Nothing AndAlso r._styles.Count > value Then r._styles.RemoveRange(value, r._styles.Count - value)
                    Next
                End If
                _fixed = Math.Min(_fixed, value)
                _grid.StructureChanged()
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value)
                If _fixed > _list.Count Then Count = _fixed
                _grid.StructureChanged()
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                If index < 0 OrElse index >= _list.Count Then Throw New IndexOutOfRangeException("Column index " & index & " is out of range.")
                Return _list(index)
            End Get
        End Property
    End Class

    ''' <summary>Printing settings and the PrintDocument that renders the grid, page by page.</summary>
    Public Class GridPrinter
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _doc As New PrintDocument()
        Public Property HeaderFont As Font = New Font("Arial", 10, FontStyle.Bold)
        Public Property FooterFont As Font = New Font("Arial", 8)
        Friend Header As String = ""
        Friend Footer As String = ""
        Friend Flags As PrintGridFlags = PrintGridFlags.FitToPageWidth
        Private _pages As List(Of Integer)
        Private _page As Integer
        Private _scale As Single

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
            AddHandler _doc.BeginPrint, Sub(s, e)
                                            _pages = Nothing
                                            _page = 0
                                        End Sub
            AddHandler _doc.PrintPage, AddressOf PrintPage
        End Sub

        Public ReadOnly Property PrintDocument As PrintDocument
            Get
                Return _doc
            End Get
        End Property

        Private Function Lines(fixedRows As Boolean) As List(Of Integer)
            Dim list As New List(Of Integer)
            For r As Integer = If(fixedRows, 0, _grid.Rows.Fixed) To If(fixedRows, _grid.Rows.Fixed, _grid.Rows.Count) - 1
                If _grid.RowHeight(r) > 0 Then list.Add(r)
            Next
            Return list
        End Function

        ''' <summary>Works out the scale and the index of the first data row on each page.</summary>
        Private Sub Paginate(area As RectangleF, rows As List(Of Integer), fixedH As Single)
            Dim totalW As Single = 0
            For c As Integer = 0 To _grid.Cols.Count - 1
                totalW += _grid.ColWidth(c)
            Next
            Dim dataH As Single = 0
            For Each r As Integer In rows
                dataH += _grid.RowHeight(r)
            Next
            ' the grid is only ever shrunk: to the page width, and with FitToPage to the page height too
            _scale = 1
            If totalW > area.Width Then _scale = area.Width / totalW
            If (Flags And PrintGridFlags.FitToPage) <> 0 AndAlso fixedH + dataH > area.Height Then _scale = Math.Min(_scale, area.Height / (fixedH + dataH))
            _pages = New List(Of Integer) From {0}
            Dim y As Single = fixedH * _scale
            For i As Integer = 0 To rows.Count - 1
                Dim h As Single = _grid.RowHeight(rows(i)) * _scale
                If y + h > area.Height AndAlso i > _pages(_pages.Count - 1) Then
                    _pages.Add(i)
                    y = fixedH * _scale
                End If
                y += h
            Next
        End Sub

        ''' <summary>Draws "left[tab]center[tab]right" text ({0} page, {1} page count) inside a band.</summary>
        Private Sub DrawBand(g As Graphics, template As String, font As Font, band As RectangleF)
            Dim s As String = template
            Try
                s = String.Format(template, _page + 1, _pages.Count)
            Catch ex As FormatException
            End Try
            Dim parts() As String = s.Split(ControlChars.Tab)
            For i As Integer = 0 To Math.Min(parts.Length, 3) - 1
                Using sf As New StringFormat()
                    sf.Alignment = CType(If(parts.Length = 1, 0, i), StringAlignment)
                    sf.LineAlignment = StringAlignment.Center
                    g.DrawString(parts(i), font, Brushes.Black, band, sf)
                End Using
            Next
        End Sub

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g As Graphics = e.Graphics
            Dim m As RectangleF = e.MarginBounds
            Dim headH As Single = If(Header.Length = 0, 0, HeaderFont.GetHeight(g) + 8)
            Dim footH As Single = If(Footer.Length = 0, 0, FooterFont.GetHeight(g) + 8)
            Dim area As New RectangleF(m.Left, m.Top + headH, m.Width, m.Height - headH - footH)
            Dim fixedRows As List(Of Integer) = Lines(True)
            Dim rows As List(Of Integer) = Lines(False)
            Dim fixedH As Single = 0
            For Each r As Integer In fixedRows
                fixedH += _grid.RowHeight(r)
            Next
            If _pages Is Nothing Then Paginate(area, rows, fixedH)
            If headH > 0 Then DrawBand(g, Header, HeaderFont, New RectangleF(m.Left, m.Top, m.Width, headH))
            If footH > 0 Then DrawBand(g, Footer, FooterFont, New RectangleF(m.Left, m.Bottom - footH, m.Width, footH))

            ' fixed rows repeat at the top of every page
            Dim last As Integer = If(_page + 1 < _pages.Count, _pages(_page + 1), rows.Count) - 1
            For i As Integer = _pages(_page) To last
                fixedRows.Add(rows(i))
            Next
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(area.Left, area.Top)
            g.ScaleTransform(_scale, _scale)
            Dim y As Integer = 0
            For Each r As Integer In fixedRows
                Dim x As Integer = 0
                For c As Integer = 0 To _grid.Cols.Count - 1
                    Dim w As Integer = _grid.ColWidth(c)
                    If w > 0 Then _grid.DrawCell(g, r, c, New Rectangle(x, y, w, _grid.RowHeight(r)), True)
                    x += w
                Next
                y += _grid.RowHeight(r)
            Next
            g.Restore(state)

            _page += 1
            e.HasMorePages = _page < _pages.Count
            If Not e.HasMorePages Then _pages = Nothing
        End Sub
    End Class

    ''' <summary>Owner-drawn grid of rows and columns; the first Rows.Fixed rows and Cols.Fixed columns are headers.</summary>
    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event AfterEdit As RowColEventHandler
        Public Event BeforeEdit As RowColEventHandler
        Public Event StartEdit As RowColEventHandler
        Public Event RowColChange As EventHandler

        Private Const ColSep As Char = ControlChars.Tab
        Private Const RowSep As Char = ControlChars.Lf
        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _styles As New CellStyleCollection()
        Private ReadOnly _normal As New CellStyle("Normal")
        Private ReadOnly _fixedStyle As New CellStyle("Fixed")
        Private _printer As GridPrinter
        Private _buffer As Bitmap
        Private ReadOnly _vs As New VScrollBar()
        Private ReadOnly _hs As New HScrollBar()
        Private ReadOnly _editor As New TextBox()
        Private _editRow As Integer = -1
        Private _editCol As Integer = -1

        Private _row As Integer = -1
        Private _col As Integer = -1
        Private _rowSel As Integer = -1
        Private _colSel As Integer = -1
        Private _topRow As Integer
        Private _scrollX As Integer
        Private _fixedW As Integer
        Private _fixedH As Integer
        Private _mouseRow As Integer = -1
        Private _mouseCol As Integer = -1
        Private _redraw As Boolean = True
        Private _initializing As Boolean
        Private _layoutDirty As Boolean = True
        Private _inLayout As Boolean
        Private _dragSelect As Boolean
        Private _resizeCol As Integer = -1
        Private _resizeX As Integer
        Private _resizeW As Integer
        Private _headerDownCol As Integer = -1
        Private _sortCol As Integer = -1
        Private _sortDesc As Boolean
        Private _allowEditing As Boolean = True
        Private _borderStyle As Util.BaseControls.BorderStyleEnum = Util.BaseControls.BorderStyleEnum.Fixed3D
        Private _selectionMode As SelectionModeEnum = SelectionModeEnum.Default
        Private _highLight As HighLightEnum = HighLightEnum.Always
        Private _columnInfo As String = ""

        Public Property AllowSorting As AllowSortingEnum = AllowSortingEnum.SingleColumn
        ''' <summary>When True, Ctrl+C / Ctrl+Insert copy the selection, Ctrl+V pastes and Delete clears it.</summary>
        Public Property AutoClipboard As Boolean
        ''' <summary>
        ''' Only stored: the text is never parsed, so style definitions in it change nothing here.
        ''' The real StyleInfo setter applies them to the grid's styles.
        ''' </summary>
        Public Property StyleInfo As String = ""
        ''' <summary>
        ''' Stored but never read in this stub, so no cell buttons are ever drawn.
        ''' </summary>
        Public Property ShowButtons As ShowButtonsEnum = ShowButtonsEnum.WithFocus
        ''' <summary>
        ''' Never read here, so no sort glyph appears in the header after a sort. The real control
        ''' draws one.
        ''' </summary>
        Public Property ShowSort As Boolean = True
        ''' <summary>
        ''' Never read here; headers always use the plain fixed colours.
        ''' </summary>
        Public Property ShowThemedHeaders As ShowThemedHeadersEnum = ShowThemedHeadersEnum.None
        ''' <summary>
        ''' Never read here, so choosing an Office2007 style leaves the look unchanged. The real
        ''' control repaints with that theme.
        ''' </summary>
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom

        Public Sub New()
            ' painted through an own bitmap: Mono's double buffer crashes in its finalizer at exit
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            _rows = New RowCollection(Me)
            _cols = New ColumnCollection(Me)
            _fixedStyle.BackColor = SystemColors.Control
            _fixedStyle.ForeColor = SystemColors.ControlText
            BackColor = SystemColors.Window
            ForeColor = SystemColors.WindowText
            _rows.Count = 50
            _cols.Count = 10
            _row = 1 : _col = 1 : _rowSel = 1 : _colSel = 1 : _topRow = 1
            AddHandler _vs.ValueChanged, Sub(s, e) Scrolled(_rows.Fixed + _vs.Value, _scrollX)
            AddHandler _hs.ValueChanged, Sub(s, e) Scrolled(_topRow, _hs.Value)
            For Each sb As ScrollBar In New ScrollBar() {_vs, _hs}
                sb.Visible = False
                sb.TabStop = False
                Controls.Add(sb)
            Next
            _editor.Visible = False
            _editor.BorderStyle = System.Windows.Forms.BorderStyle.None
            AddHandler _editor.KeyDown, AddressOf EditorKeyDown
            AddHandler _editor.Leave, Sub(s, e) FinishEditing(False)
            Controls.Add(_editor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            LayoutChanged()
        End Sub

        ' ---------------------------------------------------------------- contents

        Public ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Return _rows(row).GetValue(CheckCol(col))
            End Get
            Set(value As Object)
                _rows(row).SetValue(CheckCol(col), value)
                Repaint()
            End Set
        End Property

        Private Function CheckCol(col As Integer) As Integer
            If col < 0 OrElse col >= _cols.Count Then Throw New IndexOutOfRangeException("Column index " & col & " is out of range.")
            Return col
        End Function

        ''' <summary>
        ''' Column layout the designer writes: "count,fixed,...,Columns:0{Width:80;Caption:"x";Visible:False;}[tab]1{...}".
        ''' Sets the column count (at least one column is kept), the fixed columns, and each column's
        ''' width, visibility and caption (the text of its cell in row 0).
        ''' </summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = If(value, "")
                Dim p As Integer = _columnInfo.IndexOf("Columns:", StringComparison.Ordinal)
                Dim head() As String = If(p >= 0, _columnInfo.Substring(0, p), _columnInfo).Split(","c)
                Dim n As Integer
                ' A lone number (no comma, no "Columns:") is not a column layout.
                If p < 0 AndAlso head.Length < 2 Then Return
                If head.Length > 0 AndAlso Integer.TryParse(head(0).Trim(), n) Then _cols.Count = Math.Max(1, n)
                If head.Length > 1 AndAlso Integer.TryParse(head(1).Trim(), n) Then _cols.Fixed = n
                If p < 0 Then Return
                For Each part As String In _columnInfo.Substring(p + 8).Split(ControlChars.Tab)
                    Dim b As Integer = part.IndexOf("{"c)
                    Dim idx As Integer
                    If b < 0 OrElse Not Integer.TryParse(part.Substring(0, b).Trim(), idx) OrElse idx < 0 Then Continue For
                    If idx >= _cols.Count Then _cols.Count = idx + 1
                    For Each prop As String In part.Substring(b + 1).TrimEnd("}"c, " "c).Split(";"c)
                        Dim k As Integer = prop.IndexOf(":"c)
                        If k <= 0 Then Continue For
                        Dim v As String = prop.Substring(k + 1).Trim().Trim(""""c)
                        ' Keys other than Width, Visible and Caption, such as Name or DataType,
                        ' fall through and are ignored here. The real ColumnInfo setter applies
                        ' them to the column.
                        Select Case prop.Substring(0, k).Trim()
                            Case "Width"
                                If Integer.TryParse(v, n) Then _cols(idx).Width = n
                            Case "Visible"
                                _cols(idx).Visible = Not v.Equals("False", StringComparison.OrdinalIgnoreCase)
                                LayoutChanged()
                            Case "Caption"
                                If _rows.Count > 0 Then _rows(0).SetValue(idx, v)
                        End Select
                    Next
                Next
            End Set
        End Property

        ''' <summary>Appends a row whose cells are the text split on tabs.</summary>
        Public Function AddItem(item As String) As Row
            Dim parts() As String = If(item, "").Split(ColSep)
            ' Unlike the original, columns are added when the text has more fields than the grid.
            If parts.Length > _cols.Count Then _cols.Count = parts.Length
            Dim r As New Row(Me)
            For c As Integer = 0 To parts.Length - 1
                r.SetValue(c, parts(c))
            Next
            _rows._list.Add(r)
            StructureChanged()
            Return r
        End Function

        ''' <summary>Removes the last row (when it is not a fixed row).</summary>
        Public Sub RemoveItem()
            If _rows.Count > _rows.Fixed Then _rows.Remove(_rows.Count - 1)
        End Sub

        Public Sub RemoveItem(index As Integer)
            _rows.Remove(index)
        End Sub

        Public Function GetCellRange(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As CellRange
            Return New CellRange(row1, col1, row2, col2)
        End Function

        Public Sub SetCellStyle(row As Integer, col As Integer, style As CellStyle)
            _rows(row).SetStyle(CheckCol(col), style)
            Repaint()
        End Sub

        ' ---------------------------------------------------------------- selection

        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                SelectCells(value, _col, value, _col, True)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                SelectCells(_row, value, _row, value, True)
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return _rowSel
            End Get
            Set(value As Integer)
                SelectCells(_row, _col, value, _colSel, False)
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return _colSel
            End Get
            Set(value As Integer)
                SelectCells(_row, _col, _rowSel, value, False)
            End Set
        End Property

        Private ReadOnly Property RowMode As Boolean
            Get
                Return _selectionMode = SelectionModeEnum.Row OrElse _selectionMode = SelectionModeEnum.RowRange
            End Get
        End Property

        ''' <summary>The selected block, normalized; whole rows in the row selection modes.</summary>
        Public ReadOnly Property Selection As CellRange
            Get
                If RowMode Then Return New CellRange(Math.Min(_row, _rowSel), _cols.Fixed, Math.Max(_row, _rowSel), _cols.Count - 1)
                Return New CellRange(Math.Min(_row, _rowSel), Math.Min(_col, _colSel), Math.Max(_row, _rowSel), Math.Max(_col, _colSel))
            End Get
        End Property

        Private Sub SelectCells(row As Integer, col As Integer, rowSel As Integer, colSel As Integer, show As Boolean)
            row = Math.Max(-1, Math.Min(row, _rows.Count - 1))
            rowSel = Math.Max(-1, Math.Min(rowSel, _rows.Count - 1))
            col = Math.Max(-1, Math.Min(col, _cols.Count - 1))
            colSel = Math.Max(-1, Math.Min(colSel, _cols.Count - 1))
            If _selectionMode = SelectionModeEnum.Row Then
                rowSel = row
                colSel = col
            End If
            Dim moved As Boolean = row <> _row OrElse col <> _col
            If moved Then FinishEditing(False)
            _row = row : _col = col : _rowSel = rowSel : _colSel = colSel
            If show AndAlso _row >= 0 Then ShowCell(_row, _col)
            Invalidate()
            If moved Then RaiseEvent RowColChange(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Selected cells as text: columns split by tabs, rows by line feeds.</summary>
        Public ReadOnly Property Clip As String
            Get
                Dim sel As CellRange = Selection
                If sel.r1 < 0 OrElse sel.c1 < 0 Then Return ""
                Dim sb As New StringBuilder()
                For r As Integer = sel.r1 To sel.r2
                    If r > sel.r1 Then sb.Append(RowSep)
                    For c As Integer = sel.c1 To sel.c2
                        If c > sel.c1 Then sb.Append(ColSep)
                        sb.Append(CellText(r, c))
                    Next
                Next
                Return sb.ToString()
            End Get
        End Property

        Public Property TopRow As Integer
            Get
                Return If(_rows.Count <= _rows.Fixed, -1, _topRow)
            End Get
            Set(value As Integer)
                _topRow = Math.Max(_rows.Fixed, Math.Min(value, _rows.Count - 1))
                LayoutChanged()
            End Set
        End Property

        ''' <summary>First scrollable column at the left edge.</summary>
        Public Property LeftCol As Integer
            Get
                Dim x As Integer = 0
                For c As Integer = _cols.Fixed To _cols.Count - 1
                    x += ColWidth(c)
                    If x > _scrollX Then Return c
                Next
                Return _cols.Fixed
            End Get
            Set(value As Integer)
                _scrollX = 0
                For c As Integer = _cols.Fixed To Math.Min(value, _cols.Count) - 1
                    _scrollX += ColWidth(c)
                Next
                LayoutChanged()
            End Set
        End Property

        ''' <summary>Row under the mouse (-1 when none).</summary>
        Public ReadOnly Property MouseRow As Integer
            Get
                Return _mouseRow
            End Get
        End Property

        ' ---------------------------------------------------------------- appearance and behaviour

        Public Property AllowEditing As Boolean
            Get
                Return _allowEditing
            End Get
            Set(value As Boolean)
                _allowEditing = value
                If Not value Then FinishEditing(True)
            End Set
        End Property

        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
            Get
                Return _borderStyle
            End Get
            Set(value As Util.BaseControls.BorderStyleEnum)
                _borderStyle = value
                LayoutChanged()
            End Set
        End Property

        Public Property SelectionMode As SelectionModeEnum
            Get
                Return _selectionMode
            End Get
            Set(value As SelectionModeEnum)
                _selectionMode = value
                Invalidate()
            End Set
        End Property

        Public Property HighLight As HighLightEnum
            Get
                Return _highLight
            End Get
            Set(value As HighLightEnum)
                _highLight = value
                Invalidate()
            End Set
        End Property

        ''' <summary>While False the grid neither paints nor recomputes its scroll bars.</summary>
        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                _redraw = value
                If value Then LayoutChanged()
            End Set
        End Property

        Public ReadOnly Property PrintParameters As GridPrinter
            Get
                If _printer Is Nothing Then _printer = New GridPrinter(Me)
                Return _printer
            End Get
        End Property

        ' ---------------------------------------------------------------- sorting

        Public Sub Sort(flags As SortFlags, col As Integer)
            Sort(flags, col, col)
        End Sub

        Public Sub Sort(flags As SortFlags, col1 As Integer, col2 As Integer)
            Sort(flags, New CellRange(_rows.Fixed, col1, _rows.Count - 1, col2))
        End Sub

        ''' <summary>Sorts the range's rows on its columns, first column first; equal rows keep their order.</summary>
        Public Sub Sort(flags As SortFlags, rg As CellRange)
            Dim r1 As Integer = Math.Max(0, Math.Min(rg.r1, rg.r2)), r2 As Integer = Math.Min(Math.Max(rg.r1, rg.r2), _rows.Count - 1)
            Dim c1 As Integer = Math.Min(rg.c1, rg.c2), c2 As Integer = Math.Max(rg.c1, rg.c2)
            If r2 <= r1 Then Return
            FinishEditing(False)
            Dim sign As Integer = If((flags And SortFlags.Descending) <> 0, -1, 1)
            Dim keyed = _rows._list.GetRange(r1, r2 - r1 + 1).Select(Function(r, i) New With {.Row = r, .Pos = i}).ToList()
            ' List.Sort is not stable, so ties fall back to the original position
            keyed.Sort(Function(a, b)
                           For c As Integer = c1 To c2
                               Dim res As Integer = CompareValues(a.Row.GetValue(c), b.Row.GetValue(c))
                               If res <> 0 Then Return sign * res
                           Next
                           Return a.Pos.CompareTo(b.Pos)
                       End Function)
            For i As Integer = 0 To keyed.Count - 1
                _rows._list(r1 + i) = keyed(i).Row
            Next
            Repaint()
        End Sub

        Private Shared Function IsNumber(v As Object) As Boolean
            Return TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
                   TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal
        End Function

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim aNull As Boolean = a Is Nothing OrElse TypeOf a Is DBNull
            Dim bNull As Boolean = b Is Nothing OrElse TypeOf b Is DBNull
            If aNull OrElse bNull Then Return If(aNull, 0, 1) - If(bNull, 0, 1)
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
            Return String.Compare(CStr(a), CStr(b), False, CultureInfo.CurrentCulture)
        End Function

        ' ---------------------------------------------------------------- files

        ''' <summary>
        ''' Writes the grid to a file: TextComma as CSV, TextTab and TextCustom with tabs, Excel as an
        ''' Excel 2003 XML workbook (an .xlsx workbook when the name ends in .xlsx) and Excel2007 as .xlsx.
        ''' </summary>
        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            FinishEditing(False)
            Dim rows As New List(Of Integer), cols As New List(Of Integer)
            Dim visibleOnly As Boolean = (flags And FileFlags.VisibleOnly) <> 0
            Dim fixedToo As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
            For r As Integer = If(fixedToo, 0, _rows.Fixed) To _rows.Count - 1
                If Not visibleOnly OrElse RowHeight(r) > 0 Then rows.Add(r)
            Next
            For c As Integer = If(fixedToo, 0, _cols.Fixed) To _cols.Count - 1
                If Not visibleOnly OrElse ColWidth(c) > 0 Then cols.Add(c)
            Next
            If format = FileFormatEnum.Excel2007 OrElse (format = FileFormatEnum.Excel AndAlso fileName.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase)) Then
                SaveXlsx(fileName, rows, cols)
            ElseIf format = FileFormatEnum.Excel Then
                SaveSpreadsheetMl(fileName, rows, cols)
            Else
                ' TextCustom is written with tabs here. The real control separates TextCustom
                ' fields with the grid's ClipSeparators, which this stub does not have.
                Dim sep As String = If(format = FileFormatEnum.TextComma, ",", ColSep.ToString())
                Dim sb As New StringBuilder()
                For Each r As Integer In rows
                    For i As Integer = 0 To cols.Count - 1
                        Dim s As String = CellText(r, cols(i))
                        If format = FileFormatEnum.TextComma AndAlso s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
                            s = """" & s.Replace("""", """""") & """"
                        End If
                        sb.Append(If(i > 0, sep, "")).Append(s)
                    Next
                    sb.Append(ControlChars.CrLf)
                Next
                File.WriteAllText(fileName, sb.ToString(), Encoding.UTF8)
            End If
        End Sub

        Private Function CellText(r As Integer, c As Integer) As String
            Dim v As Object = _rows(r).GetValue(c)
            Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", CStr(v))
        End Function

        Private Shared Function Xml(s As String) As String
            Return System.Security.SecurityElement.Escape(s)
        End Function

        Private Sub SaveSpreadsheetMl(fileName As String, rows As List(Of Integer), cols As List(Of Integer))
            Dim sb As New StringBuilder()
            sb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?><?mso-application progid=""Excel.Sheet""?>")
            sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            sb.AppendLine("<Styles><Style ss:ID=""d""><NumberFormat ss:Format=""Short Date""/></Style></Styles><Worksheet ss:Name=""Sheet1""><Table>")
            For Each r As Integer In rows
                sb.Append("<Row>")
                For Each c As Integer In cols
                    Dim v As Object = _rows(r).GetValue(c)
                    If v Is Nothing OrElse TypeOf v Is DBNull Then
                        sb.Append("<Cell/>")
                    ElseIf IsNumber(v) Then
                        sb.Append("<Cell><Data ss:Type=""Number"">" & Convert.ToString(v, CultureInfo.InvariantCulture) & "</Data></Cell>")
                    ElseIf TypeOf v Is Date Then
                        sb.Append("<Cell ss:StyleID=""d""><Data ss:Type=""DateTime"">" & CDate(v).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture) & "</Data></Cell>")
                    Else
                        sb.Append("<Cell><Data ss:Type=""String"">" & Xml(CStr(v)) & "</Data></Cell>")
                    End If
                Next
                sb.AppendLine("</Row>")
            Next
            sb.AppendLine("</Table></Worksheet></Workbook>")
            File.WriteAllText(fileName, sb.ToString(), New UTF8Encoding(False))
        End Sub

        ''' <summary>Minimal Office Open XML workbook, zipped with System.IO.Compression (loaded late-bound).</summary>
        Private Sub SaveXlsx(fileName As String, rows As List(Of Integer), cols As List(Of Integer))
            Const Head As String = "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>"
            Const Ns As String = "http://schemas.openxmlformats.org/"
            Dim sheet As New StringBuilder(Head & "<worksheet xmlns=""" & Ns & "spreadsheetml/2006/main""><sheetData>")
            For Each r As Integer In rows
                sheet.Append("<row>")
                For Each c As Integer In cols
                    Dim v As Object = _rows(r).GetValue(c)
                    If v Is Nothing OrElse TypeOf v Is DBNull Then
                        sheet.Append("<c/>")
                    ElseIf IsNumber(v) Then
                        sheet.Append("<c><v>" & Convert.ToString(v, CultureInfo.InvariantCulture) & "</v></c>")
                    Else
                        sheet.Append("<c t=""inlineStr""><is><t xml:space=""preserve"">" & Xml(CStr(v)) & "</t></is></c>")
                    End If
                Next
                sheet.Append("</row>")
            Next
            sheet.Append("</sheetData></worksheet>")
            Dim rel As String = "<Relationship Id=""rId1"" Type=""" & Ns & "officeDocument/2006/relationships/"
            Dim parts As New Dictionary(Of String, String) From {
                {"[Content_Types].xml", Head & "<Types xmlns=""" & Ns & "package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
                {"_rels/.rels", Head & "<Relationships xmlns=""" & Ns & "package/2006/relationships"">" & rel & "officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
                {"xl/workbook.xml", Head & "<workbook xmlns=""" & Ns & "spreadsheetml/2006/main"" xmlns:r=""" & Ns & "officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
                {"xl/_rels/workbook.xml.rels", Head & "<Relationships xmlns=""" & Ns & "package/2006/relationships"">" & rel & "worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
                {"xl/worksheets/sheet1.xml", sheet.ToString()}}
            Dim zipType As Type = Type.GetType("System.IO.Compression.ZipArchive, System.IO.Compression, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089", True)
            Dim mode As Object = [Enum].ToObject(zipType.Assembly.GetType("System.IO.Compression.ZipArchiveMode", True), 1) ' Create
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Using zip As IDisposable = CType(Activator.CreateInstance(zipType, fs, mode), IDisposable)
                    For Each kv As KeyValuePair(Of String, String) In parts
                        Dim entry As Object = CType(zip, Object).CreateEntry(kv.Key)
                        Using s As Stream = CType(entry.Open(), Stream)
                            Dim bytes() As Byte = New UTF8Encoding(False).GetBytes(kv.Value)
                            s.Write(bytes, 0, bytes.Length)
                        End Using
                    Next
                End Using
            End Using
        End Sub

        ' ---------------------------------------------------------------- printing

        ''' <summary>
        ''' Prints through PrintParameters.PrintDocument, after a PrintDialog when the flags ask. Header and
        ''' footer are "left[tab]center[tab]right" texts where {0} is the page number and {1} the page count.
        ''' </summary>
        Public Sub PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String)
            FinishEditing(False)
            Dim p As GridPrinter = PrintParameters
            p.PrintDocument.DocumentName = If(docName, "")
            p.Header = If(header, "")
            p.Footer = If(footer, "")
            p.Flags = flags
            If (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
                Using dlg As New PrintDialog()
                    dlg.Document = p.PrintDocument
                    dlg.UseEXDialog = True
                    ' A cancelled dialog just returns here. The real PrintGrid is a function that
                    ' gives False in that case; this Sub cannot pass that result back.
                    If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                End Using
            End If
            p.PrintDocument.Print()
        End Sub

        ' ---------------------------------------------------------------- layout

        Friend Function RowHeight(r As Integer) As Integer
            Dim h As Integer = _rows._list(r)._height
            If h < 0 Then h = _rows.DefaultSize
            Return If(h > 0, Math.Max(h, _rows.MinSize), 0)
        End Function

        Friend Function ColWidth(c As Integer) As Integer
            Dim col As Column = _cols._list(c)
            Return If(col.Visible, Math.Max(0, col.Width), 0)
        End Function

        Private Sub Repaint()
            If _redraw AndAlso Not _initializing Then Invalidate()
        End Sub

        Friend Sub LayoutChanged()
            _layoutDirty = True
            Repaint()
        End Sub

        ''' <summary>After rows or columns change: keep the cursor inside the grid.</summary>
        Friend Sub StructureChanged()
            If _row >= _rows.Count OrElse _rowSel >= _rows.Count OrElse _col >= _cols.Count OrElse _colSel >= _cols.Count Then
                FinishEditing(True)
                _row = Math.Min(_row, _rows.Count - 1)
                _rowSel = Math.Min(_rowSel, _rows.Count - 1)
                _col = Math.Min(_col, _cols.Count - 1)
                _colSel = Math.Min(_colSel, _cols.Count - 1)
                If _row < _rows.Fixed Then
                    _row = -1
                    _rowSel = -1
                End If
            End If
            LayoutChanged()
        End Sub

        Private Function BorderWidth() As Integer
            Return Math.Min(2, CInt(_borderStyle))
        End Function

        ''' <summary>Cell area: inside the border and without the scroll bars.</summary>
        Private Function CellArea() As Rectangle
            Dim rc As Rectangle = Rectangle.Inflate(ClientRectangle, -BorderWidth(), -BorderWidth())
            If _vs.Visible Then rc.Width -= _vs.Width
            If _hs.Visible Then rc.Height -= _hs.Height
            Return rc
        End Function

        ''' <summary>Works out the fixed band sizes and which scroll bars are needed, and clamps the scroll position.</summary>
        Private Sub EnsureLayout()
            If Not _layoutDirty Then Return
            _layoutDirty = False
            _fixedW = 0
            For c As Integer = 0 To _cols.Fixed - 1
                _fixedW += ColWidth(c)
            Next
            _fixedH = 0
            For r As Integer = 0 To _rows.Fixed - 1
                _fixedH += RowHeight(r)
            Next
            Dim totalW As Integer = 0, totalH As Integer = 0
            For c As Integer = _cols.Fixed To _cols.Count - 1
                totalW += ColWidth(c)
            Next
            For r As Integer = _rows.Fixed To _rows.Count - 1
                totalH += RowHeight(r)
            Next
            Dim outer As Rectangle = Rectangle.Inflate(ClientRectangle, -BorderWidth(), -BorderWidth())
            Dim vsw As Integer = SystemInformation.VerticalScrollBarWidth
            Dim hsh As Integer = SystemInformation.HorizontalScrollBarHeight
            Dim needV As Boolean = False, needH As Boolean = False
            For pass As Integer = 1 To 2
                needH = totalW > outer.Width - _fixedW - If(needV, vsw, 0)
                needV = totalH > outer.Height - _fixedH - If(needH, hsh, 0)
            Next
            If outer.Width <= vsw OrElse outer.Height <= hsh Then
                needV = False
                needH = False
            End If
            Dim availW As Integer = Math.Max(1, outer.Width - _fixedW - If(needV, vsw, 0))
            Dim availH As Integer = Math.Max(1, outer.Height - _fixedH - If(needH, hsh, 0))

            _inLayout = True
            If needV Then
                ' the rows that fit on the last page decide how far down the grid can scroll
                Dim fit As Integer = 0, h As Integer = 0
                For r As Integer = _rows.Count - 1 To _rows.Fixed Step -1
                    h += RowHeight(r)
                    If h > availH Then Exit For
                    fit += 1
                Next
                fit = Math.Max(1, fit)
                _topRow = Math.Max(_rows.Fixed, Math.Min(_topRow, _rows.Count - fit))
                _vs.SetBounds(outer.Right - vsw, outer.Top, vsw, outer.Height - If(needH, hsh, 0))
                _vs.Maximum = _rows.Count - _rows.Fixed - 1
                _vs.LargeChange = fit
                _vs.Value = _topRow - _rows.Fixed
            Else
                _topRow = _rows.Fixed
            End If
            If needH Then
                _scrollX = Math.Max(0, Math.Min(_scrollX, totalW - availW))
                _hs.SetBounds(outer.Left, outer.Bottom - hsh, outer.Width - If(needV, vsw, 0), hsh)
                _hs.Maximum = totalW - 1
                _hs.LargeChange = availW
                _hs.SmallChange = 20
                _hs.Value = _scrollX
            Else
                _scrollX = 0
            End If
            _vs.Visible = needV
            _hs.Visible = needH
            _inLayout = False
        End Sub

        ''' <summary>Cell bounds in client coordinates (rows above TopRow get negative positions).</summary>
        Private Function CellBounds(r As Integer, c As Integer) As Rectangle
            EnsureLayout()
            Dim area As Rectangle = CellArea()
            Dim x As Integer = area.Left + If(c < _cols.Fixed, 0, _fixedW - _scrollX)
            For i As Integer = If(c < _cols.Fixed, 0, _cols.Fixed) To c - 1
                x += ColWidth(i)
            Next
            Dim y As Integer = area.Top + If(r < _rows.Fixed, 0, _fixedH)
            If r < _rows.Fixed Then
                For i As Integer = 0 To r - 1
                    y += RowHeight(i)
                Next
            ElseIf r >= _topRow Then
                For i As Integer = _topRow To r - 1
                    y += RowHeight(i)
                    If y > area.Bottom Then Exit For
                Next
            Else
                For i As Integer = r To _topRow - 1
                    y -= RowHeight(i)
                Next
            End If
            Return New Rectangle(x, y, ColWidth(c), RowHeight(r))
        End Function

        Private Sub HitTest(x As Integer, y As Integer, ByRef row As Integer, ByRef col As Integer)
            EnsureLayout()
            row = -1
            col = -1
            Dim area As Rectangle = CellArea()
            If Not area.Contains(x, y) Then Return
            Dim cx As Integer = area.Left
            For c As Integer = 0 To _cols.Count - 1
                If c = _cols.Fixed Then
                    If x < area.Left + _fixedW Then Exit For
                    cx = area.Left + _fixedW - _scrollX
                End If
                Dim w As Integer = ColWidth(c)
                If x >= cx AndAlso x < cx + w Then
                    col = c
                    Exit For
                End If
                cx += w
            Next
            Dim cy As Integer = area.Top
            For r As Integer = 0 To _rows.Count - 1
                If r = _rows.Fixed Then
                    cy = area.Top + _fixedH
                    r = _topRow
                    If r >= _rows.Count Then Exit For
                End If
                Dim h As Integer = RowHeight(r)
                If y >= cy AndAlso y < cy + h Then
                    row = r
                    Exit For
                End If
                cy += h
                If cy > area.Bottom Then Exit For
            Next
            If row < 0 OrElse col < 0 Then
                row = -1
                col = -1
            End If
        End Sub

        ''' <summary>Scrolls so the cell is in view.</summary>
        Private Sub ShowCell(row As Integer, col As Integer)
            EnsureLayout()
            Dim area As Rectangle = CellArea()
            If row >= _rows.Fixed Then
                If row < _topRow Then
                    _topRow = row
                Else
                    ' lowest top row that still shows this row in full
                    Dim h As Integer = 0, first As Integer = row
                    For r As Integer = row To _rows.Fixed Step -1
                        h += RowHeight(r)
                        If h > area.Height - _fixedH Then Exit For
                        first = r
                    Next
                    _topRow = Math.Max(_topRow, first)
                End If
            End If
            If col >= _cols.Fixed Then
                Dim x As Integer = 0
                For c As Integer = _cols.Fixed To col - 1
                    x += ColWidth(c)
                Next
                Dim availW As Integer = area.Width - _fixedW
                If x < _scrollX Then
                    _scrollX = x
                ElseIf x + ColWidth(col) > _scrollX + availW Then
                    _scrollX = Math.Min(x, x + ColWidth(col) - availW)
                End If
            End If
            LayoutChanged()
        End Sub

        Private Sub Scrolled(top As Integer, x As Integer)
            If _inLayout Then Return
            _topRow = top
            _scrollX = x
            FinishEditing(False)
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            FinishEditing(False)
            LayoutChanged()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            LayoutChanged()
        End Sub

        ' ---------------------------------------------------------------- painting

        ''' <summary>Cell style first, then the fixed or normal look of the grid.</summary>
        Private Sub ResolveStyle(r As Integer, c As Integer, ByRef back As Color, ByRef fore As Color, ByRef font As Font)
            Dim s As CellStyle = _rows(r).GetStyle(c)
            Dim baseStyle As CellStyle = If(r < _rows.Fixed OrElse c < _cols.Fixed, _fixedStyle, _normal)
            back = If(s IsNot Nothing AndAlso Not s.BackColor.IsEmpty, s.BackColor, If(baseStyle.BackColor.IsEmpty, BackColor, baseStyle.BackColor))
            fore = If(s IsNot Nothing AndAlso Not s.ForeColor.IsEmpty, s.ForeColor, If(baseStyle.ForeColor.IsEmpty, ForeColor, baseStyle.ForeColor))
            font = If(s IsNot Nothing AndAlso s.Font IsNot Nothing, s.Font, Me.Font)
        End Sub

        Private Function IsHighlighted(r As Integer, c As Integer) As Boolean
            If r < _rows.Fixed OrElse c < _cols.Fixed OrElse _row < 0 OrElse _col < 0 OrElse _highLight = HighLightEnum.Never Then Return False
            Dim sel As CellRange = Selection
            If r < sel.r1 OrElse r > sel.r2 Then Return False
            If RowMode Then Return True
            Return c >= sel.c1 AndAlso c <= sel.c2 AndAlso Not (r = _row AndAlso c = _col)
        End Function

        Friend Sub DrawCell(g As Graphics, r As Integer, c As Integer, rc As Rectangle, printing As Boolean)
            Dim back As Color, fore As Color, font As Font = Nothing
            ResolveStyle(r, c, back, fore, font)
            Dim fixedCell As Boolean = r < _rows.Fixed OrElse c < _cols.Fixed
            If printing Then
                If fixedCell Then back = Color.FromArgb(230, 230, 230)
            ElseIf IsHighlighted(r, c) Then
                back = SystemColors.Highlight
                fore = SystemColors.HighlightText
            End If
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rc)
            End Using
            Dim value As Object = _rows(r).GetValue(c)
            If TypeOf value Is Boolean Then
                Dim sz As Integer = Math.Min(13, Math.Min(rc.Width, rc.Height) - 2)
                If sz > 4 Then
                    ControlPaint.DrawCheckBox(g, rc.Left + (rc.Width - sz) \ 2, rc.Top + (rc.Height - sz) \ 2, sz, sz,
                                              If(CBool(value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                End If
            ElseIf value IsNot Nothing AndAlso Not TypeOf value Is DBNull Then
                Using sf As New StringFormat(StringFormatFlags.NoWrap)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Trimming = StringTrimming.EllipsisCharacter
                    ' numbers and dates to the right, text to the left
                    sf.Alignment = If(IsNumber(value) OrElse TypeOf value Is Date, StringAlignment.Far, StringAlignment.Near)
                    Using b As New SolidBrush(fore)
                        g.DrawString(CStr(value), font, b, New RectangleF(rc.Left + 2, rc.Top, rc.Width - 4, rc.Height), sf)
                    End Using
                End Using
            End If
            Using p As New Pen(If(fixedCell, SystemColors.ControlDark, Color.FromArgb(214, 214, 214)))
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not _redraw OrElse ClientSize.Width <= 0 OrElse ClientSize.Height <= 0 Then Return
            If _buffer Is Nothing OrElse _buffer.Size <> ClientSize Then
                If _buffer IsNot Nothing Then _buffer.Dispose()
                _buffer = New Bitmap(ClientSize.Width, ClientSize.Height)
            End If
            Using g As Graphics = Graphics.FromImage(_buffer)
                PaintGrid(g)
            End Using
            e.Graphics.DrawImageUnscaled(_buffer, 0, 0)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _buffer IsNot Nothing Then _buffer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub PaintGrid(g As Graphics)
            EnsureLayout()
            Dim area As Rectangle = CellArea()
            g.FillRectangle(SystemBrushes.AppWorkspace, ClientRectangle)

            ' rows on screen: the fixed ones, then the scrollable ones from TopRow down
            Dim rowList As New List(Of Integer), rowY As New List(Of Integer)
            Dim y As Integer = area.Top
            For r As Integer = 0 To _rows.Count - 1
                If r = _rows.Fixed Then r = Math.Max(r, _topRow)
                If r >= _rows.Count OrElse y >= area.Bottom Then Exit For
                rowList.Add(r)
                rowY.Add(y)
                y += RowHeight(r)
            Next
            Dim colList As New List(Of Integer), colX As New List(Of Integer)
            Dim x As Integer = area.Left
            For c As Integer = 0 To _cols.Count - 1
                If c = _cols.Fixed Then x = area.Left + _fixedW - _scrollX
                Dim w As Integer = ColWidth(c)
                If w > 0 AndAlso x < area.Right AndAlso (c < _cols.Fixed OrElse x + w > area.Left + _fixedW) Then
                    colList.Add(c)
                    colX.Add(x)
                End If
                x += w
            Next

            ' scrollable cells first, then the fixed bands, each clipped to its own part
            For pass As Integer = 0 To 3
                Dim fixedRows As Boolean = (pass And 1) <> 0, fixedCols As Boolean = (pass And 2) <> 0
                Dim clip As New Rectangle(If(fixedCols, area.Left, area.Left + _fixedW), If(fixedRows, area.Top, area.Top + _fixedH),
                                          If(fixedCols, _fixedW, area.Width - _fixedW), If(fixedRows, _fixedH, area.Height - _fixedH))
                If clip.Width <= 0 OrElse clip.Height <= 0 Then Continue For
                g.SetClip(clip)
                For i As Integer = 0 To rowList.Count - 1
                    If (rowList(i) < _rows.Fixed) <> fixedRows OrElse RowHeight(rowList(i)) = 0 Then Continue For
                    For j As Integer = 0 To colList.Count - 1
                        If (colList(j) < _cols.Fixed) <> fixedCols Then Continue For
                        DrawCell(g, rowList(i), colList(j), New Rectangle(colX(j), rowY(i), ColWidth(colList(j)), RowHeight(rowList(i))), False)
                    Next
                Next
            Next
            g.ResetClip()

            If Focused AndAlso _row >= _rows.Fixed AndAlso _col >= _cols.Fixed AndAlso Not RowMode Then
                Dim rc As Rectangle = CellBounds(_row, _col)
                rc.Intersect(New Rectangle(area.Left + _fixedW, area.Top + _fixedH, area.Width - _fixedW, area.Height - _fixedH))
                If rc.Width > 2 AndAlso rc.Height > 2 Then ControlPaint.DrawFocusRectangle(g, New Rectangle(rc.X, rc.Y, rc.Width - 1, rc.Height - 1))
            End If

            Select Case _borderStyle
                Case Util.BaseControls.BorderStyleEnum.FixedSingle
                    ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
                Case Util.BaseControls.BorderStyleEnum.Fixed3D
                    ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
                Case Util.BaseControls.BorderStyleEnum.Light3D
                    ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.SunkenOuter)
            End Select
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        ' ---------------------------------------------------------------- mouse

        ''' <summary>Column whose right edge is under the mouse in the header rows, or -1.</summary>
        Private Function ResizeEdge(x As Integer, y As Integer) As Integer
            Dim area As Rectangle = CellArea()
            If y < area.Top OrElse y >= area.Top + _fixedH Then Return -1
            For c As Integer = 0 To _cols.Count - 1
                Dim rc As Rectangle = CellBounds(0, c)
                If rc.Width > 0 AndAlso Math.Abs(x - rc.Right) <= 3 AndAlso (c < _cols.Fixed OrElse rc.Right > area.Left + _fixedW) Then Return c
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            HitTest(e.X, e.Y, _mouseRow, _mouseCol)
            If _resizeCol >= 0 Then
                _cols(_resizeCol).Width = Math.Max(1, _resizeW + e.X - _resizeX)
                Cursor.Current = Cursors.VSplit
            ElseIf _dragSelect AndAlso e.Button = MouseButtons.Left Then
                If _mouseRow >= _rows.Fixed AndAlso _mouseCol >= _cols.Fixed Then SelectCells(_row, _col, _mouseRow, _mouseCol, False)
            ElseIf e.Button = MouseButtons.None AndAlso ResizeEdge(e.X, e.Y) >= 0 Then
                Cursor.Current = Cursors.VSplit
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _mouseRow = -1
            _mouseCol = -1
            MyBase.OnMouseLeave(e)
        End Sub

        ''' <summary>Left button: resize a column, press a header, or select (Shift extends; a check box toggles).</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            FinishEditing(False)
            If Not Focused AndAlso CanFocus Then Focus()
            HitTest(e.X, e.Y, _mouseRow, _mouseCol)
            If e.Button = MouseButtons.Left Then
                Dim edge As Integer = ResizeEdge(e.X, e.Y)
                If edge >= 0 Then
                    _resizeCol = edge
                    _resizeX = e.X
                    _resizeW = ColWidth(edge)
                ElseIf _mouseRow >= 0 AndAlso _mouseRow < _rows.Fixed Then
                    _headerDownCol = _mouseCol
                ElseIf _mouseRow >= _rows.Fixed Then
                    Dim c As Integer = Math.Max(_mouseCol, _cols.Fixed)
                    If (ModifierKeys And Keys.Shift) <> 0 AndAlso _row >= 0 Then
                        SelectCells(_row, _col, _mouseRow, c, False)
                    Else
                        SelectCells(_mouseRow, c, _mouseRow, c, False)
                        If TypeOf _rows(_row).GetValue(_col) Is Boolean Then StartEditing(_row, _col, Nothing)
                    End If
                    _dragSelect = True
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A click on a header cell sorts on that column (again: the other way).</summary>
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Dim r As Integer, c As Integer
            HitTest(e.X, e.Y, r, c)
            If _resizeCol < 0 AndAlso _headerDownCol >= _cols.Fixed AndAlso c = _headerDownCol AndAlso r >= 0 AndAlso r < _rows.Fixed AndAlso
               AllowSorting <> AllowSortingEnum.None Then
                _sortDesc = (_sortCol = c) AndAlso Not _sortDesc
                _sortCol = c
                Sort(If(_sortDesc, SortFlags.Descending, SortFlags.Ascending), c)
            End If
            _resizeCol = -1
            _headerDownCol = -1
            _dragSelect = False
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If _mouseRow >= _rows.Fixed AndAlso _mouseRow = _row AndAlso _mouseCol = _col AndAlso Not TypeOf _rows(_row).GetValue(_col) Is Boolean Then
                StartEditing(_row, _col, Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If _vs.Visible Then
                Dim v As Integer = _vs.Value - Math.Sign(e.Delta) * Math.Max(1, SystemInformation.MouseWheelScrollLines)
                _vs.Value = Math.Max(0, Math.Min(v, _vs.Maximum - _vs.LargeChange + 1))
            End If
        End Sub

        ' ---------------------------------------------------------------- keyboard

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>Arrows, pages, Home/End and Enter move the cursor (Shift extends); F2 edits; clipboard keys.</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse _rows.Count <= _rows.Fixed OrElse _cols.Count <= _cols.Fixed Then Return
            Dim r As Integer = Math.Max(If(e.Shift, _rowSel, _row), _rows.Fixed)
            Dim c As Integer = Math.Max(If(e.Shift, _colSel, _col), _cols.Fixed)
            Dim page As Integer = If(_vs.Visible, _vs.LargeChange, _rows.Count)
            Select Case e.KeyCode
                Case Keys.Up : r = NextVisible(r, -1, True)
                Case Keys.Down, Keys.Enter : r = NextVisible(r, 1, True)
                Case Keys.Left : c = NextVisible(c, -1, False)
                Case Keys.Right : c = NextVisible(c, 1, False)
                Case Keys.PageUp : r = Math.Max(_rows.Fixed, r - page)
                Case Keys.PageDown : r = Math.Min(_rows.Count - 1, r + page)
                Case Keys.Home : If e.Control Then r = _rows.Fixed Else c = _cols.Fixed
                Case Keys.End : If e.Control Then r = _rows.Count - 1 Else c = _cols.Count - 1
                Case Keys.F2, Keys.Space
                    e.Handled = e.KeyCode = Keys.F2 OrElse TypeOf _rows(r).GetValue(c) Is Boolean
                    If e.Handled Then StartEditing(_row, _col, Nothing)
                    Return
                Case Keys.C, Keys.Insert, Keys.V, Keys.Delete
                    e.Handled = ClipboardKey(e)
                    Return
                Case Else
                    Return
            End Select
            e.Handled = True
            If e.Shift AndAlso e.KeyCode <> Keys.Enter Then
                SelectCells(_row, _col, r, c, False)
                ShowCell(r, c)
            Else
                SelectCells(r, c, r, c, True)
            End If
        End Sub

        Private Function ClipboardKey(e As KeyEventArgs) As Boolean
            ' Cut is not handled here: Ctrl+X never reaches this function, and Shift+Delete fails
            ' the no-modifier Delete test. The real AutoClipboard cuts the selection with those
            ' keys.
            If Not AutoClipboard Then Return False
            If e.Control AndAlso (e.KeyCode = Keys.C OrElse e.KeyCode = Keys.Insert) Then
                If Clip.Length > 0 Then Clipboard.SetText(Clip)
                Return True
            End If
            Dim paste As Boolean = (e.Control AndAlso e.KeyCode = Keys.V) OrElse (e.Shift AndAlso e.KeyCode = Keys.Insert)
            If Not paste AndAlso Not (e.KeyCode = Keys.Delete AndAlso e.Modifiers = Keys.None) Then Return False
            If paste AndAlso Not Clipboard.ContainsText() Then Return True
            ' paste fills from the cursor cell, Delete empties the selection
            Dim sel As CellRange = Selection
            If sel.r1 < _rows.Fixed OrElse sel.c1 < _cols.Fixed Then Return True
            Dim lines() As String = If(paste, Clipboard.GetText().Replace(ControlChars.CrLf, ControlChars.Lf).TrimEnd(RowSep).Split(RowSep), Nothing)
            For r As Integer = sel.r1 To If(paste, Math.Min(_rows.Count - 1, sel.r1 + lines.Length - 1), sel.r2)
                Dim cells() As String = If(paste, lines(r - sel.r1).Split(ColSep), Nothing)
                For c As Integer = sel.c1 To If(paste, Math.Min(_cols.Count - 1, sel.c1 + cells.Length - 1), sel.c2)
                    If CanEdit(r, c) Then Item(r, c) = If(paste, cells(c - sel.c1), Nothing)
                Next
            Next
            Return True
        End Function

        Private Function NextVisible(i As Integer, dir As Integer, isRow As Boolean) As Integer
            Dim n As Integer = i + dir
            While n >= If(isRow, _rows.Fixed, _cols.Fixed) AndAlso n < If(isRow, _rows.Count, _cols.Count)
                If If(isRow, RowHeight(n), ColWidth(n)) > 0 Then Return n
                n += dir
            End While
            Return i
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not RowMode AndAlso _row >= 0 AndAlso _col >= 0 AndAlso
               Not TypeOf _rows(_row).GetValue(_col) Is Boolean Then
                If StartEditing(_row, _col, e.KeyChar.ToString()) Then e.Handled = True
            End If
        End Sub

        ' ---------------------------------------------------------------- editing

        Private Function CanEdit(r As Integer, c As Integer) As Boolean
            Return _allowEditing AndAlso r >= _rows.Fixed AndAlso c >= _cols.Fixed AndAlso r < _rows.Count AndAlso c < _cols.Count
        End Function

        ''' <summary>
        ''' After BeforeEdit and StartEdit allow it, toggles a Boolean cell (raising AfterEdit) or opens the
        ''' TextBox editor over the cell.
        ''' </summary>
        Private Function StartEditing(r As Integer, c As Integer, initial As String) As Boolean
            If Not CanEdit(r, c) Then Return False
            Dim e As New RowColEventArgs(r, c)
            RaiseEvent BeforeEdit(Me, e)
            If e.Cancel Then Return False
            e = New RowColEventArgs(r, c)
            RaiseEvent StartEdit(Me, e)
            If e.Cancel Then Return False
            Dim v As Object = _rows(r).GetValue(c)
            If TypeOf v Is Boolean Then
                Item(r, c) = Not CBool(v)
                RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
                Return True
            End If
            ShowCell(r, c)
            Dim rc As Rectangle = CellBounds(r, c)
            Dim back As Color, fore As Color, font As Font = Nothing
            ResolveStyle(r, c, back, fore, font)
            _editRow = r
            _editCol = c
            _editor.Font = font
            _editor.BackColor = back
            _editor.ForeColor = fore
            _editor.Bounds = New Rectangle(rc.Left + 2, rc.Top + Math.Max(0, (rc.Height - _editor.PreferredHeight) \ 2), Math.Max(10, rc.Width - 4), _editor.PreferredHeight)
            _editor.Text = If(initial, CellText(r, c))
            If initial Is Nothing Then _editor.SelectAll() Else _editor.SelectionStart = _editor.Text.Length
            _editor.Visible = True
            _editor.Focus()
            Return True
        End Function

        ''' <summary>Closes the editor, storing its text (in the cell's old type when it converts) unless cancelled.</summary>
        Private Sub FinishEditing(cancel As Boolean)
            If _editRow < 0 Then Return
            Dim r As Integer = _editRow, c As Integer = _editCol
            _editRow = -1
            _editCol = -1
            Dim hadFocus As Boolean = _editor.Focused
            _editor.Visible = False
            If hadFocus Then Focus()
            If cancel OrElse r >= _rows.Count OrElse c >= _cols.Count Then Return
            Dim old As Object = _rows(r).GetValue(c)
            Dim v As Object = _editor.Text
            If (IsNumber(old) OrElse TypeOf old Is Date) AndAlso _editor.Text.Trim().Length > 0 Then
                Try
                    v = Convert.ChangeType(_editor.Text, old.GetType(), CultureInfo.CurrentCulture)
                Catch ex As Exception
                End Try
            End If
            Item(r, c) = v
            RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Escape Then
                FinishEditing(True)
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Tab Then
                Dim r As Integer = _editRow, c As Integer = _editCol
                FinishEditing(False)
                e.SuppressKeyPress = True
                If e.KeyCode = Keys.Tab Then
                    c = NextVisible(c, 1, False)
                Else
                    r = NextVisible(r, If(e.KeyCode = Keys.Up, -1, 1), True)
                End If
                SelectCells(r, c, r, c, True)
            End If
        End Sub
    End Class

End Namespace
