''' <summary>
''' Criação de uma nova planilha; aberto em modal pelo botão "Cria Novo" do ProjectListForm, que
''' desactiva antes os botões Sair e OK.
''' </summary>
Public NotInheritable Class NewProjectForm

End Class
