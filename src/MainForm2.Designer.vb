<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm2
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm2))
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRecordItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SettingsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupNowItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupOpenItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.UtilitiesMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompactItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepairItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatisticsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.ContentsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReminderItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorFour = New System.Windows.Forms.ToolStripSeparator()
        Me.DataFormItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotificationsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorFive = New System.Windows.Forms.ToolStripSeparator()
        Me.AuditItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorSix = New System.Windows.Forms.ToolStripSeparator()
        Me.FrenchItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GermanItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRecordItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRecordItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorNine = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SendItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTen = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageSetupItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowListItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SwitchItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorThirteen = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogOutItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintButton = New System.Windows.Forms.ToolStripButton()
        Me.PreviewButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.SearchButton = New System.Windows.Forms.ToolStripButton()
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.FilterButton = New System.Windows.Forms.ToolStripButton()
        Me.NextButton = New System.Windows.Forms.ToolStripButton()
        Me.PreviousButton = New System.Windows.Forms.ToolStripButton()
        Me.ExportButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolSeparatorSeven = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportButton = New System.Windows.Forms.ToolStripButton()
        Me.ArchiveButton = New System.Windows.Forms.ToolStripButton()
        Me.SeparatorEight = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAsButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintButtonTwo = New System.Windows.Forms.ToolStripButton()
        Me.SeparatorEleven = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpButton = New System.Windows.Forms.ToolStripButton()
        Me.SeparatorTwelve = New System.Windows.Forms.ToolStripSeparator()
        Me.YearComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        Me.TopToolStripPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenu.Font = New System.Drawing.Font(StringResources.GetString(587053693), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.AccountMenu, Me.HelpMenu, Me.ReportMenu, Me.ToolsMenu, Me.WindowListItem, Me.WindowMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.MdiWindowListItem = Me.WindowListItem
        Me.MainMenu.Name = StringResources.GetString(587053644)
        Me.MainMenu.Size = New System.Drawing.Size(1145, 25)
        Me.MainMenu.TabIndex = 2
        Me.MainMenu.Text = StringResources.GetString(587053644)
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewItem, Me.AboutItem, Me.NewRecordItem, Me.DownloadItem, Me.FileSeparator, Me.SettingsItem, Me.SettingsSeparator, Me.BackupMenu, Me.ExportItem, Me.ImportItem, Me.ImportSeparator, Me.UtilitiesMenu, Me.LogItem})
        Me.FileMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.FileMenu.Name = StringResources.GetString(587029541)
        Me.FileMenu.Size = New System.Drawing.Size(120, 21)
        Me.FileMenu.Text = StringResources.GetString(587053661)
        '
        'NewItem
        '
        Me.NewItem.Name = StringResources.GetString(587053621)
        Me.NewItem.Size = New System.Drawing.Size(225, 22)
        Me.NewItem.Text = StringResources.GetString(587023624)
        '
        'AboutItem
        '
        Me.AboutItem.Name = StringResources.GetString(587053581)
        Me.AboutItem.Size = New System.Drawing.Size(225, 22)
        Me.AboutItem.Text = StringResources.GetString(587011401)
        '
        'NewRecordItem
        '
        Me.NewRecordItem.Name = StringResources.GetString(587053598)
        Me.NewRecordItem.Size = New System.Drawing.Size(225, 22)
        Me.NewRecordItem.Text = StringResources.GetString(587016027)
        '
        'DownloadItem
        '
        Me.DownloadItem.Name = StringResources.GetString(587053765)
        Me.DownloadItem.Size = New System.Drawing.Size(225, 22)
        Me.DownloadItem.Text = StringResources.GetString(587053783)
        '
        'FileSeparator
        '
        Me.FileSeparator.Name = StringResources.GetString(587020919)
        Me.FileSeparator.Size = New System.Drawing.Size(222, 6)
        '
        'SettingsItem
        '
        Me.SettingsItem.Name = StringResources.GetString(587053734)
        Me.SettingsItem.Size = New System.Drawing.Size(225, 22)
        Me.SettingsItem.Text = StringResources.GetString(587014380)
        '
        'SettingsSeparator
        '
        Me.SettingsSeparator.Name = StringResources.GetString(587022205)
        Me.SettingsSeparator.Size = New System.Drawing.Size(222, 6)
        '
        'BackupMenu
        '
        Me.BackupMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackupNowItem, Me.BackupOpenItem, Me.RestoreItem})
        Me.BackupMenu.Name = StringResources.GetString(587053756)
        Me.BackupMenu.Size = New System.Drawing.Size(225, 22)
        Me.BackupMenu.Text = StringResources.GetString(587036235)
        '
        'BackupNowItem
        '
        Me.BackupNowItem.Name = StringResources.GetString(587053710)
        Me.BackupNowItem.Size = New System.Drawing.Size(157, 22)
        Me.BackupNowItem.Text = StringResources.GetString(587053920)
        '
        'BackupOpenItem
        '
        Me.BackupOpenItem.Name = StringResources.GetString(587053940)
        Me.BackupOpenItem.Size = New System.Drawing.Size(157, 22)
        Me.BackupOpenItem.Text = StringResources.GetString(587053895)
        '
        'RestoreItem
        '
        Me.RestoreItem.Name = StringResources.GetString(587053914)
        Me.RestoreItem.Size = New System.Drawing.Size(157, 22)
        Me.RestoreItem.Text = StringResources.GetString(587053870)
        '
        'ExportItem
        '
        Me.ExportItem.Name = StringResources.GetString(587053824)
        Me.ExportItem.Size = New System.Drawing.Size(225, 22)
        Me.ExportItem.Text = StringResources.GetString(587054255)
        '
        'ImportItem
        '
        Me.ImportItem.Name = StringResources.GetString(587053846)
        Me.ImportItem.Size = New System.Drawing.Size(225, 22)
        Me.ImportItem.Text = StringResources.GetString(587043138)
        '
        'ImportSeparator
        '
        Me.ImportSeparator.Name = StringResources.GetString(587022314)
        Me.ImportSeparator.Size = New System.Drawing.Size(222, 6)
        '
        'UtilitiesMenu
        '
        Me.UtilitiesMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompactItem, Me.RepairItem})
        Me.UtilitiesMenu.Name = StringResources.GetString(587054058)
        Me.UtilitiesMenu.Size = New System.Drawing.Size(225, 22)
        Me.UtilitiesMenu.Text = StringResources.GetString(587054074)
        '
        'CompactItem
        '
        Me.CompactItem.Name = StringResources.GetString(587054023)
        Me.CompactItem.Size = New System.Drawing.Size(150, 22)
        Me.CompactItem.Text = StringResources.GetString(587054042)
        '
        'RepairItem
        '
        Me.RepairItem.Name = StringResources.GetString(587053997)
        Me.RepairItem.Size = New System.Drawing.Size(150, 22)
        Me.RepairItem.Text = StringResources.GetString(587053954)
        '
        'LogItem
        '
        Me.LogItem.Name = StringResources.GetString(587053970)
        Me.LogItem.Size = New System.Drawing.Size(225, 22)
        Me.LogItem.Text = StringResources.GetString(587053182)
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HistoryItem, Me.StatisticsItem, Me.PrintItem, Me.MenuSeparatorTwo, Me.ContentsItem, Me.IndexItem, Me.UploadItem, Me.CleanItem, Me.ReminderItem, Me.SeparatorFour, Me.DataFormItem})
        Me.EditMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.EditMenu.Name = StringResources.GetString(587053147)
        Me.EditMenu.Size = New System.Drawing.Size(76, 21)
        Me.EditMenu.Text = StringResources.GetString(587053116)
        '
        'HistoryItem
        '
        Me.HistoryItem.Name = StringResources.GetString(587053069)
        Me.HistoryItem.Size = New System.Drawing.Size(259, 22)
        Me.HistoryItem.Text = StringResources.GetString(587053307)
        '
        'StatisticsItem
        '
        Me.StatisticsItem.Name = StringResources.GetString(587053275)
        Me.StatisticsItem.Size = New System.Drawing.Size(259, 22)
        Me.StatisticsItem.Text = StringResources.GetString(587053194)
        '
        'PrintItem
        '
        Me.PrintItem.Name = StringResources.GetString(587053420)
        Me.PrintItem.Size = New System.Drawing.Size(259, 22)
        Me.PrintItem.Text = StringResources.GetString(587053400)
        '
        'MenuSeparatorTwo
        '
        Me.MenuSeparatorTwo.Name = StringResources.GetString(587025493)
        Me.MenuSeparatorTwo.Size = New System.Drawing.Size(256, 6)
        '
        'ContentsItem
        '
        Me.ContentsItem.Name = StringResources.GetString(587053364)
        Me.ContentsItem.Size = New System.Drawing.Size(259, 22)
        Me.ContentsItem.Text = StringResources.GetString(587044032)
        '
        'IndexItem
        '
        Me.IndexItem.Name = StringResources.GetString(587053538)
        Me.IndexItem.Size = New System.Drawing.Size(259, 22)
        Me.IndexItem.Text = StringResources.GetString(587053522)
        '
        'UploadItem
        '
        Me.UploadItem.Name = StringResources.GetString(587053493)
        Me.UploadItem.Size = New System.Drawing.Size(259, 22)
        Me.UploadItem.Text = StringResources.GetString(587033522)
        '
        'CleanItem
        '
        Me.CleanItem.Name = StringResources.GetString(587052644)
        Me.CleanItem.Size = New System.Drawing.Size(259, 22)
        Me.CleanItem.Text = StringResources.GetString(587033208)
        '
        'ReminderItem
        '
        Me.ReminderItem.Name = StringResources.GetString(587052630)
        Me.ReminderItem.Size = New System.Drawing.Size(259, 22)
        Me.ReminderItem.Text = StringResources.GetString(587018091)
        '
        'SeparatorFour
        '
        Me.SeparatorFour.Name = StringResources.GetString(587025667)
        Me.SeparatorFour.Size = New System.Drawing.Size(256, 6)
        '
        'DataFormItem
        '
        Me.DataFormItem.Name = StringResources.GetString(587052601)
        Me.DataFormItem.Size = New System.Drawing.Size(259, 22)
        Me.DataFormItem.Text = StringResources.GetString(587034317)
        '
        'AccountMenu
        '
        Me.AccountMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NotificationsItem, Me.PasswordItem})
        Me.AccountMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.AccountMenu.Name = StringResources.GetString(587052569)
        Me.AccountMenu.Size = New System.Drawing.Size(130, 21)
        Me.AccountMenu.Text = StringResources.GetString(587052737)
        '
        'NotificationsItem
        '
        Me.NotificationsItem.Name = StringResources.GetString(587052763)
        Me.NotificationsItem.Size = New System.Drawing.Size(231, 22)
        Me.NotificationsItem.Text = StringResources.GetString(587052672)
        '
        'PasswordItem
        '
        Me.PasswordItem.Name = StringResources.GetString(587052693)
        Me.PasswordItem.Size = New System.Drawing.Size(231, 22)
        Me.PasswordItem.Text = StringResources.GetString(587042364)
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenu, Me.LanguageMenu})
        Me.HelpMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.HelpMenu.Name = StringResources.GetString(587052867)
        Me.HelpMenu.Size = New System.Drawing.Size(98, 21)
        Me.HelpMenu.Text = StringResources.GetString(587052839)
        '
        'OptionsMenu
        '
        Me.OptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserItem, Me.SeparatorFive, Me.AuditItem, Me.LicenseItem, Me.ActivateItem})
        Me.OptionsMenu.Name = StringResources.GetString(587052859)
        Me.OptionsMenu.Size = New System.Drawing.Size(146, 22)
        Me.OptionsMenu.Text = StringResources.GetString(587052829)
        '
        'UserItem
        '
        Me.UserItem.Name = StringResources.GetString(587053039)
        Me.UserItem.Size = New System.Drawing.Size(153, 22)
        Me.UserItem.Text = StringResources.GetString(587053008)
        '
        'SeparatorFive
        '
        Me.SeparatorFive.Name = StringResources.GetString(587025148)
        Me.SeparatorFive.Size = New System.Drawing.Size(150, 6)
        '
        'AuditItem
        '
        Me.AuditItem.Name = StringResources.GetString(587052963)
        Me.AuditItem.Size = New System.Drawing.Size(153, 22)
        Me.AuditItem.Text = StringResources.GetString(587023576)
        '
        'LicenseItem
        '
        Me.LicenseItem.Name = StringResources.GetString(587052928)
        Me.LicenseItem.Size = New System.Drawing.Size(153, 22)
        Me.LicenseItem.Text = StringResources.GetString(587024085)
        '
        'ActivateItem
        '
        Me.ActivateItem.Name = StringResources.GetString(587026743)
        Me.ActivateItem.Size = New System.Drawing.Size(153, 22)
        Me.ActivateItem.Text = StringResources.GetString(587044272)
        '
        'LanguageMenu
        '
        Me.LanguageMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishItem, Me.SeparatorSix, Me.FrenchItem, Me.GermanItem, Me.SpanishItem})
        Me.LanguageMenu.Name = StringResources.GetString(587052129)
        Me.LanguageMenu.Size = New System.Drawing.Size(146, 22)
        Me.LanguageMenu.Text = StringResources.GetString(587052098)
        '
        'EnglishItem
        '
        Me.EnglishItem.Name = StringResources.GetString(587052115)
        Me.EnglishItem.Size = New System.Drawing.Size(153, 22)
        Me.EnglishItem.Text = StringResources.GetString(587053008)
        '
        'SeparatorSix
        '
        Me.SeparatorSix.Name = StringResources.GetString(587026755)
        Me.SeparatorSix.Size = New System.Drawing.Size(150, 6)
        '
        'FrenchItem
        '
        Me.FrenchItem.Name = StringResources.GetString(587052086)
        Me.FrenchItem.Size = New System.Drawing.Size(153, 22)
        Me.FrenchItem.Text = StringResources.GetString(587023576)
        '
        'GermanItem
        '
        Me.GermanItem.Name = StringResources.GetString(587052052)
        Me.GermanItem.Size = New System.Drawing.Size(153, 22)
        Me.GermanItem.Text = StringResources.GetString(587024085)
        '
        'SpanishItem
        '
        Me.SpanishItem.Name = StringResources.GetString(587052278)
        Me.SpanishItem.Size = New System.Drawing.Size(153, 22)
        Me.SpanishItem.Text = StringResources.GetString(587044272)
        '
        'ReportMenu
        '
        Me.ReportMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRecordItem, Me.SummaryItem, Me.SeparatorNine, Me.HelpItem, Me.AboutMenuItem, Me.SendItem, Me.SeparatorTen, Me.CloseItem})
        Me.ReportMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.ReportMenu.Name = StringResources.GetString(587052247)
        Me.ReportMenu.Size = New System.Drawing.Size(98, 21)
        Me.ReportMenu.Text = StringResources.GetString(587052219)
        '
        'EditRecordItem
        '
        Me.EditRecordItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteRecordItem, Me.LinkItem})
        Me.EditRecordItem.Name = StringResources.GetString(587052175)
        Me.EditRecordItem.Size = New System.Drawing.Size(346, 22)
        Me.EditRecordItem.Text = StringResources.GetString(587027516)
        '
        'DeleteRecordItem
        '
        Me.DeleteRecordItem.Name = StringResources.GetString(587052397)
        Me.DeleteRecordItem.Size = New System.Drawing.Size(247, 22)
        Me.DeleteRecordItem.Text = StringResources.GetString(587052381)
        '
        'LinkItem
        '
        Me.LinkItem.Name = StringResources.GetString(587052351)
        Me.LinkItem.Size = New System.Drawing.Size(247, 22)
        Me.LinkItem.Text = StringResources.GetString(587052528)
        '
        'SummaryItem
        '
        Me.SummaryItem.Name = StringResources.GetString(587044756)
        Me.SummaryItem.Size = New System.Drawing.Size(346, 22)
        Me.SummaryItem.Text = StringResources.GetString(587052498)
        '
        'SeparatorNine
        '
        Me.SeparatorNine.Name = StringResources.GetString(587052467)
        Me.SeparatorNine.Size = New System.Drawing.Size(343, 6)
        '
        'HelpItem
        '
        Me.HelpItem.Name = StringResources.GetString(587052430)
        Me.HelpItem.Size = New System.Drawing.Size(346, 22)
        Me.HelpItem.Text = StringResources.GetString(587006212)
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoItem, Me.CheckItem})
        Me.AboutMenuItem.Name = StringResources.GetString(587051633)
        Me.AboutMenuItem.Size = New System.Drawing.Size(346, 22)
        Me.AboutMenuItem.Text = StringResources.GetString(587051552)
        '
        'InfoItem
        '
        Me.InfoItem.Name = StringResources.GetString(587051523)
        Me.InfoItem.Size = New System.Drawing.Size(147, 22)
        Me.InfoItem.Text = StringResources.GetString(587051749)
        '
        'CheckItem
        '
        Me.CheckItem.Name = StringResources.GetString(587051767)
        Me.CheckItem.Size = New System.Drawing.Size(147, 22)
        Me.CheckItem.Text = StringResources.GetString(587051738)
        '
        'SendItem
        '
        Me.SendItem.Name = StringResources.GetString(587051693)
        Me.SendItem.Size = New System.Drawing.Size(346, 22)
        Me.SendItem.Text = StringResources.GetString(587051660)
        '
        'SeparatorTen
        '
        Me.SeparatorTen.Name = StringResources.GetString(587051893)
        Me.SeparatorTen.Size = New System.Drawing.Size(343, 6)
        '
        'CloseItem
        '
        Me.CloseItem.Name = StringResources.GetString(587051856)
        Me.CloseItem.Size = New System.Drawing.Size(346, 22)
        Me.CloseItem.Text = StringResources.GetString(587051793)
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsItem, Me.PageSetupItem})
        Me.ToolsMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.ToolsMenu.Name = StringResources.GetString(587051973)
        Me.ToolsMenu.Size = New System.Drawing.Size(75, 21)
        Me.ToolsMenu.Text = StringResources.GetString(587051941)
        '
        'OptionsItem
        '
        Me.OptionsItem.Name = StringResources.GetString(587051957)
        Me.OptionsItem.Size = New System.Drawing.Size(156, 22)
        Me.OptionsItem.Text = StringResources.GetString(587051926)
        '
        'PageSetupItem
        '
        Me.PageSetupItem.Name = StringResources.GetString(587051114)
        Me.PageSetupItem.Size = New System.Drawing.Size(156, 22)
        Me.PageSetupItem.Text = StringResources.GetString(587051085)
        '
        'WindowListItem
        '
        Me.WindowListItem.ForeColor = System.Drawing.SystemColors.MenuText
        Me.WindowListItem.Name = StringResources.GetString(587051043)
        Me.WindowListItem.Size = New System.Drawing.Size(67, 21)
        Me.WindowListItem.Text = StringResources.GetString(587051010)
        Me.WindowListItem.ToolTipText = StringResources.GetString(587051010)
        '
        'WindowMenu
        '
        Me.WindowMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualItem, Me.SwitchItem, Me.SeparatorThirteen, Me.QuitItem, Me.LogOutItem})
        Me.WindowMenu.ForeColor = System.Drawing.SystemColors.MenuText
        Me.WindowMenu.Name = StringResources.GetString(587006012)
        Me.WindowMenu.Size = New System.Drawing.Size(56, 21)
        Me.WindowMenu.Text = StringResources.GetString(587011529)
        '
        'ManualItem
        '
        Me.ManualItem.Name = StringResources.GetString(587051024)
        Me.ManualItem.Size = New System.Drawing.Size(219, 22)
        Me.ManualItem.Text = StringResources.GetString(587051256)
        '
        'SwitchItem
        '
        Me.SwitchItem.Name = StringResources.GetString(587026782)
        Me.SwitchItem.Size = New System.Drawing.Size(219, 22)
        Me.SwitchItem.Text = StringResources.GetString(587051217)
        '
        'SeparatorThirteen
        '
        Me.SeparatorThirteen.Name = StringResources.GetString(587051182)
        Me.SeparatorThirteen.Size = New System.Drawing.Size(216, 6)
        '
        'QuitItem
        '
        Me.QuitItem.Name = StringResources.GetString(587051145)
        Me.QuitItem.Size = New System.Drawing.Size(219, 22)
        Me.QuitItem.Text = StringResources.GetString(587051369)
        '
        'LogOutItem
        '
        Me.LogOutItem.Name = StringResources.GetString(587051384)
        Me.LogOutItem.Size = New System.Drawing.Size(219, 22)
        Me.LogOutItem.Text = StringResources.GetString(587051352)
        '
        'MainToolStrip
        '
        Me.MainToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewButton, Me.ToolSeparatorOne, Me.SaveButton, Me.PrintButton, Me.PreviewButton, Me.ToolSeparatorTwo, Me.SearchButton, Me.RefreshButton, Me.ToolSeparatorThree, Me.FilterButton, Me.NextButton, Me.PreviousButton, Me.ExportButton, Me.ToolSeparatorSeven, Me.ImportButton, Me.ArchiveButton, Me.SeparatorEight, Me.SaveAsButton, Me.PrintButtonTwo, Me.SeparatorEleven, Me.HelpButton, Me.SeparatorTwelve, Me.YearComboBox})
        Me.MainToolStrip.Location = New System.Drawing.Point(4, 25)
        Me.MainToolStrip.Name = StringResources.GetString(587022253)
        Me.MainToolStrip.Size = New System.Drawing.Size(561, 31)
        Me.MainToolStrip.TabIndex = 2
        Me.MainToolStrip.Text = StringResources.GetString(587022253)
        '
        'NewButton
        '
        Me.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewButton.Image = CType(resources.GetObject(StringResources.GetString(587016570)), System.Drawing.Image)
        Me.NewButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewButton.Name = StringResources.GetString(587016533)
        Me.NewButton.Size = New System.Drawing.Size(28, 28)
        Me.NewButton.Text = StringResources.GetString(587021434)
        Me.NewButton.ToolTipText = StringResources.GetString(587022241)
        '
        'ToolSeparatorOne
        '
        Me.ToolSeparatorOne.Name = StringResources.GetString(587019143)
        Me.ToolSeparatorOne.Size = New System.Drawing.Size(6, 31)
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = CType(resources.GetObject(StringResources.GetString(587051307)), System.Drawing.Image)
        Me.SaveButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = StringResources.GetString(587051273)
        Me.SaveButton.Size = New System.Drawing.Size(28, 28)
        Me.SaveButton.Text = StringResources.GetString(587021434)
        Me.SaveButton.ToolTipText = StringResources.GetString(587023624)
        '
        'PrintButton
        '
        Me.PrintButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintButton.Image = CType(resources.GetObject(StringResources.GetString(587043424)), System.Drawing.Image)
        Me.PrintButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintButton.Name = StringResources.GetString(587043394)
        Me.PrintButton.Size = New System.Drawing.Size(28, 28)
        Me.PrintButton.Text = StringResources.GetString(587016582)
        Me.PrintButton.ToolTipText = StringResources.GetString(587014380)
        '
        'PreviewButton
        '
        Me.PreviewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PreviewButton.Image = CType(resources.GetObject(StringResources.GetString(587043893)), System.Drawing.Image)
        Me.PreviewButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PreviewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviewButton.Name = StringResources.GetString(587043861)
        Me.PreviewButton.Size = New System.Drawing.Size(28, 28)
        Me.PreviewButton.Text = StringResources.GetString(587021434)
        Me.PreviewButton.ToolTipText = StringResources.GetString(587037029)
        '
        'ToolSeparatorTwo
        '
        Me.ToolSeparatorTwo.Name = StringResources.GetString(587021393)
        Me.ToolSeparatorTwo.Size = New System.Drawing.Size(6, 31)
        '
        'SearchButton
        '
        Me.SearchButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SearchButton.Image = CType(resources.GetObject(StringResources.GetString(587051489)), System.Drawing.Image)
        Me.SearchButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SearchButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SearchButton.Name = StringResources.GetString(587051517)
        Me.SearchButton.Size = New System.Drawing.Size(28, 28)
        Me.SearchButton.Text = StringResources.GetString(587051475)
        Me.SearchButton.ToolTipText = StringResources.GetString(587051475)
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefreshButton.Image = CType(resources.GetObject(StringResources.GetString(587051430)), System.Drawing.Image)
        Me.RefreshButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = StringResources.GetString(587051399)
        Me.RefreshButton.Size = New System.Drawing.Size(28, 28)
        Me.RefreshButton.Text = StringResources.GetString(587021434)
        Me.RefreshButton.ToolTipText = StringResources.GetString(587053182)
        '
        'ToolSeparatorThree
        '
        Me.ToolSeparatorThree.Name = StringResources.GetString(587021739)
        Me.ToolSeparatorThree.Size = New System.Drawing.Size(6, 31)
        '
        'FilterButton
        '
        Me.FilterButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FilterButton.Image = CType(resources.GetObject(StringResources.GetString(587050594)), System.Drawing.Image)
        Me.FilterButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FilterButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FilterButton.Name = StringResources.GetString(587050561)
        Me.FilterButton.Size = New System.Drawing.Size(28, 28)
        Me.FilterButton.Text = StringResources.GetString(587016582)
        Me.FilterButton.ToolTipText = StringResources.GetString(587053307)
        '
        'NextButton
        '
        Me.NextButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NextButton.Image = CType(resources.GetObject(StringResources.GetString(587050586)), System.Drawing.Image)
        Me.NextButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NextButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NextButton.Name = StringResources.GetString(587050558)
        Me.NextButton.Size = New System.Drawing.Size(28, 28)
        Me.NextButton.Text = StringResources.GetString(587053400)
        '
        'PreviousButton
        '
        Me.PreviousButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PreviousButton.Image = CType(resources.GetObject(StringResources.GetString(587050524)), System.Drawing.Image)
        Me.PreviousButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PreviousButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviousButton.Name = StringResources.GetString(587050688)
        Me.PreviousButton.Size = New System.Drawing.Size(28, 28)
        Me.PreviousButton.Text = StringResources.GetString(587053522)
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.Image = CType(resources.GetObject(StringResources.GetString(587050718)), System.Drawing.Image)
        Me.ExportButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = StringResources.GetString(587050684)
        Me.ExportButton.Size = New System.Drawing.Size(28, 28)
        Me.ExportButton.Text = StringResources.GetString(587021434)
        Me.ExportButton.ToolTipText = StringResources.GetString(587034317)
        '
        'ToolSeparatorSeven
        '
        Me.ToolSeparatorSeven.Name = StringResources.GetString(587026514)
        Me.ToolSeparatorSeven.Size = New System.Drawing.Size(6, 31)
        '
        'ImportButton
        '
        Me.ImportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImportButton.Image = CType(resources.GetObject(StringResources.GetString(587050644)), System.Drawing.Image)
        Me.ImportButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportButton.Name = StringResources.GetString(587050865)
        Me.ImportButton.Size = New System.Drawing.Size(28, 28)
        Me.ImportButton.Text = StringResources.GetString(587016582)
        Me.ImportButton.ToolTipText = StringResources.GetString(587020401)
        '
        'ArchiveButton
        '
        Me.ArchiveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ArchiveButton.Image = CType(resources.GetObject(StringResources.GetString(587050824)), System.Drawing.Image)
        Me.ArchiveButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ArchiveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ArchiveButton.Name = StringResources.GetString(587050792)
        Me.ArchiveButton.Size = New System.Drawing.Size(28, 28)
        Me.ArchiveButton.Text = StringResources.GetString(587021464)
        Me.ArchiveButton.ToolTipText = StringResources.GetString(587050754)
        '
        'SeparatorEight
        '
        Me.SeparatorEight.Name = StringResources.GetString(587050983)
        Me.SeparatorEight.Size = New System.Drawing.Size(6, 31)
        '
        'SaveAsButton
        '
        Me.SaveAsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveAsButton.Image = CType(resources.GetObject(StringResources.GetString(587050946)), System.Drawing.Image)
        Me.SaveAsButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveAsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveAsButton.Name = StringResources.GetString(587050974)
        Me.SaveAsButton.Size = New System.Drawing.Size(28, 28)
        Me.SaveAsButton.Text = StringResources.GetString(587021434)
        Me.SaveAsButton.ToolTipText = StringResources.GetString(587050932)
        '
        'PrintButtonTwo
        '
        Me.PrintButtonTwo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintButtonTwo.Image = CType(resources.GetObject(StringResources.GetString(587050893)), System.Drawing.Image)
        Me.PrintButtonTwo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintButtonTwo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintButtonTwo.Name = StringResources.GetString(587050094)
        Me.PrintButtonTwo.Size = New System.Drawing.Size(28, 28)
        Me.PrintButtonTwo.Text = StringResources.GetString(587016582)
        Me.PrintButtonTwo.ToolTipText = StringResources.GetString(587006212)
        '
        'SeparatorEleven
        '
        Me.SeparatorEleven.Name = StringResources.GetString(587050057)
        Me.SeparatorEleven.Size = New System.Drawing.Size(6, 31)
        '
        'HelpButton
        '
        Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpButton.Image = CType(resources.GetObject(StringResources.GetString(587026026)), System.Drawing.Image)
        Me.HelpButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpButton.Name = StringResources.GetString(587016582)
        Me.HelpButton.Size = New System.Drawing.Size(28, 28)
        Me.HelpButton.Text = StringResources.GetString(587016582)
        Me.HelpButton.ToolTipText = StringResources.GetString(587051256)
        '
        'SeparatorTwelve
        '
        Me.SeparatorTwelve.Name = StringResources.GetString(587050020)
        Me.SeparatorTwelve.Size = New System.Drawing.Size(6, 31)
        '
        'YearComboBox
        '
        Me.YearComboBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.YearComboBox.DropDownHeight = 120
        Me.YearComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YearComboBox.DropDownWidth = 90
        Me.YearComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.YearComboBox.Font = New System.Drawing.Font(StringResources.GetString(587011172), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YearComboBox.IntegralHeight = False
        Me.YearComboBox.Name = StringResources.GetString(587050047)
        Me.YearComboBox.Size = New System.Drawing.Size(85, 31)
        Me.YearComboBox.Sorted = True
        Me.YearComboBox.ToolTipText = StringResources.GetString(587050008)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Controls.Add(Me.MainMenu)
        Me.TopToolStripPanel.Controls.Add(Me.MainToolStrip)
        Me.TopToolStripPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = StringResources.GetString(587050225)
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(1145, 56)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = StringResources.GetString(587050183)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 8000
        '
        'MainForm2
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1145, 533)
        Me.Controls.Add(Me.TopToolStripPanel)
        Me.ForeColor = System.Drawing.Color.Gainsboro
        Me.Icon = CType(resources.GetObject(StringResources.GetString(587011237)), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = StringResources.GetString(587050205)
        Me.Text = StringResources.GetString(587013732)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.TopToolStripPanel.ResumeLayout(False)
        Me.TopToolStripPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackupMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupNowItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupOpenItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilitiesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompactItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RepairItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowListItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents NewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PreviewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents YearComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents HistoryItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FilterButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LogItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContentsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents UploadItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CleanItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReminderItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFour As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataFormItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotificationsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasswordItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFive As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AuditItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorSix As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrenchItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ExportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolSeparatorSeven As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ArchiveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorEight As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OptionsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRecordItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditRecordItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRecordItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents SummaryItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorNine As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintButtonTwo As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorTen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorEleven As System.Windows.Forms.ToolStripSeparator
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeparatorTwelve As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManualItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorThirteen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents QuitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogOutItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SwitchItem As System.Windows.Forms.ToolStripMenuItem
End Class
