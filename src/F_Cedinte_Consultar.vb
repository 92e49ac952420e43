''' <summary>
''' Consulta de uma cedência: o RecordListForm preenche o nome, a data, o código, os itens
''' entregues e o valor, e guarda o identificador da cedência em Id.
''' </summary>
Public NotInheritable Class F_Cedinte_Consultar

    ' Identificador da cedência consultada
    Public Id As Long

End Class
