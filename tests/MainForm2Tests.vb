''' <summary>
''' Tests MainForm2.RunBackup against a throwaway folder tree. ExportFolder points at a unique temp
''' folder, and an empty user folder leaves nothing to copy. The test then checks that the target
''' subfolder exists and reads the job register back field by field.
''' </summary>
Public Class MainForm2Tests

    <Fact>
    Public Sub RunBackupCreatesTheTargetFolderAndWritesTheJobRegister()
        Dim pasta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim destino As String = Path.Combine(pasta, "destino")
        Directory.CreateDirectory(destino)
        ' The trailing separator is needed because every path below is built by plain string
        ' concatenation onto ExportFolder.
        ReportDataBridge.ExportFolder = pasta & Path.DirectorySeparatorChar
        ' A pasta do utilizador existe, vazia: nada a copiar, só o registo do trabalho
        Directory.CreateDirectory(ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & "Maria" & StringResources.GetString(587020229))
        Dim registo As String = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & "Maria" & StringResources.GetString(587027325)
        Try
            Using janela As New MainForm2(), liberta As New Liberta(janela)
                janela.RunBackup("Maria", destino, "Semanal", 7, True)
            End Using

            Assert.True(Directory.Exists(destino & StringResources.GetString(587027587)))
            ' Reads must follow the written order (user, period text, destination, count, today's
            ' date as an OLE Automation double, flag), or every later field misaligns.
            Using leitor As New BinaryReader(File.OpenRead(registo))
                Assert.Equal("Maria", leitor.ReadString())
                Assert.Equal("Semanal", leitor.ReadString())
                Assert.Equal(destino, leitor.ReadString())
                Assert.Equal(7, leitor.ReadInt32())
                Assert.Equal(Date.Today, Date.FromOADate(leitor.ReadDouble()))
                Assert.True(leitor.ReadBoolean())
            End Using
        Finally
            Directory.Delete(pasta, True)
        End Try
    End Sub

End Class
