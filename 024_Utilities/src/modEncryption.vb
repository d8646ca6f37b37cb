Imports System.Security.Cryptography

#Region "Properties and Methods"

Module modEncryption
    Private lbtVector() As Byte
    Sub New()
        '-- The Initialization vector (vector) is optional for all Symmetric algorithms in .NET
        ' Array fixed bytes to Initialization vector 
        Dim lbtArray As Byte() = New Byte(7) {}
        lbtArray(0) = &HF0
        lbtArray(1) = &H3
        lbtArray(2) = &H2D
        lbtArray(3) = &H1D
        lbtArray(4) = &H0
        lbtArray(5) = &H4C
        lbtArray(6) = &HAD
        lbtArray(7) = &H3B
        lbtVector = lbtArray
    End Sub

    Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
        Dim lsDeCryptor As TripleDESCryptoServiceProvider
        Dim lscryptoMd5 As MD5CryptoServiceProvider
        lsDeCryptor = New TripleDESCryptoServiceProvider
        lscryptoMd5 = New MD5CryptoServiceProvider
        Try
            Dim lbtIn() As Byte
            '-- Convert the Base64 encoded QueryString to bytes
            lbtIn = System.Convert.FromBase64String(sQueryString)

            '-- Transforms the cryptoKey to an array of bytes.
            lsDeCryptor.Key = lscryptoMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))
            '-- Set the Initialization Vector
            lsDeCryptor.IV = lbtVector

            ' Transform a text according to TransformFinalBlock
            ' TransformFinalBlock: Converts InputBuffer to an array of bytes that contains the Byte array contained in inputBuffer.Length.
            ' InputBuffer: the byte array to convert. InputOffset: The offset into the byte array.
            Return System.Text.Encoding.ASCII.GetString(lsDeCryptor.CreateDecryptor().TransformFinalBlock(lbtIn, 0, lbtIn.Length))
            '-- lbtIn =the encrypted data

        Catch ex As Exception
            '-- do not remove the ""
            Return ""
        Finally
            lsDeCryptor.Clear()
            lscryptoMd5.Clear()
            lsDeCryptor = Nothing
            lscryptoMd5 = Nothing
        End Try
    End Function

    Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
        Dim lsEnCryptor As TripleDESCryptoServiceProvider
        Dim lscryptoMd5 As MD5CryptoServiceProvider
        lsEnCryptor = New TripleDESCryptoServiceProvider
        lscryptoMd5 = New MD5CryptoServiceProvider

        Try
            Dim lbtIn() As Byte
            '-- Returns the encoding associated with the given code page identifier.
            lbtIn = Text.Encoding.ASCII.GetBytes(sInputVal)
            ' .Key key for the algorithm used for encryption.
            ' ComputeHash: Computes the hash value for the specified region of the input Byte
            lsEnCryptor.Key = lscryptoMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))
            '-- Set the Initialization Vector
            lsEnCryptor.IV = lbtVector

            ' ConvertToBase64String Converts an array of 8-bit unsigned integers to its equivalent String Base 64 representation.
            ' Gets or sets the Initialization vector for the symmetric algorithm.IV = The vector can be any value? Not to be secret, like the cryptoKey.
            sInputVal = Convert.ToBase64String(lsEnCryptor.CreateEncryptor().TransformFinalBlock(lbtIn, 0, lbtIn.Length))
            ' sInputVal = encrypted data from sInputVal 
            Return sInputVal
        Catch oCEx As CryptographicException
            Throw oCEx
        Catch oFEx As FormatException
            Throw oFEx
        Catch oEx As Exception
            Throw oEx
        Finally
            lsEnCryptor.Clear()
            lscryptoMd5.Clear()
            lsEnCryptor = Nothing
            lscryptoMd5 = Nothing
        End Try
    End Function

    ' <summary>
    ' This function uses a symmetric key algorithm (Rijndael/AES) to encrypt 
    ' data.
    ' </summary>
    ' http://www.codeproject.com/Articles/5087/Practical-Rijndael-Implementation-C
    ' <remarks>
    '-- This function takes two strings (a text string to be encrypted and an
    '-- encryption key) and uses a fixed Initialization Vector (IV).  The function
    '-- returns an encrypted-text version of the input string.
    ' </remarks>
    Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        ' -- process key
        Dim arrbKey() As Byte
        arrbKey = Nothing
        ' -- process iniVector
        Dim arrbIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim objInputStream As IO.MemoryStream
        objInputStream = New IO.MemoryStream()

        Dim objOutputStream As CryptoStream
        Dim objRijndaelProvider As RijndaelManaged = Nothing

        Dim arrbTextToBeEncryptedAsByteArray() As Byte
        Dim arrbEncryptedTextByte(0) As Byte

        Try
            ' -- Declare variables
            Dim intEncryptionKeyLength As Integer
            Dim intPaddedEncryptionKeyLength As Integer
            Dim intPusOfEncriptionKey As Integer


            ' -- remove trailing nulls
            vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)


            ' -- character-encode  method to convert values in an array that are passed by
            ' --     string to an encoding of bytes
            arrbTextToBeEncryptedAsByteArray = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray())

            ' -- Gets length of input encryption key
            intEncryptionKeyLength = Len(vstrEncryptionKey)
            If intEncryptionKeyLength >= 32 Then
                ' --* convert string function with minimum 32 byte length is to be used
                vstrEncryptionKey = Left(vstrEncryptionKey, 32)
                arrbKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray())
            Else
                ' -- convert string function with maximum 32 byte length is to be used

                ' -- gets position of input encriptionKey to be trimmed or padded
                intPusOfEncriptionKey = Len(vstrEncryptionKey)
                ' -- gets padded length
                intPaddedEncryptionKeyLength = 32 - intPusOfEncriptionKey
                ' -- pads
                vstrEncryptionKey = vstrEncryptionKey & StrDup(intPaddedEncryptionKeyLength, "&")
                arrbKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray())
            End If

            objRijndaelProvider = New RijndaelManaged()
        Catch
        End Try
        Try
            ' -- Stream (the main idea) to a CryptoStream that uses a new RijndaelManaged instance. 
            objOutputStream = New CryptoStream(objInputStream,
                objRijndaelProvider.CreateEncryptor(arrbKey, arrbIV),
                CryptoStreamMode.Write)

            '  Write our encrypted data to a byte array
            objOutputStream.Write(arrbTextToBeEncryptedAsByteArray, 0, arrbTextToBeEncryptedAsByteArray.Length)

            objOutputStream.FlushFinalBlock()
            arrbEncryptedTextByte = objInputStream.ToArray()

            objInputStream.Close()
            objOutputStream.Close()

        Catch
            ' -- do nothing
        End Try

        Return Convert.ToBase64String(arrbEncryptedTextByte)
    End Function


    ' -- Routine to decrypt Encrypted String Using iaClsEncryption method 
    ' -- This sub decrypts (-UNSCRAMBLES-) the string parameter
    ' -- (byref by default) (input) using a Symmetric Encryption Key and an
    ' -- InitialiseVector. 
    Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        ' -- process key
        Dim arrbKey() As Byte
        ' -- process iniVector
        Dim arrbIV() As Byte = {&H79, &HF1, &HA, &H1, &H84, &H4A, &HB, &H27, &HFF, &H5B, &H2D, &H4E, &HE, &HD3, &H16, &H3E}
        Dim objRijndaelProvider As RijndaelManaged = New RijndaelManaged()
        Dim objInputStream As IO.MemoryStream
        Dim objOutputStream As CryptoStream

        Dim arrbDecryptedTextAsByteArray(0) As Byte

        Dim arrbEncryptedTextAsByteArray() As Byte

        Dim strDecryptedText As String

        objInputStream = Nothing
        arrbKey = Nothing
        strDecryptedText = String.Empty

        '-- Try to parse Variable arrbEncryptedTextAsByteArray
        Try
            ' -- Convert the encrypted text string to a byte array. 
            arrbEncryptedTextAsByteArray = System.Convert.FromBase64String(vstrStringToBeDecrypted)

            ' -- obtain the length of cipher character
            Dim intEncryptionKeyLength As Integer
            Dim intPaddedEncryptionKeyLength As Integer
            Dim intPusOfEncriptionKey As Integer

            ' -- Gets length of input encryption key
            intEncryptionKeyLength = Len(vstrDecryptionKey)
            If intEncryptionKeyLength >= 32 Then
                ' --* convert string function with minimum 32 byte length is to be used
                vstrDecryptionKey = Left(vstrDecryptionKey, 32)

            Else
                ' -- convert string function with maximum 32 byte length is to be used

                ' -- gets position of input encriptionKey to be trimmed or padded
                intPusOfEncriptionKey = Len(vstrDecryptionKey)
                ' -- gets padded length
                intPaddedEncryptionKeyLength = 32 - intPusOfEncriptionKey
                ' -- pads
                vstrDecryptionKey = vstrDecryptionKey & StrDup(intPaddedEncryptionKeyLength, "&")
            End If

            ' -- end obtain the length of cipher character


            ' -- returns the encoding associated with the given code page identifier
            ' -- .GetBytes Encodes all the characters in the Char array into a sequence of bytes
            arrbKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray())
            ' -- .ToCharArray() Copies the characters in this instance to a Unicode character array.

            ' -- Resize byte array to length of byte array based on number of characters of encrypted string
            ReDim arrbDecryptedTextAsByteArray(arrbEncryptedTextAsByteArray.Length)

            objInputStream = New IO.MemoryStream(arrbEncryptedTextAsByteArray)
        Catch
            ' -- do nothing
        End Try

        '-- Try to decrypt the stream into arrbDecryptedTextAsByteArray
        Try
            objOutputStream = New CryptoStream(objInputStream,
                objRijndaelProvider.CreateDecryptor(arrbKey, arrbIV),
                CryptoStreamMode.Read)

            ' -- Returns the length of the cipher text (bytes) from MemoryStream 
            ' -- and persists them to a byte array.
            objOutputStream.Read(arrbDecryptedTextAsByteArray, 0, arrbDecryptedTextAsByteArray.Length)

            ' -- Must be called to so objRijndaelProvider finishes processing data.
            objOutputStream.FlushFinalBlock()
            objInputStream.Close()
            objOutputStream.Close()

        Catch
            ' -- do nothing
        End Try
        ' -- Strip null chars from byte array and convert the text-encoding byte array into a string.
        Return StripNullCharacters(System.Text.Encoding.Default.GetString(arrbDecryptedTextAsByteArray))
    End Function

    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        ' -- This procedure strip null characters from string.

        Dim intPosition As Integer
        Dim strStringWithOutNulls As String
        Try
            ' -- Position
            intPosition = 1
            strStringWithOutNulls = vstrStringWithNulls

            ' -- Loop through string and remove nulls. 
            Do While intPosition > 0

                intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar, CompareMethod.Binary)
                If intPosition > 0 Then
                    strStringWithOutNulls = Left(strStringWithOutNulls, intPosition - 1) & Right(strStringWithOutNulls, Len(strStringWithOutNulls) - intPosition)
                End If

                If intPosition > strStringWithOutNulls.Length Then
                    Exit Do
                End If
            Loop
            ' -- Return string minus nulls.
            StripNullCharacters = strStringWithOutNulls
        Catch Except As Exception
            StripNullCharacters = vstrStringWithNulls
        End Try
    End Function
End Module

#End Region
