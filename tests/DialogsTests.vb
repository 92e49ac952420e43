Public Class DialogsTests

    ' FindForm (aberto pela ReportForm2): Procurar vai à primeira célula da coluna que contém o texto e
    ' Procurar seguinte à próxima
    <Fact>
    Public Sub FindFormGoesToTheNextMatchingCellOfReportForm2()
        Dim grelha As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm2.DataGrid
        grelha.Cols.Count = 7
        grelha.Rows.Count = 1
        grelha.Rows.Count = 5
        grelha(1, 2) = "Supermercado"
        grelha(2, 2) = "Conta da luz"
        grelha(3, 2) = "Farmácia"
        grelha(4, 2) = "Luz de presença"

        Using janela As New FindForm(), liberta As New Liberta(janela)
            janela.ColumnComboBox.SelectedIndex = 2
            janela.SearchTextBox.Text = "luz"

            Clicar(janela.FindButton)
            Assert.Equal(2, grelha.Row)
            Assert.Equal(2, grelha.Col)

            Clicar(janela.FindNextButton)
            Assert.Equal(4, grelha.Row)
        End Using
    End Sub

    ' SearchForm: a mesma procura, sobre a grelha fg dos contactos, em qualquer coluna
    <Fact>
    Public Sub SearchFormGoesToTheNextMatchingContactInAnyColumn()
        Dim grelha As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ContactsForm.fg
        grelha.Cols.Count = 5
        grelha.Rows.Count = 1
        grelha.Rows.Count = 4
        grelha(1, 0) = "Ana" : grelha(1, 1) = "Obras"
        grelha(2, 0) = "Rui" : grelha(2, 4) = "Pratica OBRAS 7"
        grelha(3, 0) = "Obras Lda"

        Using janela As New SearchForm(), liberta As New Liberta(janela)
            janela.ColumnBox.SelectedIndex = 5
            janela.SearchBox.Text = "obras"

            Clicar(janela.FindButton)
            Assert.Equal(1, grelha.Row)
            Assert.Equal(1, grelha.Col)

            Clicar(janela.btnSuccessivo)
            Assert.Equal(2, grelha.Row)
            Assert.Equal(4, grelha.Col)
        End Using
    End Sub

    ' SearchForm3 (aberta pela ReportForm4): os itens da lista são as colunas 2 a 7 da grelha
    <Fact>
    Public Sub SearchForm3GoesToTheNextMatchingRecordOfReportForm4()
        Dim grelha As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm4.Grid
        grelha.Cols.Count = 9
        grelha.Rows.Count = 1
        grelha.Rows.Count = 4
        grelha(1, 3) = "Renda"
        grelha(2, 3) = "Seguro"
        grelha(3, 3) = "Renda de garagem"

        Using janela As New SearchForm3(), liberta As New Liberta(janela)
            janela.ColumnComboBox.SelectedIndex = 1
            janela.SearchTextBox.Text = "RENDA"

            Clicar(janela.FindButton)
            Assert.Equal(1, grelha.Row)
            Assert.Equal(3, grelha.Col)

            Clicar(janela.FindNextButton)
            Assert.Equal(3, grelha.Row)
        End Using
    End Sub

    ' SearchForm2 (aberta pela ReportForm2): Filtrar deixa só as linhas cujo título (coluna 2) contém o texto
    <Fact>
    Public Sub SearchForm2HidesTheRowsWhoseTitleLacksTheText()
        Dim grelha As C1.Win.C1FlexGrid.C1FlexGrid = My.Forms.ReportForm2.DataGrid
        grelha.Cols.Count = 7
        grelha.Rows.Count = 1
        grelha.Rows.Count = 5
        grelha(1, 2) = "Gasolina"
        grelha(2, 2) = "Supermercado"
        grelha(3, 2) = "Gasolina Lisboa"
        grelha(4, 2) = "Farmácia"

        Using janela As New SearchForm2(), liberta As New Liberta(janela)
            janela.SearchTextBox.Text = "Gasolina"

            Clicar(janela.OkButton)

            Assert.Equal(3, grelha.Rows.Count)
            Assert.Equal("Gasolina", CStr(grelha(1, 2)))
            Assert.Equal("Gasolina Lisboa", CStr(grelha(2, 2)))
        End Using
    End Sub

    ' DueDateDialog (aberto pela AllocationForm): mostra a data de vencimento seguinte e devolve o
    ' intervalo escolhido à janela que o abriu
    <Fact>
    Public Sub DueDateDialogShowsTheNextDueDateAndHandsTheIntervalBack()
        Using janela As New DueDateDialog(), liberta As New Liberta(janela)
            janela._baseDate = New Date(2024, 1, 15)
            janela.OneMonthRadio.Checked = False
            janela.OneMonthRadio.Checked = True
            Assert.Equal(CStr(New Date(2024, 2, 15)), janela.DateLabel.Text)

            Clicar(janela.OkButton)
            Assert.Equal(30, My.Forms.AllocationForm.ReceiptNumber)
        End Using
    End Sub

    ' ItemPickerForm (aberto pelo MonthlyChartForm): a conta escolhida (nome,código) volta ao gráfico
    <Fact>
    Public Sub ItemPickerFormHandsTheChosenAccountBackToTheChart()
        Using janela As New ItemPickerForm(), liberta As New Liberta(janela)
            janela.LevelCombo.SelectedIndex = 0
            janela.TableCombo.AddItem("Conta Ordenado BPI,17")
            janela.TableCombo.SelectedIndex = 0

            Clicar(janela.OkButton)

            Dim grafico As MonthlyChartForm = My.Forms.MonthlyChartForm
            Assert.Equal("17", grafico.SelectedFilter)
            Assert.Equal("Conta Ordenado BPI", grafico.ReportTitle)
            Assert.Equal("Contas", grafico.ReportMode)
            Assert.Equal(DialogResult.OK, janela.DialogResult)
        End Using
    End Sub

    ' ItemPickerForm2 (aberto pelo MonthlyChartForm): o lançamento escolhido volta ao gráfico
    <Fact>
    Public Sub ItemPickerForm2HandsTheChosenEntryBackToTheChart()
        Using janela As New ItemPickerForm2(), liberta As New Liberta(janela)
            janela.ItemCombo.AddItem("Electricidade;E12")
            janela.ItemCombo.SelectedIndex = 0

            Clicar(janela.OkButton)

            Dim grafico As MonthlyChartForm = My.Forms.MonthlyChartForm
            Assert.Equal("E12", grafico.SelectedFilter)
            Assert.Equal("Electricidade", grafico.ReportTitle)
        End Using
    End Sub

    ' AgreementForm: a opção escolhida volta como resultado do diálogo
    <Fact>
    Public Sub AgreementFormReturnsTheChosenOption()
        Using janela As New AgreementForm(), liberta As New Liberta(janela)
            janela.DeclineRadio.Checked = True

            Clicar(janela.OkButton)

            Assert.Equal(DialogResult.No, janela.DialogResult)
        End Using
    End Sub

    ' UpdateForm: a caixa "procurar actualizações ao iniciar" grava a chave que a SplashForm lê
    <Fact>
    Public Sub UpdateFormStoresTheStartupCheckWhereTheSplashReadsIt()
        Using janela As New UpdateForm(), liberta As New Liberta(janela)
            Try
                janela.AutoCheckBox.Checked = True
                janela.AutoCheckBox.Checked = False
                Assert.NotEqual("Sim", GetSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Sim"))

                janela.AutoCheckBox.Checked = True
                Assert.Equal("Sim", GetSetting("PContaCasa", "Opcoes", "VerificarAtualizacao", "Sim"))
            Finally
                janela.AutoCheckBox.Checked = True
            End Try
        End Using
    End Sub

    ' PresetManagerForm: criar uma casa copia o modelo para a pasta do utilizador e junta o número à
    ' lista da janela Gerencial
    <Fact>
    Public Sub PresetManagerFormCreatesAHouseFromTheModel()
        ReportDataBridge.ExportFolder = Path.Combine(Path.GetTempPath(), "PContaCasa")
        ReportDataBridge.UserName = "Maria"
        Dim modelo As String = ReportDataBridge.ExportFolder & "Casa-Modelo.Gerencial"
        Dim pasta As String = ReportDataBridge.ExportFolder & "Casas\" & ReportDataBridge.UserName
        Dim copia As String = pasta & "\Casa-Numero4321.Gerencial"
        Directory.CreateDirectory(pasta)
        File.WriteAllText(modelo, "modelo")
        If File.Exists(copia) Then File.Delete(copia)

        Try
            Using janela As New PresetManagerForm(), liberta As New Liberta(janela)
                janela.CreateRadio.Checked = True
                janela.NewNameTextBox.Text = "4321"

                Clicar(janela.OkButton)

                Assert.True(File.Exists(copia))
                Assert.Equal("modelo", File.ReadAllText(copia))
                Assert.True(My.Forms.PGerencial.cmb_CasasLista.Items.Contains("4321"))
            End Using
        Finally
            If File.Exists(copia) Then File.Delete(copia)
            File.Delete(modelo)
        End Try
    End Sub

    ' RangeFilterForm: OK entrega o intervalo de contadores à janela principal, que abre a lista dos
    ' registos (ReportForm4) nesse intervalo
    <Fact>
    Public Sub RangeFilterFormOpensTheRecordsListForTheCounterRange()
        Using janela As New RangeFilterForm(), liberta As New Liberta(janela)
            janela.NumericRangeRadio.Checked = True
            janela.NumericFromEdit.Text = "3"
            janela.NumericToEdit.Text = "8"
            janela.DateFromEdit.Value = New Date(2024, 1, 1)
            janela.DateToEdit.Value = New Date(2024, 12, 31)

            ModalDialogs.CloseEach(Sub() Clicar(janela.OkButton))
        End Using

        Dim lista As ReportForm4 = My.Forms.ReportForm4
        Try
            Assert.Same(My.Forms.MainForm2, lista.MdiParent)
            Assert.Equal(StringResources.GetString(587036235), lista.SearchMode)
            Assert.Equal(3L, lista.RangeStart)
            Assert.Equal(8L, lista.RangeEnd)
        Finally
            lista.Close()
        End Try
    End Sub

End Class
