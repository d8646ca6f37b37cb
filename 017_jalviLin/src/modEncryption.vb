Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module modEncryption


  Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}

  Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

    ' Needed to decode the string
    Dim oDESCrypto As TripleDESCryptoServiceProvider
    Dim oMD5Hasher As MD5CryptoServiceProvider
    oDESCrypto = New TripleDESCryptoServiceProvider
    oMD5Hasher = New MD5CryptoServiceProvider
    Dim batDecryptedInput() As Byte ' Bytes to store the result

    Try
      Dim lbtEnteredQueryString() As Byte 'stores the converted string into a byte array
      lbtEnteredQueryString = Convert.FromBase64String(sQueryString) 'decode the base 64 query string
      oDESCrypto.Key = oMD5Hasher.ComputeHash((New ASCIIEncoding).GetBytes(lscryptoKey)) 'Hash the crypto key with MD5 and pass into the crypto class
      oDESCrypto.IV = lbtVector 'set the ivector to the tripleDES code above
      batDecryptedInput = oDESCrypto.CreateDecryptor().TransformFinalBlock(lbtEnteredQueryString, 0, lbtEnteredQueryString.Length)
      'Here the query string is passed to the crypto class and decrypted

      'convert the resulting bytes into a string
      Dim sDecryptedString As String = (New ASCIIEncoding).GetString(batDecryptedInput)

      'return the string
      Return sDecryptedString

    Catch exp As Exception
    Finally
      oDESCrypto.Clear() 'clear dep
      oMD5Hasher.Clear() 'clear the hash
      oDESCrypto = Nothing 'clean up
      oMD5Hasher = Nothing 'clean up
    End Try
    Return ""
  End Function

  Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

    Dim oDESCrypto As TripleDESCryptoServiceProvider 'declare tripeDes variable
    Dim oMD5Hasher As MD5CryptoServiceProvider 'declare MD5  variable
    oDESCrypto = New TripleDESCryptoServiceProvider 'Instantiate the provider
    oMD5Hasher = New MD5CryptoServiceProvider  'Instantiate the provider

    Try
      'First we must convert the cipher text to be encoded into a byte array. If we do this after encoding it will be lost.
      Dim lbtOriginalCipherText() As Byte 'create the byte array
      lbtOriginalCipherText = System.Text.Encoding.ASCII.GetBytes(sInputVal) 'convert the cipher text to binary

      'now we convert the crypto key Into an MD5 byte array, to be passed to the crypo class variable oDESCrypto
      oDESCrypto.Key = oMD5Hasher.ComputeHash((New ASCIIEncoding).GetBytes(lscryptoKey)) 'Hash the crypto key with MD5 and pass into the crypto class
      oDESCrypto.IV = lbtVector 'set the ivector to the tripleDES code above

      Dim lbtEncryptedBytes() As Byte 'here we will store our encrypted data
      lbtEncryptedBytes = oDESCrypto.CreateEncryptor().TransformFinalBlock(lbtOriginalCipherText, 0, lbtOriginalCipherText.Length) 'encrypt the bytes
      sInputVal = Convert.ToBase64String(lbtEncryptedBytes) 'now we convert the encrypted data to base 64

      Return sInputVal  'return the string
    Catch exp As CryptographicException
      Throw exp
    Catch exp As FormatException
      Throw exp
    Catch exp As Exception
      Throw exp
    Finally
      oDESCrypto.Clear() 'clear dep
      oMD5Hasher.Clear() 'clear the hash
      oDESCrypto = Nothing 'clean up
      oMD5Hasher = Nothing 'clean up
    End Try
  End Function


