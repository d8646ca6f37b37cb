' Evaluates one VBScript expression with a script control and logs the result. Data(1) is the
' expression, Data(2) enables UI when "1", and Data(3) is the timeout. Control errors and timeouts
' are logged by the event handlers.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Module modRunVBscript


    'Use short name to support early binding with lower framework
    Private WithEvents vbScript As MSScriptControl.ScriptControl
    Private Sub vbScript_Error() Handles vbScript.Error
        LogMessage(">>> ERROR in RunVBscript: " & vbScript.Error.Description, LogMessageEnum.eError, True)
    End Sub
    Private Sub vbScript_Timeout() Handles vbScript.Timeout
        LogMessage(">>> ERROR timeout in RunVBscript", LogMessageEnum.eError, True)
    End Sub

    Friend Sub RunRunVBscript(ByVal Data() As String, ByVal DataOrg() As String)
        On Error GoTo ErrorExit

        LogMessage("Executing VBscript [" & Data(1) & "]...", LogMessageEnum.eNormal, gAutoLog)
        'Create a new instance of the MSScriptControl
        vbScript = New MSScriptControl.ScriptControl()
        vbScript.Language = "VBScript"
        If Data(2) = "1" Then
            vbScript.AllowUI = True
        Else
            vbScript.AllowUI = False
        End If
        ' Implicit string-to-number conversion, which Option Strict Off allows; non-numeric text
        ' jumps to ErrorExit.
        vbScript.Timeout = Data(3)
        LogMessage(vbScript.Eval(Data(1)), LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

ErrorExit:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

End Module
