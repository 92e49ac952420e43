Public NotInheritable Class SettingsForm

  ' Chaves das preferências que só este formulário usa (texto não conhecido)
  Private ChavePreferencesCorFundoGrid As String = String.Empty
  Private ChaveNumeroLinhasPreferences As String = String.Empty
  Private NumeroLinhasPreferences As String = String.Empty
  Private ajudaPreferences As String = String.Empty

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  ''' <summary>
  ''' Each saved value falls back to its default when the key has never been written.
  ''' </summary>
  Private Sub BuscarPreferencias_Load(ByVal sender As Object, e As EventArgs) Handles MyBase.Load

    Try

      FontCombo.Items.Clear()

      ' Family names go in as plain strings so that the saved font name can select a matching
      ' item.
      For Each ff As FontFamily In FontFamily.Families
        FontCombo.Items.Add(ff.Name)
      Next

      FontCombo.SelectedItem = GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, ReportDataBridge.FontName)
      ChoiceCombo.Text = GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ChavePreferencesCorFundoGrid, "Vermelho")
      SecondValueEdit.Text = GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, ReportDataBridge.TamCelulasTamanho)
      FirstValueEdit.Text = GetSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ChaveNumeroLinhasPreferences, NumeroLinhasPreferences)

    Catch ex As Exception
      MessageBox.Show(" Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try

  End Sub

  Private Sub c1btnCancel_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
    Me.Close()
  End Sub

  Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click

    Try

      ' The font size is checked and saved before the row count, so a blank row count still leaves
      ' the new font size stored.
      If SecondValueEdit.Text = String.Empty Then
        MessageBox.Show("Informe o tamanho da fonte.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        SecondValueEdit.Focus()
        Exit Sub
      Else
        SaveSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasTamanho, SecondValueEdit.Text)
      End If

      If FirstValueEdit.Text = String.Empty Then
        MessageBox.Show("Informe o número de linhas padrão.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        FirstValueEdit.Focus()
        Exit Sub
      Else
        SaveSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ChaveNumeroLinhasPreferences, FirstValueEdit.Text)
      End If

      ' The font and colour are saved only after both numbers pass their checks.
      SaveSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ReportDataBridge.NomeCelulasFonte, FontCombo.Text)
      SaveSetting(ReportDataBridge.NomeAplicacao, ReportDataBridge.NomeSubChave, ChavePreferencesCorFundoGrid, ChoiceCombo.Text)
      Me.Close()

    Catch ex As Exception
      MessageBox.Show(" Erro: " & ex.Message & String.Empty, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Try

  End Sub

  Private Sub btnAjuda_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
    Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, ajudaPreferences)
  End Sub

End Class
