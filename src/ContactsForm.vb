''' <summary>
''' Lista de contactos cuja grelha (fg) a janela de pesquisa SearchForm percorre.
''' </summary>
Public NotInheritable Class ContactsForm

End Class
