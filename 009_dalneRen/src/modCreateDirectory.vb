Imports System.IO

''' <summary>
''' Data(1) is the directory; missing parent directories are created with it. One that exists
''' already is left as it is.
''' </summary>
Module modCreateDirectory
    Friend Sub RunCreateDirectory(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHand

        If Directory.Exists(Data(1)) Then
            LogMessage("Directory [" & Data(1) & "] already exists", LogMessageEnum.eNormal, gAutoLog)
        Else
            Directory.CreateDirectory(Data(1))
            LogMessage("Created directory [" & Data(1) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If
        Exit Sub

ErrHand:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
    End Sub
End Module
