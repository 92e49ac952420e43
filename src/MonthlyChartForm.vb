' Draws charts on a Windows Forms chart control from amounts read over OLE DB, using a C1 FlexGrid
' as a staging table for the ranked item and pie charts. Control enters through
' ChartSelector_SelectedIndexChanged or one of the style buttons, reaches ShowSelectedChart, and
' from there one render method. Each render method clears old legends and series, maps
' pTipoGrafico to a chart type, queries each month or item, and adds points whose label visibility
' comes from _MostrarEtiquetasDatos. The public fields SelectedFilter, SourceCategory, ReportMode,
' ReportTitle, SourceName and PeriodCount are read as inputs by the monthly and yearly renderers,
' so they must hold their values before those renderers run. The selection handler first adjusts
' the chart type and which style buttons are enabled, then may show a picker dialog, and only then
' renders.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Public Class MonthlyChartForm
    Inherits System.Windows.Forms.Form

#Region "********* Variables & Procedimientos *********"
    ''' <summary>
    ''' Every render method reads this flag when it sets IsValueShownAsLabel on a new point, and
    ''' ToggleLabelsButton_Click flips it. It starts True, so the first chart shows values on its
    ''' points.
    ''' </summary>
    Private _MostrarEtiquetasDatos As Boolean = True
    ''' <summary>
    ''' Spliced straight into the per-month query text by RenderMonthlyTotal and by the first mode
    ''' of RenderYearlyComparison. Its first character also picks the sign of the plotted
    ''' difference. An empty value stops the selection handler from rendering option 9, and option
    ''' 10 when ReportMode selects this mode.
    ''' </summary>
    Public SelectedFilter As String = String.Empty
    ''' <summary>
    ''' Appended to the chart title by RenderMonthlyTotal and by the first mode of
    ''' RenderYearlyComparison.
    ''' </summary>
    Public ReportTitle As String = String.Empty
    ''' <summary>
    ''' Spliced into the item-list query of the second mode of RenderYearlyComparison and compared
    ''' with two resource strings there to choose the sign. An empty value stops option 10 from
    ''' rendering when ReportMode selects that mode.
    ''' </summary>
    Public SourceCategory As String = String.Empty
    ''' <summary>
    ''' Appended to the chart title in the second mode of RenderYearlyComparison.
    ''' </summary>
    Public SourceName As String = String.Empty
    ''' <summary>
    ''' Compared with one resource string in RenderYearlyComparison and in the selection handler.
    ''' Equality selects the single-filter mode; any other value, empty included, selects the
    ''' category mode.
    ''' </summary>
    Public ReportMode As String = String.Empty
    ''' <summary>
    ''' Number of years drawn by RenderYearlyComparison, ending at the year parsed from
    ''' ReportDataBridge.DataSourceName. With 3 and a parsed year N, the years are N-2, N-1 and N.
    ''' With 0 the loop runs from N+1 to N, so no series is added at all.
    ''' </summary>
    Public PeriodCount As Integer = 0
    ''' <summary>
    ''' Holds one of three resource strings. The three style buttons set it, and the selection
    ''' handler sets it too. Each renderer maps it to Line, Column or Pie in a Select Case. Its
    ''' starting value matches what LineChartButton assigns.
    ''' </summary>
    Private pTipoGrafico As String = StringResources.GetString(587035460)
    ''' <summary>
    ''' SetSeriesColor writes this and RenderChart reads it right after each call. No other method
    ''' reads it.
    ''' </summary>
    Private colorinc As Color

    ''' <summary>
    ''' Maps palette index 0 through 20 to a fixed color in colorinc. Any other index matches no
    ''' Case and leaves colorinc holding the previous color. RenderChart passes Serie - 1 and stops
    ''' after twenty rows, so it only reaches indices 0 to 19.
    ''' </summary>
    Public Sub SetSeriesColor(ByVal lc As Integer)
        Select Case lc
            Case 0
                colorinc = Color.SteelBlue
            Case 1
                colorinc = Color.Aquamarine
            Case 2
                colorinc = Color.DarkOrange
            Case 3
                colorinc = Color.BlanchedAlmond
            Case 4
                colorinc = Color.BlueViolet
            Case 5
                colorinc = Color.DeepSkyBlue
            Case 6
                colorinc = Color.DarkGoldenrod
            Case 7
                colorinc = Color.DarkGreen
            Case 8
                colorinc = Color.DarkKhaki
            Case 9
                colorinc = Color.Beige
            Case 10
                colorinc = Color.DarkSalmon
            Case 11
                colorinc = Color.DarkRed
            Case 12
                colorinc = Color.DarkSlateBlue
            Case 13
                colorinc = Color.Chartreuse
            Case 14
                colorinc = Color.Cyan
            Case 15
                colorinc = Color.DarkMagenta
            Case 16
                colorinc = Color.YellowGreen
            Case 17
                colorinc = Color.DodgerBlue
            Case 18
                colorinc = Color.BurlyWood
            Case 19
                colorinc = Color.CadetBlue
            Case 20
                colorinc = Color.Chocolate
        End Select
    End Sub
#End Region

#Region "********* Carga Grafico *********"
    ''' <summary>
    ''' Dispatches on the ChartSelector index. Indices 0 and 1 call RenderChart with two resource
    ''' keys that LoadGridData compares. Index 2 compares two series, and 3 to 8 call
    ''' RenderTrendChart with Tipo equal to the index minus 2 (index 5 gives Tipo 3). Index 9 draws
    ''' the monthly total, 10 the yearly comparison and 11 the pie. An index of -1 or above 11
    ''' matches no Case and leaves the chart as it is.
    ''' </summary>
    Public Sub ShowSelectedChart()
        Select Case Me.ChartSelector.SelectedIndex
            Case 0
                Call RenderChart(StringResources.GetString(587034332))
            Case 1
                Call RenderChart(StringResources.GetString(587034276))
            Case 2
                Call RenderComparisonChart()
            Case 3
                Call RenderTrendChart(1)
            Case 4
                Call RenderTrendChart(2)
            Case 5
                Call RenderTrendChart(3)
            Case 6
                Call RenderTrendChart(4)
            Case 7
                Call RenderTrendChart(5)
            Case 8
                Call RenderTrendChart(6)
            Case 9
                Call RenderMonthlyTotal()
            Case 10
                Call RenderYearlyComparison()
            Case 11
                Call RenderPieChart()
        End Select
    End Sub
#End Region

