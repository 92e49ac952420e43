' Small stand-in for the .NET chart control (System.Windows.Forms.DataVisualization.Charting), whose Mono
' build is only a skeleton (BeginInit throws, many members are missing at run time).
' Written from the callers in src/: only the types and members they use. The collections really hold their
' chart areas, series, points, titles and legends; the Chart control paints a plain picture of what it holds
' (titles on top, a legend on the right, columns or lines per series over a value grid, or a pie of the first
' series), which Printing prints or previews through a PrintDocument and SaveImage writes to a file.
' Points are always placed by their position in the series (as if IsXValueIndexed); 3D and markers are not drawn.
Option Strict Off
Option Explicit On

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' The enum holds only three of the library's many chart types, so their numeric values differ
    ''' from the library's, where Line, Column and Pie are not 0, 1 and 2; only the names match.
    ''' </summary>
    Public Enum SeriesChartType
        Line
        Column
        Pie
    End Enum

    Public Enum ChartValueType
        Auto
        [String]
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
    End Enum

    ''' <summary>
    ''' Only Yes is defined, unlike the library, which also has No and Partial; AllowOutsidePlotArea
    ''' is stored but nothing here reads it.
    ''' </summary>
    Public Enum LabelOutsidePlotAreaStyle
        Yes
    End Enum

    ''' <summary>An element kept by name in one of the chart's collections.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = String.Empty
        Friend Owner As Chart

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Like the original: an element added without a name gets the next free one (Series1, Legend1...), and
    ''' a name already in the collection makes Add throw ArgumentException.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)

        Private ReadOnly _owner As Chart
        Private ReadOnly _prefix As String

        Friend Sub New(owner As Chart, prefix As String)
            _owner = owner
            _prefix = prefix
        End Sub

        ''' <summary>Adds a new element with this name and returns it.</summary>
        Public Overloads Function Add(name As String) As T
            Dim item As New T()
            item.Name = name
            Add(item)
            Return item
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If String.IsNullOrEmpty(item.Name) Then
                Dim n As Integer = 1
                Do While IndexOfName(_prefix & n) >= 0
                    n += 1
                Loop
                item.Name = _prefix & n
            End If
            If IndexOfName(item.Name) >= 0 Then
                Throw New ArgumentException("A chart element with the name '" & item.Name & "' already exists in the collection.")
            End If
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As T In Me
                item.Owner = Nothing
            Next
            MyBase.ClearItems()
            _owner.Invalidate()
        End Sub

        ''' <summary>
        ''' This lookup is private, so the collection offers no access by name, unlike the library's
        ''' collections, which have a string indexer, FindByName and IndexOf(name).
        ''' </summary>
        Private Function IndexOfName(name As String) As Integer
            For i As Integer = 0 To Count - 1
                If Me(i).Name = name Then Return i
            Next
            Return -1
        End Function
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Private _text As String = String.Empty

        Public Property Font As Font

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Changed()
            End Set
        End Property
    End Class

    Public Class LegendItem
        Public Property Name As String
        Public Property Color As Color

        Friend Sub New(color As Color, name As String)
            Me.Color = color
            Me.Name = name
        End Sub
    End Class

    Public Class LegendItemsCollection
        Inherits Collection(Of LegendItem)

        ''' <summary>Adds an entry with this colour and text; returns its index.</summary>
        Public Overloads Function Add(color As Color, text As String) As Integer
            Add(New LegendItem(color, text))
            Return Count - 1
        End Function
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public ReadOnly Property CustomItems As New LegendItemsCollection()
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid()
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle()
        ''' <summary>
        ''' BorderDashStyle and BorderWidth are stored, but no chart-area border is ever drawn here,
        ''' unlike the library, which draws one once a dash style is set.
        ''' </summary>
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.NotSet
        Public Property BorderWidth As Integer = 1
    End Class

    Public Class SmartLabelStyle
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle
    End Class

    Public Class DataPoint
        Friend OwnerSeries As Series
        Private _isValueShownAsLabel As Boolean

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = New Double() {yValue}
        End Sub

        Public Property XValue As Double
        Public Property YValues As Double()
        ''' <summary>
        ''' Setting Color, like most properties in this stub, does not repaint the chart. Only
        ''' collection changes, Series.ChartType, Title.Text and IsValueShownAsLabel call
        ''' Invalidate, whereas the library repaints after any property change.
        ''' </summary>
        Public Property Color As Color
        Public Property LegendText As String = String.Empty
        Public Property AxisLabel As String = String.Empty
        Public Property IsVisibleInLegend As Boolean = True

        Public Property IsValueShownAsLabel As Boolean
            Get
                Return _isValueShownAsLabel
            End Get
            Set(value As Boolean)
                _isValueShownAsLabel = value
                If OwnerSeries IsNot Nothing Then OwnerSeries.Changed()
            End Set
        End Property
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        ''' <summary>Adds a point with this Y value (X value 0) and returns it.</summary>
        Public Overloads Function Add(yValue As Double) As DataPoint
            Dim point As New DataPoint(0, yValue)
            Add(point)
            Return point
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            item.OwnerSeries = _series
            MyBase.InsertItem(index, item)
            _series.Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _series.Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _series.Changed()
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Private _chartType As SeriesChartType = SeriesChartType.Column

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public ReadOnly Property Points As DataPointCollection
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle()
        ''' <summary>
        ''' ChartArea and Legend names are kept but never read. Every series goes into one shared
        ''' plot and one merged legend, unlike the library, which draws each series in the chart
        ''' area and legend it names.
        ''' </summary>
        Public Property ChartArea As String = String.Empty
        Public Property Legend As String = String.Empty
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property Font As Font
        Public Property IsVisibleInLegend As Boolean = True
        Public Property MarkerColor As Color
        Public Property MarkerSize As Integer = 5
        Public Property XValueType As ChartValueType = ChartValueType.Auto
        Public Property IsXValueIndexed As Boolean

        Public Property ChartType As SeriesChartType
            Get
                Return _chartType
            End Get
            Set(value As SeriesChartType)
                _chartType = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>Prints, previews and sets up the page for the chart's picture, scaled into the margins.</summary>
    Public Class PrintingManager
        Private ReadOnly _chart As Chart
        Private ReadOnly _document As New PrintDocument()

        Friend Sub New(chart As Chart)
            _chart = chart
            AddHandler _document.PrintPage, AddressOf PrintPage
        End Sub

        Public Sub PageSetup()
            Using dlg As New PageSetupDialog()
                dlg.Document = _document
                dlg.ShowDialog()
            End Using
        End Sub

        Public Sub PrintPreview()
            Using dlg As New PrintPreviewDialog()
                dlg.Document = _document
                dlg.ShowDialog()
            End Using
        End Sub

        Public Sub Print(showPrintDialog As Boolean)
            If showPrintDialog Then
                Using dlg As New PrintDialog()
                    dlg.Document = _document
                    If dlg.ShowDialog() <> DialogResult.OK Then Return
                End Using
            End If
            _document.Print()
        End Sub

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim w As Integer = Math.Max(1, _chart.Width), h As Integer = Math.Max(1, _chart.Height)
            Dim scale As Single = CSng(Math.Min(e.MarginBounds.Width / w, e.MarginBounds.Height / h))
            e.Graphics.TranslateTransform(e.MarginBounds.X, e.MarginBounds.Y)
            e.Graphics.ScaleTransform(scale, scale)
            _chart.Draw(e.Graphics, New Rectangle(0, 0, w, h))
            e.HasMorePages = False
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' This fixed palette replaces the library's default BrightPastel palette, so series and
        ''' pie slices without their own colour get different colours than in the library.
        ''' </summary>
        Private Shared ReadOnly _palette As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick,
            Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.SlateGray, Color.OliveDrab, Color.Orchid}

        Public Sub New()
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me, "ChartArea")
            Legends = New ChartNamedElementCollection(Of Legend)(Me, "Legend")
            Series = New ChartNamedElementCollection(Of Series)(Me, "Series")
            Titles = New ChartNamedElementCollection(Of Title)(Me, "Title")
            Printing = New PrintingManager(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)
        Public ReadOnly Property Titles As ChartNamedElementCollection(Of Title)
        Public ReadOnly Property Printing As PrintingManager

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Writes the chart's picture, at the control's size, to a file in the given format.</summary>
        Public Sub SaveImage(imageFileName As String, format As Imaging.ImageFormat)
            Using bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Draw(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                bmp.Save(imageFileName, format)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Paints titles, legend and the series into bounds.</summary>
        Friend Sub Draw(g As Graphics, bounds As Rectangle)
            Using back As New SolidBrush(BackColor)
                g.FillRectangle(back, bounds)
            End Using
            Dim area As Rectangle = bounds
            area.Inflate(-8, -8)

            For Each t As Title In Titles
                If Not String.IsNullOrEmpty(t.Text) Then
                    Dim f As Font = If(t.Font, Font)
                    Dim h As Integer = CInt(g.MeasureString(t.Text, f, Math.Max(1, area.Width)).Height) + 4
                    Using sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                        g.DrawString(t.Text, f, Brushes.Black, New RectangleF(area.X, area.Y, area.Width, h), sf)
                    End Using
                    area.Y += h
                    area.Height -= h
                End If
            Next

            If Legends.Count > 0 Then
                Dim items As List(Of LegendItem) = LegendEntries()
                If items.Count > 0 Then
                    Dim w As Integer = Math.Min(220, area.Width \ 4)
                    Dim y As Integer = area.Y
                    For Each item As LegendItem In items
                        If y + Font.Height > area.Bottom Then Exit For
                        Using b As New SolidBrush(item.Color)
                            g.FillRectangle(b, area.Right - w, y + 2, 12, Font.Height - 4)
                        End Using
                        g.DrawString(item.Name, Font, Brushes.Black, New RectangleF(area.Right - w + 16, y, w - 16, Font.Height))
                        y += Font.Height + 2
                    Next
                    area.Width -= w + 8
                End If
            End If

            Dim shown As List(Of Series) = Series.Where(Function(s) s.Points.Count > 0).ToList()
            If shown.Count = 0 OrElse area.Width < 40 OrElse area.Height < 40 Then Return
            If shown(0).ChartType = SeriesChartType.Pie Then
                DrawPie(g, shown(0), area)
            Else
                DrawColumnsAndLines(g, shown, area)
            End If
        End Sub

        ''' <summary>Custom items of every legend; if there are none, the pie points or the series themselves.</summary>
        Private Function LegendEntries() As List(Of LegendItem)
            Dim items As New List(Of LegendItem)
            For Each l As Legend In Legends
                items.AddRange(l.CustomItems)
            Next
            ' Once any legend has custom items, the automatic series or pie-point entries are
            ' dropped. The library instead shows custom items after the automatic ones.
            If items.Count > 0 Then Return items
            For i As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(i)
                If s.ChartType = SeriesChartType.Pie Then
                    For j As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(j)
                        If p.IsVisibleInLegend Then items.Add(New LegendItem(ColorOf(s, p, j), If(p.LegendText <> "", p.LegendText, p.AxisLabel)))
                    Next
                ElseIf s.IsVisibleInLegend Then
                    items.Add(New LegendItem(ColorOf(s, Nothing, i), s.Name))
                End If
            Next
            Return items
        End Function

        ''' <summary>A point's own colour, else (not in a pie) its series' colour, else the palette's.</summary>
        Private Function ColorOf(s As Series, p As DataPoint, index As Integer) As Color
            If p IsNot Nothing AndAlso Not p.Color.IsEmpty Then Return p.Color
            If Not s.Color.IsEmpty AndAlso s.ChartType <> SeriesChartType.Pie Then Return s.Color
            Return _palette(index Mod _palette.Length)
        End Function

        Private Sub DrawLabel(g As Graphics, s As Series, value As Double, at As PointF)
            Dim f As Font = If(s.Font, Font)
            Dim text As String = value.ToString()
            Dim size As SizeF = g.MeasureString(text, f)
            g.DrawString(text, f, Brushes.Black, at.X - size.Width / 2, at.Y - size.Height - 2)
        End Sub

        Private Sub DrawPie(g As Graphics, s As Series, area As Rectangle)
            Dim total As Double = s.Points.Sum(Function(p) Math.Abs(p.YValues(0)))
            Dim d As Integer = Math.Min(area.Width, area.Height) - 10
            Dim box As New Rectangle(area.X + (area.Width - d) \ 2, area.Y + (area.Height - d) \ 2, d, d)
            If total = 0 Then
                g.DrawEllipse(Pens.Gray, box)
                Return
            End If
            Dim start As Single = -90
            For i As Integer = 0 To s.Points.Count - 1
                Dim p As DataPoint = s.Points(i)
                Dim sweep As Single = CSng(360 * Math.Abs(p.YValues(0)) / total)
                If sweep > 0 Then
                    Using b As New SolidBrush(ColorOf(s, p, i))
                        g.FillPie(b, box, start, sweep)
                    End Using
                    g.DrawPie(Pens.White, box, start, sweep)
                End If
                If p.IsValueShownAsLabel Then
                    Dim a As Double = (start + sweep / 2) * Math.PI / 180
                    DrawLabel(g, s, p.YValues(0), New PointF(CSng(box.X + d / 2 + Math.Cos(a) * d / 3), CSng(box.Y + d / 2 + Math.Sin(a) * d / 3)))
                End If
                start += sweep
            Next
        End Sub

        ''' <summary>One slot per point index; column series side by side in it, line series through its middle.</summary>
        Private Sub DrawColumnsAndLines(g As Graphics, shown As List(Of Series), area As Rectangle)
            Dim count As Integer = shown.Max(Function(s) s.Points.Count)
            Dim lo As Double = Math.Min(0, shown.Min(Function(s) s.Points.Min(Function(p) p.YValues(0))))
            Dim hi As Double = Math.Max(0, shown.Max(Function(s) s.Points.Max(Function(p) p.YValues(0))))
            If hi = lo Then hi = lo + 1
            Dim plot As New Rectangle(area.X + 60, area.Y + Font.Height + 4, area.Width - 60, area.Height - 2 * Font.Height - 10)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Dim yOf As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - lo) / (hi - lo) * plot.Height)
            Dim slot As Single = CSng(plot.Width / count)

            ' Only the first chart area's AxisY grid colour is used, for horizontal lines only.
            ' AxisX.MajorGrid is never drawn here, while the library draws vertical grid lines for
            ' the X axis by default.
            Dim gridColor As Color = If(ChartAreas.Count > 0, ChartAreas(0).AxisY.MajorGrid.LineColor, Color.LightGray)
            Using gridPen As New Pen(gridColor)
                For k As Integer = 0 To 4
                    Dim v As Double = lo + k * (hi - lo) / 4
                    g.DrawLine(gridPen, plot.Left, yOf(v), plot.Right, yOf(v))
                    g.DrawString(v.ToString("N0"), Font, Brushes.Black, area.X, yOf(v) - Font.Height / 2)
                Next
            End Using
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, yOf(0), plot.Right, yOf(0))

            Dim columns As List(Of Series) = shown.Where(Function(s) s.ChartType = SeriesChartType.Column).ToList()
            For si As Integer = 0 To shown.Count - 1
                Dim s As Series = shown(si)
                Dim tops(s.Points.Count - 1) As PointF
                For i As Integer = 0 To s.Points.Count - 1
                    Dim v As Double = s.Points(i).YValues(0)
                    If s.ChartType = SeriesChartType.Column Then
                        Dim w As Single = slot * 0.8F / columns.Count
                        Dim x As Single = plot.Left + i * slot + slot * 0.1F + columns.IndexOf(s) * w
                        Using b As New SolidBrush(ColorOf(s, s.Points(i), si))
                            g.FillRectangle(b, x, Math.Min(yOf(v), yOf(0)), w, Math.Max(1, Math.Abs(yOf(v) - yOf(0))))
                        End Using
                        tops(i) = New PointF(x + w / 2, yOf(v))
                    Else
                        tops(i) = New PointF(plot.Left + (i + 0.5F) * slot, yOf(v))
                    End If
                Next
                If s.ChartType <> SeriesChartType.Column AndAlso tops.Length > 1 Then
                    Using linePen As New Pen(ColorOf(s, Nothing, si), Math.Max(1, s.BorderWidth))
                        g.DrawLines(linePen, tops)
                    End Using
                End If
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(i)
                    If p.IsValueShownAsLabel Then DrawLabel(g, s, p.YValues(0), tops(i))
                    If p.AxisLabel <> "" Then
                        Dim size As SizeF = g.MeasureString(p.AxisLabel, Font)
                        g.DrawString(p.AxisLabel, Font, Brushes.Black, plot.Left + (i + 0.5F) * slot - size.Width / 2, plot.Bottom + 4)
                    End If
                Next
            Next
        End Sub
    End Class

End Namespace
