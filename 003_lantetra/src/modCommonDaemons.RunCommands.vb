' Runs the commands of the active workflow one at a time, following a connection graph stored as a
' string on the workflow. GetNextCommand reads that string to choose the command that follows,
' using the result of the last ONCONDITION. RunCommands loops over these choices until there is no
' next command, the workflow is aborted, or gRunning turns false. Each command is either handed to
' a registered plugin control or handled by a built-in Do* routine. Workflow and global state such
' as error counters, user variables, log fields and the abort flags is read and changed along the
' way.
Imports System.Data.SqlClient
Imports Briderix.PowerTCP.Ftp
Imports System.Threading
Imports System.ServiceProcess

Partial Module modCommonDaemons

#Region "Global Variables"

#End Region

    ''' <summary>
    ''' Returns the tag of the command that follows iCommand, or -1 when there is none. The first
    ''' connection whose From field equals iCommand decides the result. A T or F in the target field
    ''' makes the connection conditional. Its last character is stripped to get the target, so
    ''' "5#7T" leads from 5 to 7 only when bLastCondition is True.
    ''' </summary>
    Private Function GetNextCommand([iCommand] As Integer, bLastCondition As Boolean) As Short

        ' Any runtime error while parsing, such as a non-numeric From or To field, goes to the
        ' handler, which returns -1.
        On Error GoTo ErrorHandler

        ' Connections are followed only when one leaves command 0. And binds tighter than Or, so
        ' this reads as (non-empty And contains ":0#") Or (starts with "0#"). For example,
        ' "0#5:5#7" passes, while "3#5" returns -1 straight away.
        If gActiveWorkflow.WorkflowConnections <> "" And InStr(1, gActiveWorkflow.WorkflowConnections, ":0#", CompareMethod.Text) > 0 _
            Or Left(gActiveWorkflow.WorkflowConnections, 2) = "0#" Then

            '   Connections enthalten mögliche Folge-Commands
            '   (Format: FromCommand#ToCommand[#T/F]:FromCommand#ToCommand[#T/F]:...)
            Dim [sConnections]() As String
            Dim [sConnection]() As String
            Dim i As Int16

            ' Splitting "0#5:5#7T" on ":" and then on "#" gives ["0","5"] and ["5","7T"], so the
            ' flag stays inside the second field.
            [sConnections] = gActiveWorkflow.WorkflowConnections.Split(":"c)

            For i = 0 To [sConnections].Length
                [sConnection] = [sConnections](i).Split("#"c)

                ' Int turns the text into a number before comparing it, so a From field such as
                ' "05" still matches command 5.
                If Int([sConnection](0)) = [iCommand] Then
                    If InStr(1, [sConnection](1), "T", CompareMethod.Text) > 0 Or InStr(1, [sConnection](1), "F", CompareMethod.Text) > 0 Then
                        '   Conditional Connection
                        If bLastCondition = False Then
                            If InStr(1, [sConnection](1), "F", CompareMethod.Text) > 0 Then
                                ' A False condition only takes a connection marked F. A
                                ' non-matching conditional connection jumps to NextConnection, so
                                ' a later connection for the same command can still match.
                                GetNextCommand = CShort(Left([sConnection](1), [sConnection](1).Length - 1))
                                Exit Function
                            Else
                                '   next connection
                                GoTo NextConnection
                            End If
                        ElseIf bLastCondition = True Then
                            If InStr(1, [sConnection](1), "T", CompareMethod.Text) > 0 Then
                                GetNextCommand = CShort(Left([sConnection](1), [sConnection](1).Length - 1))
                                Exit Function
                            Else
                                '   next connection
                                GoTo NextConnection
                            End If
                        Else
                            '   next connection
                            GoTo NextConnection
                        End If
                    Else
                        ' Unconditional connection: the target field is the whole tag. Exit
                        ' Function then ends the search at this first match.
                        GetNextCommand = CShort([sConnection](1))
                    End If
                    Exit Function
                End If
NextConnection:
            Next i
