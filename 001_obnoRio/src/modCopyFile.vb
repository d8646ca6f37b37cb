Option Strict Off
Option Explicit On
Imports System.IO
Module modCopyFile

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is the source file or mask, Data(2) the destination folder or file. Data(3) "1"
    ''' overwrites an existing file, Data(4) "1" creates a missing destination folder.
    ''' </summary>
    Friend Sub RunCopyFile(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim sFile As String
        Dim sTarget As String
        Dim sFiles() As String = GetFileList(Data(1))

        If sFiles.Length = 0 Then
            Call LogMessage(">>> ERROR in " & gCommandName & ": file [" & Data(1) & "] not found!", LogMessageEnum.eError, True)
            Exit Sub
        End If

        For Each sFile In sFiles
            sTarget = GetTargetFile(sFile, Data(1), Data(2))
            If Data(4) = "1" Then CreateTargetDirectory(sTarget)
            If File.Exists(sTarget) And Data(3) <> "1" Then
                Call LogMessage(">>> WARNING in " & gCommandName & ": file [" & sTarget & "] already exists!", LogMessageEnum.eWarning, True)
            Else
                File.Copy(sFile, sTarget, True)
                Call LogMessage("Copied file [" & sFile & "] to [" & sTarget & "]", LogMessageEnum.eNormal, gAutoLog)
            End If
        Next

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
