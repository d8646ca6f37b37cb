Option Strict On
Option Explicit On

Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Module modEncryption

    ' Initialization vector for the triple DES functions. It must be 8 bytes.
    ' Placeholder values.
    Dim lbtVector() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
        Dim Crypt As TripleDESCryptoServiceProvider
        Dim HashMD5 As MD5CryptoServiceProvider
        'Decode the String
        Crypt = New TripleDESCryptoServiceProvider
        HashMD5 = New MD5CryptoServiceProvider
        Try
            Dim bytBuff() As Byte = Convert.FromBase64String(sQueryString)
            Crypt.Key = HashMD5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
            Crypt.IV = lbtVector 'not passing IV results in 8-byte random IV
            Return ASCIIEncoding.ASCII.GetString(Crypt.CreateDecryptor.TransformFinalBlock(bytBuff, 0, bytBuff.Length))
        Catch ex As Exception

        Finally
            Crypt.Clear()
            HashMD5.Clear()
            Crypt = Nothing
            HashMD5 = Nothing
        End Try

        Return ""
    End Function

    Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim Crypt As TripleDESCryptoServiceProvider
        Dim HashMD5 As MD5CryptoServiceProvider

        Crypt = New TripleDESCryptoServiceProvider
        HashMD5 = New MD5CryptoServiceProvider
        Try
            Dim bytBuff() As Byte
            bytBuff = System.Text.ASCIIEncoding.ASCII.GetBytes(sInputVal)
            Crypt.Key = HashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
            Crypt.IV = lbtVector
            sInputVal = Convert.ToBase64String(Crypt.CreateEncryptor.TransformFinalBlock(bytBuff, 0, bytBuff.Length))
            Return sInputVal
        Catch ex As System.Security.Cryptography.CryptographicException
            Throw ex
        Catch ex As System.FormatException
            Throw ex
        Catch ex As Exception
            Throw ex
        Finally
            Crypt.Clear()
            HashMD5.Clear()
            Crypt = Nothing
            HashMD5 = Nothing
        End Try

    End Function

    'Encrypts specified plaintext using Rijndael symmetric key algorithm
    'and returns a base64-encoded result.
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
       ByVal vstrEncryptionKey As String) As String

        Dim bytDerivationSalt() As Byte
        Dim bytResult() As Byte
        Dim bytarray() As Byte

        Dim memoryStream As MemoryStream
        Dim aesProvider As RijndaelManaged
        Dim CryptKey As Byte()
        Dim cryptoStream As CryptoStream

        bytarray = Nothing
        CryptKey = Nothing
        ' Placeholder values.
        bytDerivationSalt = New Byte(15) {1, 2, 3, 4, 5, 6, 7, 8, _
                             9, 10, 11, 12, 13, 14, 15, 16}
        memoryStream = New MemoryStream()
        aesProvider = Nothing
        bytResult = New Byte(0) {}
        Try
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
            bytarray = Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            'Need to add characters to make up for the 256 bit encryption support
            Dim l As Integer = Len(vstrEncryptionKey)
            If l < 32 Then
                Dim s1 As Integer = 32 - l
                vstrEncryptionKey = vstrEncryptionKey & StrDup(s1, "a"c)
            Else
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            End If

            CryptKey = Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)
            aesProvider = New RijndaelManaged

        Catch ex As Exception

        End Try

        Try
            'Set up the encryption objects.
            cryptoStream = New CryptoStream(memoryStream, _
               aesProvider.CreateEncryptor(CryptKey, bytDerivationSalt), _
               CryptoStreamMode.Write)

            'Copy the data to the CryptoStream to create the encrypted data.
            cryptoStream.Write(bytarray, 0, bytarray.Length)
            cryptoStream.FlushFinalBlock()

            'Convert the encrypted data from a MemoryStream to a byte array.
            bytResult = memoryStream.ToArray

            'Close the streams.
            memoryStream.Close()
            cryptoStream.Close()
        Catch
        End Try

        ' Return the encrypted data into a base64-encoded string.

        Return Convert.ToBase64String(bytResult)

    End Function

    'Decrypts specified ciphertext using Rijndael symmetric key algorithm.
    '
    'vstrStringToBeDecrypted
    '    Base64-formatted ciphertext value.
    '
    'vstrDecryptionKey
    '    Must be the same as value passed to EncryptString128Bit().
    '
    'Plaintext value in a clear text format.
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
       ByVal vstrDecryptionKey As String) As String

        Dim bytDerivationSalt() As Byte
        Dim bytResult() As Byte
        Dim bytarray() As Byte
        Dim CryptKey() As Byte

        Dim memoryStream As MemoryStream
        Dim aesProvider As RijndaelManaged
        Dim cryptoStream As CryptoStream

        bytResult = Nothing
        ' Placeholder values.
        bytDerivationSalt = New Byte(15) {1, 2, 3, 4, 5, 6, 7, 8, _
                             9, 10, 11, 12, 13, 14, 15, 16}
        aesProvider = New RijndaelManaged

        memoryStream = Nothing
        CryptKey = Nothing
        Dim strRes As String = String.Empty
        Try
            bytarray = Convert.FromBase64String(vstrStringToBeDecrypted)

            Dim l As Integer = Len(vstrDecryptionKey)
            If l < 32 Then
                Dim s1 As Integer = 32 - l
                vstrDecryptionKey = vstrDecryptionKey & StrDup(s1, "a"c)
            Else
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)

            End If
            CryptKey = Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            'Since at this point we don't know what the size of decrypted data
            'will be, allocate the buffer long enough to hold ciphertext;
            'plaintext is never longer than ciphertext.
            ReDim bytResult(bytarray.Length)
            memoryStream = New MemoryStream(bytarray)
        Catch ex As Exception
        End Try
        Try
            cryptoStream = New CryptoStream(memoryStream, _
               aesProvider.CreateDecryptor(CryptKey, bytDerivationSalt), _
               CryptoStreamMode.Read)

            'Start decrypting.
            cryptoStream.Read(bytResult, 0, bytResult.Length)

            cryptoStream.FlushFinalBlock()

            'Close everything.
            memoryStream.Close()

            cryptoStream.Close()

        Catch
        End Try

        Return StripNullCharacters(Encoding.Default.GetString(bytResult))
    End Function

    'Strips all NULL characters from the end of the data.
    '
    ' vstrStringWithNulls
    '    String to be trimmed.
    '
    ' Trimmed string.
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Try
            Dim lngCurrentPos As Integer = 1
            Dim strResult As String = vstrStringWithNulls
            Do While lngCurrentPos > 0
                lngCurrentPos = InStr(lngCurrentPos, vstrStringWithNulls, Chr(0))
                If lngCurrentPos > 0 Then
                    strResult = Left(strResult, lngCurrentPos - 1) & Right(strResult, Len(strResult) - lngCurrentPos)
                End If
                If lngCurrentPos > strResult.Length Then

                    Exit Do
                End If
            Loop

            ' Return stripped string.
            Return (strResult)
        Catch ex As Exception
            ' Return original value on error.
            Return (vstrStringWithNulls)

        End Try

    End Function
End Module
