Public NotInheritable Class ItemReportForm

    ' Chave do produto escolhido no mapa de vendas (coluna 8 da grelha do PriceReportForm)
    Private _chaveProduto As String = String.Empty

    ' Guarda o produto escolhido; o seu nome já fica no ItemSelector
    Public Sub LoadItem(ByVal code As String)
        _chaveProduto = code
    End Sub

End Class
