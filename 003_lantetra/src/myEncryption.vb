Namespace myCrypto

    ''' <summary>
    ''' Encrypts and decrypts the trial's start date kept in the registry (MenuPos value), with the
    ''' daemon's main key and the triple-DES routines of modEncryption.
    ''' </summary>
    Friend Class myEncryption

        Public Function EncryptData(ByVal plaintext As String) As String
            Return psEncrypt(plaintext, MAINKEY)
        End Function

        Public Function DecryptData(ByVal encryptedtext As String) As String
            Return psDecrypt(encryptedtext, MAINKEY)
        End Function

    End Class

End Namespace
