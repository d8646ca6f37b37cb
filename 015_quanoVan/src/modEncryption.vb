Imports System.Security.Cryptography

Module modEncryption
#Region " Private Members "

#End Region 'Private Members

#Region " Public Methods "
    ''' <summary>
    ''' Decrypts data that was encrypted with the psEncrypt method.
    ''' </summary>
    ''' <param name="sQueryString">String to decrypt</param>
    ''' <param name="lscryptoKey">Encryption key</param>
    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
        Dim objDESalg As Security.Cryptography.TripleDESCryptoServiceProvider
        Dim objHashMD5 As Security.Cryptography.MD5CryptoServiceProvider

        objDESalg = New Security.Cryptography.TripleDESCryptoServiceProvider()
        objHashMD5 = New Security.Cryptography.MD5CryptoServiceProvider()

        Try
            Dim byteBuff() As Byte = Convert.FromBase64String(sQueryString)
            objDESalg.Key = objHashMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))
            objDESalg.IV = lbtVector
            Return System.Text.Encoding.ASCII.GetString(objDESalg.CreateDecryptor.TransformFinalBlock(byteBuff, 0, byteBuff.Length))
        Catch ex As System.Exception
        Finally
            objDESalg.Clear()
            objHashMD5.Clear()
            objDESalg = Nothing
            objHashMD5 = Nothing
        End Try

        Return ""
    End Function
    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim objDESalg As Security.Cryptography.TripleDESCryptoServiceProvider
        Dim objHashMD5 As Security.Cryptography.MD5CryptoServiceProvider

        objDESalg = New Security.Cryptography.TripleDESCryptoServiceProvider()
        objHashMD5 = New Security.Cryptography.MD5CryptoServiceProvider()

        Try
            Dim byteBuff() As Byte = System.Text.Encoding.ASCII.GetBytes(sInputVal)
            objDESalg.Key = objHashMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))

            objDESalg.IV = lbtVector
            Return Convert.ToBase64String(objDESalg.CreateEncryptor.TransformFinalBlock(byteBuff, 0, byteBuff.Length))
        Catch ex1 As Security.Cryptography.CryptographicException
            Throw ex1
        Catch ex2 As FormatException
            Throw ex2
        Catch ex3 As System.Exception
            Throw ex3
        Finally
            objDESalg.Clear()
            objHashMD5.Clear()
            objDESalg = Nothing
            objHashMD5 = Nothing
        End Try
    End Function

#End Region 'Public Methods

#Region " Private Methods "

    ''' <summary>
    ''' Used to encrypt strings
    ''' </summary>
    ''' <param name="vstrTextToBeEncrypted">String to be encrypted</param>
    ''' <param name="vstrEncryptionKey">Password must be 32 characters</param>
    ''' <returns>Encrypted string</returns>
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        Dim bytValue() As Byte = Nothing
        Dim bytEncryptionKeyBytes() As Byte = Nothing
        Dim bytKey() As Byte = {26, 191, 33, 17, &H8A, &H6E, 46, 46, &H91, 0, 14, 52, 66, 216, 66, 110}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemory As New System.IO.MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged = Nothing
        Dim bytEncrypted(0) As Byte

        ' *********************************************************************************
        '  Add padding characters to the encryption key so that it is the required bit
        '  length for the Rijndael algorithm.  If it is greater than 32 characters,
        '  only the leftmost 32 characters are used.
        ' *********************************************************************************
        Try
            Dim iTmp As Integer

            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
            bytValue = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            intRemaining = Len(vstrEncryptionKey)
            If intRemaining >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                iTmp = 32 - intRemaining
                vstrEncryptionKey &= StrDup(iTmp, Chr(0))
            End If

            bytEncryptionKeyBytes = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            objRijndaelManaged = New RijndaelManaged()
        Catch
        End Try

        Try
            '  **********************************************
            '  Create the CryptoStream that is used to
            '  encrypt the data before it is placed into
            '  the MemoryStream.
            '  **********************************************
            objCryptoStream = New CryptoStream(objMemory, objRijndaelManaged.CreateEncryptor(bytEncryptionKeyBytes, bytKey), CryptoStreamMode.Write)

            '  **********************************************
            '  Encrypt the data and write it to the memory
            '  stream. Note that the transformation does not
            '  take place until the CryptoStream is closed
            '  (or flushed).
            '  **********************************************
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()

            '  *************************************************
            '  Read the encrypted data out of the MemoryStream
            '  *************************************************
            bytEncrypted = objMemory.ToArray()

            objMemory.Close()
            objCryptoStream.Close()
        Catch
        End Try

        Return Convert.ToBase64String(bytEncrypted)
    End Function

    ''' <summary>
    ''' Used to decrypt strings 
    ''' </summary>
    ''' <param name="vstrStringToBeDecrypted">String to be decrypted</param>
    ''' <param name="vstrDecryptionKey">Decryption key must be 32 characters</param>
    ''' <returns>Decrypted string</returns>
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte = Nothing
        Dim bytIV() As Byte = {26, 191, 33, 17, &H8A, &H6E, 46, 46, &H91, 0, 14, 52, 66, 216, 66, 110}
        Dim objRijndaelManaged As New System.Security.Cryptography.RijndaelManaged()
        Dim objMemoryStream As System.IO.MemoryStream = Nothing
        Dim bytDecryptionKey() As Byte = Nothing
        Dim objStream As CryptoStream
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim strTempKey As String = String.Empty

        Try
            Dim iTmp As Integer

            bytDataToBeDecrypted = System.Convert.FromBase64String(vstrStringToBeDecrypted)

            intRemaining = Len(vstrDecryptionKey)
            If intRemaining >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                iTmp = 32 - intRemaining
                vstrDecryptionKey &= StrDup(iTmp, Chr(0))
            End If

            bytDecryptionKey = Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)
            bytTemp = New Byte(bytDataToBeDecrypted.Length) {}
            objMemoryStream = New System.IO.MemoryStream(bytDataToBeDecrypted)
        Catch
        End Try

        Try
            objStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), System.Security.Cryptography.CryptoStreamMode.Read)
            objStream.Read(bytTemp, 0, bytTemp.Length)
            objStream.FlushFinalBlock()
            objMemoryStream.Close()
            objStream.Close()

        Catch
            'Do nothing
        End Try

        Return StripNullCharacters(System.Text.Encoding.Default.GetString(bytTemp))
    End Function

    ''' <summary>
    ''' Code to strip invalid characters from a string
    ''' </summary>
    ''' <param name="vstrStringWithNulls">String to be stripped of invalid characters</param>
    ''' <returns>Stripped string</returns>
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intLocationOfNullCharacter As Integer = 1

        Try
            '  ******************************************************
            '  This will hold the string name as it is stripped of
            '  nulls.
            '  ******************************************************
            Dim vstrStringWithoutNulls As String
            vstrStringWithoutNulls = vstrStringWithNulls

            '  ********************************************************
            '  Test the incoming string for nulls. Strip out any that
            '  are found.
            '  ********************************************************
            Do While intLocationOfNullCharacter > 0

                '  *********************************************************
                '  Assume that no nulls are present. If a null is found,
                '  return the location of the first one.
                '  *********************************************************
                intLocationOfNullCharacter = InStr(intLocationOfNullCharacter, vstrStringWithNulls, Chr(0))

                If intLocationOfNullCharacter > 0 Then
                    '  ******************************************************
                    '  Build the string without nulls.
                    '  ******************************************************
                    vstrStringWithoutNulls = Left(vstrStringWithoutNulls, intLocationOfNullCharacter - 1) & Right(vstrStringWithoutNulls, Len(vstrStringWithoutNulls) - intLocationOfNullCharacter)
                End If

                If intLocationOfNullCharacter > Len(vstrStringWithoutNulls) Then
                    Exit Do
                End If
            Loop

            '  ********************************************
            '  Return the string without the nulls to the
            '  calling routine.
            '  ********************************************
            Return vstrStringWithoutNulls
        Catch
            '  **********************************
            '  If an error occurs,
            '  return the original string.
            '  **********************************
            Return vstrStringWithNulls
        End Try
    End Function


#End Region 'Private Methods

#Region "Members"
    Private lbtVector() As Byte = New Byte(7) {240, 3, 45, 29, 0, 76, 173, 59}
#End Region

End Module
