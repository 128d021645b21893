''' <summary>
''' Checks RijndaelSimple with the shared values in ModGlobal. A code differs from its text and
''' decrypts back to it. A code made with another pass phrase does not give the text back.
''' </summary>
Public Class RijndaelSimpleTests

    <Fact>
    Public Sub DecryptGivesBackWhatEncryptGave()
        Dim code As String = RijndaelSimple.Encrypt("SERIAL.Perception_Mapping1234", passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)

        Assert.NotEqual("SERIAL.Perception_Mapping1234", code)
        Assert.Equal("SERIAL.Perception_Mapping1234", RijndaelSimple.Decrypt(code, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize))
    End Sub

    <Fact>
    Public Sub CodeOfAnotherPassPhraseDoesNotComeBack()
        Dim code As String = RijndaelSimple.Encrypt("SERIAL.Perception_Mapping1234", "another pass phrase", saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
        Dim decrypted As String = Nothing

        Try
            ' A wrong key usually fails the padding check and throws CryptographicException,
            ' leaving decrypted as Nothing. If the padding passes by chance, the garbled text
            ' still differs.
            decrypted = RijndaelSimple.Decrypt(code, passPhrase, saltValue, hashAlgorithm, passwordIterations, initVector, keySize)
        Catch ex As Security.Cryptography.CryptographicException
        End Try

        Assert.NotEqual("SERIAL.Perception_Mapping1234", decrypted)
    End Sub

End Class
