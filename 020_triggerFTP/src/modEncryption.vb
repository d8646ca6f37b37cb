Imports System.Text

Module modEncryption
    Private lbtVector As Byte() = {&HF0, &H3, &H2D, &H1D, &H0, &H4C, &HAD, &H3B}

    Public Function psDecrypt(ByVal sQueryString As String, _
                              ByVal lscryptoKey As String) As String

        Dim loTripleDESCryptoService As New Security.Cryptography.TripleDESCryptoServiceProvider
        Dim loHashMD5 As New Security.Cryptography.MD5CryptoServiceProvider
        Dim lbtInputArray As Byte()

        Try
            lbtInputArray = Convert.FromBase64String(sQueryString)

            loTripleDESCryptoService.Key = loHashMD5.ComputeHash(Encoding.ASCII.GetBytes(lscryptoKey))
            loTripleDESCryptoService.IV = lbtVector

            Dim ctransform As Security.Cryptography.ICryptoTransform = loTripleDESCryptoService.CreateDecryptor

            Return System.Text.Encoding.ASCII.GetString(ctransform.TransformFinalBlock(lbtInputArray, 0, lbtInputArray.Length))

        Catch ex As Exception
        Finally
            'System.Security.Cryptography.SymmetricAlgorithm.clear
            loTripleDESCryptoService.Clear()
            'System.Security.Cryptography.HashAlgorithm.clear
            loHashMD5.Clear()
            'Clear the 3DES and HashMD5 Objects
            loTripleDESCryptoService = Nothing
            loHashMD5 = Nothing
        End Try
        Return ""
    End Function
    '/	<summary>This function is used to encrypt clear text .</summary>
    '/	<param name="sInputVal">clear text to be encrypted</param>
    '/	<param name="lscryptoKey">Crypto key</param>
    '/	<returns>string</returns>
    Public Function psEncrypt(ByVal sInputVal As String, _
                              ByVal lscryptoKey As String) As String

        Dim lbtInputArray As Byte()
        Dim loTripleDESCryptoService As New Security.Cryptography.TripleDESCryptoServiceProvider
        Dim loHashMD5 As New Security.Cryptography.MD5CryptoServiceProvider

        Try

            lbtInputArray = Encoding.ASCII.GetBytes(sInputVal)

            loTripleDESCryptoService.Key = loHashMD5.ComputeHash(Encoding.ASCII.GetBytes(lscryptoKey))
            loTripleDESCryptoService.IV = lbtVector

            Dim ctransform As Security.Cryptography.ICryptoTransform = loTripleDESCryptoService.CreateEncryptor

            sInputVal = Convert.ToBase64String(ctransform.TransformFinalBlock(lbtInputArray, 0, lbtInputArray.Length))

            Return sInputVal

        Catch ex As System.Security.Cryptography.CryptographicException
            Throw ex
        Catch ex As FormatException
            Throw ex
        Catch ex As Exception
            Throw ex
        Finally
            'System.Security.Cryptography.SymmetricAlgorithm.clear
            loTripleDESCryptoService.Clear()
            'System.Security.Cryptography.HashAlgorithm.clear
            loHashMD5.Clear()
            'Clear the 3DES and HashMD5 Objects
            loTripleDESCryptoService = Nothing
            loHashMD5 = Nothing
        End Try
    End Function
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
                                    ByVal vstrEncryptionKey As String) As String
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncrypted() As Byte
        Dim bytIV() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objURIMS As IO.MemoryStream
        Dim objURICS As Security.Cryptography.CryptoStream
        Dim objRM As Security.Cryptography.RijndaelManaged

        bytValue = Nothing
        bytKey = Nothing

        Dim bytIV1() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

        bytIV = bytIV1

        'When ready, instantiate the MemoryStream object.
        objURIMS = New IO.MemoryStream

        objRM = Nothing
        ReDim bytEncrypted(0)

        Try
            '--------- Added for non Null key.----------------------------
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
            '--------------------------------------------------------

            'Convert strings into byte arrays.
            'Let us assume that strings only contain ASCII codes.
            'If strings include Unicode characters, use Unicode, UTF7, or UTF8
            'encoding.
            bytValue = Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            'We are using Pass Phrase's value for the encryption key.
            'Pass Phrase's length can be 32 characters maximum.
            'If Pass Phrase is less than 32 characters, pad it.
            'If they are more than 32, truncate it to 32 characters only.

            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & New String("n"c, intRemaining)
            End If
            bytKey = Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            objRM = New Security.Cryptography.RijndaelManaged
        Catch

        End Try

        'Create the write stream.
        'Now transform the specified bytes.
        Try
            objURICS = New Security.Cryptography.CryptoStream(objURIMS, _
                                                              objRM.CreateEncryptor( _
                                                                  bytKey, bytIV), _
                                                              Security.Cryptography.CryptoStreamMode.Write)
            objURICS.Write(bytValue, 0, bytValue.Length)
            objURICS.FlushFinalBlock()
            bytEncrypted = objURIMS.ToArray
            objURIMS.Close()
            objURICS.Close()
        Catch


        End Try
        Return Convert.ToBase64String(bytEncrypted)
    End Function

    '/	<summary>
    '/	Common Dotnet Decryption Routine.
    '/	Note:- It uses 128 bit encryption etc.
    '/	</summary>
    '/	<param name="vstrStringToBeDecrypted">string to be decrypted</param>
    '/	<param name="vstrDecryptionKey">Decryption key</param>
    '/	<returns>string</returns>
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
                                        ByVal vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte = Nothing
        Dim bytIV() As Byte
        Dim lengthDifference As Integer
        Dim padding As Integer
        Dim objURIMS As IO.MemoryStream
        Dim objURICS As Security.Cryptography.CryptoStream
        Dim objRM As Security.Cryptography.RijndaelManaged
        Dim iv(15) As Byte

        ' Initialization vector.  
        ' You must use the same initialization vector for the encryption
        'and decryption routines.

        iv(0) = 121
        iv(1) = 241
        iv(2) = 10
        iv(3) = 1
        iv(4) = 132
        iv(5) = 74
        iv(6) = 11
        iv(7) = 39
        iv(8) = 255
        iv(9) = 91
        iv(10) = 45
        iv(11) = 78
        iv(12) = 14
        iv(13) = 211
        iv(14) = 22
        iv(15) = 62

        bytIV = iv

        ' Instantiate the processing objects.
        objRM = New Security.Cryptography.RijndaelManaged
        objURIMS = Nothing
        Dim bytKey() As Byte = Nothing
        Dim strDecryptedValue As String

        strDecryptedValue = String.Empty
        Try

            ' Convert the encoded string to a byte array.
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            ' Create the encryption key to decrypt by the byte array value intead
            'of a string.  The decryption key must match the encryption key exactly.

            ' We're using a decryption key value.  This can be anywhere from
            ' 1 to 32 characters.  Any more than 32 characters will be truncated.
            ' Any less than 32 characters will be padded.
            lengthDifference = Len(vstrDecryptionKey)

            If lengthDifference >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                lengthDifference = Len(vstrDecryptionKey)
                padding = 32 - lengthDifference
                vstrDecryptionKey = vstrDecryptionKey & New String("n"c, padding)
            End If

            ' You now need to convert the decryption key value into a byte array.
            'Depending on your encoding, use Unicode, UTF7, or UTF8.
            bytKey = Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            ' The byte array must be large enough to hold the decrypted value.
            ReDim bytTemp(bytDataToBeDecrypted.Length)

            ' The MemoryStream class creates an in-memory stream.
            'This is used to temporarily store the decrypted password before
            ' converting it to an in readable state (Decrypt's return value).
            objURIMS = New IO.MemoryStream(bytDataToBeDecrypted)

        Catch
            'Let the caller handle it.
        End Try

        ' The CryptoStream class provides the mechanism to decrypt
        'the password into memory.
        Try

            objURICS = New Security.Cryptography.CryptoStream(objURIMS, _
                            objRM.CreateDecryptor(bytKey, bytIV), _
                            Security.Cryptography.CryptoStreamMode.Read)

            ' The Read method populates the bytTemp() array with the
            ' decrypted password that needs to be stripped.
            objURICS.Read(bytTemp, 0, bytTemp.Length)
            objURICS.FlushFinalBlock()

            ' No more processing is necessary.
            objURIMS.Close()
            objURICS.Close()

        Catch ex As Exception
            'Don't do anything to handle it.
            'Let the caller figure out what happened
        End Try

        ' Return the decrypted value.

        Return StripNullCharacters(Encoding.Default.GetString(bytTemp))

    End Function
    '/	<summary>
    '/	The .NET System.Text.Encoding objects return special characters or nulls when converting byte arrays.
    '/	Use this function to strip those "extra" characters and leave only what is necessary 
    '/	</summary>
    '/	<param name="vstrStringWithNulls">string to strip nulls</param>
    '/	<returns>string</returns>
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Try
            Dim lintPosition As Integer = 1
            Dim lstrTemp As String = vstrStringWithNulls

            Do While lintPosition > 0
                lintPosition = InStr(lintPosition, vstrStringWithNulls, _
                                     Chr(0))

                If lintPosition > 0 Then
                    lstrTemp = Left(lstrTemp, lintPosition - 1) & _
                               Right(lstrTemp, Len(lstrTemp) - _
                                             lintPosition)
                End If


                If lintPosition > lstrTemp.Length Then
                    Exit Do
                End If
            Loop
            Return lstrTemp

        Catch ex As Exception
            Return vstrStringWithNulls
        End Try
    End Function
End Module
