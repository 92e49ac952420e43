''' <summary>
''' Lets the user view and change display preferences, stored with GetSetting and SaveSetting under
''' the application name and section that ReportDataBridge shares with the reports. On load the font
''' list is filled with the installed font families, and then the saved font, grid color choice,
''' font size and line count are read, with defaults when nothing is saved. OK checks the two text
''' fields, saves every value and closes the form. Help opens a topic in the help file.
''' </summary>
Public NotInheritable Class SettingsForm

  ' Chaves das preferências: as mesmas que os relatórios lêem ao imprimir
  Private ReadOnly NomeProjeto As String = ReportDataBridge.NomeAplicacao
  Private ReadOnly ModuloPreferences As String = ReportDataBridge.NomeSubChave
  Private ReadOnly ChavePreferencesTipoFonte As String = ReportDataBridge.NomeCelulasFonte
  Private ReadOnly ChavePreferencesTamanhoFonte As String = ReportDataBridge.NomeCelulasTamanho
  ' Chaves que só este formulário usa, com o nome da própria constante
  Private ReadOnly ChavePreferencesCorFundoGrid As String = NameOf(ChavePreferencesCorFundoGrid)
  ''' <summary>
  ''' NameOf makes each stored key equal the field's own name, so renaming the field changes the key
  ''' and loses values already saved.
  ''' </summary>
  Private ReadOnly ChaveNumeroLinhasPreferences As String = NameOf(ChaveNumeroLinhasPreferences)
  ''' <summary>
  ''' An empty default means that, with nothing saved, the line count starts blank and OK will not
  ''' save until it is filled.
  ''' </summary>
  Private ReadOnly NumeroLinhasPreferences As String = String.Empty
  Private ReadOnly NomeArquivoAjuda As String = StringResources.GetString(587011206)
  Private ReadOnly ajudaPreferences As String = String.Empty
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub BuscarPreferencias_Load(ByVal sender As Object, e As EventArgs) Handles MyBase.Load

    Try

      FontCombo.Items.Clear()

      For Each ff As FontFamily In FontFamily.Families
        FontCombo.Items.Add(ff.Name)
      Next

      ' This must come after the list is filled, since SelectedItem can only match items already
      ' added.
      FontCombo.SelectedItem = GetSetting(NomeProjeto, ModuloPreferences, ChavePreferencesTipoFonte, ReportDataBridge.FontName)
      ChoiceCombo.Text = GetSetting(NomeProjeto, ModuloPreferences, ChavePreferencesCorFundoGrid, "Vermelho")
      SecondValueEdit.Text = GetSetting(NomeProjeto, ModuloPreferences, ChavePreferencesTamanhoFonte, ReportDataBridge.TamCelulasTamanho)
      FirstValueEdit.Text = GetSetting(NomeProjeto, ModuloPreferences, ChaveNumeroLinhasPreferences, NumeroLinhasPreferences)

    Catch ex As Exception
      MessageBox.Show(" Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try

  End Sub

  Private Sub c1btnCancel_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
    Me.Close()
  End Sub

  Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click

    Try

      ' The checks run in order. The size is saved before the line count is checked, so an empty
      ' line count still leaves a new size stored.
      If SecondValueEdit.Text = String.Empty Then
        MessageBox.Show("Informe o tamanho da fonte.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        SecondValueEdit.Focus()
        Exit Sub
      Else
        SaveSetting(NomeProjeto, ModuloPreferences, ChavePreferencesTamanhoFonte, SecondValueEdit.Text)
      End If

      If FirstValueEdit.Text = String.Empty Then
        MessageBox.Show("Informe o número de linhas padrão.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FirstValueEdit.Focus()
        Exit Sub
      Else
        SaveSetting(NomeProjeto, ModuloPreferences, ChaveNumeroLinhasPreferences, FirstValueEdit.Text)
      End If

      ' Font and color are saved without any check, so empty combo text is stored as it is.
      SaveSetting(NomeProjeto, ModuloPreferences, ChavePreferencesTipoFonte, FontCombo.Text)
      SaveSetting(NomeProjeto, ModuloPreferences, ChavePreferencesCorFundoGrid, ChoiceCombo.Text)
      Me.Close()

    Catch ex As Exception
      ' Any exception is shown to the user and is not passed on.
      MessageBox.Show(" Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try

  End Sub

  Private Sub btnAjuda_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
    Help.ShowHelp(Me, NomeArquivoAjuda, HelpNavigator.TopicId, ajudaPreferences)
  End Sub

End Class
