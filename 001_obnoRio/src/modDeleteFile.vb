Option Strict Off
Option Explicit On
Imports System.IO
Module modDeleteFile

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is the file or mask. Data(2) "1" deletes only empty (0-byte) files, Data(3) "1" sends
    ''' them to the recycle bin instead of deleting them outright.
    ''' </summary>
    Friend Sub RunDeleteFile(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim sFile As String
        Dim iCount As Integer = 0

        For Each sFile In GetFileList(Data(1))
            If Data(2) <> "1" OrElse New FileInfo(sFile).Length = 0 Then
                If Data(3) = "1" Then
                    FileIO.FileSystem.DeleteFile(sFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Else
                    File.Delete(sFile)
                End If
                Call LogMessage("Deleted file [" & sFile & "]", LogMessageEnum.eNormal, gAutoLog)
                iCount += 1
            End If
        Next

        If iCount = 0 Then Call LogMessage(">>> WARNING in " & gCommandName & ": no file to delete for [" & Data(1) & "]", LogMessageEnum.eWarning, True)

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
