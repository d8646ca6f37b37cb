' Picks one target directory out of up to ten configured entries, then can store its name in a
' variable and move a file into it. RunFileDistributor filters the entries through an optional
' timed exclusion and CheckFolder, and scores the remaining entries with GetInfo by file count or
' by total size, or as zero when cycling. It keeps only the entries tied at the lowest score and
' rotates among them, using the last choice stored in application settings. GenerateHash turns
' directory paths and the entry list into setting-key suffixes. RunFileDistributor sets the module
' fields strDirHash and intTotal for each entry before CheckFolder reads strDirHash and GetInfo
' accumulates into intTotal, so the calls must keep that order.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.UnicodeEncoding

Module modFileDistributor
	
	''' <summary>
	''' Hash of all ten raw entries, so each distinct entry list keeps its own last-cycle setting.
	''' </summary>
	Private strHash As String
	''' <summary>
	''' Hash of the path of the entry being checked, used by CheckFolder to key the exclusion start
	''' time. It is only assigned when exclusion is on, which is also the only case in which
	''' CheckFolder reads or writes that key.
	''' </summary>
	Private strDirHash As String
	''' <summary>
	''' Running total shared by the recursive GetInfo calls; it is reset to zero before each entry
	''' so one directory's total does not carry into the next.
	''' </summary>
	Private intTotal As Long
    ''' <summary>
    ''' lngSizeInfo holds a file count, a byte total or zero, depending on the mode.
    ''' </summary>
    Private Class clsDirInfo	' Store Directory & size information
        Public strDirectory As String
        Public lngSizeInfo As Long
    End Class
	
	''' <summary>
	''' Data(1) is the mode, and Data(2) to Data(11) are entries of the form
	''' enabled&gt;|&lt;path&gt;|&lt;include-subdirs. Data(12) and Data(14) enable saving and
	''' moving, Data(15) is the file to move and Data(16) is overwrite. Data(17) to Data(20) are
	''' ping, exclude, exclude seconds and ping timeout, and orgData(13) gives the variable name.
	''' </summary>
	Friend Sub RunFileDistributor(ByVal Data() As String, ByVal orgData() As String)
		On Error GoTo ErrHandler

		Dim strFile As String = ""
		Dim blnFound As Boolean
		Dim objFolderInfo As New clsDirInfo
        Dim colFolderInfo As New Collection
		Dim lngFolderInfo As Long
		Dim lngShortestInfo As Long
		Dim J As Integer
		Dim intCount As Integer
		Dim Tmp() As String
		Dim lngItemIndex As Long
        Dim strExclTime As String
        Dim lngExclTime As Long
        Dim blnExcludeDir As Boolean
 
        ' **** Determine preferred directory ****
        Select Case Data(1)
            Case "NUMFILES"
                LogMessage("Determining preferred directory based on number of files.....", LogMessageEnum.eNormal, gAutoLog)
            Case "FILESIZE"
                LogMessage("Determining preferred directory based on total filesize.....", LogMessageEnum.eNormal, gAutoLog)
            Case "CYCLE"
                LogMessage("Cycling to next preferred directory.....", LogMessageEnum.eNormal, gAutoLog)
        End Select
        lngExclTime = -1
        ' An entry is skipped if it is empty, disabled, or has an empty path.
        For intCount = 1 To 10
            intTotal = 0
            If Data(intCount + 1) <> "" Then
                Tmp = Split(Data(intCount + 1), ">|<")
                If Tmp(0) = "1" And Tmp(1) <> "" Then ' Transfer enabled?
                    blnExcludeDir = False
                    If Data(18) = "1" Then ' Exclude Directory
                        strDirHash = GenerateHash(Tmp(1))
                        strExclTime = GetSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "ExcludeStart_" & strDirHash, "")
                        If strExclTime <> "" Then
                            ' Seconds since the directory was marked unreachable; the stored text
                            ' uses the dd-MMM-yyyy HH:mm:ss format that CheckFolder writes.
                            lngExclTime = DateDiff(DateInterval.Second, CDate(strExclTime), Now)
                        Else
                            ' With no stored start time the elapsed value equals the limit, so the
                            ' test below does not exclude the entry.
                            lngExclTime = CLng(Data(19))
                        End If
                        ' Example: marked 30 seconds ago with a limit of 60 gives 30 < 60, so the
                        ' entry is skipped without being checked; once 60 seconds have passed it
                        ' is checked again.
                        If lngExclTime < CLng(Data(19)) Then
                            blnExcludeDir = True
                        End If
                    End If
                    If Not blnExcludeDir Then
                        ' Only directories that pass the ping and existence check become
                        ' candidates, and CheckFolder also records or clears the exclusion time.
                        If CheckFolder(Tmp(1), Data(17), Data(18), Data(19), Data(20)) Then	' Check if folder exists
                            Select Case Data(1)
                                Case "NUMFILES", "FILESIZE"
                                    lngFolderInfo = GetInfo(Tmp(1), Tmp(2), Data(1))	' Get size info
                                Case "CYCLE"
                                    ' Cycling scores every candidate as zero, so all stay tied and
                                    ' the rotation below visits each one in turn.
                                    lngFolderInfo = 0
                            End Select
                            ' A new object is needed for each candidate because the collection
                            ' holds references.
                            objFolderInfo = New clsDirInfo
                            objFolderInfo.strDirectory = Tmp(1)
                            objFolderInfo.lngSizeInfo = lngFolderInfo
                            colFolderInfo.Add(objFolderInfo)
                        End If
                    End If
                End If
            End If
        Next

        ' Determine preferred folder
        If colFolderInfo.Count > 0 Then
            ' The key depends on the whole entry list, so changing any entry starts a fresh
            ' rotation.
            strHash = ""
            For intCount = 2 To 11
                strHash = strHash & Data(intCount)
            Next
            strHash = GenerateHash(strHash)
            ' -1 marks that no minimum has been found yet; the first item always sets it.
            lngShortestInfo = -1
            For intCount = 1 To colFolderInfo.Count
                If lngShortestInfo = -1 Then lngShortestInfo = colFolderInfo.Item(intCount).lngSizeInfo
                If colFolderInfo.Item(intCount).lngSizeInfo < lngShortestInfo Then
                    lngShortestInfo = colFolderInfo.Item(intCount).lngSizeInfo
                End If
            Next

            ' Removal runs from the end so that earlier indexes stay valid. Afterwards only the
            ' candidates tied at the lowest score remain; for example, scores 5, 3, 3 leave the
            ' two with 3.
            For intCount = colFolderInfo.Count To 1 Step -1
                If colFolderInfo.Item(intCount).lngSizeInfo <> lngShortestInfo Then
                    colFolderInfo.Remove(intCount)
                End If
            Next

            ' The directory chosen on the previous run for this entry list.
            strFile = GetSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "LastCycleDir_" & strHash, "")

            If strFile = "" Then ' strFile not found
                strFile = colFolderInfo.Item(1).strDirectory
                lngItemIndex = colFolderInfo.Item(1).lngSizeInfo
            Else
                blnFound = False
                ' Picks the candidate after the previous choice and wraps from the last back to
                ' the first. With the two tied directories above, a previous choice of the first
                ' yields the second, and the second yields the first.
                For J = 1 To colFolderInfo.Count
                    If colFolderInfo.Item(J).strDirectory = strFile Then
                        blnFound = True
                        If J = colFolderInfo.Count Then
                            strFile = colFolderInfo.Item(1).strDirectory
                            lngItemIndex = colFolderInfo.Item(1).lngSizeInfo
                        Else
                            strFile = colFolderInfo.Item(J + 1).strDirectory
                            lngItemIndex = colFolderInfo.Item(J + 1).lngSizeInfo
                        End If
                        Exit For
                    End If
                Next
                ' If the previous choice is no longer a candidate, the rotation restarts at the
                ' first.
                If strFile = "" Or blnFound = False Then
                    strFile = colFolderInfo.Item(1).strDirectory
                    lngItemIndex = colFolderInfo.Item(1).lngSizeInfo
                End If
            End If

            SaveSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "LastCycleDir_" & strHash, strFile)	' Set last cycle directory
        End If

        If strFile = "" Then
            LogMessage("No preferred directory found!", LogMessageEnum.eNormal, gAutoLog)
        Else
            Select Case Data(1)
                Case "NUMFILES"
                    LogMessage("Preferred directory is [" & strFile & "] - contains " & lngItemIndex.ToString & " file(s)", LogMessageEnum.eNormal, gAutoLog)
                Case "FILESIZE"
                    ' Example: 2,048,000 bytes is logged as 2,000 kB.
                    LogMessage("Preferred directory is [" & strFile & "] - contains " & (lngItemIndex / 1024).ToString("N0") & " kB", LogMessageEnum.eNormal, gAutoLog)
                Case "CYCLE"
                    LogMessage("Preferred directory is [" & strFile & "]", LogMessageEnum.eNormal, gAutoLog)
            End Select
        End If

        If Data(12) = "1" Then  ' Save preferred directory name in variable
            ' When no directory was found, the variable receives an empty string.
            Save2Variable(orgData(13), strFile)
        End If

        If Data(14) = "1" Then   ' Moving?
            If strFile = "" Then
                LogMessage("ERROR: Can't move file to preferred directory!", LogMessageEnum.eError, True)
                GoTo ExitSub
            End If
            LogMessage("Moving file [" & System.IO.Path.GetFileName(Data(15)) & "] to [" & strFile & "].....", LogMessageEnum.eNormal, gAutoLog)
            ' The destination is the chosen directory plus the source file name. An existing file
            ' there is deleted only when overwrite is on; otherwise the move is abandoned.
            If System.IO.File.Exists(strFile & "\" & System.IO.Path.GetFileName(Data(15))) Then
                If Data(16) = "1" Then ' Overwrite
                    System.IO.File.Delete(strFile & "\" & System.IO.Path.GetFileName(Data(15)))
                Else
                    LogMessage("WARNING: File [" & strFile & "\" & System.IO.Path.GetFileName(Data(15)) & "] exists & OVERWRITE=Off, file not moved!", LogMessageEnum.eWarning, gAutoLog)
                    GoTo ExitSub
                End If
            End If
            System.IO.File.Move(Data(15), strFile & "\" & System.IO.Path.GetFileName(Data(15)))
        End If

ExitSub:

		colFolderInfo = Nothing
		objFolderInfo = Nothing

		Exit Sub

' Any runtime error above, such as a failed delete or move, lands here and is only logged.
ErrHandler: 
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

	End Sub
    ''' <summary>
    ''' Hashes the UTF-16 bytes of the text with MD5 and returns the result as Base64, which gives a
    ''' 24-character key suffix for input of any length.
    ''' </summary>
    Private Function GenerateHash(ByVal SourceText As String) As String
        Dim ByteSourceText() As Byte
        ' Create a UnicodeEncoder to convert between byte arry and string.
        Dim Ue As New UnicodeEncoding()
        ' Create a byte array from source data.
        ByteSourceText = Ue.GetBytes(SourceText)

        Dim Md5 As New MD5CryptoServiceProvider
        Dim ByteHash() As Byte
        ' Compute the hash value from the source.
        ByteHash = Md5.ComputeHash(ByteSourceText)

        Return (System.Convert.ToBase64String(ByteHash))
    End Function
	''' <summary>
	''' Adds either the file count or the byte total of strDir into intTotal, and recurses into each
	''' subdirectory when strIncludeSubdir is "1". The return value is the shared running total, so
	''' the results of the recursive calls are not needed; for example, 2 top-level files and 3 in
	''' one subdirectory give 5. Under On Error Resume Next a directory that cannot be read adds
	''' nothing and the walk continues.
	''' </summary>
	Private Function GetInfo(ByVal strDir As String, ByVal strIncludeSubdir As String, ByVal lType As String) As Long
		On Error Resume Next

		Dim oDir As New DirectoryInfo(strDir)
        Dim oFile As FileInfo
        Dim oSubDir As DirectoryInfo

		Select Case lType
			Case "NUMFILES"
                intTotal = intTotal + oDir.GetFiles.Length
			Case "FILESIZE"
                For Each oFile In oDir.GetFiles
                    intTotal = intTotal + oFile.Length
                Next
		End Select

		If strIncludeSubdir = "1" Then
            Dim objDir As New DirectoryInfo(strDir)
            For Each oSubDir In objDir.GetDirectories
                GetInfo(oSubDir.FullName, strIncludeSubdir, lType)
            Next
		End If

        oFile = Nothing
        oDir = Nothing

        GetInfo = intTotal

    End Function
	''' <summary>
	''' Returns True when strFolder exists. If strPing is "1" it first pings the server of a UNC
	''' path, and a failed ping returns False without touching the file system. With strExclude "1",
	''' a failure stores the current time under the ExcludeStart key and a success clears it.
	''' </summary>
	Private Function CheckFolder(ByVal strFolder As String, ByVal strPing As String, ByVal strExclude As String, ByVal strExcludeTime As String, ByVal strPingTimeout As String) As Boolean
		On Error GoTo ErrHandler

		Dim ICMPResult As Object
		Dim strServername As String

		If strPing = "1" Then
            If Left(strFolder, 2) = "\\" Then
                ' Extract servername
                strServername = Text.RegularExpressions.Regex.Replace(strFolder, "\\\\([^\\]+)\\.+", "$1")
                Dim ICMPDev As New ICMPClass
                If IsNumeric(strPingTimeout) Then
                    ICMPResult = ICMPDev.Ping(strServername, CInt(strPingTimeout), 32, 32)
                Else
                    ' A non-numeric timeout falls back to 2000.
                    ICMPResult = ICMPDev.Ping(strServername, 2000, 32, 32)
                End If
                If ICMPResult.Status <> ICMPClass.ICMPStatusEnum.Success Then
                    CheckFolder = False
                    LogMessage("Smart Host Detection could not reach [" & strServername & "]", LogMessageEnum.eWarning, gAutoLog)
                    GoTo CheckResult
                End If
            End If
		End If
		CheckFolder = System.IO.Directory.Exists(strFolder)

CheckResult:
		If Not CheckFolder Then
			If strExclude = "1" Then
				SaveSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "ExcludeStart_" & strDirHash, Format(Now, "dd-MMM-yyyy HH:mm:ss"))
				LogMessage("Folder [" & strFolder & "] does not exist or is unreachable (excluded for " & strExcludeTime & " sec.)!", LogMessageEnum.eWarning, gAutoLog)
				' The function result is still False here.
				Exit Function
			Else
				LogMessage("Folder [" & strFolder & "] does not exist or is unreachable!", LogMessageEnum.eWarning, gAutoLog)
				Exit Function
			End If
		End If

		' Clears the exclusion only if one was stored, which avoids an extra write.
		If strExclude = "1" And GetSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "ExcludeStart_" & strDirHash, "") <> "" Then
			SaveSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "ExcludeStart_" & strDirHash, "")
		End If

		Exit Function

ErrHandler: 
		' A runtime error, such as a failed ping call, counts as failure and is handled like a
		' missing folder.
		CheckFolder = False
		If strExclude = "1" Then
			SaveSetting(gInfo.ServiceName & "_" & My.Application.Info.AssemblyName, gInstance, "ExcludeStart_" & strDirHash, Format(Now, "dd-MMM-yyyy HH:mm:ss"))
			LogMessage("Folder [" & strFolder & "] does not exist or is unreachable (excluded for " & strExcludeTime & " sec.)!", LogMessageEnum.eWarning, gAutoLog)
		Else
			LogMessage("Folder [" & strFolder & "] does not exist or is unreachable!", LogMessageEnum.eWarning, gAutoLog)
		End If

	End Function
End Module