#Region "Encryption & Decryption"

  ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
  ' Procedure   : EncryptString128Bit
  ' Accepts     : Inputtype   : vstrTextToBeEncrypted
  '             : vstrEncryptionKey
  ' Description : Uses the Rijndael Encryption algorithm to encrypt the inputstring.

  Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
      ByVal vstrEncryptionKey As String) As String
    Dim bytValue() As Byte = Nothing
    Dim bytKey() As Byte = Nothing
    Dim bytEncryted(0) As Byte
    Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
    Dim intLength As Integer
    Dim intRemaining As Integer
    Dim objMemoryStream As New MemoryStream
    Dim objCryptoStream As CryptoStream
    Dim objRijndaelManaged As RijndaelManaged = Nothing

    ' *********************************************************************
    '  The vstrEncryptionKey must be either 16, 24 (192 bit encryption) or
    '  32 characters (256 bit encryption) in length
    ' *********************************************************************


    ' **********************************************************************
    '   Pad the key with null characters if shorter than 32 characters in length
    ' **********************************************************************
    Try
      vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

      ' ************************************************************************
      '   Value must be within ASC II range (i.e., no DBCS chars)
      '   Convert to a Byte Array
      '   The old VB687 functions were doing this conversion automatically, 
      '   but this must be converted explicitly using .NET
      ' ************************************************************************
      bytValue = System.Text.Encoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

      intLength = Len(vstrEncryptionKey)

      If intLength >= 32 Then
        vstrEncryptionKey = Strings.Left(vstrEncryptionKey, 32)
      Else
        intLength = Len(vstrEncryptionKey)
        intRemaining = 32 - intLength
        vstrEncryptionKey = vstrEncryptionKey & New String(Chr(0), intRemaining)
      End If

      ' ************************************************************************
      '   Value must be within ASC II range (i.e., no DBCS chars)
      '   Convert to a Byte Array
      '   The old VB687 functions were doing this conversion automatically, 
      '   but this must be converted explicitly using .NET
      ' ************************************************************************
      bytKey = System.Text.Encoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

      objRijndaelManaged = New RijndaelManaged
    Catch ex As Exception

    End Try

    Try
      ' ***********************************************************************
      '   Create the encryptor from the cryptoservice provider
      ' ***********************************************************************
      objCryptoStream = New CryptoStream(objMemoryStream, _
          objRijndaelManaged.CreateEncryptor(bytKey, bytIV), _
          CryptoStreamMode.Write)

      ' ***********************************************************************
      '   Write the encrypted stream to the memory stream
      '       - Flush the final block to force all remaining bytes to be
      '           written.
      '       - Get the encrypted array of Bytes from the MemoryStream that 
      '           was used as a buffer for writing to.
      ' ***********************************************************************
      objCryptoStream.Write(bytValue, 0, bytValue.Length)
      objCryptoStream.FlushFinalBlock()
      bytEncryted = objMemoryStream.ToArray

      ' ************************************************************************
      '   Close both streams
      ' ************************************************************************
      objMemoryStream.Close()
      objCryptoStream.Close()
    Catch objException As Exception
    End Try

    Return Convert.ToBase64String(bytEncryted)

  End Function

  ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
  ' Procedure   : DecryptString128Bit
  ' Accepts     : Input Type  : vstrStringToBeDecrypted
  '             : vstrDecryptionKey
  ' Description : Uses the Rijndael Encryption algorithm to decrypt the inputstring.
  Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
      ByVal vstrDecryptionKey As String) As String
    Dim bytDataToBeDecrypted() As Byte
    Dim bytTemp() As Byte = Nothing
    Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}

    Dim objRijndaelManaged As New RijndaelManaged
    Dim objMemoryStream As MemoryStream = Nothing
    Dim objCryptoStream As CryptoStream
    Dim bytDecryptionKey() As Byte = Nothing

    ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    '   Change the following strings to reflect the key 
    '   and intialization vector used to encrypt the value.
    '   Make sure that the decryption key you use is exactly the 
    '   same as the encryption key!
    ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 

    Dim strReturnString As String = String.Empty

    Dim intLength As Integer
    Dim intRemaining As Integer

    Try
      bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)

      ' ************************************************************************
      '   The vstrDecryptionKey must be the same value as that which was 
      '       used to encrypt the data.
      '   The vstrEncryptionKey must be either 16, 24 (192 bit encryption) or
      '       32 characters (256 bit encryption) in length
      ' ************************************************************************
      ' ************************************************************************
      '   Pad the key with null characters if shorter than 32 characters in length
      ' ************************************************************************
      intLength = Len(vstrDecryptionKey)

      If intLength >= 32 Then
        vstrDecryptionKey = Strings.Left(vstrDecryptionKey, 32)
      Else
        intLength = Len(vstrDecryptionKey)
        intRemaining = 32 - intLength
        vstrDecryptionKey = vstrDecryptionKey & New String(Chr(0), intRemaining)
      End If

      ' ************************************************************************
      '   Value must be within ASC II range (i.e., no DBCS chars)
      '   Convert to a Byte Array
      '   The old VB687 functions were doing this conversion automatically, 
      '   but this must be converted explicitly using .NET
      ' ************************************************************************
      bytDecryptionKey = System.Text.Encoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

      ' ************************************************************************
      '   Assign enough memory to the buffer to store the decrypted value
      '   (Decrypted value will be shorter than the encrypted one.  Therefore,
      '   we're assigning enough memory here.)
      ' ************************************************************************
      ReDim bytTemp(bytDataToBeDecrypted.Length)

      objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

    Catch ex As Exception
    End Try

    Try
      ' *************************************************************************
      '   Create the decryptor from the cryptoservice provider
      ' *************************************************************************
      objCryptoStream = New CryptoStream(objMemoryStream, _
                                          objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytIV), _
                                          CryptoStreamMode.Read)

      ' *************************************************************************
      '   Do not read in the same block in which was encrypted!
      ' *************************************************************************
      objCryptoStream.Read(bytTemp, 0, bytTemp.Length)
      objCryptoStream.FlushFinalBlock()
      objMemoryStream.Close()
      objCryptoStream.Close()

    Catch
    End Try

    ' ************************************************************************
    '   Convert to a String and save to the return value
    ' ************************************************************************
    Return StripNullCharacters(System.Text.Encoding.Default.GetString(bytTemp))

  End Function

  ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
  ' Procedure   : StripNullCharacters
  Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
    Dim intPosition As Integer

    Try
      ' ******************************************************************
      '   Find the first null character
      ' ******************************************************************
      intPosition = 1
      StripNullCharacters = vstrStringWithNulls
      Do While intPosition > 0
        intPosition = InStr(intPosition, vstrStringWithNulls, vbNullChar)

        If intPosition > 0 Then
          StripNullCharacters = StripNullCharacters.Substring(0, intPosition - 1) & StripNullCharacters.Substring(intPosition, StripNullCharacters.Length - intPosition)
        End If

        If intPosition > StripNullCharacters.Length Then
          Exit Do
        End If
      Loop
    Catch
      ' ******************************************************************
      '   An error may have occurred.  
      '   Just return the String as is
      ' ******************************************************************
      Return vstrStringWithNulls
    End Try
  End Function

#End Region

End Module
