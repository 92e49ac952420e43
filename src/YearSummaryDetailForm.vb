' Resumos por ano detalhados: aberta pelo menu "Imprimir todos os resumos" da listagem dos resumos anuais
Public NotInheritable Class YearSummaryDetailForm

End Class
