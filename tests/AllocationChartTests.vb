Public Class AllocationChartTests

    ' AllocationForm: a linha de caixa/banco é a primeira cujo código começa por 2 e cujos cinco
    ' dígitos seguintes estão entre 3 e 7
    <Fact>
    Public Sub AllocationFindsTheCashRow()
        Using f As New AllocationForm(), liberta As New Liberta(f)
            With f.ItemGrid
                .Cols.Count = 8
                .Rows.Count = 4
                .Item(1, 5) = "100004"
                .Item(2, 5) = "200009"
                .Item(3, 5) = "200005"
            End With

            Assert.Equal(3, f.FindMatchingRow())

            ' uma conta repetida fica sem código depois de agrupada
            f.ItemGrid.Item(2, 5) = String.Empty
            Assert.Equal(3, f.FindMatchingRow())

            ' o ingresso em massa recusa essa linha de caixa: só o aviso, sem a pergunta nem o texto
            Assert.Equal(1, ModalDialogs.CloseEach(Sub() Clicar(f.PostButton)))
        End Using
    End Sub

    ' PaymentAllocationForm: o saldo das linhas é a soma dos débitos menos a dos créditos
    <Fact>
    Public Sub PaymentAllocationBalanceIsDebitsLessCredits()
        Using f As New PaymentAllocationForm(), liberta As New Liberta(f)
            With f.FlexEdit
                .Cols.Count = 5
                .Rows.Count = 3
                .Item(1, 2) = 150.0 : .Item(1, 3) = 0.0
                .Item(2, 2) = 0.0 : .Item(2, 3) = 40.5
            End With

            f.CalcSumTotalLine()

            Assert.Equal(Format(109.5, "0.00"), f.pcaubclas.Text)

            ' eliminar a linha escolhida tira-a do saldo
            f.FlexEdit.Row = 1
            ModalDialogs.CloseEach(Sub() f.btnAddRecord_.PerformClick(), DialogResult.Yes)
            Assert.Equal(Format(-40.5, "0.00"), f.pcaubclas.Text)
        End Using
    End Sub

    ' MonthlyChartForm: o botão das etiquetas liga/desliga o valor em todos os pontos do gráfico
    <Fact>
    Public Sub ChartLabelButtonTurnsValueLabelsOffOnEveryPoint()
        Using f As New MonthlyChartForm(), liberta As New Liberta(f)
            With f.MainChart.Series(0)
                .Points.Clear()
                .Points.Add(10.0)
                .Points.Add(20.0)
                .Points(0).IsValueShownAsLabel = True
                .Points(1).IsValueShownAsLabel = True
            End With

            f.ToggleLabelsButton.PerformClick()

            Assert.False(f.MainChart.Series(0).Points(0).IsValueShownAsLabel)
            Assert.False(f.MainChart.Series(0).Points(1).IsValueShownAsLabel)
        End Using
    End Sub

    ' MonthlyComparisonForm: escolher um intervalo abre Janeiro a Dezembro, e um mês inicial
    ' depois do final puxa o final para ele
    <Fact>
    Public Sub ComparisonMonthRangeKeepsStartBeforeEnd()
        Using f As New MonthlyComparisonForm(), liberta As New Liberta(f)
            f.AllMonthsRadio.Checked = False
            Assert.True(f.cbomeso.Enabled)
            Assert.Equal(0, f.cbomeso.SelectedIndex)
            Assert.Equal(11, f.ToMonthBox.SelectedIndex)

            f.ToMonthBox.SelectedIndex = 2
            f.cbomeso.SelectedIndex = 5

            Assert.Equal(5, f.ToMonthBox.SelectedIndex)
        End Using
    End Sub

    ' ExportForm: lê as correspondências de códigos do ficheiro de registos fixos do programa antigo
    <Fact>
    Public Sub ExportReadsCodesFromOldFixedWidthRecords()
        Dim ficheiro As String = Path.GetTempFileName()
        Try
            ' Registos de 10 caracteres: código (4) e valor (6)
            File.WriteAllBytes(ficheiro, System.Text.Encoding.ASCII.GetBytes("5001100003" & "5002200015"))

            Using f As New ExportForm(), liberta As New Liberta(f)
                Assert.Equal("100003", f.ReadCodeText(ficheiro, "5001"))
                Assert.Equal(15L, f.ReadCodeNumber(ficheiro, "5002"))
            End Using
        Finally
            File.Delete(ficheiro)
        End Try
    End Sub

End Class
