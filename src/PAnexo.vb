''' <summary>
''' Conta anexo às despesas, aberta pela opção de edição da janela PresetManagerForm.
''' </summary>
Public NotInheritable Class PAnexo

End Class
