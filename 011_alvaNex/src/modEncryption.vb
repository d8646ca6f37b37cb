Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module modEncryption
    Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}
    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
        Dim oRijndaelDecryptor As TripleDESCryptoServiceProvider
        Dim lmd5 As MD5CryptoServiceProvider
        oRijndaelDecryptor = New TripleDESCryptoServiceProvider

        lmd5 = New MD5CryptoServiceProvider

        Try
            ' First we first convert the encrypted data from base64 into a byte array
            Dim toDecryptArray As Byte()
            toDecryptArray = Convert.FromBase64String(sQueryString)

            ' Next, set the TripleDESCryptoServiceProvider's key from our md5 hash
            ' It's worth noting that the 3DES algorithm requires a 192bit key, but the 
            ' MD5 algorithm provides a 128bit key
            oRijndaelDecryptor.Key = lmd5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
            oRijndaelDecryptor.IV = lbtVector

            ' Decrypt the value and pass back as a string
            Return System.Text.ASCIIEncoding.ASCII.GetString(oRijndaelDecryptor.CreateDecryptor.TransformFinalBlock(toDecryptArray, 0, toDecryptArray.Length))
        Catch ex As Exception
            'something went wrong, most probably forget password link has been tampered.
            Return ""
        Finally
            'Reset the TripleDESCryptoServiceProvider to clear the key from memory
            oRijndaelDecryptor.Clear()
            lmd5.Clear()
            oRijndaelDecryptor = Nothing
            lmd5 = Nothing
        End Try
    End Function
    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim oCrpt As TripleDESCryptoServiceProvider
        Dim lmd5 As MD5CryptoServiceProvider

        oCrpt = New TripleDESCryptoServiceProvider

        lmd5 = New MD5CryptoServiceProvider

        ' Convert the incoming value into a byte array
        Try

            Dim toEncryptArray As Byte() = System.Text.Encoding.ASCII.GetBytes(sInputVal)

            ' Next, set the TripleDESCryptoServiceProvider's key from our md5 hash
            ' It's worth noting that the 3DES algorithm requires a 192bit key, but the 
            ' MD5 algorithm provides a 128bit key
            oCrpt.Key = lmd5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
            oCrpt.IV = lbtVector

            ' Convert the encrypted byte array back to a base64 encoded string

            sInputVal = Convert.ToBase64String(oCrpt.CreateEncryptor.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length))
            ' Pass it back as the return value
            Return sInputVal
        Catch ex As System.Security.Cryptography.CryptographicException
            Throw ex
        Catch ex As System.FormatException
            Throw ex
        Catch ex As Exception
            Throw ex
        Finally
            'Reset the TripleDESCryptoServiceProvider to clear the key from memory
            oCrpt.Clear()
            lmd5.Clear()
            oCrpt = Nothing
            lmd5 = Nothing
        End Try
    End Function
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
                                        ByVal vstrEncryptionKey As String) As String

        Dim bytKey() As Byte
        Dim bytIV() As Byte
        Dim bytEncoded() As Byte
        Dim intLength As Integer
        Dim ms As System.IO.MemoryStream
        Dim mencrypt As RijndaelManaged
        Dim cs As CryptoStream

        bytKey = Nothing
        bytEncoded = Nothing

        ' Declare the Vector array
        ' to defines the values to use for vector
        ' NOTE: you can change these to whatever you want
        ' get random numbers from: http://www.random.org/
        Dim byteVector() As Byte = {&H79S, &HF1S, &HAS, &H1S, _
                                    &H84S, &H4AS, &HBS, &H27S, _
                                    &HFFS, &H5BS, &H2DS, &H4ES, _
                                    &HES, &HD3S, &H16S, &H3ES}

        bytIV = byteVector
        ms = New MemoryStream()
        mencrypt = Nothing
        Dim bytValue(0) As Byte

        Try
            ' strip any null characters
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            ' translate texts to bytes
            bytEncoded = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                Dim intPadLength As Integer = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intPadLength, "X")
            End If

            bytKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            ' encryption
            mencrypt = New System.Security.Cryptography.RijndaelManaged()
        Catch ex As Exception
        End Try

        Try
            cs = New CryptoStream(ms, _
            mencrypt.CreateEncryptor(bytKey, bytIV), _
            CryptoStreamMode.Write)

            cs.Write(bytEncoded, 0, bytEncoded.Length)

            cs.FlushFinalBlock()

            bytValue = ms.ToArray()
            ms.Close()
            cs.Close()

        Catch
        End Try
        Return Convert.ToBase64String(bytValue)
    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte
        Dim mencrypt As RijndaelManaged
        Dim ms As MemoryStream
        Dim inLen As Integer
        Dim cs As CryptoStream

        bytTemp = Nothing

        ' Declare the Vector array
        ' to defines the values to use for vector 
        ' NOTE: you can change these to whatever you want
        ' get random numbers from: http://www.random.org/
        Dim byteVector() As Byte = {&H79S, &HF1S, &HAS, &H1S, _
                                    &H84S, &H4AS, &HBS, &H27S, _
                                    &HFFS, &H5BS, &H2DS, &H4ES, _
                                    &HES, &HD3S, &H16S, &H3ES}

        bytIV = byteVector

        mencrypt = New System.Security.Cryptography.RijndaelManaged()
        ms = Nothing

        Dim bytPassword() As Byte = Nothing
        Dim strOut As String = String.Empty


        Try

            ' convert string to byte array
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            ' ****************** KEY ****************** '
            ' get key as byte array
            inLen = Len(vstrDecryptionKey)
            If inLen >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                inLen = Len(vstrDecryptionKey)
                Dim intPadLength As Integer = 32 - inLen
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intPadLength, "M")
            End If

            bytPassword = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)
            ' ****************** KEY ****************** '

            ' size to accomodate extra byte (containing size) during encryption
            ReDim bytTemp(bytDataToBeDecrypted.Length)

            ' put byte array into a stream
            ms = New IO.MemoryStream(bytDataToBeDecrypted)

        Catch ex As Exception
        End Try

        Try
            cs = New CryptoStream(ms, _
    mencrypt.CreateDecryptor(bytPassword, bytIV), _
    CryptoStreamMode.Read)

            cs.Read(bytTemp, 0, bytTemp.Length)
            cs.FlushFinalBlock()

            ms.Close()
            cs.Close()

        Catch
        End Try

        Return StripNullCharacters(System.Text.Encoding.Default.GetString(bytTemp))
    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Try
            Dim intPosition As Integer = 1
            Dim outputstr As String = vstrStringWithNulls
            ' while there are null characters remaining
            ' keep looking
            Do While ((intPosition > 0)) And (intPosition <= outputstr.Length)
                ' when found ... start building a new string 
                ' ... new string = part before null char _
                '     + part after the null character
                intPosition = InStr(intPosition, vstrStringWithNulls, Chr(0))

                If ((intPosition > 0)) Then
                    outputstr = Left(outputstr, intPosition - 1) & _
                          Right(outputstr, Len(outputstr) - intPosition)
                End If

            Loop

            Return outputstr

        Catch ex As Exception
            ' no null characters found - return 
            ' original string
            Return vstrStringWithNulls

        End Try
    End Function
End Module
