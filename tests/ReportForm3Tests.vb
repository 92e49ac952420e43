Public Class ReportForm3Tests

    ' Sem meses marcados, o valor reparte-se pelos doze meses e todos ficam marcados
    <Fact>
    Public Sub BudgetAmountIsSpreadOverTheTwelveMonths()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1NumericEdit1.Text = "1200"

            f.ToolStripButton8.PerformClick()

            For i As Integer = 0 To 11
                Assert.Equal(100.0, CDbl(f.C1FlexGrid2(i, 2)))
                Assert.True(CBool(f.C1FlexGrid2(i, 1)))
            Next
        End Using
    End Sub

    ' O mês escolhido recebe o que falta do valor depois dos outros meses marcados
    <Fact>
    Public Sub BudgetSelectedMonthTakesTheRemainder()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1NumericEdit1.Text = "1200"
            f.C1FlexGrid2(1, 1) = True : f.C1FlexGrid2(1, 2) = 300
            f.C1FlexGrid2(2, 1) = True : f.C1FlexGrid2(2, 2) = 400

            f.ToolStripMenuItem9.PerformClick()

            Assert.Equal(500.0, CDbl(f.C1FlexGrid2(0, 2)))
            Assert.True(CBool(f.C1FlexGrid2(0, 1)))
        End Using
    End Sub

    ' Limpar o mês escolhido tira-lhe o valor e a marca
    <Fact>
    Public Sub BudgetSelectedMonthIsCleared()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1FlexGrid2(0, 1) = True : f.C1FlexGrid2(0, 2) = 250

            f.ToolStripMenuItem10.PerformClick()

            Assert.Null(f.C1FlexGrid2(0, 2))
            Assert.False(CBool(f.C1FlexGrid2(0, 1)))
        End Using
    End Sub

    ' Com o primeiro mês desmarcado, marcar todos marca os doze e deixa os valores
    <Fact>
    Public Sub BudgetAllMonthsAreTicked()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1FlexGrid2(4, 2) = 80

            f.ToolStripMenuItem11.PerformClick()

            For i As Integer = 0 To 11
                Assert.True(CBool(f.C1FlexGrid2(i, 1)))
            Next
            Assert.Equal(80.0, CDbl(f.C1FlexGrid2(4, 2)))
        End Using
    End Sub

    ' Limpar a grelha dos meses desmarca e esvazia os doze meses
    <Fact>
    Public Sub BudgetMonthGridIsCleared()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1FlexGrid2(3, 1) = True : f.C1FlexGrid2(3, 2) = 90
            f.C1FlexGrid2(11, 1) = True : f.C1FlexGrid2(11, 2) = 10

            f.ToolStripButton7.PerformClick()

            For i As Integer = 0 To 11
                Assert.Null(f.C1FlexGrid2(i, 2))
                Assert.False(CBool(f.C1FlexGrid2(i, 1)))
            Next
        End Using
    End Sub

    ' Sem valor escrito, a soma dos meses passa para a caixa do valor
    <Fact>
    Public Sub BudgetMonthTotalFillsTheEmptyAmount()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1NumericEdit1.Text = String.Empty
            f.C1FlexGrid2(0, 1) = True : f.C1FlexGrid2(0, 2) = 100
            f.C1FlexGrid2(5, 1) = True : f.C1FlexGrid2(5, 2) = 250

            f.ToolStripButton9.PerformClick()

            Assert.Equal(350D, CDec(f.C1NumericEdit1.Value))
        End Using
    End Sub

    ' Uma entrada nova liga a caixa do valor e limpa os meses
    <Fact>
    Public Sub BudgetNewEntryEnablesTheAmountAndClearsTheMonths()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.C1NumericEdit1.Enabled = False
            f.C1FlexGrid2(7, 1) = True : f.C1FlexGrid2(7, 2) = 60

            f.ToolStripButton6.PerformClick()

            Assert.True(f.C1NumericEdit1.Enabled)
            Assert.Null(f.C1FlexGrid2(7, 2))
            Assert.False(CBool(f.C1FlexGrid2(7, 1)))
        End Using
    End Sub

    ' Grelha dos meses: 35% e 20% da largura para as duas primeiras colunas, o resto para a do valor
    <Fact>
    Public Sub BudgetMonthGridValueColumnTakesTheRest()
        Using f As New ReportForm3(), liberta As New Liberta(f)
            f.FitGridColumns()

            With f.C1FlexGrid2
                Assert.Equal(CInt(35 * CSng(.Width / 100)), .Cols(0).Width)
                Assert.Equal(.Width - .Cols(0).Width - .Cols(1).Width - 5, .Cols(2).Width)
            End With
        End Using
    End Sub

End Class
