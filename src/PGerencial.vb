''' <summary>
''' Janela "Gerencial" cuja lista de casas (cmb_CasasLista) a janela PresetManagerForm lê e altera.
''' </summary>
Public NotInheritable Class PGerencial

End Class
