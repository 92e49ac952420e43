Imports System.Reflection

Public Class ItemProjectBackupTests

    ' Põe um número no visor da calculadora como fazem os formulários que a abrem
    Private Shared Sub Entrada(ByVal calc As CalculatorForm, ByVal valor As Double)
        calc.DisplayLabel.Text = CStr(valor)
        calc._operands(0) = valor
    End Sub

    ' CalculatorForm: as operações encadeadas fazem-se da esquerda para a direita (2 + 3 × 4 = 20)
    <Fact>
    Public Sub CalculatorChainsOperationsLeftToRight()
        Using calc As New CalculatorForm(), liberta As New Liberta(calc)
            Entrada(calc, 2) : Clicar(calc.PlusButton)
            Entrada(calc, 3) : Clicar(calc.MultiplyButton)
            Entrada(calc, 4) : Clicar(calc.EqualsButton)

            Assert.Equal(20.0, calc._operands(0))
        End Using
    End Sub

    ' CalculatorForm: com uma soma pendente, a percentagem soma essa parte do total (200 + 10 % = 220)
    <Fact>
    Public Sub CalculatorPercentAddsThatPartOfTheTotal()
        Using calc As New CalculatorForm(), liberta As New Liberta(calc)
            Entrada(calc, 200) : Clicar(calc.PlusButton)
            Entrada(calc, 10) : Clicar(calc.PercentButton)

            Assert.Equal(220.0, calc._operands(0))
        End Using
    End Sub

    ' CalculatorForm: M+ junta cada valor à memória e MR devolve o total guardado
    <Fact>
    Public Sub CalculatorMemoryKeepsTheSumOfTheEntries()
        Using calc As New CalculatorForm(), liberta As New Liberta(calc)
            Entrada(calc, 5) : Clicar(calc.MemoryAddButton)
            Entrada(calc, 7) : Clicar(calc.MemoryAddButton)
            Entrada(calc, 1) : Clicar(calc.MemoryRecallButton)

            Assert.Equal(12.0, calc._operands(0))
        End Using
    End Sub

    ' CalculatorForm: apagar o único algarismo deixa a entrada a zero (2 + 7, apagar, = dá 2)
    <Fact>
    Public Sub CalculatorBackspaceOnTheLastDigitLeavesZero()
        Using calc As New CalculatorForm(), liberta As New Liberta(calc)
            Entrada(calc, 2) : Clicar(calc.PlusButton)
            Entrada(calc, 7) : Clicar(calc.BackspaceButton)
            Clicar(calc.EqualsButton)

            Assert.Equal(2.0, calc._operands(0))
        End Using
    End Sub

    ' CalculatorForm: "enviar" escreve o resultado na caixa do valor do formulário que a abriu
    <Fact>
    Public Sub CalculatorSendsTheResultToTheCallerAmountBox()
        Dim lancamento As PaymentAllocationForm = My.Forms.PaymentAllocationForm
        Try
            Using calc As New CalculatorForm(), liberta As New Liberta(calc)
                calc._copyTarget = StringResources.GetString(587021857)
                Entrada(calc, 42)

                Clicar(calc.SendResultButton)
            End Using

            Assert.Equal(42.0, CDbl(lancamento.pcvalor.Value))
        Finally
            lancamento.Dispose()
        End Try
    End Sub

    ' BackupForm: ao abrir mostra o período e a pasta guardados no registo de cópias do utilizador
    <Fact>
    Public Sub BackupFormShowsTheSavedSchedule()
        ReportDataBridge.ExportFolder = Path.Combine(Path.GetTempPath(), "PContaCasa")
        ReportDataBridge.UserName = "Maria"
        Dim registo As String = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587027325)
        Dim pasta As String = Path.Combine(Path.GetTempPath(), "Copias")
        Directory.CreateDirectory(Path.GetDirectoryName(registo))
        Try
            ' Mesma ordem de campos que o formulário grava: utilizador, projecto, pasta, número,
            ' data e meses (False = semanas ao domingo)
            Using escritor As New BinaryWriter(File.Create(registo))
                escritor.Write("Maria")
                escritor.Write("Casa")
                escritor.Write(pasta)
                escritor.Write(3)
                escritor.Write(Now.Date.ToOADate)
                escritor.Write(False)
            End Using

            Using f As New BackupForm(), liberta As New Liberta(f)
                GetType(Form).GetMethod("OnLoad", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {EventArgs.Empty})

                Assert.True(f.EnableCheckBox.Checked)
                Assert.Equal(pasta, f.PathTextBox.Text)
                Assert.Equal("3", f.CodeTextBox.Text)
                Assert.True(f.SecondaryRadioButton.Checked)
            End Using
        Finally
            File.Delete(registo)
        End Try
    End Sub

    ' BalanceEntryForm: o total é a soma das vendas menos a soma das compras
    <Fact>
    Public Sub BalanceTotalIsSalesLessPurchases()
        Using f As New BalanceEntryForm(), liberta As New Liberta(f)
            With f.DtsGridView
                .Cols.Count = 5
                .Rows.Count = 3
                .Item(1, 2) = 100.0 : .Item(1, 3) = 30.0
                .Item(2, 2) = 20.0 : .Item(2, 3) = 20.0
            End With

            f.RecalculateTotal()

            Assert.Equal(Format(70.0, "#,##0.00"), f.TotalBox.Text)
        End Using
    End Sub

    ' BalanceEntryForm: a única linha a zero recebe a diferença que acerta vendas e compras
    <Fact>
    Public Sub BalanceRowsFillsTheZeroRowWithTheDifference()
        Using f As New BalanceEntryForm(), liberta As New Liberta(f)
            With f.DtsGridView
                .Cols.Count = 5
                .Rows.Count = 4
                .Item(1, 2) = 0.0
                .Item(2, 3) = 50.0
                .Item(3, 2) = 20.0
            End With

            f.BalanceRows()

            Assert.Equal(30.0, CDbl(f.DtsGridView(1, 2)))
            Assert.Equal(Format(0.0, "#,##0.00"), f.TotalBox.Text)
        End Using
    End Sub

    ' ProjectManagerForm: criar a partir de um projecto existente sem escolher a origem não deixa
    ' a pasta do novo projecto criada
    <Fact>
    Public Sub ProjectFromAnExistingOneNeedsTheSourceBeforeTheFolder()
        ReportDataBridge.ExportFolder = Path.Combine(Path.GetTempPath(), "PContaCasa")
        Dim pasta As String = ReportDataBridge.ExportFolder & StringResources.GetString(587040067) & "ABC"
        If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        Using f As New ProjectManagerForm(), liberta As New Liberta(f)
            f.CreateRadio.Checked = True
            f.CodeTextBox.Text = "ABC"
            f.NameTextBox.Text = "Casa Nova"
            f.ExistingRadio.Checked = True

            Assert.Equal(1, ModalDialogs.CloseEach(Sub() Clicar(f.OkButton)))
            Assert.False(Directory.Exists(pasta))
        End Using
    End Sub

End Class
