Imports System.IO
Imports System.Security.Cryptography

Module CryptoFiles
    Public Sub EncryptFile(ByVal inputPath As String, ByVal outputPath As String, ByVal key As String)
        Dim buffer() As Byte

        Dim cryptoStream As CryptoStream
        Dim des As DESCryptoServiceProvider
        Dim transform As ICryptoTransform


        Dim input As New FileStream(inputPath, FileMode.Open, _
                                   FileAccess.Read)
        Dim output As New FileStream(outputPath, FileMode.Create, _
                                  FileAccess.Write)


        des = New DESCryptoServiceProvider()
        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(key)
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(key)


        transform = des.CreateEncryptor()

        cryptoStream = New CryptoStream(output, transform, CryptoStreamMode.Write)
        ReDim buffer(CInt((input.Length - 1)))
        input.Read(buffer, 0, buffer.Length)
        cryptoStream.Write(buffer, 0, buffer.Length)
        cryptoStream.Close()
        cryptoStream.Dispose()
        input.Dispose()
        output.Dispose()

    End Sub

    Public Sub DecryptFile(ByVal inputPath As String, ByVal outputPath As String, ByVal key As String)
        Dim writer As StreamWriter

        Dim cryptoStream As CryptoStream
        Dim des As DESCryptoServiceProvider
        Dim transform As ICryptoTransform


        des = New DESCryptoServiceProvider()


        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(key)
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(key)

        Dim input As New FileStream(inputPath, FileMode.Open, _
                                    FileAccess.Read)
        transform = des.CreateDecryptor()
        cryptoStream = New CryptoStream(input, transform, _
                        CryptoStreamMode.Read)

        writer = New StreamWriter(outputPath)

        writer.Write(New StreamReader(cryptoStream).ReadToEnd)


        writer.Flush()
        writer.Close()

        cryptoStream.Dispose()
        writer.Dispose()
        input.Dispose()

    End Sub
End Module
