Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Security.Cryptography
Module modEncryption
    Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}
    Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

        Dim objTripleDESCryptoService As TripleDESCryptoServiceProvider
        'Triple DES service provider

        Dim objHashMD5 As MD5CryptoServiceProvider
        'MD5 hash provider; MD5 results in a 128 bit hash key


        objTripleDESCryptoService = New TripleDESCryptoServiceProvider

        objHashMD5 = New MD5CryptoServiceProvider

        Dim byteBuff() As Byte

        Try


            'Convert input string to byte array
            byteBuff = Convert.FromBase64String(sQueryString)

            ' Setup the DES crypto provider;
            ' Input and output a byte array
            With objTripleDESCryptoService
                .Key = objHashMD5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
                .IV = lbtVector

                Return System.Text.ASCIIEncoding.ASCII.GetString(objTripleDESCryptoService.CreateDecryptor().TransformFinalBlock(byteBuff, 0, byteBuff.Length()))
            End With

        Catch e As Exception
            Throw
        Finally
            objTripleDESCryptoService.Clear()
            objHashMD5.Clear()
            objTripleDESCryptoService = Nothing
            objHashMD5 = Nothing
        End Try
        Return ""

    End Function

    Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

        Dim objTripleDESCryptoService As TripleDESCryptoServiceProvider
        'Triple DES service provider

        Dim objHashMD5 As MD5CryptoServiceProvider
        'MD5 hash provider; MD5 results in a 128 bit hash key

        ' Dimension a byte array
        Dim byteBuff() As Byte

        objTripleDESCryptoService = New TripleDESCryptoServiceProvider

        objHashMD5 = New MD5CryptoServiceProvider


        Try

            'Convert input string to byte array
            byteBuff = System.Text.ASCIIEncoding.ASCII.GetBytes(sInputVal)

            ' Setup the DES crypto provider;
            ' Input and output a byte array
            With objTripleDESCryptoService
                .Key = objHashMD5.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(lscryptoKey))
                .IV = lbtVector
                'Encrypt the input data and convert the
                'result to a string
                sInputVal = Convert.ToBase64String(objTripleDESCryptoService.CreateEncryptor().TransformFinalBlock(byteBuff, 0, byteBuff.Length()))
            End With

            Return sInputVal
        Catch e As CryptographicException
            Throw e
        Catch e As FormatException
            Throw e
        Catch e As Exception
            Throw e
        Finally
            objTripleDESCryptoService.Clear()
            objHashMD5.Clear()
            objTripleDESCryptoService = Nothing
            objHashMD5 = Nothing
        End Try

    End Function

    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String

        'Metodo para encriptar strings

        Dim bytValue() As Byte = Nothing
        Dim bytKey() As Byte = Nothing
        Dim bytEncoded() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged

        objMemoryStream = New MemoryStream
        objRijndaelManaged = Nothing
        bytEncoded = New Byte(0) {}

        'Convierte texto a array de bytes

        Try

            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

            bytValue = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

            If Len(vstrEncryptionKey) < 32 Then
                Dim lintKeyLen As Integer
                lintKeyLen = Len(vstrEncryptionKey)
                Dim lintRequiredStringLen As Integer = 32 - lintKeyLen
                'Generate new stringfilling with complement of required string length
                vstrEncryptionKey = vstrEncryptionKey & StrDup(lintRequiredStringLen, Chr(0))
            Else
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
            End If 'Si vstrencriptionkey < 32 caracteres

            bytKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)
            objRijndaelManaged = New RijndaelManaged

        Catch
            Throw
        End Try

        Try

            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

            'Flush contents of crypto stream into the memory stream
            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()

            'Obtain encrypted bytes from memory stream
            bytEncoded = objMemoryStream.ToArray
            objMemoryStream.Close()

            objCryptoStream.Close()

        Catch
            Throw
        End Try

        'Grab encrypted bytes and convert into base 64-encoded result
        Return Convert.ToBase64String(bytEncoded)

    End Function

    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String

        ' Dimension a byte array..
        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte = Nothing

        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim bytKey() As Byte
        Dim objRijndaelManaged As RijndaelManaged
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream

        ' Initialize the stream for reading the encoded value, 
        ' the decryption key, and the RijndaelManaged class instance.

        objRijndaelManaged = New RijndaelManaged

        objMemoryStream = Nothing
        bytKey = Nothing
        Dim strReturnString As String = String.Empty

        Try
            ' Convert the encoded value to a byte array...
            bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

            ' Convert the encryption key to a byte array. Notice that
            ' the key is NOT base64-encoded.
            If Len(vstrDecryptionKey) >= 32 Then
                'Truncate if length is more than 32
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)
            Else
                vstrDecryptionKey = vstrDecryptionKey & StrDup(32 - Len(vstrDecryptionKey), Chr(0))
            End If

            bytKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

            'Allocate enough space in bytTemp to hold bytDataToBeDecrypted
            bytTemp = New Byte(bytDataToBeDecrypted.Length) {}

            'Initialize the memory stream with the encoded bytes
            objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

        Catch

            ' Handle the SystemException that is thrown if
            ' vstrDecryptionKey cannot be converted to a byte
            ' array or if no padding was used, etc.
            Throw
        End Try

        Try
            objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytKey, bytIV), _
            CryptoStreamMode.Read)

            'Pull the raw bytes from the decrypted stream into raw bytes
            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)

            'Decipher
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()
            objCryptoStream.Close()

        Catch ex As CryptographicException
            Throw
        Catch

        End Try

        ' Return the decrypted bytes as a string. Notice that
        ' the string is NOT base64-encoded.
        Return StripNullCharacters(System.Text.Encoding.Default.GetString(bytTemp))

    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String

        ' Purpose : The RijndaelManaged class pads the result
        ' with null characters (Chr(0)) to fill the
        ' last encrypted block. This function strips
        ' any null characters from a string.

        Try
            Dim lngReturnVal As Integer = 1
            Dim strWithoutNulls As String = vstrStringWithNulls
            Dim noNullCharacters As Boolean = False

            While lngReturnVal > 0

                lngReturnVal = InStr(lngReturnVal, vstrStringWithNulls, Chr(0))

                If lngReturnVal > 0 Then
                    strWithoutNulls = Left(strWithoutNulls, lngReturnVal - 1) & _
                    Right(strWithoutNulls, Len(strWithoutNulls) - lngReturnVal)
                Else
                    'All null characters have been removed
                    Exit While
                End If

                If lngReturnVal > strWithoutNulls.Length() Then
                    Exit While
                End If


            End While

            Return strWithoutNulls

        Catch ex As Exception
            Return vstrStringWithNulls
        End Try

    End Function

End Module
