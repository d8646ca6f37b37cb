Imports System.IO

''' <summary>
''' Data(1) is the source file or mask, Data(2) the destination folder or file. Data(3) "1"
''' overwrites an existing file, Data(4) "1" creates a missing destination folder, Data(5) "1"
''' keeps an existing file that is newer than the source.
''' </summary>
Module modMoveFile
    Friend Sub RunMoveFile(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHand

        Dim sFile As String
        Dim sTarget As String
        Dim sFiles() As String = GetFileList(Data(1))

        If sFiles.Length = 0 Then
            LogMessage(">>> ERROR in " & gCommandName & ": file [" & Data(1) & "] not found!", LogMessageEnum.eError, True)
            Exit Sub
        End If

        For Each sFile In sFiles
            sTarget = GetTargetFile(sFile, Data(1), Data(2))
            If Data(4) = "1" Then CreateTargetDirectory(sTarget)
            If File.Exists(sTarget) Then
                If Data(3) <> "1" Then
                    LogMessage(">>> WARNING in " & gCommandName & ": file [" & sTarget & "] already exists!", LogMessageEnum.eWarning, True)
                    Continue For
                End If
                If Data(5) = "1" AndAlso File.GetLastWriteTime(sTarget) > File.GetLastWriteTime(sFile) Then
                    LogMessage(">>> WARNING in " & gCommandName & ": file [" & sTarget & "] is newer, not overwritten", LogMessageEnum.eWarning, True)
                    Continue For
                End If
                File.Delete(sTarget)
            End If
            File.Move(sFile, sTarget)
            LogMessage("Moved file [" & sFile & "] to [" & sTarget & "]", LogMessageEnum.eNormal, gAutoLog)
        Next
        Exit Sub

ErrHand:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
    End Sub
End Module
