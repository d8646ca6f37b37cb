''' <summary>
''' Decodes Base64 into a binary file for a command whose arguments arrive in Data: index 1 is
''' either a path to a file holding Base64 text or the Base64 text itself, index 2 is the
''' destination file, index 3 is the overwrite flag and index 4 is the create-directory flag.
''' RunBase64Decode picks the route by whether Data(1) names an existing file, then hands off to
''' Base64DecodeFile or Base64DecodeData. Both helpers can create the destination folder, decode the
''' whole input in memory with Convert.FromBase64String and write it with FileMode.Create. They log
''' any failure and return False rather than throwing.
''' </summary>
Module modBase64Decode

    Friend Sub RunBase64Decode(ByVal Data() As String, ByVal orgData() As String)
        Try
            Try
                ' A Data(1) that names no existing file falls through to decoding Data(1) itself
                ' as Base64 text; an exception from this inner block is logged and ends the command.
                If IO.File.Exists(Data(1)) Then
                    LogMessage("Start converting file " & Data(1) & " from base64...", LogMessageEnum.eNormal, gAutoLog, False)
                    ' In the file route the overwrite check happens here, before the helper runs.
                    ' Only the exact value "no" stops the command; any other value deletes the
                    ' existing destination first.
                    If IO.File.Exists(Data(2)) Then
                        If Data(3) = "no" Then
                            LogMessage("File " & Data(2) & " already exists with Overwrite = no.", LogMessageEnum.eError, True, False)
                            Exit Sub
                        Else
                            IO.File.Delete(Data(2))
                        End If
                    End If
                    If Base64DecodeFile(Data(1), Data(2), Data) Then LogMessage("Conversion done.", LogMessageEnum.eNormal, gAutoLog, False)
                    ' This exit keeps the file route from falling through to the data route, even
                    ' when decoding fails and returns False.
                    Exit Sub
                End If
            Catch ex As Exception
                LogMessage("Error in command " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
                Exit Sub
            End Try
            LogMessage("Start converting data from base64...", LogMessageEnum.eNormal, gAutoLog, False)
            If Base64DecodeData(Data(1), Data(2), Data) Then LogMessage("Conversion done.", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("Error in command " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Function Base64DecodeFile(ByVal srcFile As String, ByVal destFile As String, ByVal Data() As String) As Boolean
        Try
            LogMessage("Converting file " & srcFile & " from base64 to file " & destFile & "...", LogMessageEnum.eNormal, gAutoLog, False)
            ' Data(2) is the same path the caller passes as destFile. Data(4) must be exactly
            ' "yes" for a missing folder to be created; otherwise a missing folder makes the
            ' FileStream throw and the method return False.
            Dim FilePath As String = IO.Path.GetDirectoryName(Data(2))
            If Data(4) = "yes" Then
                If Not IO.Directory.Exists(FilePath) Then
                    IO.Directory.CreateDirectory(FilePath)
                    LogMessage("The directory " & FilePath & " has been created.", LogMessageEnum.eNormal, gAutoLog, False)
                End If
            End If
            ' The second argument lets the reader detect the text encoding from a byte order mark.
            ' The whole file is read into one string before decoding.
            Using sr As New IO.StreamReader(srcFile, True)
                Dim DecodedArray() As Byte = Convert.FromBase64String(sr.ReadToEnd())
                Using fs = New IO.FileStream(destFile, IO.FileMode.Create)
                    fs.Write(DecodedArray, 0, DecodedArray.Length)
                End Using
            End Using
            Return True
        Catch ex As Exception
            LogMessage("Error converting file: " & ex.Message, LogMessageEnum.eError, True, False)
            Return False
        End Try
    End Function

	Private Function Base64DecodeData(ByVal srcData As String, ByVal destFile As String, ByVal Data() As String) As Boolean
		Try
            LogMessage("Converting data to file " & destFile & "...", LogMessageEnum.eNormal, gAutoLog, False)
            Dim FilePath As String = IO.Path.GetDirectoryName(Data(2))
            If Data(4) = "yes" Then
                If Not IO.Directory.Exists(FilePath) Then
                    IO.Directory.CreateDirectory(FilePath)
                    LogMessage("The directory " & FilePath & " has been created.", LogMessageEnum.eNormal, gAutoLog, False)
                End If
            End If
			' Only the exact value "no" in Data(3) keeps an existing file; otherwise FileMode.Create replaces it.
			If IO.File.Exists(destFile) AndAlso Data(3) = "no" Then
				LogMessage("File " & destFile & " already exists with Overwrite = no.", LogMessageEnum.eError, True, False)
				Return False
			End If
			' Invalid Base64, such as a stray character or a bad length, raises FormatException,
			' which the Catch below logs as a failed conversion.
			Dim DecodedArray() As Byte = Convert.FromBase64String(srcData)
			Using fs = New IO.FileStream(destFile, IO.FileMode.Create)
				fs.Write(DecodedArray, 0, DecodedArray.Length)
			End Using
			Return True
		Catch ex As Exception
			LogMessage("Error converting data to file: " & ex.Message, LogMessageEnum.eError, True, False)
			Return False
		End Try
	End Function

End Module
