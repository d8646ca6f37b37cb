Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Module modEncryption

    Dim lbtVector() As Byte

    Sub New()
        lbtVector = (New Byte() {&HF0, 3, &H2D, &H1D, 0, &H4C, &HAD, &H3B})
        'the lbtVector array has to be of length 8 exactly. 
    End Sub


    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

        Dim lbtBuffer() As Byte
        Dim loDES As TripleDESCryptoServiceProvider
        Dim loMD5 As MD5CryptoServiceProvider
        Dim lsTemp As String

        'create new TripleDESCryptoServiceProvider object
        loDES = New TripleDESCryptoServiceProvider

        'create new MD5CryptoServiceProvider object
        loMD5 = New MD5CryptoServiceProvider

        'in case this function fails
        Try
            'read query string into a byte array
            lbtBuffer = Convert.FromBase64String(sQueryString)

            'get the requested variable HashBytes, convert to TripleDES key using MD5CryptoServiceProvider.
            loDES.Key = loMD5.ComputeHash((System.Text.Encoding.ASCII.GetBytes(lscryptoKey)))

            'set the initialization vector
            loDES.IV = lbtVector

            lsTemp =
             System.Text.Encoding.ASCII.GetString(loDES.CreateDecryptor().TransformFinalBlock(lbtBuffer, 0, lbtBuffer.Length))
            Return lsTemp

        Catch ex As Exception
            'return blank decrypted value
        Finally
            'clear memory allocated to loDES
            loDES.Clear()


            'clear memory allocated to loMD5
            loMD5.Clear()


            'clear memory allocated to loDES
            loDES = Nothing


            'clear memory allocated to loMD5
            loMD5 = Nothing

        End Try

        Return ""

    End Function

    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim lbtBuffer() As Byte
        Dim loDES As TripleDESCryptoServiceProvider
        Dim loMD5 As MD5CryptoServiceProvider

        'create new TripleDESCryptoServiceProvider object
        loDES = New TripleDESCryptoServiceProvider

        'create new MD5CryptoServiceProvider object
        loMD5 = New MD5CryptoServiceProvider

        Try
            'read query string into a byte array
            lbtBuffer = ASCIIEncoding.ASCII.GetBytes(sInputVal)

            'get the requested variable, convert to TripleDES key using MD5CryptoServiceProvider.
            loDES.Key = loMD5.ComputeHash((System.Text.Encoding.ASCII.GetBytes(lscryptoKey)))

            'set the initialization vector
            loDES.IV = lbtVector

            sInputVal = Convert.ToBase64String(loDES.CreateEncryptor().TransformFinalBlock(lbtBuffer, 0, lbtBuffer.Length))
            Return sInputVal
        Catch exc As CryptographicException
            Throw exc

        Catch exc As FormatException
            Throw exc

        Catch exc As Exception
            Throw exc

        Finally
            'clear memory allocated to loDES
            loDES.Clear()


            'clear memory allocated to loMD5
            loMD5.Clear()


            'clear memory allocated to loDES
            loDES = Nothing


            'clear memory allocated to loMD5
            loMD5 = Nothing

        End Try

    End Function

    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        'Purpose : To Encrypt the given text string

        Dim Key3() As Byte = {26, 191, 33, 17, &H8A, &H6E, 46, 46, 145, 0, 14, 52, 66, 216, 66, 110}

        Dim mstream As System.IO.MemoryStream
        Dim cstream As CryptoStream
        Dim myRijndael As RijndaelManaged
        Dim bytBuffer() As Byte, bytEncrypted() As Byte
        Dim bytKey() As Byte

        bytBuffer = Nothing
        bytKey = Nothing
        mstream = New System.IO.MemoryStream
        myRijndael = Nothing

        ReDim bytEncrypted(0)
        Try
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
            bytBuffer = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)
            Dim lintLen As Integer
            lintLen = Len(vstrEncryptionKey)
            If lintLen >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                lintLen = Len(vstrEncryptionKey)
                Dim lintPadLen As Integer
                lintPadLen = 32 - lintLen
                vstrEncryptionKey = vstrEncryptionKey & StrDup(lintPadLen, "X")
            End If
            'Make the key array
            bytKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)
            myRijndael = New RijndaelManaged
        Catch ex As Exception
            Throw
        End Try

        Try
            'Create a Rijndael crypto stream
            cstream = New CryptoStream(mstream, myRijndael.CreateEncryptor(bytKey, Key3), CryptoStreamMode.Write)

            'Write the encrypted information to the stream
            cstream.Write(bytBuffer, 0, bytBuffer.Length)
            cstream.FlushFinalBlock()
            bytEncrypted = mstream.ToArray
            'Clear up...
            mstream.Close()
            cstream.Close()
        Catch ex As Exception
            Throw
        End Try

        ' Return Base64 String
        Return Convert.ToBase64String(bytEncrypted)
    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        'Purpose : To decrypt a string

        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim Key3() As Byte

        Dim mstream As System.IO.MemoryStream
        Dim cstream As CryptoStream
        Dim myRijndael As RijndaelManaged

        Dim bytDecryptionKey() As Byte

        bytTemp = Nothing
        Key3 = New Byte() {26, 191, 33, 17, &H8A, &H6E, 46, 46, 145, 0, 14, 52, 66, 216, 66, 110}
        myRijndael = New RijndaelManaged
        mstream = Nothing
        bytDecryptionKey = Nothing
        Dim lstrResult As String = String.Empty

        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
            Dim lintLen As Integer
            lintLen = Len(vstrDecryptionKey)
            If lintLen >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                lintLen = Len(vstrDecryptionKey)
                Dim lintPadLen As Integer
                lintPadLen = 32 - lintLen
                vstrDecryptionKey = vstrDecryptionKey & StrDup(lintPadLen, "X")
            End If
            bytDecryptionKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)
            ReDim bytTemp(bytDataToBeDecrypted.Length)
            mstream = New System.IO.MemoryStream(bytDataToBeDecrypted)
        Catch ex As Exception
        End Try

        Try
            cstream = New CryptoStream(mstream, myRijndael.CreateDecryptor(bytDecryptionKey, Key3), CryptoStreamMode.Read)

            cstream.Read(bytTemp, 0, bytTemp.Length)
            cstream.FlushFinalBlock()
            mstream.Close()
            cstream.Close()

        Catch ex As Exception

        End Try

        Return StripNullCharacters(System.Text.Encoding.Default.GetString(bytTemp))
    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        'Purpose : To remove vbNullChar, Chr(0) characters from a string.
        Try
            Dim intPosition As Integer
            Dim strStringWithOutNulls As String

            intPosition = 1
            strStringWithOutNulls = vstrStringWithNulls

            Do While intPosition > 0
                intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

                If intPosition > 0 Then
                    strStringWithOutNulls = Left(strStringWithOutNulls, intPosition - 1) & _
                                            Right(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
                End If

                If intPosition > strStringWithOutNulls.Length Then
                    Exit Do
                End If
            Loop
            Return strStringWithOutNulls
        Catch ex As Exception
            Return vstrStringWithNulls
        End Try
    End Function
End Module
