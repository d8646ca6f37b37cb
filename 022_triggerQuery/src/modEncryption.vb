Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Module modEncryption

    Private lbtVector As Byte()

    Sub New()

        '   You can create your own initialization vector;
        '   it must be 8 bytes long.
        lbtVector = New Byte(7) {&HF0, &H3, &H2D, &H1D, &H0, &H4C, &HAD, &H3B}

    End Sub

    Public Function psDecrypt(ByVal sQueryString As String, lscryptoKey As String) As String
        ' This function takes an encrypted string and the crypto key
        ' and returns a decrypted string.  This was taken substantially
        ' from Microsoft's documentation on how to implement TripleDES
        ' encryption.

        Dim loDES As TripleDESCryptoServiceProvider
        Dim loMD5 As MD5CryptoServiceProvider

        loDES = New TripleDESCryptoServiceProvider()
        loMD5 = New MD5CryptoServiceProvider()

        Try

            '   Transform back from Base64 to Byte array
            Dim lbtDataToDecrypt As Byte()
            lbtDataToDecrypt = Convert.FromBase64String(sQueryString)

            loDES.Key = _
                loMD5.ComputeHash((ASCIIEncoding.ASCII.GetBytes(lscryptoKey)))

            loDES.IV = lbtVector

            ' Convert it to a string and return it
            Return _
                (ASCIIEncoding.ASCII.GetString _
                            (loDES.CreateDecryptor().TransformFinalBlock _
                                (lbtDataToDecrypt, 0, lbtDataToDecrypt.Length)))

        Catch ex As Exception
            Return ""
        Finally
            loDES.Clear()
            loMD5.Clear()
            loDES = Nothing
            loMD5 = Nothing
        End Try

    End Function

    Public Function psEncrypt(ByVal sInputVal As String, lscryptoKey As String) As String
        'This function takes in a string and a key and encrypts
        'the string using TripleDESCryptoServiceProvider
        'substantially as outlined by Microsoft:
        '   "https://msdn.microsoft.com/en-us/library/system.security" & _
        '   ".cryptography.tripledescryptoserviceprovider.aspx"

        '   One thing to note: This function can throw exceptions:
        '       System.Security.Cryptography.CryptographicException
        '       System.FormatException
        '       Probably OutOfMemoryException but not sure

        Dim loDES As TripleDESCryptoServiceProvider
        Dim loMD5 As MD5CryptoServiceProvider

        loDES = New TripleDESCryptoServiceProvider()
        loMD5 = New MD5CryptoServiceProvider()
        Try
            Dim byteTemp As Byte()

            byteTemp = ASCIIEncoding.ASCII.GetBytes(sInputVal)

            loDES.Key = _
            loMD5.ComputeHash((ASCIIEncoding.ASCII.GetBytes(lscryptoKey)))

            loDES.IV = lbtVector

            sInputVal = Convert.ToBase64String _
                (loDES.CreateEncryptor().TransformFinalBlock _
                         (byteTemp, 0, byteTemp.Length))

            Return sInputVal


        Catch ex As CryptographicException
            Throw ex
        Catch ex As FormatException
            Throw ex
        Catch ex As Exception
            Throw ex ' can occur with OutOfMemoryException
        Finally
            loDES.Clear()
            loMD5.Clear()
            loDES = Nothing
            loMD5 = Nothing
        End Try

    End Function

    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
        ByVal vstrEncryptionKey As String) As String

        Dim bytValue() As Byte = Nothing
        Dim bytKey() As Byte = Nothing
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As New MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged = Nothing
        Dim bytEncoded(0) As Byte

        Try
            'Remove any null characters found in the incoming string.
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            'Convert to a byte array the string to be encrypted

            bytValue = Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            'The text string to be used as the key must be made exactly 32 characters in length.
            ' Test for a string less than the maximum and pad it out with "=" signs.

            intLength = Len(vstrEncryptionKey)
            If intLength >= 32 Then
                'The string is too long so truncate it to the first 32 characters
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - (intLength)
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "@")
                '(On further research I found many sites setting the key to random numbers
                'or characters such as ±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±±)
            End If

            bytKey = Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

            objRijndaelManaged = New RijndaelManaged()
        Catch
        End Try

        'Set a CryptoStream to eventually contain the encrypted data
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, _
              objRijndaelManaged.CreateEncryptor(bytKey, bytIV), _
              CryptoStreamMode.Write)

            'write the encrypted information to the CryptoStream and flush it
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()

            'Set bytEncoded to the encrypted contents of the memory stream
            bytEncoded = objMemoryStream.ToArray

            'Close the memory and crypto streams
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try

        'Return the encrypted string as being just the text.
        Return Convert.ToBase64String(bytEncoded)

    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
         ByVal vstrDecryptionKey As String) As String

        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte = Nothing
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim objRijndaelManaged As New RijndaelManaged()
        Dim objMemoryStream As MemoryStream = Nothing
        Dim bytDecryptionKey() As Byte = Nothing
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objCryptoStream As CryptoStream

        'The text string to be used as the key must be made exactly 32 characters in length.
        ' Test for a string greater than the maximum and cut it down
        ' Test for a string less than the maximum and pad it out with "=" signs.
        Dim strDecryptedValue As String = String.Empty

        'Convert the encrypted text string to a byte array.

        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
            'Set the private encryption key.

            intLength = Len(vstrDecryptionKey)
            If intLength >= 32 Then
                'The string is too long so truncate it to the first 32 characters
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - (intLength)
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "=")
            End If


            bytDecryptionKey = Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            ReDim bytTemp(bytDataToBeDecrypted.Length)
            objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

        Catch
            ' The error could come from converting the string to a Byte array
            ' in the try block in which case the exception e is of type FormatException.
        End Try

        'Set the CryptoStream to hold the decrypted data and read data from objMemorystream
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, _
              objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), _
              CryptoStreamMode.Read)

            'Output the decrypted data into the bytTemp array
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()

            'Close the MemoryStream and the CryptoStream

            objCryptoStream.Close()

        Catch
            'Could not decrypt the string
        End Try

        'Convert the data in bytTemp to a string using Encoding.Default GetString
        Return StripNullCharacters(Encoding.Default.GetString(bytTemp))

    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        Dim intPosition As Integer

        Try

            'Set the position to the first character
            intPosition = 1

            StripNullCharacters = vstrStringWithNulls

            Do While intPosition > 0

                'Search for null character
                'If a null is found then the InStr function returns its position in the string
                'otherwise a zero is returned.
                intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

                If intPosition > 0 Then
                    'Remove null character from string
                    StripNullCharacters = Left$(StripNullCharacters, intPosition - 1) _
                     & Right$(StripNullCharacters, Len(StripNullCharacters) - intPosition)
                End If

                'Exit function if the end of the string is reached
                If intPosition > StripNullCharacters.Length Then
                    Exit Function
                End If

            Loop

        Catch ex As Exception
            StripNullCharacters = vstrStringWithNulls
        End Try

    End Function

End Module
