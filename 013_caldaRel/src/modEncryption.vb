Imports System.Text
Imports System.Security.Cryptography
''' <summary>
''' Encrypts and decrypts strings with two separate scheme pairs, each returning Base64 text.
''' psEncrypt and psDecrypt use Triple DES: the key is the MD5 hash of the ASCII key text, and the
''' IV is the shared module field lbtVector. EncryptString128Bit and DecryptString128Bit use
''' Rijndael: the key text is cut or padded to 32 characters, and each method holds its own copy of
''' the same 16-byte IV. StripNullCharacters removes Chr(0) before Rijndael encryption and after
''' decryption, which drops the zero-filled tail of the decrypt buffer. A value only round-trips
''' through the matching pair with the same key.
''' </summary>
Module modEncryption
    'Symmetric Key Encryption
    Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}
    ''' <summary>
    ''' Reverses psEncrypt by Base64-decoding the input, decrypting it with the same derived key and
    ''' IV, and reading the bytes back as ASCII. Bad Base64, a wrong key or bad padding surfaces as
    ''' an exception to the caller.
    ''' </summary>
    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
        Dim des As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim lbtDecode() As Byte
        Try
            lbtDecode = Convert.FromBase64String(sQueryString)
            ' MD5 always yields 16 bytes, a valid Triple DES key length. The same key string
            ' therefore always gives the same key, on both sides.
            des.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
            des.IV = lbtVector

            Return System.Text.ASCIIEncoding.ASCII.GetString(des.CreateDecryptor().TransformFinalBlock(lbtDecode, 0, lbtDecode.Length))

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace.
            Throw
        Finally
            'clean-up code
            des.Clear()
            ' The Finally block runs on success and on error, wiping key material from both
            ' providers.
            hashMD5.Clear()

            des = Nothing
            hashMD5 = Nothing
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Default PKCS7 padding rounds the ciphertext up to a multiple of 8 bytes. For example, a
    ''' 5-character input becomes 8 bytes, which is 12 Base64 characters.
    ''' </summary>
    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim des As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim lbtinputCode() As Byte
        Try
            ' ASCII encoding turns characters outside 0–127 into '?', so such text does not
            ' round-trip.
            lbtinputCode = ASCIIEncoding.ASCII.GetBytes(sInputVal)
            des.Key = hashMD5.ComputeHash((New ASCIIEncoding).GetBytes(lscryptoKey))
            des.IV = lbtVector

            sInputVal = Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(lbtinputCode, 0, lbtinputCode.Length))

        Catch geEx As System.Security.Cryptography.CryptographicException
            Throw geEx
        Catch gfEx As System.FormatException
            Throw gfEx
        Catch ex As Exception
            Throw ex
        Finally
            'clean-up code
            des.Clear()
            hashMD5.Clear()

            des = Nothing
            hashMD5 = Nothing
        End Try

        Return sInputVal
    End Function

    ''' <summary>
    ''' Failures inside either Try are swallowed. In that case bytEncoded keeps its initial single
    ''' zero byte, and the result is "AA==".
    ''' </summary>
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncoded(0) As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, _
                        211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer

        Dim objMemoryStream As New System.IO.MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged

        Try
            'making sure that StringToBeEncrypted does not hv
            'Null Character eg Chr(0)
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            'moner kotha ta encrypt er jonno nie ashi as byte
            bytValue = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            ' For example, a 3-character key gets 29 Chr(0) appended, while a 40-character key
            ' keeps its first 32. DecryptString128Bit must normalize the key the same way.
            intLength = Len(vstrEncryptionKey)

            'The Key has to be 32 characters
            If intLength >= 32 Then
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            Else
                intLength = Len(vstrEncryptionKey)
                intRemaining = 32 - intLength
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, Chr(0))
            End If

            'Key ke nie jao
            bytKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)
            objRijndaelManaged = New RijndaelManaged
        Catch
        End Try

        Try
            ' In Write mode, ciphertext flows into objMemoryStream as plaintext is written.
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, bytIV), System.Security.Cryptography.CryptoStreamMode.Write)

            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            ' This writes the last padded block. Without it, ToArray would lack the final block.
            objCryptoStream.FlushFinalBlock()

            bytEncoded = objMemoryStream.ToArray

            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try
        Return Convert.ToBase64String(bytEncoded)
    End Function

    ''' <summary>
    ''' Mirrors EncryptString128Bit with the same key rule and IV, but reads plaintext through a
    ''' CryptoStream in Read mode. Errors are swallowed, and whatever bytTemp holds is returned.
    ''' </summary>
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, _
                        211, 22, 62}
        Dim objRijndaelManaged As New RijndaelManaged
        Dim objMemoryStream As System.IO.MemoryStream
        Dim bytDecryptionKey() As Byte

        Dim intLength As Integer
        Dim intRemaining As Integer

        Dim objCryptoStream As CryptoStream

        Dim strReturnString As String = String.Empty

        Try
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            'The Key has to be 32 characters
            intLength = Len(vstrDecryptionKey)

            If intLength >= 32 Then
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                intLength = Len(vstrDecryptionKey)
                intRemaining = 32 - intLength
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, Chr(0))
            End If

            bytDecryptionKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            'since decrypted stringcan never be
            'longer than the encrypted string
            'size the temp buffer to length
            'of encrypted string
            bytTemp = New Byte(bytDataToBeDecrypted.Length) {}

            ' The ciphertext is the source stream that the decryptor reads from.
            objMemoryStream = New System.IO.MemoryStream(bytDataToBeDecrypted)
        Catch
        End Try

        Try
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), System.Security.Cryptography.CryptoStreamMode.Read)

            ' The buffer has one more byte than the ciphertext, and plaintext fills it from index
            ' 0. For example, 16 bytes of ciphertext give a 17-byte buffer, and unwritten bytes
            ' stay zero.
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
            ' A Read-mode CryptoStream reports CanWrite as False, so this flush is skipped.
            If objCryptoStream.CanWrite Then objCryptoStream.FlushFinalBlock()

            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try
        ' Trailing zero bytes decode to Chr(0) and are stripped here, leaving only the plaintext.
        Return StripNullCharacters(Encoding.Default.GetString(bytTemp))
    End Function
    'a method to remove Null Character eg Chr(0)
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intPosition As Integer
        Try
            ' InStr is 1-based and resumes at the position of the last removal, so adjacent nulls
            ' are caught. The loop ends when no null remains.
            intPosition = 1
            StripNullCharacters = vstrStringWithNulls

            Do While intPosition > 0
                intPosition = InStr(intPosition, StripNullCharacters, Chr(0))

                If intPosition > 0 Then
                    ' For example, "a" & Chr(0) & "b" gives position 2, and Left "a" plus Right
                    ' "b" yields "ab".
                    StripNullCharacters = Left$(StripNullCharacters, intPosition - 1) & Right$(StripNullCharacters, Len(StripNullCharacters) - intPosition)
                End If

                If intPosition > StripNullCharacters.Length Then Exit Do
            Loop
        Catch
            ' If anything fails, the original string is returned unchanged.
            Return vstrStringWithNulls
        End Try
    End Function
End Module
