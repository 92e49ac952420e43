' Os formulários partilham o estado global do programa (ReportDataBridge, DataAccess, My.Forms):
' os testes correm um de cada vez.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: LibertaJanelas>

' Fecha cada janela modal (as caixas de mensagem do programa) que se abrir enquanto a ação corre,
' para que nenhum teste fique à espera de um clique; com uma resposta, fecha-a com essa resposta.
Friend Module ModalDialogs

    Friend Function CloseEach(ByVal action As Action, Optional ByVal resposta As DialogResult = DialogResult.None) As Integer
        Dim fechadas As Integer = 0
        Using relogio As New Timer()
            relogio.Interval = 50
            AddHandler relogio.Tick, Sub()
                                         For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             If janela.Modal Then
                                                 If resposta <> DialogResult.None Then janela.DialogResult = resposta Else janela.Close()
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

' Depois de cada teste liberta, na thread do teste, as janelas que ficaram (as instâncias de My.Forms e
' as que estão abertas) e as fontes postas nos seus controlos, e deixa o finalizador apagar as fontes
' sem dono com o teste parado à espera. Sem isto o finalizador do Mono apagava milhares de fontes
' enquanto os testes criavam e desenhavam outras, e no fim, ao descarregar o domínio dos testes, as
' das janelas que tinham ficado; a libgdiplus chegava a libertar duas vezes a mesma memória e o
' processo de testes abortava ou ficava parado.
<AttributeUsage(AttributeTargets.Assembly)>
Friend NotInheritable Class LibertaJanelasAttribute
    Inherits Sdk.BeforeAfterTestAttribute

    ' A fonte posta no controlo ou no item (o Mono guarda-a no campo "font"; a herdada do pai não está lá)
    Private Shared ReadOnly FonteDoControlo As Reflection.FieldInfo = GetType(Control).GetField("font", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
    Private Shared ReadOnly FonteDoItem As Reflection.FieldInfo = GetType(ToolStripItem).GetField("font", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

    Public Overrides Sub After(ByVal metodo As Reflection.MethodInfo)
        Dim janelas As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim formularios As Object = My.Forms
        For Each campo As Reflection.FieldInfo In formularios.GetType().GetFields()
            Dim janela As Form = TryCast(campo.GetValue(formularios), Form)
            If janela IsNot Nothing Then
                janelas.Add(janela)
                campo.SetValue(formularios, Nothing)
            End If
        Next

        Libertar(janelas)

        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ' Fecha as janelas e apaga as fontes postas nos seus controlos (não as herdadas do pai nem a fonte por omissão)
    Friend Shared Sub Libertar(ByVal janelas As IEnumerable(Of Form))
        Dim fontes As New HashSet(Of Drawing.Font)
        For Each janela As Form In janelas
            Recolher(janela, fontes)
        Next
        fontes.Remove(Control.DefaultFont)
        For Each janela As Form In janelas
            janela.Dispose()
        Next
        For Each fonte As Drawing.Font In fontes
            fonte.Dispose()
        Next
    End Sub

    Private Shared Sub Recolher(ByVal controlo As Control, ByVal fontes As HashSet(Of Drawing.Font))
        Acrescentar(FonteDoControlo, controlo, fontes)
        Dim barra As ToolStrip = TryCast(controlo, ToolStrip)
        If barra IsNot Nothing Then
            For Each item As ToolStripItem In barra.Items
                Acrescentar(FonteDoItem, item, fontes)
                Dim menu As ToolStripDropDownItem = TryCast(item, ToolStripDropDownItem)
                If menu IsNot Nothing AndAlso menu.HasDropDownItems Then Recolher(menu.DropDown, fontes)
            Next
        End If
        For Each filho As Control In controlo.Controls
            Recolher(filho, fontes)
        Next
    End Sub

    Private Shared Sub Acrescentar(ByVal campo As Reflection.FieldInfo, ByVal dono As Object, ByVal fontes As HashSet(Of Drawing.Font))
        Dim fonte As Drawing.Font = If(campo Is Nothing, Nothing, TryCast(campo.GetValue(dono), Drawing.Font))
        If fonte IsNot Nothing Then fontes.Add(fonte)
    End Sub

End Class

' Num Using depois da janela: no fim do bloco liberta-a com as suas fontes, na thread do teste
Friend NotInheritable Class Liberta
    Implements IDisposable

    Private ReadOnly _janela As Form

    Friend Sub New(ByVal janela As Form)
        _janela = janela
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        LibertaJanelasAttribute.Libertar({_janela})
    End Sub

End Class
