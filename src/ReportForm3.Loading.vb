' Loads a report file into two grids, fills two lookup lists and sizes grid columns to the form.
' Each report loader resets the grids C1FlexGrid2 and Grid, cuts C1FlexGrid1 and C1FlexGrid3 back
' to row 0, and opens an OleDb connection to the file path it is given. It then sends each row to
' one of the two grids by whether a code field starts with a resource marker. It sums "Valor" per
' grid into Label6 and TitleLabel and into the fields _accumulatedTotal and _runningTotal. The
' list loaders read through DataAccess.Connection and split rows between C1Combo1 and PageCombo by
' a type field.
Partial Public NotInheritable Class ReportForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows whose "Credito" starts with the marker go to C1FlexGrid1 and the rest to C1FlexGrid3, each
    ''' with its own total of "Valor". Errors are shown in a message box, not rethrown.
    ''' </summary>
    Sub LoadPrimaryReport(ByVal e As String)
        ' stotentrada sums "Valor" for the marked rows that go to C1FlexGrid1, and stotsaida sums
        ' it for the rest, which go to C1FlexGrid3.
        Dim con As OleDb.OleDbConnection = Nothing
        Dim cmd As New OleDb.OleDbCommand
        Dim cn As String = String.Empty
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim rmnome As Integer = 0
        Dim npos As Integer = 0
        Dim stotentrada As Double = 0
        Dim stotsaida As Double = 0
        Dim dec() As String

        Try
            ' Both clears run first, so C1FlexGrid2 and Grid are reset even if the file later
            ' fails to open.
            ClearPrimaryGrid()
            ClearSecondaryGrid()
            ' Setting Rows.Count to 1 drops every data row and keeps only row 0, so each AddItem
            ' below appends from row 1.
            C1FlexGrid1.Rows.Count = 1 : C1FlexGrid3.Rows.Count = 1
            ' StatusLabel shows the text between the last "\" and the last "."; for
            ' "C:\data\Jan.mdb" rmnome is 8 and npos is 11, so Substring(8, 3) gives "Jan". A path
            ' with no "." makes the length negative, and the exception lands in the Catch.
            rmnome = e.LastIndexOf("\") + 1
            npos = e.LastIndexOf(".")
            FooterLabel.Visible = True
            StatusLabel.Text = e.Substring(rmnome, npos - rmnome)
            Label3.Text = StringResources.GetString(587012208)
            UnitLabel.Text = StringResources.GetString(587012208)

            ' The connection string is the path e placed between two resource strings; e is not
            ' checked first, so a missing or unreadable file fails at Open and goes to the Catch.
            cn = StringResources.GetString(587013842) & e & StringResources.GetString(587013998)
            con = New OleDb.OleDbConnection(cn)
            con.Open()
            cmd.Connection = con
            cmd.CommandText = StringResources.GetString(587024772)
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                While reader.Read
                    ' An empty "Credito" makes Substring(0, 1) throw, and a DBNull in "Credito",
                    ' "Valor" or any Mes_ column fails the CStr or CDbl casts. The Catch then
                    ' stops the load, leaving the rows added so far in the grids and the total
                    ' labels unchanged.
                    If CStr(reader.Item("Credito")).Substring(0, 1) = StringResources.GetString(587010695) Then
                        ' Each grid row is 15 fields joined by the same separator resource. They
                        ' are a description looked up from "Credito" by
                        ' DatabaseHelpers.GetStringFromQuery, then "Valor", the raw "Credito", and
                        ' Mes_01 to Mes_12. Numbers pass through CDbl then CStr, so they are
                        ' written in the current culture's format.
                        dec = {DatabaseHelpers.GetStringFromQuery(CStr(reader.Item("Credito"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Valor"))), StringResources.GetString(587013637), CStr(reader.Item("Credito")),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_01"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_02"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_03"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_04"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_05"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_06"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_07"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_08"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_09"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_10"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_11"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_12")))}
                        C1FlexGrid1.AddItem(String.Concat(dec))
                        stotentrada = stotentrada + CDbl(reader.Item("Valor"))
                    Else
                        ' Same layout as the marked branch, except the description is looked up
                        ' from "BddCod_s"; the third field still holds "Credito".
                        dec = {DatabaseHelpers.GetStringFromQuery(CStr(reader.Item("BddCod_s"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Valor"))), StringResources.GetString(587013637), CStr(reader.Item("Credito")),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_01"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_02"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_03"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_04"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_05"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_06"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_07"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_08"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_09"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_10"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_11"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_12")))}

                        C1FlexGrid3.AddItem(String.Concat(dec))
                        stotsaida = stotsaida + CDbl(reader.Item("Valor"))
                    End If
                End While
                ' Totals are written only after the loop and only when the reader had rows. An
                ' empty result leaves Label6, TitleLabel and both fields at their previous values.
                Label6.Text = Format(stotentrada, StringResources.GetString(587020421))
                TitleLabel.Text = Format(stotsaida, StringResources.GetString(587020421))
                _accumulatedTotal = stotentrada : _runningTotal = stotsaida
            End If
        Catch ex As Exception
            ' The error becomes a message box and the method returns normally, so a caller cannot
            ' tell a failed load from a good one.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader is closed before its connection; either can still be Nothing if the
            ' failure came before it was assigned.
            If reader IsNot Nothing Then reader.Close()
            If con IsNot Nothing Then con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as LoadPrimaryReport with the same query resource, but the unit labels
    ''' use another resource and both branches key on "BddCod_e". Marked rows go to C1FlexGrid1 and
    ''' the rest to C1FlexGrid3. Both branches build identical rows, with the description from
    ''' DatabaseHelpers.GetTextFromQuery.
    ''' </summary>
    Sub LoadSecondaryReport(ByVal e As String)
        Dim con As OleDb.OleDbConnection = Nothing
        Dim cmd As New OleDb.OleDbCommand
        Dim cn As String = String.Empty
        Dim reader As OleDb.OleDbDataReader = Nothing
        Dim rmnome As Integer = 0
        Dim npos As Integer = 0
        Dim stotentrada As Double = 0
        Dim stotsaida As Double = 0

        Dim dec() As String
        Try
            ClearPrimaryGrid()
            ClearSecondaryGrid()
            C1FlexGrid1.Rows.Count = 1 : C1FlexGrid3.Rows.Count = 1

            rmnome = e.LastIndexOf("\") + 1
            npos = e.LastIndexOf(".")
            FooterLabel.Visible = True
            StatusLabel.Text = e.Substring(rmnome, npos - rmnome)
            Label3.Text = StringResources.GetString(587012145)
            UnitLabel.Text = StringResources.GetString(587012145)

            cn = StringResources.GetString(587013842) & e & StringResources.GetString(587013998)
            con = New OleDb.OleDbConnection(cn)
            con.Open()
            cmd.Connection = con
            cmd.CommandText = StringResources.GetString(587024772)
            reader = cmd.ExecuteReader()

            If reader.HasRows Then
                While reader.Read

                    If CStr(reader.Item("BddCod_e")).Substring(0, 1) = StringResources.GetString(587010695) Then
                        dec = {DatabaseHelpers.GetTextFromQuery(CStr(reader.Item("BddCod_e"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Valor"))), StringResources.GetString(587013637), CStr(reader.Item("BddCod_e")),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_01"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_02"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_03"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_04"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_05"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_06"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_07"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_08"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_09"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_10"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_11"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_12")))}

                        C1FlexGrid1.AddItem(String.Concat(dec))
                        stotentrada = stotentrada + CDbl(reader.Item("Valor"))
                    Else
                        dec = {DatabaseHelpers.GetTextFromQuery(CStr(reader.Item("BddCod_e"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Valor"))), StringResources.GetString(587013637), CStr(reader.Item("BddCod_e")),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_01"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_02"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_03"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_04"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_05"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_06"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_07"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_08"))),
                            StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_09"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_10"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_11"))), StringResources.GetString(587013637), CStr(CDbl(reader.Item("Mes_12")))}

                        C1FlexGrid3.AddItem(String.Concat(dec))
                        stotsaida = stotsaida + CDbl(reader.Item("Valor"))
                    End If
                    ' The labels and both fields are rewritten after every row, so they end at the
                    ' full totals. An error mid-loop leaves them at the sums up to the last good
                    ' row, and an empty result leaves them untouched.
                    Label6.Text = Format(stotentrada, StringResources.GetString(587020421))
                    TitleLabel.Text = Format(stotsaida, StringResources.GetString(587020421))
                    _accumulatedTotal = stotentrada : _runningTotal = stotsaida
                End While


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            If reader IsNot Nothing Then reader.Close()
            If con IsNot Nothing Then con.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Resets rows 0 to 11 of C1FlexGrid2, not C1FlexGrid1. The grid needs at least 12 rows and 3
    ''' columns or the indexer throws.
    ''' </summary>
    Sub ClearPrimaryGrid()
        Dim r As Integer = 0
        With C1FlexGrid2
            For r = 0 To 11
                .Item(r, 2) = Nothing
                .Item(r, 1) = False
            Next r
        End With
    End Sub

    ''' <summary>
    ''' Counterpart of ClearPrimaryGrid for Grid: for rows 0 to 11 it empties column 2 and sets
    ''' column 1 to False. Grid therefore also needs at least 12 rows and 3 columns.
    ''' </summary>
    Sub ClearSecondaryGrid()
        Dim r As Integer = 0
        With Grid
            For r = 0 To 11
                .Item(r, 2) = Nothing
                .Item(r, 1) = False
            Next r
        End With
    End Sub

    ''' <summary>
    ''' Fills C1Combo1 and PageCombo from one query, with each row's type field picking the list.
    ''' The same marker the report loaders test codes against sends a row to C1Combo1, a second
    ''' marker sends it to PageCombo, and rows matching neither are skipped. Each item is the
    ''' description and the "Credito" code joined by ";".
    ''' </summary>
    Sub LoadItemLists()
        Dim drselcon1 As OleDb.OleDbDataReader = Nothing
        Dim campo As String

        Try
            drselcon1 = DataAccess.Connection.QueryReader(StringResources.GetString(587023949))
            ' The lists are cleared only when the query returns rows, so an empty result keeps
            ' their old items.
            If drselcon1.HasRows Then
                C1Combo1.ClearItems()
                PageCombo.ClearItems()
                C1Combo1.AddItemTitles("Cartão|Banco|Codigo")
                PageCombo.AddItemTitles("Cartão|Banco|Codigo")
                While drselcon1.Read
                    campo = CStr(drselcon1(StringResources.GetString(587010788)))
                    Select Case campo
                        Case StringResources.GetString(587010695)
                            C1Combo1.AddItem(CStr(drselcon1(StringResources.GetString(587012208))) & ";" & CStr(drselcon1("Credito")))
                        Case StringResources.GetString(587010867)
                            PageCombo.AddItem(CStr(drselcon1(StringResources.GetString(587012208))) & ";" & CStr(drselcon1("Credito")))
                    End Select
                End While
            End If
            ' Sizes C1FlexGrid1 and C1FlexGrid3, not the two lists.
            FitLookupGridColumns()
        Catch ex As Exception
            ' On an error FitLookupGridColumns is skipped, since that call sits inside the Try.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' CloseConnection runs whether the query succeeded or failed.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Same as LoadItemLists but with another query, two column titles, and items built from the
    ''' other description resource and "BddCod_e". Unlike LoadItemLists, it does not resize
    ''' C1FlexGrid1 and C1FlexGrid3 afterward.
    ''' </summary>
    Sub LoadItemListsSimple()
        Dim drselcon1 As OleDb.OleDbDataReader = Nothing
        Dim campo As String
        Dim estilo As New C1.Win.C1List.Style

        Try
            drselcon1 = DataAccess.Connection.QueryReader(StringResources.GetString(587023892))
            If drselcon1.HasRows Then
                C1Combo1.ClearItems()
                PageCombo.ClearItems()
                C1Combo1.AddItemTitles("Cartao|Conta")
                PageCombo.AddItemTitles("Cartao|Conta")
                While drselcon1.Read
                    campo = CStr(drselcon1(StringResources.GetString(587010788)))
                    Select Case campo
                        Case StringResources.GetString(587010695)
                            C1Combo1.AddItem(CStr(drselcon1(StringResources.GetString(587012145))) & ";" & CStr(drselcon1("BddCod_e")))
                        Case StringResources.GetString(587010867)
                            PageCombo.AddItem(CStr(drselcon1(StringResources.GetString(587012145))) & ";" & CStr(drselcon1("BddCod_e")))
                    End Select
                End While
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Splits each grid's width into 35% for column 0 and 20% for column 1. Column 2 gets the rest
    ''' less 5 pixels, and also less a scroll bar width when the rows do not fit. For Width 400 the
    ''' factor is 4, so columns 0 and 1 get 140 and 80 and column 2 gets 175, or 175 minus
    ''' SystemInformation.VerticalScrollBarWidth.
    ''' </summary>
    Sub FitGridColumns()
        'procedimento para alterar a dimensao das colunas conforme a janela redimensionado
        With C1FlexGrid2
            Dim factor As Single = 0
            factor = .Width / 100
            .Cols(0).Width = 35 * factor
            .Cols(1).Width = 20 * factor

            ' The rows fit when Rows.Count times the default row height is below the grid height;
            ' with 10 rows of 20 pixels, 200 is under a height of 300, so no scroll bar space is
            ' taken.
            If (.Rows.Count * .Rows.DefaultSize) < .Height Then
                .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - 5
            Else
                .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - 5 - SystemInformation.VerticalScrollBarWidth
            End If
        End With

        With Grid
            Dim factor As Single = 0
            factor = .Width / 100
            .Cols(0).Width = 35 * factor
            .Cols(1).Width = 20 * factor

            If (.Rows.Count * .Rows.DefaultSize) < .Height Then
                .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - 5
            Else
                .Cols(2).Width = .Width - .Cols(0).Width - .Cols(1).Width - 5 - SystemInformation.VerticalScrollBarWidth
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives column 1 of C1FlexGrid1 and C1FlexGrid3 30% of the width and column 0 the rest less 3
    ''' pixels. Column 1 is set first because column 0 is computed from it; for Width 300, column 1
    ''' gets 90 and column 0 gets 207.
    ''' </summary>
    Sub FitLookupGridColumns()
        With C1FlexGrid1
            Dim factor As Single = 0
            factor = .Width / 100
            .Cols(1).Width = 30 * factor
            ' The fit test counts Rows.MinSize per row plus 25 for the header, the height row 0 is
            ' given below. With 12 rows at 18 that is 216 + 25 = 241, under a height of 250, so no
            ' scroll bar width is taken off.
            If (.Rows.Count * .Rows.MinSize + 25) < .Height Then
                .Cols(0).Width = .Width - .Cols(1).Width - 3
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - 3 - SystemInformation.VerticalScrollBarWidth
            End If
            .Rows(0).Height = 25
        End With

        With C1FlexGrid3
            Dim factor As Single = 0
            factor = .Width / 100
            .Cols(1).Width = 30 * factor
            If (.Rows.Count * .Rows.MinSize + 25) < .Height Then
                .Cols(0).Width = .Width - .Cols(1).Width - 3
            Else
                .Cols(0).Width = .Width - .Cols(1).Width - 3 - SystemInformation.VerticalScrollBarWidth
            End If
            .Rows(0).Height = 25
        End With
    End Sub
End Class
