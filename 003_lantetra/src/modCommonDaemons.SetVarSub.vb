' Runs a workflow command plugin as a subroutine and merges its results back into the global
' workflow state. The packed option string is split and each item expanded through
' CommandInterpreter, and shared globals are pushed into the plugin's registered control before it
' runs. Afterwards the control's error flag, log state, user variables, error counts and error
' records are copied back into globals. If the workflow has an error action and the plugin
' reported an error, that action's data is expanded and handed to DoOnError.
Imports System.DirectoryServices.AccountManagement
Imports System.Security.Principal
Imports System.Security.Cryptography
Imports System.IO.Compression


Partial Module modCommonDaemons

#Region " Global Declarations "
    'Globals to handle retries

    'Internal Globals to the sub, make good
    'candidates for including in clsWorkflow.

#End Region

#Region "   Subroutine Patches (Run Workflow Command Plugins)   "

#Region "       DoSetVarSub"
    Private Sub DoSetVarSub(ByVal strOptionsData As String, ByVal strPlugin As String)
        On Error GoTo ERROR_HANDLER

        Const MYNAME As String = "DoSetVarSub"

        Dim j As Integer,
            lngLPtr As Integer,
            strRES() As String,
            strExpData() As String,
            strOnErrorData() As String,
            strPTErrorData() As String,
            strTempData() As String,
            strTempCommand() As String,
            strLineItems() As String,
            strLine As String,
            strErrorDetails() As String,
            strErrorMessage As String,
            objErrorList As clsErrorList

        ' Plugin data is 1-based, so index 0 of these MAXDATA-sized arrays stays unused and items
        ' fill indices 1 to MAXDATA.
        ReDim strPTErrorData(MAXDATA), strExpData(MAXDATA), strTempData(MAXDATA), strTempCommand(MAXDATA)

        LogMessage("  -> Subroutine : " & strPlugin, LogMessageEnum.eNormal, gAutoLog)
        If gConfiguration.VerboseLogging Then LogMessage("...[Start." & strPlugin & "]", LogMessageEnum.eNormal, gAutoLog)

        ' Items are separated by "}|{", and -1 means no limit on the count. For example, "a}|{b"
        ' yields two items, which the loop stores at indices 1 and 2.
        strRES = Split(strOptionsData, "}|{", -1, CompareMethod.Text)

        For j = 0 To strRES.Length - 1
            ' strTempCommand keeps each item with PWIDENT removed but unexpanded, and strTempData
            ' holds the same item after CommandInterpreter expansion. The plugin receives both
            ' arrays.
            strTempCommand(j + 1) = Replace(strRES(j), PWIDENT, "")
            strTempData(j + 1) = CommandInterpreter(strTempCommand(j + 1))
        Next

        'define globals for commandplugin and error handling
        gCommandPlugin = strPlugin
        ' The lookup is two steps: strPlugin's entry supplies ControlName, and the entry under
        ' that name holds the control that actually runs.
        If gPlugins(gPlugins(strPlugin).ControlName).Registered Then
            gPlugins(gPlugins(strPlugin).ControlName).Control.CollectErrors = gSaveErrors
            gPlugins(gPlugins(strPlugin).ControlName).Control.LastLogString = gLastLogString
            gPlugins(gPlugins(strPlugin).ControlName).Control.LastLogTime = gLogTime
            gPlugins(gPlugins(strPlugin).ControlName).Control.WorkflowName = gActiveWorkflow.Name
            gPlugins(gPlugins(strPlugin).ControlName).Control.WorkflowID = gActiveWorkflow.ID.ToString
            gPlugins(gPlugins(strPlugin).ControlName).Control.AutoLog = gAutoLog

            'Call the initial workflow plugin...
            gPlugins(gPlugins(strPlugin).ControlName).Control.ExecuteTrial(strPlugin, strTempData, strTempCommand)
            ' These values are read only after ExecuteTrial, so they reflect this run of the
            ' plugin.
            gOnError = gPlugins(gPlugins(strPlugin).ControlName).Control.RunError
            gLastLogString = gPlugins(gPlugins(strPlugin).ControlName).Control.LastLogString
            gLogTime = gPlugins(gPlugins(strPlugin).ControlName).Control.LastLogTime
            strErrorMessage = gPlugins(gPlugins(strPlugin).ControlName).Control.ErrorMessage
            ' An empty message leaves the earlier gErrorMessage in place.
            If strErrorMessage <> "" Then gErrorMessage = strErrorMessage

            Dim strUserVars() As String = gPlugins(gPlugins(strPlugin).ControlName).Control.UserVarName
            Dim strUserVarData() As String = gPlugins(gPlugins(strPlugin).ControlName).Control.UserVarData

            ' Names and data are paired by index. Blank names are skipped, and so is an array with
            ' a single element.
            If strUserVars.Length > 1 Then
                For j = 0 To strUserVars.Length - 1
                    If strUserVars(j) <> "" Then
                        SetUserVar(strUserVars(j), strUserVarData(j))
                    End If
                Next
            End If
            ' The plugin's error count is added to both the global total and the active workflow's
            ' total.
            gErrorCounter += gPlugins(gPlugins(strPlugin).ControlName).Control.ErrorCounter
            gActiveWorkflow.ErrorCounter += gPlugins(gPlugins(strPlugin).ControlName).Control.ErrorCounter
            If gSaveErrors Then
                If gPlugins(gPlugins(strPlugin).ControlName).Control.ErrorList <> "" Then
                    ' Records are separated by "}|{" and fields by "]|[". For example,
                    ' "cmd]|[5]|[msg]|[log]|[t]|[wf" fills the Command, ErrorID, ErrorMessage,
                    ' Logfile, Timestamp and WorkflowName fields in that order.
                    strLineItems = Split(gPlugins(gPlugins(strPlugin).ControlName).Control.ErrorList, "}|{", -1, CompareMethod.Text)
                    For Each strLine In strLineItems
                        If strLine <> "" Then
                            strErrorDetails = Split(strLine, "]|[", -1, CompareMethod.Text)
                            objErrorList = New clsErrorList
                            objErrorList.Command = strErrorDetails(0)
                            objErrorList.ErrorID = strErrorDetails(1)
                            objErrorList.ErrorMessage = strErrorDetails(2)
                            objErrorList.Logfile = strErrorDetails(3)
                            objErrorList.Timestamp = strErrorDetails(4)
                            objErrorList.WorkflowName = strErrorDetails(5)
                            gErrorList.Add(objErrorList)
                        End If
                    Next
                End If
            End If

            'set gCommandPlugin to '' because we're outside the DoCommand routine  (used for error reporting)
            gCommandPlugin = ""

            ' Upper-casing the name makes the match case-insensitive. A data item equal to "1"
            ' triggers WaitForOutlook, which is passed the next item.
            Select Case strPlugin.ToUpper()
                Case "OUTLOOKRECEIVEMAIL"
                    If strTempData(18) = "1" Then WaitForOutlook(strTempData(19))
                Case "OUTLOOKSENDMAIL"
                    If strTempData(12) = "1" Then WaitForOutlook(strTempData(13))
            End Select


            If gConfiguration.VerboseLogging Then LogMessage("...[End." & strPlugin & "]", LogMessageEnum.eNormal, gAutoLog)

            ' VB's And evaluates both operands. The error action runs only when the workflow
            ' defines one and the plugin set RunError.
            If gActiveWorkflow.OnError And gOnError Then
                LogMessage("...[Start.ErrorAction]", LogMessageEnum.eNormal, gAutoLog)

                ' Fields 1 to MAXDATA of the error command are used and field 0 is skipped. Too
                ' few fields raises an error that jumps to ERROR_HANDLER.
                strOnErrorData = Split(gActiveWorkflow.Commands(gActiveWorkflow.OnErrorCommandIndex).Data, "]|[", -1, CompareMethod.Text)

                For j = 1 To MAXDATA
                    strPTErrorData(j) = strOnErrorData(j)
                    strExpData(j) = CommandInterpreter(strOnErrorData(j))
                Next

                DoOnError(strExpData, strPTErrorData)

                If gConfiguration.VerboseLogging Then LogMessage("...[End.ErrorAction]", LogMessageEnum.eNormal, gAutoLog)
            End If

        Else
            LogMessage(">>> ERROR: Plugin [" & strPlugin & "] is not registered!", LogMessageEnum.eSystemError, True)
        End If

        ' Exiting here keeps the normal path from falling through into the handler.
        Exit Sub

ERROR_HANDLER:
        LogMessage(">>> ERROR in DoSetVarSub [" & strPlugin & "]: " & Err.Description, LogMessageEnum.eError, True)
        ' gCommandPlugin is cleared again because an error can land here before the earlier reset
        ' runs.
        gCommandPlugin = "" 'reset it
    End Sub
#End Region

#End Region

End Module
