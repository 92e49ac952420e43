''' <summary>
''' Round-trip tests for CryptoFiles.EncryptFile and DecryptFile. Each test writes a plain file into
''' its own fresh temp folder, encrypts it to a second file and decrypts that into a third with the
''' same password, then compares the results. The folder is deleted recursively in Finally whether
''' or not the asserts pass.
''' </summary>
Public Class CryptoFilesTests

    <Fact>
    Public Sub EncryptThenDecryptGivesBackTheFile()
        ' The "N" format gives 32 hex digits without hyphens, so each run gets a folder no earlier
        ' run could have left files in.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Dim plain As String = Path.Combine(folder, "user.txt")
            Dim coded As String = Path.Combine(folder, "user.bin")
            Dim back As String = Path.Combine(folder, "back.txt")
            File.WriteAllText(plain, "Usuário conectado: Maria")

            CryptoFiles.EncryptFile(plain, coded, "12345678")
            CryptoFiles.DecryptFile(coded, back, "12345678")

            ' Unequal ciphertext shows the bytes really changed, and the text comparison checks
            ' that the accented character survives the round trip.
            Assert.NotEqual(File.ReadAllBytes(plain), File.ReadAllBytes(coded))
            Assert.Equal(File.ReadAllText(plain), File.ReadAllText(back))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' Um ficheiro que não é texto volta byte a byte
    <Fact>
    Public Sub DecryptGivesBackABinaryFileByteForByte()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Try
            Dim plain As String = Path.Combine(folder, "copia.mdf")
            Dim coded As String = Path.Combine(folder, "copia.bin")
            Dim back As String = Path.Combine(folder, "back.mdf")
            ' The bytes include 0, 255 and a CR LF pair, so any text-mode newline or encoding
            ' conversion would make the comparison fail.
            File.WriteAllBytes(plain, New Byte() {0, 255, 128, 13, 10, 200, 1})

            CryptoFiles.EncryptFile(plain, coded, "12345678")
            CryptoFiles.DecryptFile(coded, back, "12345678")

            Assert.Equal(File.ReadAllBytes(plain), File.ReadAllBytes(back))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
