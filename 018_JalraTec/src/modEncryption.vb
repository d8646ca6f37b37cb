Module modEncryption

	' ** define an initializatin vector
	Private lbtVector() As Byte = {&HF0, &H3, &H2D, &H1D, 0, &H4C, &HAD, &H3B}

	Public Function psDecrypt(ByVal sQueryString As String, ByVal lscryptoKey As String) As String

		Dim byKey() As Byte
		Dim symCrypt As System.Security.Cryptography.TripleDESCryptoServiceProvider
		Dim hashMD5 As System.Security.Cryptography.MD5CryptoServiceProvider
		Dim byInput() As Byte

		' ** create instances
		symCrypt = New System.Security.Cryptography.TripleDESCryptoServiceProvider
		hashMD5 = New System.Security.Cryptography.MD5CryptoServiceProvider

		Try

			' ** convert input string to a byte array
			byInput = Convert.FromBase64String(sQueryString)

			' ** hash the key ... required to get the correct length key needed by triple DES algorithm
			byKey = hashMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))

			' ** set up objects
			symCrypt.Key = byKey
			symCrypt.IV = lbtVector

			' ** decrypt string and output value
			Return System.Text.Encoding.ASCII.GetString(symCrypt.CreateDecryptor().TransformFinalBlock(byInput, 0, byInput.Length))

		Catch ex As Exception

			Throw ex

		Finally

			symCrypt.Clear()
			hashMD5.Clear()
			symCrypt = Nothing
			hashMD5 = Nothing

		End Try

	End Function

	Public Function psEncrypt(ByVal sInputVal As String, ByVal lscryptoKey As String) As String

		Dim byKey() As Byte
		Dim symCrypt As System.Security.Cryptography.TripleDESCryptoServiceProvider
		Dim hashMD5 As System.Security.Cryptography.MD5CryptoServiceProvider
		Dim byInput() As Byte

		' ** create instnaces
		symCrypt = New System.Security.Cryptography.TripleDESCryptoServiceProvider
		hashMD5 = New System.Security.Cryptography.MD5CryptoServiceProvider

		Try

			' ** convert input string to a byte array
			byInput = System.Text.Encoding.ASCII.GetBytes(sInputVal)

			' ** hash the key ... required to get the correct length key needed by triple DES algorithm
			byKey = hashMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))

			' ** set up objects
			symCrypt.Key = byKey
			symCrypt.IV = lbtVector

			' ** encrypt the string
			sInputVal = Convert.ToBase64String(symCrypt.CreateEncryptor().TransformFinalBlock(byInput, 0, byInput.Length))

			' ** output value
			Return sInputVal

		Catch ex As System.Security.Cryptography.CryptographicException

			Throw ex

		Catch ex As FormatException

			Throw ex

		Catch ex As Exception

			Throw ex

		Finally

			symCrypt.Clear()
			hashMD5.Clear()
			symCrypt = Nothing
			hashMD5 = Nothing

		End Try

	End Function

End Module
