Imports System.Data.OleDb
Imports System.IO

Friend Module ReportDataBridge
    Public MessageCaption As String = "Personal Conta Casa v6"

    Public ExportFolder, ReportTitle, CompanyName, ReportFooter, ReportHeader, UserName, DataSourceName As String
    Public LastExportTicks As Long, BackupFolder, ArchiveFolder As String

    Public IsExportEnabled, IsGridVisible, IsBackupEnabled, IsArchiveEnabled, IsVerbose As Boolean

    Public LastErrorMessage As String

    ' Fonte padrão dos formulários
    Public FontName As String = "Microsoft Sans Serif"

    ' Chaves de registo das preferências de impressão (as mesmas que os relatórios lêem)
    Public NomeAplicacao As String = StringResources.GetString(587006258)
    Public NomeSubChave As String = StringResources.GetString(587021254)
    Public NomeCelulasFonte As String = StringResources.GetString(587021271)
    Public NomeCelulasTamanho As String = StringResources.GetString(587021220)
    Public TamCelulasTamanho As String = StringResources.GetString(587021236)
    Public NomeMargemTopo As String = StringResources.GetString(587021192)
    Public TamMargemTopo As String = StringResources.GetString(587021208)
    Public NomeMargemEsquerda As String = StringResources.GetString(587020385)

    ' Ficheiros das planilhas (exercícios) do projeto
    Public gsNomeArqBD, gsNomeArqConfig, gsNomeArqAux, gsNomePlanilha As String
    ' Ficheiro de ajuda (o mesmo que os outros formulários abrem)
    Public gsNomeHelp As String = StringResources.GetString(587011206)
    Public VersaoBDConfig As Integer

    ' Formato das datas gravadas em tblStatus_contas_pagas (listagem dos resumos anuais)
    Public gVarGobal As String = String.Empty

    Public Sub ShowRecordsInGrid(costCenterCode As String)
        Dim reader As OleDbDataReader = Nothing

        Try
            reader = DataAccess.Connection.QueryReader("SELECT * FROM Despesas WHERE CodCC = ? ORDER BY DataDesepesa, Descricao", CLng(costCenterCode))

            If reader.HasRows Then
                My.Forms.ExpensesForm.Show()

                While reader.Read
                    My.Forms.ExpensesForm.ExpensesGrid.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(reader("DataDesepesa"))) & vbTab & CStr(reader("Descricao")) & vbTab & CStr(IIf(CStr(reader("AvCusto")) = "True", "X", "")) & vbTab & CStr(IIf(CStr(reader("AvCusto")) = "False", "X", "")) & vbTab & CStr(reader("DataDesepesa")))
                End While

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try

    End Sub

    Public Sub WriteBinaryExport(dd As Byte, qt As Long)

        Try
            'Vefirica se o Arquivo existe, se existir ele apaga.
            If File.Exists(String.Empty & ExportFolder & "PContaCasa.xls") Then File.Delete(String.Empty & ExportFolder & "PContaCasa.xls")

            Dim arquivo As New FileStream(String.Empty & ExportFolder & "PContaCasa.xls", FileMode.Create, FileAccess.Write)
            Dim ecrit As New BinaryWriter(arquivo)

            Select Case dd

                Case 0
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo

                Case 1
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo

                Case 2
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo

                Case 3
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo

                Case 4
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo

                Case 5
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo

                Case 6
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo

                Case 7
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo

                Case 8
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo

                Case 9
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomLong())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomByte())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(qt)  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomInt())  'Aqui vai escrever o *codigo no arquivo
                    ecrit.Write(DatabaseHelpers.GenerateRandomShort())  'Aqui vai escrever o codigo no arquivo

            End Select

            ecrit.Dispose()
            arquivo.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Public Structure AccountRecord
        <VBFixedString(3)> Public BranchCode As String
        <VBFixedString(30)> Public AccountName As String
        <VBFixedString(9)> Public DebitCode As String
        <VBFixedString(9)> Public CreditCode As String
        <VBFixedString(9)> Public CostCenterCode As String
        <VBFixedString(9)> Public ProjectCode As String
        <VBFixedString(9)> Public PartnerCode As String
        <VBFixedString(9)> Public DocumentCode As String
        <VBFixedString(30)> Public Description As String
        <VBFixedString(30)> Public Comment As String
        <VBFixedString(30)> Public ReferenceText As String
        <VBFixedString(30)> Public OwnerName As String
        <VBFixedString(30)> Public ContactName As String
        <VBFixedString(30)> Public AddressLine As String
        Public IsActive As Boolean
        Public IsLocked As Boolean
        Public IsReconciled As Boolean
        Public IsPosted As Boolean
        Public IsTaxable As Boolean
        Public IsForeign As Boolean
        Public IsCarriedOver As Boolean
        Public IsApproved As Boolean
        Public IsPrinted As Boolean
        Public IsExported As Boolean
        Public IsDeleted As Boolean
        Public IsMarked As Boolean
    End Structure

    Public Structure CategoryEntry
        Public CategoryOrder As Short
        <VBFixedString(20)> Public CategoryName As String
    End Structure

    Public Structure ValuationRecord
        <VBFixedString(9)> Public ItemCode As String
        Public ValuationDate As Date
        Public UnitPrice As Single
        Public UnitCost As Single
        Public QuantityOnHand As Single
        Public PurchaseDate As Date
        Public ReceiptDate As Date
        Public ExpiryDate As Date
        Public CountDate As Date
        Public AdjustmentDate As Date
        Public OpeningValue As Single
        Public ClosingValue As Single
        Public MinimumStock As Single
        Public MaximumStock As Single
        Public ReorderLevel As Single
        Public TaxRate As Single
        Public DiscountRate As Single
        Public MarginRate As Single
        Public FreightCost As Single
        Public HandlingCost As Single
    End Structure

    Public Structure MonthlyBalanceRecord
        <VBFixedString(30)> Public AccountNumber As String
        Public StartDate As Date
        Public EndDate As Date
        Public PostingDate As Date
        Public FiscalYear As Short
        <VBFixedString(9)> Public Code1 As String
        <VBFixedString(9)> Public Code2 As String
        <VBFixedString(9)> Public Code3 As String
        <VBFixedString(9)> Public Code4 As String
        <VBFixedString(9)> Public Code5 As String
        <VBFixedString(9)> Public Code6 As String
        <VBFixedString(30)> Public Label1 As String
        <VBFixedString(30)> Public Label2 As String
        <VBFixedString(30)> Public Label3 As String
        <VBFixedString(30)> Public Label4 As String
        <VBFixedString(30)> Public Label5 As String
        <VBFixedString(30)> Public Label6 As String
        Public Balance1 As Double
        Public Balance2 As Double
        Public Balance3 As Double
        Public Balance4 As Double
        Public Balance5 As Double
        Public Balance6 As Double
        Public Balance7 As Double
        Public Balance8 As Double
        Public Balance9 As Double
        Public Balance10 As Double
        Public Balance11 As Double
        Public Balance12 As Double
        Public Balance13 As Double
        Public Balance14 As Double
        Public Balance15 As Double
        Public Balance16 As Double
        Public Balance17 As Double
        Public Balance18 As Double
    End Structure

    Public Structure CodeEntry
        Public SortOrder As Short
        <VBFixedString(30)> Public CodeDescription As String
    End Structure

    Public Structure ReportRowRecord
        <VBFixedString(9)> Public RowCode As String
        <VBFixedString(4)> Public RowPeriod As String
        Public RowAmount As Double
        <VBFixedString(1)> Public RowFlag As String
        Public RowTotal As Double
        Public RowSubtotal As Double
        Public RowBudget As Double
        Public RowActual As Double
        Public RowVariance As Double
        Public RowPercent As Double
        Public RowPrior As Double
        Public RowBalance As Double
        Public RowNet As Double
        Public RowGross As Double
        Public RowTax As Double
        Public RowDiscount As Double
        Public RowAdjustment As Double
    End Structure

    Public Structure PeriodKey
        <VBFixedString(4)> Public YearCode As String
        <VBFixedString(6)> Public MonthCode As String
    End Structure

    Public Structure LedgerLineRecord
        <VBFixedString(15)> Public LineReference As String
        <VBFixedString(20)> Public LineDescription As String
        <VBFixedString(4)> Public LineCode As String
    End Structure

    Public Structure BankCodeRecord
        <VBFixedString(9)> Public BankCode As String
        <VBFixedString(12)> Public BranchNumber As String
    End Structure

    Public Structure BudgetRecord
        <VBFixedString(4)> Public BudgetCode As String
        <VBFixedString(4)> Public BudgetPeriod As String
        Public BudgetAmount As Double
        <VBFixedString(1)> Public BudgetFlag As String
        Public BudgetJan As Double
        Public BudgetFeb As Double
        Public BudgetMar As Double
        Public BudgetApr As Double
        Public BudgetMay As Double
        Public BudgetJun As Double
        Public BudgetJul As Double
        Public BudgetAug As Double
        Public BudgetSep As Double
        Public BudgetOct As Double
        Public BudgetNov As Double
        Public BudgetDec As Double
        Public BudgetTotal As Double
    End Structure

    Public Structure AmountRecord
        Public Amount As Double
        <VBFixedString(25)> Public AmountNote As String
    End Structure

    Public Structure SubjectRecord
        <VBFixedString(4)> Public SubjectCode As String
        <VBFixedString(3)> Public SubjectType As String
        <VBFixedString(30)> Public SubjectName As String
    End Structure

    Public Structure TransactionRecord
        Public TransactionRate As Single
        Public TransactionType As Short
        Public TransactionDate As Date
        <VBFixedString(9)> Public TransactionCode As String
        <VBFixedString(30)> Public TransactionMemo As String
        Public DebitAmount As Double
        Public CreditAmount As Double
        Public BalanceAmount As Double
    End Structure

End Module
