Option Strict Off
Option Explicit On
Module modOpenURL

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is the URL; explorer.exe (found through the PATH) opens it in the default browser.
    ''' </summary>
    Friend Sub RunOpenURL(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Call LogMessage("Opening URL [" & Data(1) & "] .....", LogMessageEnum.eNormal, gAutoLog)
        Process.Start("explorer.exe", """" & Data(1) & """")

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
