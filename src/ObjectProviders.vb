Friend Module ObjectProviders

    ' Instâncias padrão dos formulários do programa (My.Forms)
    Friend Function GetFormsInstance() As My.MyProject.MyForms
        Return My.Forms
    End Function

    ' Formulário inicial: a tela de abertura prepara a pasta de trabalho e abre a janela principal
    Friend ReadOnly Property MainWindow As Form
        Get
            Return My.Forms.SplashForm
        End Get
    End Property

End Module
