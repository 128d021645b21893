Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Both methods build their cipher through CreateCipher from the same six key inputs, so Decrypt
''' undoes Encrypt only when every one of them matches.
''' </summary>
Public Class RijndaelSimple

    ' Encrypts text with Rijndael in CBC mode; the key is derived from the pass phrase and the salt.
    ' Answers the cipher text as Base64.
    Public Shared Function Encrypt(ByVal plainText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        ' UTF-8 is used in both directions, so non-ASCII text survives the round trip.
        Dim plainTextBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
        Using encryptor As ICryptoTransform = CreateCipher(passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize).CreateEncryptor()
            Using memoryStream As New MemoryStream()
                Using cryptoStream As New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)
                    cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
                    ' FlushFinalBlock writes the padded last block; for example, the 29 bytes of
                    ' "SERIAL.Perception_Mapping1234" pad to 32 and give 44 Base64 characters.
                    cryptoStream.FlushFinalBlock()
                    Return Convert.ToBase64String(memoryStream.ToArray())
                End Using
            End Using
        End Using
    End Function

    ' Decrypts Base64 cipher text made by Encrypt with the same values; throws when it was not.
    Public Shared Function Decrypt(ByVal cipherText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        ' Input that is not Base64 throws FormatException here, before any decryption is tried.
        Dim cipherTextBytes As Byte() = Convert.FromBase64String(cipherText)
        Using decryptor As ICryptoTransform = CreateCipher(passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize).CreateDecryptor()
            Using cryptoStream As New CryptoStream(New MemoryStream(cipherTextBytes), decryptor, CryptoStreamMode.Read)
                Using reader As New StreamReader(cryptoStream, Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        End Using
    End Function

    Private Shared Function CreateCipher(ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As RijndaelManaged
        ' The salt is taken as ASCII bytes, and hashAlgorithm names the hash that
        ' PasswordDeriveBytes repeats passwordIterations times.
        Dim password As New PasswordDeriveBytes(passPhrase, Encoding.ASCII.GetBytes(saltValue), hashAlgorithm, passwordIterations)
        Dim cipher As New RijndaelManaged()
        cipher.Mode = CipherMode.CBC
        ' keySize is in bits, so 256 asks for 32 derived bytes.
        cipher.Key = password.GetBytes(keySize \ 8)
        ' The RijndaelManaged IV setter throws CryptographicException unless this gives exactly
        ' one block, which is 16 bytes for the default 128-bit block.
        cipher.IV = Encoding.ASCII.GetBytes(initVector)
        Return cipher
    End Function

End Class
