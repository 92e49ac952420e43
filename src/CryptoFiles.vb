Imports System.IO
Imports System.Security.Cryptography

Module CryptoFiles
    ''' <summary>
    ''' Reads the whole input file and writes it through a DES encryptor to outputPath, which is
    ''' created or overwritten. The ASCII bytes of key serve as both Key and IV, so key must encode
    ''' to exactly 8 bytes or the setter throws.
    ''' </summary>
    Public Sub EncryptFile(ByVal inputPath As String, ByVal outputPath As String, ByVal key As String)
        Dim buffer() As Byte

        Dim cryptoStream As CryptoStream
        Dim des As DESCryptoServiceProvider
        Dim transform As ICryptoTransform


        Dim input As New FileStream(inputPath, FileMode.Open, _
                                   FileAccess.Read)
        Dim output As FileStream = Nothing
        Try
        output = New FileStream(outputPath, FileMode.Create, _
                                  FileAccess.Write)


        des = New DESCryptoServiceProvider()
        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(key)
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(key)


        transform = des.CreateEncryptor()

        cryptoStream = New CryptoStream(output, transform, CryptoStreamMode.Write)
        ' The upper bound is the length minus one, so the array holds exactly the file's bytes. An
        ' empty file gives a zero-length array.
        ReDim buffer(CInt((input.Length - 1)))
        input.Read(buffer, 0, buffer.Length)
        cryptoStream.Write(buffer, 0, buffer.Length)
        ' Closing writes the final padded block, and this must happen before output is disposed in
        ' Finally.
        cryptoStream.Close()
        cryptoStream.Dispose()
        Finally
            input.Dispose()
            If output IsNot Nothing Then output.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same key rule as EncryptFile and sets the key before any file is opened. A wrong
    ''' key usually fails on padding at the final block, after outputPath is created.
    ''' </summary>
    Public Sub DecryptFile(ByVal inputPath As String, ByVal outputPath As String, ByVal key As String)
        Dim writer As FileStream = Nothing

        Dim cryptoStream As CryptoStream
        Dim des As DESCryptoServiceProvider
        Dim transform As ICryptoTransform


        des = New DESCryptoServiceProvider()


        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(key)
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(key)

        Dim input As New FileStream(inputPath, FileMode.Open, _
                                    FileAccess.Read)
        Try
        transform = des.CreateDecryptor()
        cryptoStream = New CryptoStream(input, transform, _
                        CryptoStreamMode.Read)

        writer = New FileStream(outputPath, FileMode.Create, FileAccess.Write)

        cryptoStream.CopyTo(writer)


        writer.Flush()
        writer.Close()

        cryptoStream.Dispose()
        Finally
            If writer IsNot Nothing Then writer.Dispose()
            input.Dispose()
        End Try

    End Sub
End Module
