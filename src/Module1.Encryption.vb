Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Partial Friend Module Module1

    ''' <summary>
    ''' Returns the CBC ciphertext as Base64. Decrypt reverses it only when given the same
    ''' passPhrase, saltValue and passwordIterations, because the key is derived from all three.
    ''' </summary>
    Public Function Encrypt(ByVal TargetText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal passwordIterations As Integer) As String
        Dim hashAlgorithm As String = "SHA1"
        ' Its 16 ASCII characters give the 16-byte IV that Rijndael's default 128-bit block needs,
        ' and Decrypt repeats the same value.
        Dim initVector As String = "@1B2c3D4e5F6g7H8"
        Dim keySize As Integer = 256
        Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
        ' Encoding.ASCII turns any non-ASCII character of the salt into '?', so different salts
        ' can derive the same key.
        Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
        Dim plainTextBytes As Byte() = Encoding.UTF8.GetBytes(TargetText)
        Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes, hashAlgorithm, passwordIterations)
        ' 256 \ 8 = 32 bytes, so the cipher runs with a 256-bit key.
        Dim keyBytes As Byte() = password.GetBytes(keySize \ 8)
        Dim symmetricKey As New RijndaelManaged()
        symmetricKey.Mode = CipherMode.CBC
        Dim encryptor As ICryptoTransform = symmetricKey.CreateEncryptor(keyBytes, initVectorBytes)
        Dim memoryStream As New MemoryStream()
        Dim cryptoStream As New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)
        cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
        ' Pads and writes the last block before ToArray. With the default PKCS7 padding, a 5-byte
        ' input becomes one 16-byte block, which is 24 Base64 characters.
        cryptoStream.FlushFinalBlock()
        Dim cipherTextBytes As Byte() = memoryStream.ToArray()
        memoryStream.Close()
        cryptoStream.Close()
        Dim cipherText As String = Convert.ToBase64String(cipherTextBytes)
        Return cipherText
    End Function

    Public Function Decrypt(ByVal TargetText01 As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal passwordIterations As Integer) As String
        Dim hashAlgorithm As String = "SHA1"
        Dim initVector As String = "@1B2c3D4e5F6g7H8"
        Dim keySize As Integer = 256
        Dim initVectorBytes As Byte() = Encoding.ASCII.GetBytes(initVector)
        Dim saltValueBytes As Byte() = Encoding.ASCII.GetBytes(saltValue)
        ' Throws FormatException if the input is not valid Base64.
        Dim cipherTextBytes As Byte() = Convert.FromBase64String(TargetText01)
        Dim password As New PasswordDeriveBytes(passPhrase, saltValueBytes, hashAlgorithm, passwordIterations)
        Dim keyBytes As Byte() = password.GetBytes(keySize \ 8)
        Dim symmetricKey As New RijndaelManaged()
        symmetricKey.Mode = CipherMode.CBC
        Dim decryptor As ICryptoTransform = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)
        Dim memoryStream As New MemoryStream(cipherTextBytes)
        Dim cryptoStream As New CryptoStream(memoryStream, decryptor, CryptoStreamMode.Read)
        ' Padding only adds bytes, so the plaintext fits in a buffer the length of the ciphertext.
        Dim plainTextBytes(cipherTextBytes.Length - 1) As Byte
        Dim decryptedByteCount As Integer = cryptoStream.Read(plainTextBytes, 0, plainTextBytes.Length)
        memoryStream.Close()
        cryptoStream.Close()
        ' Decodes only the bytes that Read reported, leaving out the unused tail of the buffer.
        Dim plainText As String = Encoding.UTF8.GetString(plainTextBytes, 0, decryptedByteCount)
        Return plainText
    End Function

End Module
