' Os formulários partilham o estado global do programa (ReportDataBridge, DataAccess, My.Forms):
' os testes correm um de cada vez.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Fecha cada janela modal (as caixas de mensagem do programa) que se abrir enquanto a ação corre,
' para que nenhum teste fique à espera de um clique.
Friend Module ModalDialogs

    Friend Function CloseEach(ByVal action As Action) As Integer
        Dim fechadas As Integer = 0
        Using relogio As New Timer()
            relogio.Interval = 50
            AddHandler relogio.Tick, Sub()
                                         For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             If janela.Modal Then
                                                 janela.Close()
                                                 fechadas += 1
                                             End If
                                         Next
                                     End Sub
            relogio.Start()
            action()
        End Using
        Return fechadas
    End Function

End Module

' Dispara o evento Click de um controlo (e o tratador que o programa lhe liga), como um clique do
' utilizador, sem que o formulário seja mostrado.
Friend Module Cliques

    Friend Sub Clicar(ByVal botao As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(botao, New Object() {EventArgs.Empty})
    End Sub

End Module
