Public Class ReportFormsTests

    ' ReportForm: a caixa do intervalo de datas liga e desliga as duas datas do filtro
    <Fact>
    Public Sub RankingDateRangeBoxTurnsTheDateEditsOnAndOff()
        Using f As New ReportForm(), liberta As New Liberta(f)
            f.UseRangeCheckBox.Checked = False
            Assert.False(f.FromDateEdit.Enabled)
            Assert.False(f.ToDateEdit.Enabled)

            f.UseRangeCheckBox.Checked = True
            Assert.True(f.FromDateEdit.Enabled)
            Assert.True(f.ToDateEdit.Enabled)
        End Using
    End Sub

    ' ReportForm2: com mais linhas do que cabem, a coluna do comentário fica com o resto da largura
    ' menos a barra de deslocamento
    <Fact>
    Public Sub CardAnalysisCommentColumnTakesTheRestBesideTheScrollBar()
        Using f As New ReportForm2(), liberta As New Liberta(f)
            With f.DataGrid
                .Cols.Count = 7
                .Rows.MinSize = 20
                .Rows.Count = 100

                f.ResizeColumns()

                Assert.Equal(.Width - .Cols(0).Width - .Cols(1).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - 4 - SystemInformation.VerticalScrollBarWidth, .Cols(2).Width)
                Assert.Equal(30, .Rows(0).Height)
            End With
        End Using
    End Sub

    ' Carrega no botão do rato sobre a grelha à altura y, como o utilizador
    Private Shared Sub Premir(ByVal grelha As Control, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grelha, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, y, 0)})
    End Sub

    ' ReportForm2: Eliminar depois de um clique abaixo das linhas, ou na linha do saldo anterior,
    ' não faz nada
    <Fact>
    Public Sub CardAnalysisDeleteAfterAClickBelowTheRowsDoesNothing()
        Using f As New ReportForm2(), liberta As New Liberta(f)
            With f.DataGrid
                .Cols.Count = 7
                .Rows.Count = 2
                .Item(1, 0) = "5"
                Premir(f.DataGrid, .Height - 2)
            End With

            Assert.Equal(0, ModalDialogs.CloseEach(Sub() f.DeleteButton.PerformClick()))

            ' a linha "Saldo Anterior" não tem número de movimento
            With f.DataGrid
                .Item(1, 0) = "Saldo Anterior"
                .Rows(0).Height = 30
                Premir(f.DataGrid, 35)
            End With

            Assert.Equal(0, ModalDialogs.CloseEach(Sub() f.DeleteButton.PerformClick()))
        End Using
    End Sub

    ' ReportForm5, ReportForm7 e ReportForm8: abrir a linha clicada depois de recarregar com menos
    ' linhas não faz nada
    <Fact>
    Public Sub OpenAfterAReloadWithFewerRowsDoesNothing()
        Using f5 As New ReportForm5(), l5 As New Liberta(f5), f7 As New ReportForm7(), l7 As New Liberta(f7), f8 As New ReportForm8(), l8 As New Liberta(f8)
            For Each caso As Tuple(Of C1.Win.C1FlexGrid.C1FlexGrid, ToolStripButton) In {Tuple.Create(f5.Grid, f5.DetailButton), Tuple.Create(f7.Grid, f7.OpenButton), Tuple.Create(f8.DataGrid, f8.EditButton)}
                With caso.Item1
                    .Cols.Count = 5
                    .Rows.Count = 200
                    Premir(caso.Item1, .Height \ 2)
                    .Rows.Count = 2
                End With

                Assert.Equal(0, ModalDialogs.CloseEach(Sub() caso.Item2.PerformClick()))
            Next
        End Using
    End Sub

    ' ReportForm9: Copiar leva todas as células selecionadas, não só a primeira
    <Fact>
    Public Sub ReportCopyKeepsTheWholeSelection()
        Using f As New ReportForm9(), liberta As New Liberta(f)
            With f.ResultGrid
                .Cols.Count = 5
                .Rows.Count = 4
                .Row = 1 : .Col = 1 : .RowSel = 3 : .ColSel = 2

                ModalDialogs.CloseEach(Sub() f.CopyButton.PerformClick())

                Assert.Equal(3, .Selection.r2)
            End With
        End Using
    End Sub

    ' ReportForm4: a coluna do texto do lançamento fica com a largura que as outras deixam
    <Fact>
    Public Sub RecordsListTextColumnTakesTheRest()
        Using f As New ReportForm4(), liberta As New Liberta(f)
            With f.Grid
                .Cols.Count = 9
                .Rows.Count = 1

                f.ResizeGridColumns()

                Assert.Equal(.Width - .Cols(0).Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(5).Width - .Cols(6).Width - 4, .Cols(4).Width)
            End With
        End Using
    End Sub

    ' ReportForm5: o valor ocupa um quinto da grelha e o nome da conta o resto
    <Fact>
    Public Sub ExpenseMapNameColumnTakesTheRest()
        Using f As New ReportForm5(), liberta As New Liberta(f)
            With f.Grid
                .Rows.Count = 1

                f.ResizeGridColumns()

                Assert.True(.Cols(1).Width > 0)
                Assert.Equal(.Width - .Cols(1).Width - 4, .Cols(0).Width)
            End With
        End Using
    End Sub

    ' ReportForm7: com a grelha cheia, a coluna do conceito cede a largura da barra de deslocamento
    <Fact>
    Public Sub ConceptBalanceNameColumnLeavesRoomForTheScrollBar()
        Using f As New ReportForm7(), liberta As New Liberta(f)
            With f.Grid
                .Rows.MinSize = 20
                .Rows.Count = 200

                f.ResizeGridColumns()

                Assert.Equal(.Width - .Cols(1).Width - 4 - SystemInformation.VerticalScrollBarWidth, .Cols(0).Width)
            End With
        End Using
    End Sub

    ' ReportForm8: as três colunas de valores têm a mesma largura e a da conta fica com o resto
    <Fact>
    Public Sub AccountBalancesValueColumnsShareTheWidth()
        Using f As New ReportForm8(), liberta As New Liberta(f)
            With f.DataGrid
                .Cols.Count = 5
                .Rows.Count = 1

                f.ResizeColumns()

                Assert.Equal(.Cols(1).Width, .Cols(2).Width)
                Assert.Equal(.Cols(1).Width, .Cols(3).Width)
                Assert.Equal(.Width - (.Cols(1).Width + .Cols(2).Width + .Cols(3).Width + 3), .Cols(0).Width)
            End With
        End Using
    End Sub

    ' ReportForm9: a coluna do texto fica com a largura que o número, a data, a conta e o valor deixam
    <Fact>
    Public Sub ContentsTextColumnTakesTheRest()
        Using f As New ReportForm9(), liberta As New Liberta(f)
            With f.ResultGrid
                .Cols.Count = 6
                .Rows.Count = 1

                f.ResizeColumns()

                Assert.Equal(.Width - .Cols(0).Width - .Cols(1).Width - .Cols(2).Width - .Cols(4).Width - 4, .Cols(3).Width)
            End With
        End Using
    End Sub

    ' ReportForm10: escolher "Saídas" muda o título da janela e do relatório
    <Fact>
    Public Sub AccountTotalsModeSetsTheTitle()
        Using f As New ReportForm10(), liberta As New Liberta(f)
            f.DailyRadio.Checked = True

            Assert.Equal("Histórico Total dos  Artigos", f.TitleLabel.Text)
            Assert.Equal("Histórico Total dos  Artigos", f.Text)
        End Using
    End Sub

    ' PriceReportForm: o produto fica com a largura que as colunas de quantidades e preços deixam
    <Fact>
    Public Sub SalesMapProductColumnTakesTheRest()
        Using f As New PriceReportForm(), liberta As New Liberta(f)
            With f.ReportGrid
                .Cols.Count = 10
                .Rows.Count = 1

                f.ResizeColumns()

                Assert.Equal(.Width - .Cols(1).Width - .Cols(2).Width - .Cols(3).Width - .Cols(4).Width - .Cols(5).Width - .Cols(6).Width - .Cols(7).Width - .Cols(9).Width - 3, .Cols(0).Width)
            End With
        End Using
    End Sub

    ' SalesReportForm: com letra grande as linhas não cabem numa página; a página seguinte continua
    ' na linha seguinte e a impressão acaba
    <Fact>
    Public Sub SalesPrintGoesOnFromTheNextRowAndEnds()
        Dim programa As String = StringResources.GetString(587006258), seccao As String = StringResources.GetString(587021254)
        SaveSetting(programa, seccao, StringResources.GetString(587021220), "28")
        SaveSetting(programa, seccao, StringResources.GetString(587021192), "10")
        SaveSetting(programa, seccao, StringResources.GetString(587020385), "10")
        Try
            Using f As New SalesReportForm(), liberta As New Liberta(f), folha As New Bitmap(1169, 827), g As Graphics = Graphics.FromImage(folha)
                f.ReportGrid.Rows.Count = 14
                ' como os menus de imprimir e pré-visualizar, começa na linha 1
                GetType(SalesReportForm).GetField("iPAGE", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, 1)
                Dim imprimePagina As Reflection.MethodInfo = GetType(SalesReportForm).GetMethod("PrintDocument_PrintPage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                Dim pagina As Printing.PrintPageEventArgs
                Dim paginas As Integer = 0
                Do
                    pagina = New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 1169, 827), New Rectangle(0, 0, 1169, 827), Nothing)
                    imprimePagina.Invoke(f, {f.PrintDocument, pagina})
                    paginas += 1
                Loop While pagina.HasMorePages AndAlso paginas < 20

                Assert.False(pagina.HasMorePages)
                Assert.InRange(paginas, 2, 13)
            End Using
        Finally
            DeleteSetting(programa, seccao)
        End Try
    End Sub

    ' SalesReportForm: escolher a lista de contas liga a lista e desliga o grupo de contas, e ao contrário
    <Fact>
    Public Sub YearComparisonListOrGroupChoiceSwitchesTheCombos()
        Using f As New SalesReportForm(), liberta As New Liberta(f)
            f.ListRadioButton.Checked = True
            Assert.True(f.NameCombo.Enabled)
            Assert.False(f.CodeCombo.Enabled)

            f.CodeRadioButton.Checked = True
            Assert.False(f.NameCombo.Enabled)
            Assert.True(f.CodeCombo.Enabled)
        End Using
    End Sub

End Class
