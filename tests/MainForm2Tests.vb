Public Class MainForm2Tests

    <Fact>
    Public Sub ChoosingAYearPointsTheYearDatabaseAtThatYear()
        ReportDataBridge.ExportFolder = Path.Combine(Path.GetTempPath(), "PContaCasa")
        ReportDataBridge.UserName = "Maria"

        Using janela As New MainForm2()
            janela.YearComboBox.Items.Add("2023")
            janela.YearComboBox.Items.Add("2024")
            janela.YearComboBox.SelectedIndex = 1

            Assert.Equal("2024", ReportDataBridge.DataSourceName)
            Assert.StartsWith(ReportDataBridge.ExportFolder, ReportDataBridge.ReportTitle)
            Assert.Contains("Maria", ReportDataBridge.ReportTitle)
            Assert.Contains("2024", ReportDataBridge.ReportTitle)
            Assert.NotNull(DataAccess.ActiveConnection)
        End Using
    End Sub

End Class
