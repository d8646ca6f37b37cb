Namespace myCrypto

    ''' <summary>
    ''' Encrypts and decrypts the trial's start date kept in the registry (MenuPos value), with the
    ''' product's main key and the triple-DES routines of modEncryption. The daemon (003) and the
    ''' remote-control server (019) compile this file too.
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
