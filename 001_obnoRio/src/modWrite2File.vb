Option Strict Off
Option Explicit On
Module modWrite2File
#Region "Commands...."
    Friend Sub RunWrite2File(ByVal Data As String(), ByVal orgData As String())

        On Error GoTo ErrHandler

        ' Data(3) of "1" appends; any other value overwrites the file.
        If Data(3) = "1" Then
            Call LogMessage("Appending data to [" & Data(1) & "] .....", LogMessageEnum.eNormal, gAutoLog)
            ' Empty text writes nothing, so no file is created; "}={" becomes a line break.
            If Data(2) <> "" Then System.IO.File.AppendAllText(Data(1), Data(2).Replace("}={", vbCrLf))
        Else
            Call LogMessage("Saving data to [" & Data(1) & "] .....", LogMessageEnum.eNormal, gAutoLog)
            If Data(2) <> "" Then System.IO.File.WriteAllText(Data(1), Data(2).Replace("}={", vbCrLf))
        End If

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
    End Sub
#End Region

End Module
