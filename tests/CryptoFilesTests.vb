Public Class CryptoFilesTests

    <Fact>
    Public Sub EncryptThenDecryptGivesBackTheFile()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Dim plain As String = Path.Combine(folder, "user.txt")
            Dim coded As String = Path.Combine(folder, "user.bin")
            Dim back As String = Path.Combine(folder, "back.txt")
            File.WriteAllText(plain, "Usuário conectado: Maria")

            CryptoFiles.EncryptFile(plain, coded, "12345678")
            CryptoFiles.DecryptFile(coded, back, "12345678")

            Assert.NotEqual(File.ReadAllBytes(plain), File.ReadAllBytes(coded))
            Assert.Equal(File.ReadAllText(plain), File.ReadAllText(back))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
