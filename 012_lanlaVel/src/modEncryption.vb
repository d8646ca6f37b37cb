Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Module modEncryption
    ''//Read String Encryption for security reasons

    Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}

    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

        Dim objTripleDES As New TripleDESCryptoServiceProvider
        Dim objMD5 As New MD5CryptoServiceProvider

        Try
            '// convert our string to a byte array 
            Dim arrInput As Byte() = Convert.FromBase64String(sQueryString)

            '// evaluate the MD5 hash of our key
            objTripleDES.Key = objMD5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))

            objTripleDES.IV = lbtVector

            '// return the decrypted string.
            Return System.Text.Encoding.ASCII.GetString(objTripleDES.CreateDecryptor().TransformFinalBlock(arrInput, 0, arrInput.Length))

        Catch CEx As Exception

        Finally
            '//To avoid memory leaks...
            objTripleDES.Clear()
            objMD5.Clear()
            '// Deassign memory
            objTripleDES = Nothing
            objMD5 = Nothing
        End Try
        Return ""
    End Function

    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

        ' Initiate new TripleDES encryption provider
        Dim p_objTripleDES As New TripleDESCryptoServiceProvider
        ' Initiate new MD5 hash provider
        Dim p_objMD5 As New MD5CryptoServiceProvider

        Try
            '// convert our string to a byte array 
            Dim arrInput As Byte() = Encoding.ASCII.GetBytes(sInputVal)

            '// evaluate the MD5 hash of our key
            p_objTripleDES.Key = p_objMD5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))

            p_objTripleDES.IV = lbtVector

            '// Perform the encryption
            sInputVal = Convert.ToBase64String(p_objTripleDES.CreateEncryptor().TransformFinalBlock(arrInput, 0, arrInput.Length))
            Return sInputVal
        Catch exPcR As System.Security.Cryptography.CryptographicException
            Throw exPcR
        Catch exFO As System.FormatException
            Throw exFO
        Catch ex As Exception
            Throw ex
        Finally
            '//To avoid memory leaks...
            p_objTripleDES.Clear()
            p_objMD5.Clear()
            '// Deassign memory
            p_objTripleDES = Nothing
            p_objMD5 = Nothing
        End Try
    End Function

    ''' ''''''''''''''' <summary>
    ''' ''''''''''''''' Encodes text to 128 bit AES format
    ''' ''''''''''''''' </summary>
    ''' ''''''''''''''' <param name="vstrTextToBeEncrypted">string. Text to be encrypted</param>
    ''' ''''''''''''''' <param name="vstrEncryptionKey">string. Encryption key</param>
    ''' ''''''''''''''' <returns>string. Encrypted Text</returns>
    '''''''''''''''
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded(0) As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As New MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged

        Try
            '*** Strip any null character from string
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            ' Create the text value to be encrypted.
            bytValue = Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            '*** Set up key for encoding. Maximum length of key = 32
            '*** Pad key if length less than 32
            '*** Truncate key if length greater than 32
            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                '*** Truncate key if too long
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                '*** Pad key if not long enough
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, Chr(0))
            End If

            bytKey = Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            '*** Create new instance of RijndaelManaged class
            objRijndaelManaged = New RijndaelManaged
        Catch
        End Try

        '*** Encrypt the data.
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()

            bytEncoded = objMemoryStream.ToArray

            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try
        '*** Return the encrypted bytes as a BASE64 encoded string
        Return Convert.ToBase64String(bytEncoded)
    End Function

    ''//Read String Encryption for security reasons

    ''' ''''''''''''''' <summary>
    ''' ''''''''''''''' Decodes 128 bit AES encrypted text
    ''' ''''''''''''''' </summary>
    ''' ''''''''''''''' <param name="vstrStringToBeDecrypted">string. Text to be decrypted</param>
    ''' ''''''''''''''' <param name="vstrDecryptionKey">string. Decryption key</param>
    ''' ''''''''''''''' <returns>string. Decrypted text</returns>
    '''''''''''''''
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytDecryptionKey() As Byte
        Dim lbtVector() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As New RijndaelManaged
        Dim strReturnString As String = String.Empty

        '*** Set up key for decryption. Maximum length of key = 32
        '*** Pad key if length less than 32. Truncate key if length greater than 32
        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            intLength = Len(vstrDecryptionKey)
            If intLength >= 32 Then
                '*** Truncate key if too long
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                '*** Pad key if not long enough
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - intLength
                vstrDecryptionKey &= StrDup(intRemaining, Chr(0))
            End If

            bytDecryptionKey = Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            ReDim bytTemp(bytDataToBeDecrypted.Length)
            '*** COMMENT: The above statement is purposely done to make the length of this array greater than what
            '*** we expect.

            '*** Create memory stream instance passing in string converted to byte array
            objMemoryStream = New MemoryStream(bytDataToBeDecrypted)
        Catch
        End Try

        Try
            '*** Read the decrypted data from the CryptoStream object
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytDecryptionKey, lbtVector), CryptoStreamMode.Read)
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try

        strReturnString = Encoding.Default.GetString(bytTemp)

        '*** Strip the NUll char (Chr(0)) returning from the MemoryStream or CryptoStream 
        '*** data
        strReturnString = StripNullCharacters(strReturnString)

        Return strReturnString
    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        '*** Strip out any null characters
        '*** If this isn't done then problems can arise - especially when
        '*** comparing strings.
        Dim intPosition As Integer
        Dim strStringWithOutNulls As String
        Try
            intPosition = 1
            strStringWithOutNulls = vstrStringWithNulls
            Do While intPosition > 0
                intPosition = InStr(intPosition, vstrStringWithNulls, Chr(0))
                If intPosition > 0 Then
                    strStringWithOutNulls = Left(strStringWithOutNulls, intPosition - 1) & Right(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
                End If
                If intPosition > strStringWithOutNulls.Length Then
                    Exit Do
                End If
            Loop
            Return strStringWithOutNulls
        Catch
            Return vstrStringWithNulls
        End Try
    End Function
End Module
