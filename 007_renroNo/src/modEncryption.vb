Imports System.Security.Cryptography
Imports System.Text

Module modEncryption
    'DANGER DANGER DANGER WILL ROBINSON...
    ' The lbtVector variable is used as the Initialization Vector for
    ' decryption. Clearly, if the corresponding variable used to
    ' encrypt was a different value, then the decryption will not work.
    ' Make sure you change the value below...
    ' Combine the hash of the crypto key with the Initialization Vector
    ' value and use to encrypt the querystring value.
    Dim lbtVector() As Byte = New Byte(7) {&HF0, &H3, &H2D, &H1D, &H0, _
                                           &H4C, &HAD, &H3B}

    ' Function to decrypt the querystring value that passed in as a
    ' parameter. Returns a string.
    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

        ' Create instances of the Encryption classes
        Dim loDESprovider As New TripleDESCryptoServiceProvider()
        Dim loMD5 As New MD5CryptoServiceProvider()

        Try
            ' Convert the encrypted text string to a byte array.
            Dim lbteEncryptedString() As Byte = Convert.FromBase64String(sQueryString)

            ' Calculate the hash of the encryption key.
            loDESprovider.Key = loMD5.ComputeHash(Encoding.ASCII.GetBytes(lscryptoKey))

            ' Set the initialization vector for this instance.
            loDESprovider.IV = lbtVector

            ' Decrypt the byte array and then convert the returned byte
            ' array to a string.
            Return Encoding.ASCII.GetString(loDESprovider. _
                       CreateDecryptor().TransformFinalBlock(lbteEncryptedString, 0, _
                       lbteEncryptedString.Length))
        Catch loError As Exception
            Throw
        Finally
            'Clear these variables
            loDESprovider.Clear()
            loMD5.Clear()
            'Set these variables to Nothing
            loDESprovider = Nothing
            loMD5 = Nothing
        End Try

        Return ""
    End Function

    ' Function to encrypt a string passed in as a parameter.
    ' Returns an encrypted string.
    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

        ' Create an instance of the Encryption classes
        Dim loDESprovider As New TripleDESCryptoServiceProvider()
        Dim loMD5 As New MD5CryptoServiceProvider()

        Try
            ' Convert the plain text string to a byte array.
            Dim lbtToEncryptArray() As Byte = Encoding.ASCII.GetBytes(sInputVal)

            ' Calculate the hash of the encryption key.
            loDESprovider.Key = loMD5.ComputeHash( _
                                          Encoding.ASCII.GetBytes(lscryptoKey))

            ' Set the initialization vector for this instance.
            loDESprovider.IV = lbtVector

            ' Encrypt the byte array and specify a Base64 encoded string.
            sInputVal = Convert.ToBase64String(loDESprovider. _
                                     CreateEncryptor(). _
                                     TransformFinalBlock(lbtToEncryptArray, 0, _
                                     lbtToEncryptArray.Length()))

            'Return the encrypted string
            Return sInputVal

        Catch loCryptError As CryptographicException
            Throw loCryptError
        Catch loFormatError As FormatException
            Throw loFormatError
        Catch loError As Exception
            Throw loError
        Finally
            'Clear these variables
            loDESprovider.Clear()
            loMD5.Clear()
            'Set these variables to Nothing
            loDESprovider = Nothing
            loMD5 = Nothing
        End Try
    End Function
    
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        'Purpose: Encrypt 'vstrTextToBeEncrypted' and return a string.
        'Inputs: vstrTextToBeEncrypted: The string to be encrypted.
        'vstrEncryptionKey: The key with which to encrypt.
        'Assumes: The encryption key is valid.
        'Returns: The encrypted text.
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytInitVI() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, _
                                    &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim ms As New System.IO.MemoryStream
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim cs As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged
        Dim bytEncrypted(0) As Byte

        Try
            'Remove any null characters from the text.
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            'Convert strings into byte arrays.
            'Let us assume that strings only contain ASCII codes.
            'If strings include Unicode characters, use Unicode.
            bytValue = Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            ' The key must be exactly 32 characters in length,
            ' so if necessary truncate or pad the key here.
            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & New String(Chr(0), intRemaining)
            End If

            bytKey = Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            ' Create a new instance of an object that is derived from
            ' the abstract base class SymmetricAlgorithm.
            objRijndaelManaged = New RijndaelManaged
        Catch ex As Exception
            Throw
        End Try

        Try
            ' Create an encryptor to perform the stream transform.
            ' Create the streams used for encryption.
            cs = New CryptoStream(ms, objRijndaelManaged.CreateEncryptor(bytKey, bytInitVI), _
            CryptoStreamMode.Write)
            ' Write all data to the crypto stream and flush it.
            cs.Write(bytValue, 0, bytValue.Length)
            cs.FlushFinalBlock()
            'Get the encrypted array of bytes from the memory stream
            bytEncrypted = ms.ToArray()
            'Release the resources
            ms.Close()
            cs.Close()
        Catch ex As Exception
            Throw
        End Try
        'Return the encrypted bytes as a BASE64 encoded string
        EncryptString128Bit = Convert.ToBase64String(bytEncrypted)
    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        'Purpose: Decrypt 'vstrStringToBeDecrypted' and return a string.
        'Inputs: vstrStringToBeDecrypted: The string which is to be decrypted.
        'vstrDecryptionKey: The key with which to decrypt.
        'Assumes: The vstrDecryptionKey is the same one used to encrypt the orginial text.
        'Returns: The decrypted string.
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, _
                            &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim bytKey() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim ms As System.IO.MemoryStream
        'Create a new instance of an object that is derived from
        'the abstract base class SymmetricAlgorithm.
        Dim objRijndaelManaged As New RijndaelManaged
        Dim strReturnString As String = String.Empty
        Dim cs As CryptoStream

        Try
            'Convert base64 encoded string into a byte array
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            ' The key must be exactly 32 characters in length,
            ' so if necessary truncate or pad the key here.
            intLength = Len(vstrDecryptionKey)
            If intLength >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - intLength
                vstrDecryptionKey = vstrDecryptionKey & New String(Chr(0), intRemaining)
            End If
            bytKey = Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            'Redimension to include delimiter in string - (once removed by .Net)
            ReDim bytTemp(bytDataToBeDecrypted.Length)

            'Put encrypted array in the memory stream
            ms = New System.IO.MemoryStream(bytDataToBeDecrypted)
        Catch ex As Exception
            Throw
        End Try

        Try
            'Create the streams used for decryption.
            'Create a decryptor to perform the stream transform.
            cs = New CryptoStream(ms, objRijndaelManaged.CreateDecryptor(bytKey, bytIV), _
            CryptoStreamMode.Read)
            'Read the decrypted bytes from the decrypting stream and place them in a string.
            cs.Read(bytTemp, 0, bytTemp.Length)
            cs.FlushFinalBlock()
            ms.Close()
            cs.Close()
        Catch ex As CryptographicException
            Throw
        Catch ex As Exception
        End Try

        'Remove delimiter And convert into string
        Return StripNullCharacters(Encoding.Default.GetString(bytTemp))

    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        'Purpose: This strips unicode null characters from a string
        Dim intPosition As Integer
        Dim strStringWithOutNulls As String
        Try
            intPosition = 1
            strStringWithOutNulls = vstrStringWithNulls

            Do While intPosition > 0
                intPosition = InStr(intPosition, vstrStringWithNulls, ChrW(0))
                If intPosition > 0 Then
                    strStringWithOutNulls = Left(strStringWithOutNulls, intPosition - 1) & Right(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
                End If
                If intPosition > strStringWithOutNulls.Length() Then
                    Exit Do
                End If
            Loop

            Return strStringWithOutNulls
        Catch ex As Exception
            Return vstrStringWithNulls
        End Try
    End Function

End Module