NoNextCommand:
            GetNextCommand = -1
        Else
            '   No Connections
            GetNextCommand = -1
        End If

        Exit Function

        ' **** ERROR HANDLER ****
ErrorHandler:
        GetNextCommand = -1
    End Function

    ''' <summary>
    ''' Blocks the calling thread for intInterval milliseconds.
    ''' </summary>
    Friend Sub Sleep(intInterval As Integer)
        Thread.Sleep(intInterval)
    End Sub

    ''' <summary>
    ''' Walks the workflow from its current CommandIndex. It finds each command by tag, builds its
    ''' parameter arrays, runs it, applies error handling and the error threshold, and then asks
    ''' GetNextCommand for the next tag.
    ''' </summary>
    Private Sub RunCommands()
        Dim [bLastCondition] As Boolean
        Dim [bPlugin] As Boolean
        Dim [iCommand] As Short
        Dim [sCommand] As String
        Dim [sData]() As String
        Dim [sDataTranslated]() As String
        Dim [sUserVarData]() As String
        Dim [sUserVarName]() As String
        Dim [i] As Integer
        Dim [s] As String
        Dim [sConditions] As String

        On Error GoTo ErrorHandler

        gActiveWorkflow.AbortCommands = False
        ' bLastCondition starts as False, so a conditional connection from the starting command
        ' follows its F branch.
        gActiveWorkflow.CommandIndex = GetNextCommand(gActiveWorkflow.CommandIndex, [bLastCondition])
        If gActiveWorkflow.CommandIndex = -1 Then
            LogMessage(">>> WARNING: Empty workflow-script!", LogMessageEnum.eWarning, gAutoLog)
            Exit Sub
        End If

        Do While gRunning
            [iCommand] = -1
            ' Commands are stored from index 1 to CommandsCounter and are matched by iTag.
            ' iCommand therefore holds the array position, not the tag. If no command carries the
            ' tag, nothing runs and the walk moves on from that tag.
            For [i] = 1 To gActiveWorkflow.CommandsCounter
                If gActiveWorkflow.Commands([i]).iTag = gActiveWorkflow.CommandIndex Then
                    [iCommand] = CShort([i])
                    Exit For
                End If
            Next [i]

            If [iCommand] <> -1 Then
                [sCommand] = gActiveWorkflow.Commands([iCommand]).Command
                ' An empty command name ends the whole run, not just this step.
                If [sCommand] = "" Then Exit Sub

                '   PlugIn ausführbar?
                [bPlugin] = True

                '   Kommando-Park-Position definieren
                gLastCommand = [sCommand]
                gCommandID = gActiveWorkflow.Commands([iCommand]).iTag.ToString

                ' A name starting with "!" is not executed, but its outgoing connection is still
                ' followed at NextCommand.
                If [sCommand].Substring(0, 1) = "!" Then GoTo NextCommand

                '   Kommando konfiguriert?
                If gActiveWorkflow.Commands([iCommand]).Data = "" Then
                    LogMessage(">>> WARNING: Command [" & [sCommand] & "] has not been configured!", LogMessageEnum.eWarning, gAutoLog)
                    GoTo NextCommand
                End If

                '   Kommando bekannt?
                If Not IsValidCommand([sCommand]) Then
                    LogMessage(">>> ERROR: Command [" & [sCommand] & "] is unknown!", LogMessageEnum.eError, True)
                    GoTo NextCommand
                End If

                '   Benutzer-Variablen ersetzen und splitten
                Dim WorkArea As String = "]|[" & gActiveWorkflow.Commands([iCommand]).Data

                ' PWIDENT is removed before splitting. sDataTranslated keeps the parameters as
                ' written, and sData holds the CommandInterpreter result of the same text.
                [sDataTranslated] = Split(Replace(WorkArea, PWIDENT, ""), "]|[", -1, CompareMethod.Text)
                [sData] = Split(modCommonDaemons.CommandInterpreter(Replace(WorkArea, PWIDENT, "")), "]|[", -1, CompareMethod.Text)

                ' Growing both arrays to MAXDATA keeps fixed indexes such as sData(17) in range
                ' even when fewer parameters were configured. The added entries are Nothing.
                ReDim Preserve [sDataTranslated](MAXDATA)
                ReDim Preserve [sData](MAXDATA)

                [sConditions] = Nothing

                If [sCommand].ToUpper <> "RESCHEDULE" Then
                    LogMessage("[Start." & gLastCommand & "." & gCommandID & "]", LogMessageEnum.eNormal, gAutoLog)
                End If

                ' gPlugins is keyed by command name. For a non-internal command, its ControlName
                ' is used as a second key to reach the entry holding the control.
                If Not gPlugins([sCommand]).isInternal Then

                    '   ------------  PLUGIN  ------------
                    gCommandPlugin = [sCommand]
                    If gPlugins(gPlugins([sCommand]).ControlName).Registered Then
                        ' The settings are pushed into the control before ExecuteTrial, and the
                        ' log and error state is read back right after it. This keeps
                        ' gLastLogString and gLogTime continuous across plugin calls.
                        gPlugins(gPlugins([sCommand]).ControlName).Control.CollectErrors = gSaveErrors
                        gPlugins(gPlugins([sCommand]).ControlName).Control.LastLogString = gLastLogString
                        gPlugins(gPlugins([sCommand]).ControlName).Control.LastLogTime = gLogTime
                        gPlugins(gPlugins([sCommand]).ControlName).Control.WorkflowName = gActiveWorkflow.Name
                        gPlugins(gPlugins([sCommand]).ControlName).Control.WorkflowID = gActiveWorkflow.ID.ToString
                        gPlugins(gPlugins([sCommand]).ControlName).Control.AutoLog = gAutoLog
                        Call gPlugins(gPlugins([sCommand]).ControlName).Control.ExecuteTrial([sCommand], [sData], [sDataTranslated])

                        ' gOnError is only assigned here, from the plugin's RunError, and is
                        ' tested at the error-action step below.
                        gOnError = gPlugins(gPlugins([sCommand]).ControlName).Control.RunError

                        gLastLogString = CStr(gPlugins(gPlugins([sCommand]).ControlName).Control.LastLogString)
                        gLogTime = CInt(gPlugins(gPlugins([sCommand]).ControlName).Control.LastLogTime)
                        [s] = CStr(gPlugins(gPlugins([sCommand]).ControlName).Control.ErrorMessage)
                        If [s] <> "" Then gErrorMessage = [s]
                        [sUserVarName] = gPlugins(gPlugins([sCommand]).ControlName).Control.UserVarName
                        [sUserVarData] = gPlugins(gPlugins([sCommand]).ControlName).Control.UserVarData
                        ' User variables are copied only when the name array has more than one
                        ' element. sUserVarData is read at the same index as each name, and empty
                        ' names are skipped.
                        If [sUserVarName].Length > 1 Then
                            For [i] = 0 To [sUserVarName].Length - 1
                                If [sUserVarName]([i]) <> "" Then
                                    SetUserVar([sUserVarName]([i]), [sUserVarData]([i]))
                                End If
                            Next [i]
                        End If
                        '   get error status

                        gErrorCounter += gPlugins(gPlugins([sCommand]).ControlName).Control.ErrorCounter
                        ' The plugin's ErrorCounter is added to both the global and the workflow
                        ' totals. The workflow total is the one compared with StopOnError below.
                        gActiveWorkflow.ErrorCounter += gPlugins(gPlugins([sCommand]).ControlName).Control.ErrorCounter

                        If gSaveErrors = True Then
                            If gPlugins(gPlugins([sCommand]).ControlName).Control.ErrorList <> "" Then
                                ' ErrorList rows are separated by "}|{" and columns by "]|[". Each
                                ' row supplies six columns in this fixed order: command, error id,
                                ' message, logfile, timestamp and workflow name.
                                Dim [row]() As String = Split(CStr(gPlugins(gPlugins([sCommand]).ControlName).Control.ErrorList), "}|{", -1, CompareMethod.Text)
                                Dim [col]() As String
                                Dim [ErrMsg] As clsErrorList
                                Dim [rowData] As String

                                For Each [rowData] In [row]
                                    If [rowData] <> "" Then
                                        [col] = Split([rowData], "]|[", -1, CompareMethod.Text)
                                        [ErrMsg] = New clsErrorList
                                        [ErrMsg].Command = [col](0)
                                        [ErrMsg].ErrorID = [col](1)
                                        [ErrMsg].ErrorMessage = [col](2)
                                        [ErrMsg].Logfile = [col](3)
                                        [ErrMsg].Timestamp = [col](4)
                                        [ErrMsg].WorkflowName = [col](5)
                                        gErrorList.Add([ErrMsg])
                                    End If
                                Next
                            End If
                        End If

                        ' The plugin name is cleared once the call returns. The error handler
                        ' clears it too.
                        gCommandPlugin = ""
                        Select Case [sCommand].ToUpper
                            Case "OUTLOOKRECEIVEMAIL"
                                ' For the two Outlook commands, a "1" in a fixed parameter slot
                                ' triggers WaitForOutlook with the parameter that follows it.
                                If [sData](16) = "1" Then WaitForOutlook([sData](17))
                            Case "OUTLOOKSENDMAIL"
                                If [sData](10) = "1" Then WaitForOutlook([sData](11))
                        End Select
                    Else
                        LogMessage(">>> ERROR: Plugin [" & [sCommand] & "] is not registered!", LogMessageEnum.eSystemError, True)
                    End If

                Else
                    ' Built-in commands are dispatched here. A name marked internal but not listed
                    ' falls to Case Else and is reported as an unknown plugin.
                    Select Case [sCommand].ToUpper
                        Case "ERRORACTION"
                            If [sData](1) = "CONTINUE" Then
                                gActiveWorkflow.OnError = False
                            Else
                                gActiveWorkflow.OnError = True
                            End If
                            ' Any value other than "CONTINUE" turns error actions on. The array
                            ' position of this ERRORACTION command is kept so its Data can be
                            ' parsed again when an error occurs.
                            gActiveWorkflow.OnErrorCommandIndex = [iCommand]
                            Call DoOnErrorSetting([sData], [sDataTranslated])
                        Case "SELECTCASE"
                            DoSelectCase([sData], [sDataTranslated])
                        Case "FORNEXT"
                            DoForNext([sData], [sDataTranslated])
                        Case "FOREACH"
                            DoForEach([sData], [sDataTranslated])
                        Case "FORKFILESCANNER", "FORKWORKFLOW"
                            DoForkWorkflow([sData](1), [sData](2))
                        Case "IFTHENELSE"
                            DoIfThenElse([sData], [sDataTranslated])
                        Case "ONCONDITION"
                            ' The result is kept in bLastCondition, which chooses between the T
                            ' and F connections at the next GetNextCommand call.
                            [bLastCondition] = DoOnCondition([sData])
                        Case "DOWHILE"
                            DoDoWhile([sDataTranslated])
                        Case "STOPDAEMON"
                            '   Trigger anhalten
                            If [sData](1) = "other" Then
                                DoStopDaemon([sData](2))
                            Else
                                DoStopDaemon(dInstance)
                            End If
                        Case "LOADCONFIG"
                            DoLoadConfig([sData](1))
                            ' LOADCONFIG ends the run at once. No End log is written and no
                            ' further connection is followed.
                            Exit Sub
                        Case "RESCHEDULE"
                            gActiveWorkflow.Reschedule = [sData](1)
                            ' RescheduleID stores the array position of the command, not its tag.
                            gActiveWorkflow.RescheduleID = [iCommand]
                        Case "RESTARTDAEMON"
                            '   Trigger neu starten
                            If [sData](1) = "other" Then
                                DoRestartDaemon([sData](2))
                            Else
                                DoRestartDaemon(dInstance)
                            End If
                        Case "COLLECTERRORS"
                            Call DoCollectErrors([sData])
                        Case "SETWORKFLOW"
                            Call DoSetWorkflow([sData], [sDataTranslated])
                        Case "LOGCONTROL"
                            Call DoLogControl([sData])
                        Case Else
                            '   Kommando nicht bekannt
                            [bPlugin] = False
                    End Select
                End If
                If [bPlugin] = False Then
                    LogMessage(">>> ERROR: Plugin [" & [sCommand] & "] is unknown or not registered!", LogMessageEnum.eSystemError, True)
                End If

                If gConfiguration.VerboseLogging AndAlso [sCommand].ToUpper <> "RESCHEDULE" Then
                    LogMessage("[End." & [sCommand] & "." & gCommandID & "]", LogMessageEnum.eNormal, gAutoLog)
                End If

                ' The error action runs only when ERRORACTION enabled it and the last plugin
                ' reported RunError. It reuses the stored ERRORACTION command's Data, parsed in
                ' the same ]|[ layout.
                If gActiveWorkflow.OnError And gOnError Then
                    gErrorID = gActiveWorkflow.Commands([iCommand]).iTag
                    LogMessage("[Start.ErrorAction]", LogMessageEnum.eNormal, gAutoLog)
                    WorkArea = Replace("]|[" & gActiveWorkflow.Commands(gActiveWorkflow.OnErrorCommandIndex).Data, PWIDENT, "")
                    [sDataTranslated] = Split(WorkArea, "]|[", -1, CompareMethod.Text)
                    [sData] = Split(modCommonDaemons.CommandInterpreter(WorkArea), "]|[", -1, CompareMethod.Text)
                    ReDim Preserve [sDataTranslated](MAXDATA)
                    ReDim Preserve [sData](MAXDATA)
                    DoOnError([sData], [sDataTranslated])
                    LogMessage("[End.ErrorAction]", LogMessageEnum.eNormal, gAutoLog)
                End If

                ' A StopOnError of 0 or less turns the threshold off. With StopOnError 3, the
                ' third counted error disables the workflow, and the abort check below then ends
                ' the run.
                If gActiveWorkflow.StopOnError > 0 Then
                    If gActiveWorkflow.ErrorCounter >= gActiveWorkflow.StopOnError Then
                        LogMessage(">>> There have been " & gActiveWorkflow.ErrorCounter.ToString & " errors in this worklow!", LogMessageEnum.eWarning, True)
                        LogMessage(">>> Error-threshold has been reached, workfow disabled!", LogMessageEnum.eNormal, True)
                        gActiveWorkflow.AbortCommands = True
                        gActiveWorkflow.Enabled = enumEnabled.eDisabled
                    End If
                End If

                ' This is checked after every executed command, so an abort set by a command, by
                ' the threshold, or through gRunning or gAbort stops the loop before the next
                ' step.
                If gActiveWorkflow.AbortCommands Or gRunning = False Or gAbort = True Then
                    LogMessage("ABORT: Workflow aborted", LogMessageEnum.eNormal, True)
                    Exit Sub
                End If

            End If

NextCommand:

            gActiveWorkflow.CommandIndex = GetNextCommand((gActiveWorkflow.CommandIndex), [bLastCondition])
            ' -1 from GetNextCommand is the normal end of the workflow.
            If gActiveWorkflow.CommandIndex = -1 Then Exit Do

        Loop

        Exit Sub

        ' **** ERROR HANDLER ****
ErrorHandler:
        ' Any runtime error ends the run. It is logged, and automatic crash recovery is triggered
        ' when the configuration enables it.
        LogMessage(">>> ERROR in RunCommands: " & Err.Description, LogMessageEnum.eError, True)
        gCommandPlugin = ""
        If gConfiguration.AutomaticCrashRecovery = True Then
            TriggerACR("*** MainEventLoop Error ***")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when reading the Name of gTriggers(triggerName) succeeds. If that lookup or
    ''' read raises an error, the handler returns False.
    ''' </summary>
    Private Function TriggerExists([triggerName] As String) As Boolean
        On Error GoTo errorHandler
        'check whether trigger has been erased from the collection
        Dim t As String = gTriggers([triggerName]).Name
        TriggerExists = True
        Exit Function
errorHandler:
        TriggerExists = False
        Exit Function
    End Function

End Module
