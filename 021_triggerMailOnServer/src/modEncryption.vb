Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Module modEncryption
	''' <summary>
	''' Fixed 8-byte IV shared by psEncrypt and psDecrypt. Eight bytes matches the TripleDES block
	''' size, and because every call reuses it, the same text and key always give the same
	''' ciphertext.
	''' </summary>
	Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}

	''' <summary>
	''' Decrypt a Crypto Text
	''' </summary>
	''' <param name="sQueryString">CryptoText string for decryption</param>
	''' <param name="lscryptoKey">The key used for decryption</param>
	''' <returns>DecryptedText</returns>
	Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String
		Dim des As TripleDESCryptoServiceProvider
		Dim hashmd5 As MD5CryptoServiceProvider
		des = New TripleDESCryptoServiceProvider()
		hashmd5 = New MD5CryptoServiceProvider()
		Try
			' Invalid Base64 throws FormatException here. The Catch rethrows it unchanged, and the
			' Finally still clears both providers.
			Dim inputByteArray() As Byte = Convert.FromBase64String(sQueryString)
			' The key text is ASCII-encoded and hashed with MD5, so a key of any length becomes a
			' 16-byte TripleDES key. psEncrypt must be given the same key text for the round trip
			' to work.
			des.Key = hashmd5.ComputeHash(Encoding.ASCII.GetBytes(lscryptoKey))
			des.IV = lbtVector
			' The decryptor uses the provider defaults of CBC and PKCS7, so padding is removed
			' here. A wrong key usually fails the padding check and throws CryptographicException.
			' The bytes are read back as ASCII, so only 7-bit text returns unchanged.
			Return Encoding.ASCII.GetString(des.CreateDecryptor().TransformFinalBlock(inputByteArray, 0, inputByteArray.Length))

		Catch ex As Exception
			Throw
		Finally
			' Clear releases provider resources and key material whether decryption succeeded or
			' threw.
			des.Clear()
			hashmd5.Clear()
			des = Nothing
			hashmd5 = Nothing
		End Try
		Return ""
	End Function

	''' <summary>
	''' Encrypt a text
	''' </summary>
	''' <param name="sInputVal">String to be encrypted</param>
	''' <param name="lscryptoKey">The key used for encryption</param>
	''' <returns>EncryptedText</returns>
	Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String
		Dim des As TripleDESCryptoServiceProvider
		Dim hashmd5 As MD5CryptoServiceProvider
		des = New TripleDESCryptoServiceProvider()
		hashmd5 = New MD5CryptoServiceProvider()

		Try
			' Characters outside ASCII become '?' at this step, so psDecrypt cannot recover them.
			Dim inputByteArray() As Byte = Encoding.ASCII.GetBytes(sInputVal)
			des.Key = hashmd5.ComputeHash(Encoding.ASCII.GetBytes(lscryptoKey))
			des.IV = lbtVector
			' PKCS7 pads to whole 8-byte blocks. A 5-character input gives 8 cipher bytes and 12
			' Base64 characters. An 8-character input gains a full pad block, giving 16 bytes and
			' 24 characters.
			sInputVal = Convert.ToBase64String(des.CreateEncryptor().TransformFinalBlock(inputByteArray, 0, inputByteArray.Length))
			Return sInputVal
		Catch ex As CryptographicException
			Throw ex
		Catch ex As FormatException
			Throw ex
		Catch ex As Exception
			Throw ex
		Finally
			des.Clear()
			hashmd5.Clear()
			des = Nothing
			hashmd5 = Nothing
		End Try

	End Function
	''' <summary>
	''' Encrypts with RijndaelManaged and a 32-byte key, returning Base64. Null characters are
	''' stripped from the text first, so they do not survive a round trip through
	''' DecryptString128Bit, which must get the same key text.
	''' </summary>
	Friend Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String, _
									   ByVal vstrEncryptionKey As String) As String

		Dim bytValue() As Byte = Nothing
		Dim bytKey() As Byte = Nothing
		Dim bytVector As Byte()
		Dim bytEncoded(0) As Byte
		Dim intLength As Integer
		Dim intRemaining As Integer
		Dim objMemoryStream As New MemoryStream
		Dim objCryptoStream As CryptoStream
		Dim objRijndaelManaged As RijndaelManaged
		' Fixed 16-byte IV matching Rijndael's default 128-bit block. It has to stay identical to
		' the one in DecryptString128Bit.
		bytVector = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
		objRijndaelManaged = Nothing

		Try
			'***********************************************************************************
			'Strip any null characters from string
			'***********************************************************************************
			vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)

			'***********************************************************************************
			'Convert string to bytes array
			'***********************************************************************************
			bytValue = System.Text.ASCIIEncoding.Default.GetBytes(vstrTextToBeEncrypted.ToCharArray)

			'set up key
			intLength = Len(vstrEncryptionKey)
			' The key is forced to exactly 32 characters. For example, "secret" (6 characters)
			' gets 26 Chr(0) appended, while a 40-character key keeps only its first 32. Under a
			' single-byte code page this yields a 32-byte, 256-bit key.
			If intLength < 32 Then
				intLength = Len(vstrEncryptionKey)
				intRemaining = 32 - intLength
				vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, Chr(0))
			Else
				vstrEncryptionKey = Left(vstrEncryptionKey, 32)
			End If

			' ASCIIEncoding.Default resolves to Encoding.Default, the system code page, not ASCII.
			' Decryption therefore needs a compatible code page to rebuild the same key bytes.
			bytKey = System.Text.ASCIIEncoding.Default.GetBytes(vstrEncryptionKey.ToCharArray)

			'***********************************************************************************
			'Set up rijndaelmanaged
			'***********************************************************************************
			objRijndaelManaged = New RijndaelManaged

		Catch ex As Exception
			'Do nothing

		End Try

		' If the first block failed before the provider was created, objRijndaelManaged is still
		' Nothing. The calls below then throw, and this Catch passes the exception to the caller.
		Try
			'***********************************************************************************
			'Set up crypto stream and read encrypted string into memorystream
			'***********************************************************************************
			objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(bytKey, bytVector), CryptoStreamMode.Write)
			objCryptoStream.Write(bytValue, 0, bytValue.Length)
			' FlushFinalBlock writes the last padded block before the stream is read out. With
			' PKCS7, a 20-byte input becomes 32 bytes, which is 44 Base64 characters.
			objCryptoStream.FlushFinalBlock()
			bytEncoded = objMemoryStream.ToArray

			objMemoryStream.Close()
			objCryptoStream.Close()


		Catch ex As Exception
			Throw
		End Try

		'***********************************************************************************
		'return encrypted string value
		'***********************************************************************************
		Return Convert.ToBase64String(bytEncoded)
	End Function

	''' <summary>
	''' Reverses EncryptString128Bit using the same 32-character key rule and the same fixed IV. The
	''' plaintext is read into a buffer that is then cleaned of Chr(0). Exceptions in both Try
	''' blocks are caught and not rethrown.
	''' </summary>
	Friend Function DecryptString128Bit(ByVal vstrStringToBeDecrypted As String, _
										ByVal vstrDecryptionKey As String) As String

		Dim bytDataToBeDecrypted() As Byte
		Dim bytTemp() As Byte
		Dim bytDecryptionKey() As Byte
		Dim bytVector As Byte()
		Dim intLength As Integer
		Dim intRemaining As Integer
		Dim objMemoryStream As MemoryStream
		Dim objCryptoStream As CryptoStream
		Dim objRijndaelManaged As RijndaelManaged
		bytTemp = Nothing
		bytVector = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
		objRijndaelManaged = New RijndaelManaged
		objMemoryStream = Nothing
		bytDecryptionKey = Nothing

		Try
			'***********************************************************************************
			'Convert base64 encrypted value to byte array
			'***********************************************************************************
			bytDataToBeDecrypted = System.Convert.FromBase64String(vstrStringToBeDecrypted)

			'***********************************************************************************
			'if the length of the key is less than 32 then add the nulls
			'***********************************************************************************
			intLength = Len(vstrDecryptionKey)
			' Same padding or truncation as in EncryptString128Bit, so one key text yields the
			' same key bytes on both sides.
			If intLength < 32 Then
				intLength = Len(vstrDecryptionKey)
				intRemaining = 32 - intLength
				vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, Chr(0))
			Else
				vstrDecryptionKey = Left(vstrDecryptionKey, 32)
			End If

			bytDecryptionKey = System.Text.ASCIIEncoding.Default.GetBytes(vstrDecryptionKey.ToCharArray)

			'***********************************************************************************
			'setup byte temp array
			'***********************************************************************************
			ReDim bytTemp(bytDataToBeDecrypted.Length)

			'***********************************************************************************
			'Create memorystream
			'***********************************************************************************
			objMemoryStream = New MemoryStream(bytDataToBeDecrypted)

		Catch ex As Exception
			'Do nothing
		End Try

		Try
			'***********************************************************************************
			'Set up crypto stream and read decrypted bytes from memorystream
			'***********************************************************************************
			objCryptoStream = New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(bytDecryptionKey, bytVector), CryptoStreamMode.Read)
			' bytTemp has one more slot than the ciphertext has bytes, and the plaintext is never
			' longer than the ciphertext. The unused trailing slots stay zero and are removed by
			' StripNullCharacters. For example, 32 cipher bytes holding 20 plaintext bytes fill a
			' 33-slot buffer, leaving 13 zeros.
			objCryptoStream.Read(bytTemp, 0, bytTemp.Length)

			objCryptoStream.FlushFinalBlock()
			objMemoryStream.Close()
			objCryptoStream.Close()

		Catch ex As Exception
			'Do nothing
		End Try

		'***********************************************************************************
		'Return the decoded string
		'***********************************************************************************
		Return StripNullCharacters(System.Text.ASCIIEncoding.Default.GetString(bytTemp))
	End Function

	''' <summary>
	''' Remove Nulls from Encrypted strings
	''' AES128 Algorithm
	''' </summary>
	''' <param name="vstrStringWithNulls">String to remove nulls from</param>
	''' <returns>Cleaned String</returns>
	Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
		'******************************************************************************************
		'This function strips null characters ( chr(0) ) from the string.
		'******************************************************************************************
		Try
			' InStr is 1-based and returns 0 when no Chr(0) is found, which ends the loop.
			' Starting at 1 makes the first search cover the whole string.
			Dim intLocationOfNullCharacter As Integer = 1
			Dim strStringCleanedOfNulls As String = vstrStringWithNulls

			While intLocationOfNullCharacter > 0

				' Each pass searches the unmodified input starting from the previous hit, then
				' cuts the character at that index out of the working copy.
				intLocationOfNullCharacter = InStr(intLocationOfNullCharacter, vstrStringWithNulls, Chr(0), CompareMethod.Binary)

				If intLocationOfNullCharacter > 0 Then
					' For example, with "ab" & Chr(0), InStr returns 3, Left keeps "ab" and Right
					' takes 0 characters. Since 3 now exceeds the copy's length of 2, the loop
					' exits and "ab" is returned.
					strStringCleanedOfNulls = Left(strStringCleanedOfNulls, intLocationOfNullCharacter - 1) & Right(strStringCleanedOfNulls, Len(strStringCleanedOfNulls) - intLocationOfNullCharacter)

				End If

				If intLocationOfNullCharacter > strStringCleanedOfNulls.Length() Then
					Exit While
				End If
			End While

			Return strStringCleanedOfNulls

		Catch ex As Exception
			' An exception raised inside the loop returns the input unchanged instead of
			' propagating.
			Return vstrStringWithNulls
		End Try
	End Function

End Module
