Option Strict Off
Option Explicit On
Module modReboot

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is Logoff, Shutdown or Reboot, each also as "Forced ..." (closes programs without
    ''' asking). Runs Windows' shutdown.exe, found through the PATH.
    ''' </summary>
    Friend Sub RunReboot(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim sArgs As String

        Select Case Data(1).Replace("Forced ", "")
            Case "Logoff"
                sArgs = "/l"
            Case "Shutdown"
                sArgs = "/s /t 0"
            Case "Reboot"
                sArgs = "/r /t 0"
            Case Else
                Call LogMessage(">>> ERROR in " & gCommandName & ": unknown action [" & Data(1) & "]", LogMessageEnum.eError, True)
                Exit Sub
        End Select
        If Data(1).StartsWith("Forced ") Then sArgs &= " /f"

        Call LogMessage(Data(1) & " .....", LogMessageEnum.eNormal, True)
        Process.Start("shutdown.exe", sArgs)

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