#Region "********* Graficos *********"
    ''' <summary>
    ''' Draws a one-series ranked chart from the grid. It clears the old legends, keeps only series
    ''' 0 and sets its type from pTipoGrafico. It then lets LoadGridData refill DataGrid and turns
    ''' each data row into a point, taking the value from column 1 and the label from column 0. The
    ''' pie path names each point in its own legend. The other path builds custom legend items
    ''' colored like their points.
    ''' </summary>
    Public Sub RenderChart(ByVal Tipo As String)
        Dim Serie As Integer = 0
        Dim LEyenda As String = Nothing
        Dim Filler As Integer = 0
        Dim serieIndex As Integer = 0
        Dim Lontitud As Integer = 0
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    ' Removing from the last index down means each removal never shifts an index
                    ' the loop has yet to visit.
                    For Serie = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Serie)
                    Next
                End If

                'Quitamos las series adicionales
                If .Series.Count > 1 Then
                    ' Series 0 stays because every later line here writes to Series(0). Only extra
                    ' series left by the multi-series renderers are dropped.
                    For Serie = .Series.Count - 1 To 1 Step -1
                        .Series.RemoveAt(Serie)
                    Next
                End If

                ' A pTipoGrafico value outside these three cases leaves Series(0) on whatever type
                ' it already had.
                Select Case pTipoGrafico
                    Case StringResources.GetString(587035460)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    Case StringResources.GetString(587034284)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    Case StringResources.GetString(587034298)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                End Select

                .Series(0).Points.Clear()
                .Titles(0).Text = Me.ChartSelector.Text
                .Series(0).Color = Color.SteelBlue
                .Series(0).BorderWidth = 4

                ' LoadGridData cuts the grid back to its header row before refilling it, so every
                ' row read below belongs to this Tipo.
                Call LoadGridData(Tipo)
                ' Row 0 is the fixed header row, so a count above 1 means at least one data row.
                ' Grid row Serie becomes point Serie - 1.
                If Me.DataGrid.Rows.Count > 1 Then
                    If pTipoGrafico = StringResources.GetString(587034298) Then
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie

                        For Serie = 1 To Me.DataGrid.Rows.Count - 1
                            ' The cell passes through the same format resource LoadGridData used
                            ' and is converted back to Double. A cell that will not convert throws
                            ' into the Catch at the bottom, and points already added stay on the
                            ' chart.
                            .Series(0).Points.Add(CDbl(Format(Me.DataGrid(Serie, 1), StringResources.GetString(587020421))))
                            .Series(0).Points(Serie - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                            .Series(0).Points(Serie - 1).LegendText = CStr(Me.DataGrid(Serie, 0))
                            ' Adding a legend whose name is already in the collection fails, and
                            ' the empty Catch skips it. Repeated labels therefore share one
                            ' legend, while each point still gets its own LegendText.
                            Try : .Legends.Add(CStr(Me.DataGrid(Serie, 0))) : Catch : End Try
                        Next
                    Else
                        'anadimos leyenda
                        If .Legends.Count = 0 Then .Legends.Add(StringResources.GetString(587035425))
                        .Legends(0).CustomItems.Clear()
                        For Serie = 1 To Me.DataGrid.Rows.Count - 1
                            Call SetSeriesColor(Serie - 1)
                            ' With IsXValueIndexed, points sit at consecutive positions in the
                            ' order they are added, which is the sorted grid order.
                            .Series(0).XValueType = DataVisualization.Charting.ChartValueType.String
                            .Series(0).IsXValueIndexed = True
                            .Series(0).Points.Add(CDbl(Format(Me.DataGrid(Serie, 1), StringResources.GetString(587020421))))
                            .Series(0).Points(Serie - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                            ' colorinc was just set by SetSeriesColor, and the same color goes to
                            ' the custom legend item below, so legend entries and points match row
                            ' for row.
                            .Series(0).Points(Serie - 1).Color = colorinc

                            LEyenda = CStr(Me.DataGrid(Serie, 0))
                            Lontitud = LEyenda.Length

                            ' Labels shorter than 21 characters get one resource piece appended
                            ' for each value from their length up to 22. A 5-character label gets
                            ' 18 pieces, a 20-character label gets 3, and a label of 21 or more
                            ' gets none.
                            If LEyenda.Length < 21 Then
                                For Filler = Lontitud To 22
                                    LEyenda = LEyenda & StringResources.GetString(587010725)
                                Next
                            End If

                            .Legends(0).CustomItems.Add(colorinc, LEyenda)

                            ' The counter stops the loop after the twentieth data row, so at most
                            ' 20 points are drawn. Rows beyond that stay in the grid but are not
                            ' plotted.
                            serieIndex = serieIndex + 1
                            If serieIndex > 19 Then
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' Shown when LoadGridData left only the header row. That covers an empty item
                    ' list, all-zero amounts, or a Tipo it does not handle.
                    MessageBox.Show(StringResources.GetString(587034249), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With
        Catch ex As Exception
            ' Any failure shows its message. The chart keeps whatever was drawn before the
            ' exception.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Refills DataGrid with rows of label, amount and id for the two Tipo values it recognises.
    ''' Any other Tipo leaves only the header row. For each item from a list query on
    ''' DataAccess.Connection, it runs a second query on DataAccess.ActiveConnection limited to
    ''' FecIni through FecFin. It reads two amount columns from that query and keeps the item when
    ''' either column is non-zero. The two readers stay open side by side on the two connection
    ''' objects.
    ''' </summary>
    Public Sub LoadGridData(ByVal Tipo As String)
        Dim DtcI, dtcs As OleDbDataReader
        Dim LaImpI As Double = 0
        Dim LaImpF As Double = 0

        Try
            With Me.DataGrid
                Me.Cursor = Cursors.WaitCursor
                ' Setting Rows.Count to 1 discards the previous data rows and keeps the fixed
                ' header row.
                .Rows.Count = 1
                ' Both bounds come from CDate on a resource prefix joined with DataSourceName. If
                ' the text cannot be parsed, CDate throws into the Catch, which shows the message
                ' and leaves the grid empty.
                Dim FecIni As Date = CDate(StringResources.GetString(587009087) & ReportDataBridge.DataSourceName & "")
                Dim FecFin As Date = CDate(StringResources.GetString(587009034) & ReportDataBridge.DataSourceName & "")

                'Ingresos y gastos
                If Tipo = StringResources.GetString(587034332) Then
                    dtcs = DataAccess.Connection.QueryReader(StringResources.GetString(587016936))

                    If dtcs.HasRows Then
                        Do While dtcs.Read
                            ' The query text is built by concatenation: the item's id field, then
                            ' both bounds written with the same date format resource.
                            DtcI = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & CStr(dtcs(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FecIni, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FecFin, StringResources.GetString(587010004)) & StringResources.GetString(587017293))
                            If DtcI.HasRows Then
                                DtcI.Read()

                                LaImpI = 0
                                LaImpF = 0
                                ' A DBNull column leaves its amount at the zero set just above, so
                                ' a missing value counts as 0 in the difference.
                                If Not IsDBNull(DtcI(StringResources.GetString(587019582))) Then LaImpI = CDbl(DtcI(StringResources.GetString(587019582)))
                                If Not IsDBNull(DtcI(StringResources.GetString(587019535))) Then LaImpF = CDbl(DtcI(StringResources.GetString(587019535)))

                                ' Items whose two amounts are both zero are skipped. LaImpI 40 and
                                ' LaImpF 100 give a row with 60, which is LaImpF minus LaImpI in
                                ' this branch.
                                If (LaImpI <> 0) Or (LaImpF <> 0) Then
                                    ' AddItem splits on the separator resource, so the three
                                    ' pieces fill column 0 with the item's label, column 1 with
                                    ' the formatted difference and column 2 with the id.
                                    .AddItem(CStr(dtcs(StringResources.GetString(587012208))) & StringResources.GetString(587013637) & Format(LaImpF - LaImpI, StringResources.GetString(587020421)) & StringResources.GetString(587013637) & CStr(dtcs(StringResources.GetString(587013685))))
                                End If
                                DtcI.Close()
                            End If
                        Loop
                        ' Orders rows by column 1 in descending order before RenderChart reads
                        ' them top-down. With its twenty-row cap, only the first twenty rows in
                        ' this order are drawn.
                        .Sort(SortFlags.Descending, 1)
                    End If
                End If

                'Solo gastos 
                If Tipo = StringResources.GetString(587034276) Then
                    ' This branch uses a different item-list query and reverses the sign to LaImpI
                    ' minus LaImpF. LaImpI 100 and LaImpF 40 give 60.
                    dtcs = DataAccess.Connection.QueryReader(StringResources.GetString(587016841))
                    If dtcs.HasRows Then
                        Do While dtcs.Read
                            DtcI = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587019616) & CStr(dtcs(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FecIni, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FecFin, StringResources.GetString(587010004)) & StringResources.GetString(587017293))
                            If DtcI.HasRows Then
                                DtcI.Read()
                                LaImpI = 0
                                LaImpF = 0
                                If Not IsDBNull(DtcI(StringResources.GetString(587019582))) Then LaImpI = CDbl(DtcI(StringResources.GetString(587019582)))
                                If Not IsDBNull(DtcI(StringResources.GetString(587019535))) Then LaImpF = CDbl(DtcI(StringResources.GetString(587019535)))

                                If (LaImpI <> 0) Or (LaImpF <> 0) Then
                                    .AddItem(CStr(dtcs(StringResources.GetString(587012208))) & StringResources.GetString(587013637) & Format(LaImpI - LaImpF, StringResources.GetString(587020421)) & StringResources.GetString(587013637) & CStr(dtcs(StringResources.GetString(587013685))))
                                End If
                                DtcI.Close()
                            End If
                        Loop
                        .Sort(SortFlags.Descending, 1)
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Runs on every exit path, including a Tipo that matched neither branch. It restores
            ' the cursor and closes both shared connections.
            Me.Cursor = Cursors.Default
            DataAccess.Connection.CloseConnection()
            DataAccess.ActiveConnection.CloseConnection()
        End Try

    End Sub

    ''' <summary>
    ''' Draws a pie of the remaining amounts that LoadGridFromDatabase stages in DataGrid. Each row
    ''' becomes one slice with its own legend entry.
    ''' </summary>
    Public Sub RenderPieChart()
        Dim Serie As Integer = 0
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    For Serie = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Serie)
                    Next
                End If

                'Quitamos las series adicionales
                If .Series.Count > 1 Then
                    For Serie = .Series.Count - 1 To 1 Step -1
                        .Series.RemoveAt(Serie)
                    Next
                End If

                ' All three cases map to Pie, so the style buttons do not change this chart. A
                ' value outside the three leaves the current type.
                Dim tSerie As String = Me.pTipoGrafico
                Select Case tSerie
                    Case StringResources.GetString(587035460)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                    Case StringResources.GetString(587034284)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                    Case StringResources.GetString(587034298)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                End Select

                .Series(0).Points.Clear()
                ' The title is the selector text plus a resource suffix.
                .Titles(0).Text = Me.ChartSelector.Text & StringResources.GetString(587034270)

                ' Unlike LoadGridData, LoadGridFromDatabase opens and closes its own
                ' OleDbConnection rather than the shared DataAccess ones.
                Call LoadGridFromDatabase()
                If Me.DataGrid.Rows.Count > 1 Then
                    For Serie = 1 To Me.DataGrid.Rows.Count - 1
                        .Series(0).Points.Add(CDbl(Format(Me.DataGrid(Serie, 1), StringResources.GetString(587020421))))
                        .Series(0).Points(Serie - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                        .Series(0).Points(Serie - 1).LegendText = CStr(Me.DataGrid(Serie, 0))
                        ' Duplicate legend names are skipped the same way as in RenderChart.
                        Try : .Legends.Add(CStr(Me.DataGrid(Serie, 0))) : Catch : End Try
                    Next
                Else
                    ' Shown when no row had a positive remainder.
                    MessageBox.Show(StringResources.GetString(587034491), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Opens its own OleDbConnection from a string built around ReportDataBridge.ReportFooter and
    ''' reads one query. For each row it subtracts the QueryFloat result from one row field. A
    ''' positive remainder, multiplied by another row field, becomes a grid row with a name, that
    ''' product and the id.
    ''' </summary>
    Public Sub LoadGridFromDatabase()
        Dim cn1 As String = String.Empty
        Dim cmd As New OleDb.OleDbCommand
        Dim rd As OleDb.OleDbDataReader = Nothing
        Dim cnx As OleDb.OleDbConnection = Nothing
        Dim Gastado As Single = 0
        Dim Resto As Single = 0
        Dim Nombre As String = String.Empty
        Try
            With Me.DataGrid
                ' Resets the grid to its header row, as LoadGridData does.
                .Rows.Count = 1
                cn1 = StringResources.GetString(587013842) & ReportDataBridge.ReportFooter & StringResources.GetString(587013998)
                cnx = New OleDb.OleDbConnection(cn1)
                cnx.Open()
                cmd.Connection = cnx
                cmd.CommandText = StringResources.GetString(587020936)
                rd = cmd.ExecuteReader()
                If rd.HasRows Then
                    Do While rd.Read
                        ' The per-row amount query is built from the id field and a second field
                        ' converted to Long.
                        Gastado = DataAccess.QueryGateway.QueryFloat(StringResources.GetString(587013208) & CStr(rd(StringResources.GetString(587013685))) & StringResources.GetString(587009857) & CLng(rd(StringResources.GetString(587012724))) & "")
                        ' QueryFloat returning -1 is treated as zero. A row field of 100 gives
                        ' Resto 100 when -1 comes back, and 70 when 30 comes back.
                        If Gastado = -1 Then Gastado = 0
                        Resto = CSng(rd(StringResources.GetString(587009827))) - Gastado
                        ' A remainder of zero or less is dropped. A field of 100 with 120 returned
                        ' gives -20, so no row is added.
                        If Resto > 0 Then
                            Nombre = DatabaseHelpers.GetStringFromQuery(CStr(rd(StringResources.GetString(587013685))))
                            ' Column 1 holds Resto times the multiplier field, for example 70
                            ' times 2 gives 140, and it is not formatted here. RenderPieChart
                            ' applies the format when plotting. Column 0 holds the name that
                            ' GetStringFromQuery returns for the id.
                            .AddItem(Nombre & StringResources.GetString(587013637) & (Resto * CDbl(rd(StringResources.GetString(587009120)))) & StringResources.GetString(587013637) & CStr(rd(StringResources.GetString(587013685))))
                        End If
                    Loop
                End If
                ' Sorts ascending on column 2, the id column, not on the amount, so slices follow
                ' id order. The sort is skipped when only the header row remains.
                If .Rows.Count > 1 Then .Sort(SortFlags.Ascending, 2)
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Closes the reader before the connection, each only if it was created and is still
            ' open, whether or not an exception occurred.
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If cnx IsNot Nothing AndAlso cnx.State = ConnectionState.Open Then cnx.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws one series per year for the PeriodCount years ending at the parsed DataSourceName
    ''' year, each with twelve monthly points. Each year's data comes from its own per-year database
    ''' file, opened with a fresh OleDbConnection that the shared cmd is pointed at. Years whose
    ''' file is missing get a message and no series. ReportMode chooses between querying
    ''' SelectedFilter alone and summing every item returned for SourceCategory.
    ''' </summary>
    Public Sub RenderYearlyComparison()
        Dim NumSerie As Integer = 0
        Dim Anio As Integer = 0
        Dim mesN As Integer = 0
        Dim rd As OleDb.OleDbDataReader
        Dim LaImpI, LaImpF As Double
        Dim dtcsG As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand
        Dim cnx As OleDb.OleDbConnection = Nothing
        Dim LaImpo As Double
        Dim Leye As Integer = 0
        Dim cn1 As String
        Dim FI, FF As Date
        Dim cbd, tSerie As String
        Dim Fuente As Font
        ' Base path of folder and user name. Each year's file name is appended to it inside the
        ' loop.
        Dim RutaBase As String = ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName
        LaImpI = 0
        LaImpF = 0
        LaImpo = 0
        cmd = New OleDb.OleDbCommand
        rd = Nothing
        dtcsG = Nothing
        ' This one Font object is assigned to every series created below.
        Fuente = New Font(StringResources.GetString(587034462), 10, FontStyle.Regular)
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    For Leye = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Anio)
                    Next
                End If

                'Quitamos las series
                If .Series.Count > 0 Then
                    ' Unlike the one-series renderers, every series is removed, series 0 included.
                    ' All series here are added per year and addressed through NumSerie.
                    For Anio = .Series.Count - 1 To 0 Step -1
                        .Series.RemoveAt(Anio)
                    Next
                End If

                'anadimos leyenda
                .Legends.Add(StringResources.GetString(587035425))
                .Legends(0).CustomItems.Clear()

                If ReportMode = StringResources.GetString(587018317) Then
                    .Titles(0).Text = StringResources.GetString(587034418) & ReportTitle
                    ' Years run upward, so the oldest year becomes series 0. With PeriodCount 2
                    ' and parsed year N, the years visited are N-1 then N.
                    For Anio = CInt(ReportDataBridge.DataSourceName) - PeriodCount + 1 To CInt(ReportDataBridge.DataSourceName)
                        ' A missing file shows a message naming the year and adds no series.
                        ' NumSerie stays put, so it keeps matching the index of the next series
                        ' actually added.
                        If Not IO.File.Exists(ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020237) & Anio & StringResources.GetString(587020251)) Then
                            MessageBox.Show(StringResources.GetString(587034393) & Anio & StringResources.GetString(587034605), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            ' The series name is a resource prefix plus the year, so each year
                            ' gets a distinct legend entry.
                            .Series.Add(StringResources.GetString(587034564) & Anio)
                            .Series(NumSerie).Points.Clear()
                            .Series(NumSerie).XValueType = DataVisualization.Charting.ChartValueType.String
                            .Series(NumSerie).IsXValueIndexed = True
                            .Series(NumSerie).BorderWidth = 4
                            .Series(NumSerie).Font = Fuente

                            ' The pie style maps to Column here because several series share the
                            ' chart. Line and Column pass through unchanged.
                            tSerie = pTipoGrafico
                            Select Case tSerie
                                Case StringResources.GetString(587035460)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                Case StringResources.GetString(587034284)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Column
                                Case StringResources.GetString(587034298)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Column
                            End Select

                            ' Only the first five added series get an explicit color from this
                            ' Select. A sixth year onward is given none here.
                            Select Case NumSerie
                                Case 0
                                    .Series(NumSerie).Color = Color.LightBlue
                                Case 1
                                    .Series(NumSerie).Color = Color.LightSalmon
                                Case 2
                                    .Series(NumSerie).Color = Color.CadetBlue
                                Case 3
                                    .Series(NumSerie).Color = Color.Goldenrod
                                Case 4
                                    .Series(NumSerie).Color = Color.DarkSeaGreen
                            End Select

                            cbd = RutaBase & StringResources.GetString(587020237) & Anio & StringResources.GetString(587020251)
                            cn1 = StringResources.GetString(587013842) & cbd & StringResources.GetString(587013998)
                            cnx = New OleDb.OleDbConnection(cn1)
                            ' A fresh connection is opened for each year, and the reused cmd is
                            ' rebound to it before any month is queried.
                            cnx.Open()
                            cmd.Connection = cnx

                            For mesN = 1 To 12
                                'Fecha inicial y final del mes
                                FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & Anio & "")
                                FF = CDate(Date.DaysInMonth(Anio, mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & Anio & "")
                                cmd.CommandText = StringResources.GetString(587019616) & SelectedFilter & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                                rd = cmd.ExecuteReader()

                                If rd.HasRows Then
                                    rd.Read()
                                    LaImpI = 0 : LaImpF = 0
                                    If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI = CDbl(rd(StringResources.GetString(587019582)))
                                    If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF = CDbl(rd(StringResources.GetString(587019535)))
                                    ' When SelectedFilter starts with either resource character,
                                    ' the value is LaImpF minus LaImpI; otherwise it is LaImpI
                                    ' minus LaImpF. LaImpI 40 and LaImpF 100 give 60 or -60. An
                                    ' empty SelectedFilter makes Substring throw, and the whole
                                    ' render ends in the Catch.
                                    If SelectedFilter.Substring(0, 1) = StringResources.GetString(587010781) Or SelectedFilter.Substring(0, 1) = StringResources.GetString(587010695) Then
                                        LaImpo = LaImpF - LaImpI
                                    Else
                                        LaImpo = LaImpI - LaImpF
                                    End If

                                    .Series(NumSerie).Points.Add(LaImpo)
                                    .Series(NumSerie).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                                    If .Series(NumSerie).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                                        ' Each point carries the month abbreviation from
                                        ' DatabaseHelpers as its category label on the indexed
                                        ' axis.
                                        .Series(NumSerie).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                                    End If
                                    rd.Close()
                                End If
                            Next
                            ' NumSerie advances only after a year's series has been filled,
                            ' keeping it equal to the count of series added so far.
                            NumSerie = NumSerie + 1
                            ' The year's connection is closed before the next year opens another
                            ' on the same cmd.
                            cnx.Close()
                        End If
                    Next
                Else
                    ' In the category mode the title uses SourceName, and each month sums over
                    ' every item in SourceCategory.
                    .Titles(0).Text = StringResources.GetString(587034575) & SourceName
                    For Anio = CInt(ReportDataBridge.DataSourceName) - PeriodCount + 1 To CInt(ReportDataBridge.DataSourceName)
                        If Not IO.File.Exists(ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020237) & Anio & StringResources.GetString(587020251)) Then
                            MessageBox.Show(StringResources.GetString(587034393) & Anio & StringResources.GetString(587034605), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            .Series.Add(StringResources.GetString(587034564) & Anio)
                            .Series(NumSerie).Points.Clear()
                            .Series(NumSerie).XValueType = DataVisualization.Charting.ChartValueType.String
                            .Series(NumSerie).IsXValueIndexed = True
                            .Series(NumSerie).BorderWidth = 4
                            .Series(NumSerie).Font = Fuente

                            tSerie = pTipoGrafico
                            Select Case tSerie
                                Case StringResources.GetString(587035460)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Line
                                Case StringResources.GetString(587034284)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Column
                                Case StringResources.GetString(587034298)
                                    Me.MainChart.Series(NumSerie).ChartType = DataVisualization.Charting.SeriesChartType.Column
                            End Select

                            Select Case NumSerie
                                Case 0
                                    .Series(NumSerie).Color = Color.LightBlue
                                Case 1
                                    .Series(NumSerie).Color = Color.LightSalmon
                                Case 2
                                    .Series(NumSerie).Color = Color.CadetBlue
                                Case 3
                                    .Series(NumSerie).Color = Color.Goldenrod
                                Case 4
                                    .Series(NumSerie).Color = Color.DarkSeaGreen
                            End Select

                            cbd = RutaBase & StringResources.GetString(587020237) & Anio & StringResources.GetString(587020251)
                            cn1 = StringResources.GetString(587013842) & cbd & StringResources.GetString(587013998)
                            cnx = New OleDb.OleDbConnection(cn1)
                            cnx.Open()
                            cmd.Connection = cnx

                            For mesN = 1 To 12
                                'Fecha inicial y final del mes
                                FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & Anio & "")
                                FF = CDate(Date.DaysInMonth(Anio, mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & Anio & "")
                                LaImpI = 0
                                LaImpF = 0
                                ' The item list is re-read for every month. Each item's two
                                ' amounts are added into LaImpI and LaImpF before the sign is
                                ' applied, so items (10, 0) and (5, 20) give LaImpI 15 and LaImpF
                                ' 20.
                                dtcsG = DataAccess.Connection.QueryReader(StringResources.GetString(587017268) & SourceCategory & "")
                                If dtcsG.HasRows Then
                                    Do While dtcsG.Read
                                        cmd.CommandText = StringResources.GetString(587019616) & CStr(dtcsG(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                                        rd = cmd.ExecuteReader()
                                        If rd.HasRows Then
                                            rd.Read()
                                            If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI += CDbl(rd(StringResources.GetString(587019582)))
                                            If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF += CDbl(rd(StringResources.GetString(587019535)))
                                            rd.Close()
                                        End If
                                    Loop
                                End If
                                ' The sign here depends on SourceCategory equal to either resource
                                ' string, not on a first character. A month whose items returned
                                ' nothing still gets a point of 0.
                                If SourceCategory = StringResources.GetString(587010781) Or SourceCategory = StringResources.GetString(587010695) Then
                                    ' The difference goes through the format resource and back to
                                    ' Double before it is plotted.
                                    LaImpo = CDbl(Format(LaImpF - LaImpI, StringResources.GetString(587020421)))
                                Else
                                    LaImpo = CDbl(Format(LaImpI - LaImpF, StringResources.GetString(587020421)))
                                End If
                                .Series(NumSerie).Points.Add(LaImpo)
                                .Series(NumSerie).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                                If .Series(NumSerie).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                                    .Series(NumSerie).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                                End If
                                ' The item-list reader is closed at the end of each month, because
                                ' the next month opens a new one.
                                dtcsG.Close()
                            Next
                            NumSerie = NumSerie + 1
                            ' Each year's connection is closed once its twelve months are read.
                            cnx.Close()
                        End If
                    Next
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' Closes whatever a failure left open mid-loop. By then cnx refers only to the last
            ' year's connection.
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If dtcsG IsNot Nothing AndAlso Not dtcsG.IsClosed Then dtcsG.Close()
            If cnx IsNot Nothing Then cnx.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws twelve monthly points for the parsed DataSourceName year from that year's file. Each
    ''' month runs one query on SelectedFilter, using the same first-character sign rule as the
    ''' yearly single-filter mode. For the pie style, each month also gets its own legend named
    ''' after the month.
    ''' </summary>
    Public Sub RenderMonthlyTotal()
        Dim mesN As Integer
        Dim Serie As Integer = 0
        mesN = 0
        Dim rd As OleDb.OleDbDataReader
        Dim LaImpI, LaImpF As Double
        Dim cmd As OleDb.OleDbCommand
        Dim cnx As OleDb.OleDbConnection = Nothing
        Dim LaImpo As Double
        Dim tSerie As String
        Dim cn1 As String
        Dim FI, FF As Date
        Dim cbd As String
        Dim RutaBase As String = ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName
        LaImpI = 0
        LaImpF = 0
        LaImpo = 0
        cmd = New OleDb.OleDbCommand
        rd = Nothing
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    For Serie = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Serie)
                    Next
                End If

                'Quitamos las series adicionales
                If .Series.Count > 1 Then
                    For Serie = .Series.Count - 1 To 1 Step -1
                        .Series.RemoveAt(Serie)
                    Next
                End If

                tSerie = pTipoGrafico
                Select Case tSerie
                    Case StringResources.GetString(587035460)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    Case StringResources.GetString(587034284)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    Case StringResources.GetString(587034298)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                End Select

                .Series(0).Points.Clear()
                ' Every legend is cleared again. The pie branch below adds one per month, and the
                ' other styles show none.
                .Legends.Clear()
                .Titles(0).Text = Me.ChartSelector.Text & StringResources.GetString(587034548) & ReportTitle
                .Series(0).XValueType = DataVisualization.Charting.ChartValueType.String
                .Series(0).IsXValueIndexed = True
                .Series(0).Color = Color.DarkSeaGreen
                .Series(0).BorderWidth = 5

                ' The file path is built the same way RenderYearlyComparison builds it for a
                ' single year.
                cbd = RutaBase & StringResources.GetString(587020237) & ReportDataBridge.DataSourceName & StringResources.GetString(587020251)
                cn1 = StringResources.GetString(587013842) & cbd & StringResources.GetString(587013998)
                cnx = New OleDb.OleDbConnection(cn1)
                cnx.Open()
                cmd.Connection = cnx

                For mesN = 1 To 12
                    'Fecha inicial y final del mes
                    FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    ' CInt on DataSourceName supplies the year to DaysInMonth. A value that is not
                    ' numeric throws into the Catch before any point is added.
                    FF = CDate(Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    LaImpI = 0
                    LaImpF = 0

                    cmd.CommandText = StringResources.GetString(587019616) & SelectedFilter & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                    rd = cmd.ExecuteReader()

                    ' LaImpI and LaImpF were reset above, so a month with no rows still gets a
                    ' point of 0.
                    If rd.HasRows Then
                        rd.Read()
                        If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI += CDbl(rd(StringResources.GetString(587019582)))
                        If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF += CDbl(rd(StringResources.GetString(587019535)))
                        rd.Close()
                    End If

                    ' The first character of SelectedFilter chooses LaImpF minus LaImpI or the
                    ' reverse, exactly as in RenderYearlyComparison.
                    If SelectedFilter.Substring(0, 1) = StringResources.GetString(587010781) Or SelectedFilter.Substring(0, 1) = StringResources.GetString(587010695) Then
                        LaImpo = CDbl(Format(LaImpF - LaImpI, StringResources.GetString(587020421)))
                    Else
                        LaImpo = CDbl(Format(LaImpI - LaImpF, StringResources.GetString(587020421)))
                    End If

                    .Series(0).Points.Add(LaImpo)
                    .Series(0).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos

                    If .Series(0).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                    End If

                    ' Pie slices get the full month name as legend text, plus a legend of that
                    ' name, so a pie ends with twelve legends.
                    If .Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).LegendText = DatabaseHelpers.GetMonthName(mesN)
                        .Legends.Add(DatabaseHelpers.GetMonthName(mesN))
                    End If
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If cnx IsNot Nothing Then cnx.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws two series over the twelve months of the parsed DataSourceName year from that year's
    ''' file. Series 0 sums the items of one list query as LaImpF minus LaImpI. Series 1 sums the
    ''' items of another list query as LaImpI minus LaImpF. The item lists come from
    ''' DataAccess.Connection, while the amounts come from the per-year connection.
    ''' </summary>
    Public Sub RenderComparisonChart()
        Dim mesN As Integer
        Dim rd, dtcsG As OleDb.OleDbDataReader
        Dim Serie As Integer = 0
        mesN = 0
        Dim LaImpI, LaImpF As Double
        Dim cmd As OleDb.OleDbCommand
        Dim LaImpo As Double
        Dim cnx As OleDb.OleDbConnection = Nothing
        Dim FI, FF As Date
        Dim tSerie As String
        Dim Fuente As Font
        Dim cn1, cbd As String
        Dim RutaBase As String = ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName
        LaImpI = 0
        LaImpF = 0
        LaImpo = 0
        cmd = New OleDb.OleDbCommand
        rd = Nothing
        dtcsG = Nothing
        Fuente = New Font(StringResources.GetString(587034557), 10, FontStyle.Regular)
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    For Serie = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Serie)
                    Next
                End If

                'Quitamos las series
                If .Series.Count > 0 Then
                    ' All series are removed so the two added next are exactly Series(0) and
                    ' Series(1).
                    For Serie = .Series.Count - 1 To 0 Step -1
                        .Series.RemoveAt(Serie)
                    Next
                End If

                .Series.Add(StringResources.GetString(587025596))
                .Series.Add(StringResources.GetString(587025382))
                .Legends.Add(StringResources.GetString(587035425))
                .Series(0).Font = Fuente
                .Series(1).Font = Fuente

                tSerie = pTipoGrafico
                Select Case tSerie
                    Case StringResources.GetString(587035460)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                        Me.MainChart.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    Case StringResources.GetString(587034284)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                        Me.MainChart.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    ' The pie style becomes Column for both series, since a pie cannot show two
                    ' series side by side.
                    Case StringResources.GetString(587034298)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                        Me.MainChart.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Column
                End Select

                .Series(0).Points.Clear()
                .Titles(0).Text = Me.ChartSelector.Text
                .Series(0).XValueType = DataVisualization.Charting.ChartValueType.String
                .Series(0).IsXValueIndexed = True
                ' Fixed colors keep the two series apart whatever the style.
                .Series(0).Color = Color.LightGreen
                .Series(0).BorderWidth = 4
                .Series(1).Points.Clear()
                .Series(1).XValueType = DataVisualization.Charting.ChartValueType.String
                .Series(1).IsXValueIndexed = True
                .Series(1).Color = Color.Tomato
                .Series(1).BorderWidth = 4

                cbd = RutaBase & StringResources.GetString(587020237) & ReportDataBridge.DataSourceName & StringResources.GetString(587020251)
                cn1 = StringResources.GetString(587013842) & cbd & StringResources.GetString(587013998)
                cnx = New OleDb.OleDbConnection(cn1)
                cnx.Open()
                cmd.Connection = cnx

                ' The first pass re-reads the item list every month. With 5 items, that is 12 list
                ' queries and 60 amount queries.
                For mesN = 1 To 12
                    'Fecha inicial y final del mes
                    FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    FF = CDate(Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    LaImpI = 0
                    LaImpF = 0

                    dtcsG = DataAccess.Connection.QueryReader(StringResources.GetString(587034513))
                    If dtcsG.HasRows Then
                        Do While dtcsG.Read
                            cmd.CommandText = StringResources.GetString(587019616) & CStr(dtcsG(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                            rd = cmd.ExecuteReader()

                            If rd.HasRows Then
                                rd.Read()
                                If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI += CDbl(rd(StringResources.GetString(587019582)))
                                If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF += CDbl(rd(StringResources.GetString(587019535)))
                                rd.Close()
                            End If
                        Loop
                    End If
                    ' Series 0 values go through the format resource and back. Series 1 at the
                    ' second pass takes the raw difference.
                    LaImpo = CDbl(Format(LaImpF - LaImpI, StringResources.GetString(587020421)))
                    .Series(0).Points.Add(LaImpo)
                    .Series(0).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                    If .Series(0).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                    End If

                    dtcsG.Close()
                Next

                ' The second pass repeats the same month loop against the other item list and
                ' fills Series(1).
                For mesN = 1 To 12
                    'Fecha inicial y final del mes
                    FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    FF = CDate(Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    LaImpI = 0
                    LaImpF = 0

                    dtcsG = DataAccess.Connection.QueryReader(StringResources.GetString(587033726))
                    If dtcsG.HasRows Then
                        Do While dtcsG.Read
                            cmd.CommandText = StringResources.GetString(587019616) & CStr(dtcsG(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                            rd = cmd.ExecuteReader()

                            If rd.HasRows Then
                                rd.Read()
                                If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI += CDbl(rd(StringResources.GetString(587019582)))
                                If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF += CDbl(rd(StringResources.GetString(587019535)))
                                rd.Close()
                            End If
                        Loop
                    End If
                    ' Reversed sign: LaImpI 100 and LaImpF 40 give 60.
                    LaImpo = (LaImpI - LaImpF)
                    .Series(1).Points.Add(LaImpo)
                    .Series(1).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos

                    If .Series(1).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                    End If
                    dtcsG.Close()
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If dtcsG IsNot Nothing AndAlso Not dtcsG.IsClosed Then dtcsG.Close()
            If cnx IsNot Nothing Then cnx.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Draws twelve monthly points for the parsed DataSourceName year. Each month sums every item
    ''' from a list query keyed by Tipo, which is 1 to 6 from selector indices 3 to 8. The sign of
    ''' the plotted difference depends on Tipo.
    ''' </summary>
    Public Sub RenderTrendChart(ByVal Tipo As Integer)
        Dim mesN As Integer
        Dim Serie As Integer = 0
        mesN = 0
        Dim rd, dtcsG As OleDb.OleDbDataReader
        Dim LaImpI, LaImpF As Double
        Dim cmd As OleDb.OleDbCommand
        Dim cnx As OleDb.OleDbConnection = Nothing
        Dim LaImpo As Double
        Dim tSerie As String
        Dim cn1 As String
        Dim FI, FF As Date
        Dim cbd As String
        Dim RutaBase As String = ReportDataBridge.ExportFolder & StringResources.GetString(587013589) & ReportDataBridge.UserName
        LaImpI = 0
        LaImpF = 0
        LaImpo = 0
        cmd = New OleDb.OleDbCommand
        rd = Nothing
        dtcsG = Nothing
        Try
            With Me.MainChart
                'Quitamos la leyenda
                If .Legends.Count > 0 Then
                    For Serie = .Legends.Count - 1 To 0 Step -1
                        .Legends.RemoveAt(Serie)
                    Next
                End If

                'Quitamos las series adicionales
                If .Series.Count > 1 Then
                    For Serie = .Series.Count - 1 To 1 Step -1
                        .Series.RemoveAt(Serie)
                    Next
                End If

                tSerie = pTipoGrafico
                Select Case tSerie
                    Case StringResources.GetString(587035460)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                    Case StringResources.GetString(587034284)
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                    Case StringResources.GetString(587034298)
                        ' A legend is added only for the pie style, since the removal above
                        ' dropped every legend.
                        Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                        'anadimos leyenda
                        .Legends.Add(StringResources.GetString(587035425))
                End Select

                .Series(0).Points.Clear()
                .Titles(0).Text = Me.ChartSelector.Text
                .Series(0).XValueType = DataVisualization.Charting.ChartValueType.String
                .Series(0).IsXValueIndexed = True
                .Series(0).Color = Color.SteelBlue
                .Series(0).BorderWidth = 4

                cbd = RutaBase & StringResources.GetString(587020237) & ReportDataBridge.DataSourceName & StringResources.GetString(587020251)
                cn1 = StringResources.GetString(587013842) & cbd & StringResources.GetString(587013998)
                cnx = New OleDb.OleDbConnection(cn1)
                cnx.Open()
                cmd.Connection = cnx

                For mesN = 1 To 12
                    'Fecha inicial y final del mes
                    FI = CDate(StringResources.GetString(587018134) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    FF = CDate(Date.DaysInMonth(CInt(ReportDataBridge.DataSourceName), mesN) & StringResources.GetString(587013589) & mesN & StringResources.GetString(587013589) & ReportDataBridge.DataSourceName & "")
                    LaImpI = 0
                    LaImpF = 0

                    ' The item list is chosen by the Tipo number concatenated into the query.
                    dtcsG = DataAccess.Connection.QueryReader(StringResources.GetString(587017268) & Tipo & "")
                    If dtcsG.HasRows Then
                        Do While dtcsG.Read
                            cmd.CommandText = StringResources.GetString(587019616) & CStr(dtcsG(StringResources.GetString(587013685))) & StringResources.GetString(587018143) & Format(FI, StringResources.GetString(587010004)) & StringResources.GetString(587017334) & Format(FF, StringResources.GetString(587010004)) & StringResources.GetString(587017293)
                            rd = cmd.ExecuteReader()
                            If rd.HasRows Then
                                rd.Read()
                                If Not IsDBNull(rd(StringResources.GetString(587019582))) Then LaImpI += CDbl(rd(StringResources.GetString(587019582)))
                                If Not IsDBNull(rd(StringResources.GetString(587019535))) Then LaImpF += CDbl(rd(StringResources.GetString(587019535)))
                                rd.Close()
                            End If
                        Loop
                    End If

                    ' Tipo 2 or 3 plot LaImpF minus LaImpI, while Tipo 1, 4, 5 and 6 plot the
                    ' reverse. Selector index 4 gives Tipo 2, so LaImpI 30 and LaImpF 50 plot 20.
                    If Tipo = 2 Or Tipo = 3 Then
                        LaImpo = CDbl(Format(LaImpF - LaImpI, StringResources.GetString(587020421)))
                    Else
                        LaImpo = CDbl(Format(LaImpI - LaImpF, StringResources.GetString(587020421)))
                    End If

                    .Series(0).Points.Add(LaImpo)
                    .Series(0).Points(mesN - 1).IsValueShownAsLabel = _MostrarEtiquetasDatos
                    If .Series(0).ChartType <> DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).AxisLabel = DatabaseHelpers.GetMonthAbbreviation(mesN)
                    End If
                    ' Pie slices are shown in the legend under the full month name, while other
                    ' styles use the abbreviation as the axis label.
                    If .Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie Then
                        .Series(0).Points(mesN - 1).IsVisibleInLegend = True
                        .Series(0).Points(mesN - 1).LegendText = DatabaseHelpers.GetMonthName(mesN)
                    End If

                    dtcsG.Close()
                Next
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If rd IsNot Nothing AndAlso Not rd.IsClosed Then rd.Close()
            If dtcsG IsNot Nothing AndAlso Not dtcsG.IsClosed Then dtcsG.Close()
            If cnx IsNot Nothing Then cnx.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Stores the line style and re-renders the current selection. SelectedIndex -1 means nothing
    ''' is selected, so only the style is kept for the next render.
    ''' </summary>
    Private Sub LineChartButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LineChartButton.Click
        pTipoGrafico = StringResources.GetString(587035460)
        If Me.ChartSelector.SelectedIndex <> -1 Then Call ShowSelectedChart()
    End Sub

    ''' <summary>
    ''' Stores the column style and re-renders when a selection exists.
    ''' </summary>
    Private Sub ColumnChartButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnChartButton.Click
        pTipoGrafico = StringResources.GetString(587034284)
        If Me.ChartSelector.SelectedIndex <> -1 Then Call ShowSelectedChart()
    End Sub

    ''' <summary>
    ''' Stores the pie style. RenderChart, RenderMonthlyTotal and RenderTrendChart draw a pie with
    ''' it; the multi-series renderers turn it into Column.
    ''' </summary>
    Private Sub PieChartButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PieChartButton.Click
        pTipoGrafico = StringResources.GetString(587034298)
        If Me.ChartSelector.SelectedIndex <> -1 Then Call ShowSelectedChart()
    End Sub

    Private Sub FlatViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlatViewButton.Click
        ' Switches only the first chart area out of 3D. The points are not redrawn.
        Me.MainChart.ChartAreas(0).Area3DStyle.Enable3D = False
    End Sub

    Private Sub ThreeDViewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThreeDViewButton.Click
        ' Turns on 3D for the first chart area, keeping the current points.
        Me.MainChart.ChartAreas(0).Area3DStyle.Enable3D = True
    End Sub

    Private Sub ChartSelector_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartSelector.DragLeave

    End Sub

    ''' <summary>
    ''' Runs before every render that the selection triggers. It first forces the style and the
    ''' enabled buttons to suit the chosen option. For options 9 and 10 it then shows a picker
    ''' dialog, and it renders only when the fields it needs are filled.
    ''' </summary>
    Private Sub ChartSelector_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartSelector.SelectedIndexChanged

        ' Options 0 and 1 always end on Column, with pTipoGrafico matching, whatever was set
        ' before. The pie button is disabled for them.
        If Me.ChartSelector.SelectedIndex = 0 Or Me.ChartSelector.SelectedIndex = 1 Then
            If Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie Then
                Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                pTipoGrafico = StringResources.GetString(587034284)
            End If
            Me.PieChartButton.Enabled = False
            Me.ColumnChartButton.Enabled = True
            Me.LineChartButton.Enabled = True
            Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
            pTipoGrafico = StringResources.GetString(587034284)
        ElseIf Me.ChartSelector.SelectedIndex = 2 Or Me.ChartSelector.SelectedIndex = 10 Then
            If Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie Then
                Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
                pTipoGrafico = StringResources.GetString(587034284)
            End If
            Me.PieChartButton.Enabled = False
            Me.ColumnChartButton.Enabled = True
            Me.LineChartButton.Enabled = True
        ElseIf Me.ChartSelector.SelectedIndex = 11 Then
            If Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line Or Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column Then
                Me.MainChart.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                pTipoGrafico = StringResources.GetString(587034298)
            End If
            Me.PieChartButton.Enabled = True
            Me.ColumnChartButton.Enabled = False
            Me.LineChartButton.Enabled = False
        Else
            Me.PieChartButton.Enabled = True
            Me.ColumnChartButton.Enabled = True
            Me.LineChartButton.Enabled = True
        End If

        ' Option 9 shows ItemPickerForm2 modally and renders only if SelectedFilter is non-empty
        ' afterwards. A value left over from an earlier selection also passes this check.
        If Me.ChartSelector.SelectedIndex = 9 Then
            My.Forms.ItemPickerForm2.ShowDialog()
            If SelectedFilter = String.Empty Then Exit Sub
        End If

        If Me.ChartSelector.SelectedIndex = 10 Then
            ' Option 10 stops on a Cancel result. Otherwise the field it requires depends on
            ' ReportMode: SelectedFilter in the matching mode, SourceCategory in any other.
            My.Forms.ItemPickerForm.ShowDialog()
            If My.Forms.ItemPickerForm.DialogResult = DialogResult.Cancel Then Exit Sub
            If ReportMode = StringResources.GetString(587018317) Then
                If SelectedFilter = String.Empty Then Exit Sub
            ElseIf SourceCategory = String.Empty Then
                Exit Sub
            End If
        End If

        ' Every option that passed the checks above reaches the renderer here.
        Call ShowSelectedChart()

    End Sub

    ''' <summary>
    ''' Flips the label flag and applies it to every point of every series already drawn. Renders
    ''' read the flag for new points, so the choice survives later redraws.
    ''' </summary>
    Private Sub ToggleLabelsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToggleLabelsButton.Click
        Dim di As Integer = 0, VA As Integer = 0

        If _MostrarEtiquetasDatos = False Then
            _MostrarEtiquetasDatos = True
        Else
            _MostrarEtiquetasDatos = False
        End If

        For VA = 0 To Me.MainChart.Series.Count - 1
            For di = 0 To Me.MainChart.Series(VA).Points.Count - 1
                Me.MainChart.Series(VA).Points(di).IsValueShownAsLabel = _MostrarEtiquetasDatos
            Next
        Next

    End Sub
#End Region

#Region "********* Opciones *********"
    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing is drawn at load. Charts here start from the selection handler or the style buttons.
    ''' </summary>
    Private Sub MonthlyChartForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ChartSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChartSelector.Click

    End Sub

    ''' <summary>
    ''' Print(True) shows the print dialog first. Any exception is discarded without a message.
    ''' </summary>
    Private Sub PrintItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintItem.Click

        Try
            With Me.MainChart
                .Printing.Print(True)
            End With
        Catch
        End Try

    End Sub

    Private Sub PrintPreviewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewItem.Click
        ' Opens the chart's print preview window.
        Me.MainChart.Printing.PrintPreview()
    End Sub

    Private Sub PageSetupItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageSetupItem.Click
        ' Opens the chart's page setup dialog, whose settings Print and PrintPreview then use.
        Me.MainChart.Printing.PageSetup()
    End Sub

    ''' <summary>
    ''' Saves the chart as a JPEG to a path from resources, loads that file back and puts the image
    ''' on the clipboard. Image.FromFile keeps the file locked until Dispose, so disposing lets the
    ''' next click overwrite the same path. A failure in saving or loading shows its message.
    ''' </summary>
    Private Sub CopyImageButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyImageButton.Click
        Dim graficoImagen As System.Drawing.Image
        Try
            With Me.MainChart
                .SaveImage(StringResources.GetString(587033643), System.Drawing.Imaging.ImageFormat.Jpeg)
                graficoImagen = System.Drawing.Image.FromFile(StringResources.GetString(587033643))
                Clipboard.SetImage(graficoImagen)
                graficoImagen.Dispose()
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub HelpToolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolButton.Click
        ' Opens the help file named by one resource at the topic id given by another, through
        ' HelpNavigator.TopicId.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587033659))
    End Sub
#End Region

End Class
