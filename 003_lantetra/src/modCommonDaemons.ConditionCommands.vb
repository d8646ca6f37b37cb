Option Strict Off
Option Explicit On

Imports System.ServiceProcess
Imports System.IO

Partial Module modCommonDaemons

    'Workflow whose commands are currently being run

    'Logs any errors to the daemon log

    'Used in allowing abort of daemon from GUI

    'Used for for...next conditionals

    'Used in the abort of a workflow or step

    'Turn on AutoLog Operations

    'FSTP Plugin collection

    '---------------------------------------------------------------------------
    'Name       :  DoIfThenElse
    'Purpose    :  Handles all If...Then...Else statements
    'Parameters :  Data     - parameters to operator
    '           :  orgData  - Data before andy replacements
    ' Returns   :  None
    '---------------------------------------------------------------------------
    Private Sub DoIfThenElse(ByVal Data() As String, ByVal orgData() As String)

        On Error GoTo SubCatch

        Dim ItsTrue As Boolean
        Dim op1 As String
        Dim op2 As String

        op1 = Data(1)
        op2 = Data(3)
        'Get result of conditional
        ItsTrue = False
        ' Data(16) "0" means a case-insensitive compare, so both operands are uppercased first;
        ' the same flag also goes to ExecuteOperator, and the logged operands are the uppercased
        ' ones.
        If Data(16) = "0" Then
            op1 = op1.ToUpper()
            op2 = op2.ToUpper()
        End If

        ItsTrue = ExecuteOperator(Data(2), op1, op2, Data(16), "")
        'Log the result of the conditional
        LogMessage("IfThenElse result is " & ItsTrue.ToString() & _
                   " (" & op1 & " {" & Data(2) & "} " & op2 & ")", _
                   LogMessageEnum.eNormal, gAutoLog)
        ' Cleared before each branch so that every If starts from no abort; CONTINUE returns with
        ' it still False and skips the branch's abort flag.
        gActiveWorkflow.AbortCommands = False
        If ItsTrue = True Then   'True
            ' The true branch reads Data(4) to Data(9) and the false branch reads Data(10) to
            ' Data(15); Data(6) and Data(12) are each branch's commands-only flag.
            Select Case Data(4)
                Case "WORKFLOW"
                    'Fork a workflow
                    DoForkWorkflow(Data(5), Data(6))
                Case "PLUGIN"
                    'Fork or run plugn based on ini entry
                    DoSetVarSub(Data(8), Data(7))
                Case "CONTINUE"
                    'Nothing more to do
                    Exit Sub
                Case "ABORT"
                    gActiveWorkflow.AbortCommands = True
            End Select
            If Data(9) = "1" Then
                'Abort workflow
                gActiveWorkflow.AbortCommands = True
            End If
        Else    'False
            Select Case Data(10)
                Case "WORKFLOW"
                    'Fork a workflow
                    DoForkWorkflow(Data(11), Data(12))
                Case "PLUGIN"
                    'Fork or run plugn based on ini entry
                    DoSetVarSub(Data(14), Data(13))
                Case "CONTINUE"
                    'Nothing more to do
                    Exit Sub
                Case "ABORT"
                    gActiveWorkflow.AbortCommands = True
            End Select
            If Data(15) = "1" Then
                'Abort workflow
                gActiveWorkflow.AbortCommands = True
            End If
        End If
        Exit Sub

' Any error here, including a Data array too short for the indices above, is logged and the
' statement ends without running either branch.
SubCatch:
        LogMessage(">>> ERROR in IfThenElse: " & Err.Description, _
                   LogMessageEnum.eError, True)
    End Sub

    '---------------------------------------------------------------------------
    'Name       :  WindowExists
    'Purpose    :  Checks to see if passed window name exists on desktop
    'Parameters :  Window   - Window to check for
    ' Returns   :  True - Window found, False - Window not found
    '---------------------------------------------------------------------------
    Private Function WindowExists(ByVal Window As String) As Boolean
        On Error GoTo FuncCatch

        Dim Result As Long

        'Check for Window that is open
        Result = FindWindow(vbNullString, Window)
        If IsWindow(CInt(Result)) = 0 Then
            'Window not found
            Return False
        Else
            'Window found
            Return True
        End If

FuncCatch:
        LogMessage(">>> ERROR in WindowExists " & Err.Description, _
                   LogMessageEnum.eError, True)
        Return False
    End Function

    '---------------------------------------------------------------------------
    'Name:        IsServiceRunning
    'Purpose:     Determine if given service is started or not
    'Parameters:  strName - Service name
    '             strServer - Server where service is (Default=Local)
    'Returns:     True - Service is Running
    '             False - Service is not running
    '---------------------------------------------------------------------------
    Friend Function IsServiceRunning(ByVal strName As String, _
                                     Optional ByVal strServer As String = ".") As Boolean

        ' Any exception, such as an unknown service, an unreachable server or denied access, gives
        ' False, so False does not only mean stopped.
        Try
            Using svCtrl As New ServiceController()
            svCtrl.MachineName = strServer
            svCtrl.ServiceName = strName
            Select Case svCtrl.Status
                ' Only Running counts; pending states such as StartPending return False.
                Case ServiceControllerStatus.Running
                    Return True
                Case Else
                    Return False
            End Select
            End Using
        Catch ex As Exception
            Return False
        End Try

    End Function

    '---------------------------------------------------------------------------
    'Name:       FileContainsString
    'Purpose:    Determine if given file contains the passed string
    'Parameters: FileName   - File to check
    '            FindString - Search string
    '            CaseSense  - Turn case sensitivity on or off
    'Returns:    True - File contains the string
    '            False - File does not contain the string
    '---------------------------------------------------------------------------
    Private Function FileContainsString(ByVal FileName As String, _
                                        ByVal FindString As String, _
                                        ByVal CaseSense As String) As Boolean
        On Error GoTo FuncCatch

        Dim strLine As String
        Dim Lines() As String

        ' A missing file gives False without a log entry.
        If Not File.Exists(FileName) Then
            Return False
        End If
        ' Lines are matched one at a time, so a search string that spans a line break never
        ' matches.
        Lines = File.ReadAllLines(FileName)

        ' An empty FindString matches the first line, so any file with at least one line gives
        ' True; an empty file gives False.
        For Each strLine In Lines
            If CaseSense = "0" Then
                If strLine.ToUpper().Contains(FindString.ToUpper()) Then
                    Return True
                End If
            Else
                If InStr(1, strLine, FindString) > 0 Then
                    Return True
                End If
            End If

        Next

        ' Ending the loop without a hit returns the default False.
        Exit Function

FuncCatch:
        LogMessage(">>> ERROR in FileContainsString: " & Err.Description, LogMessageEnum.eError, True)
        Return False

    End Function

    '---------------------------------------------------------------------------
    'Name:       IsProcesRunning
    'Purpose:    Check if process is running
    'Parameters: strProcesName - name of process to check (without ".exe")
    ' Returns:   True - running, False - not running
    ' Comment:   Check in Task Manager the name of the service, MSACCESS or WINWORD
    '---------------------------------------------------------------------------
    Private Function IsProcesRunning(ByVal strProcesName As String) As Boolean
        On Error GoTo FuncCatch

        Dim MyProcceses As System.Diagnostics.Process()

        ' Processes are looked up by name on the local machine; one or more instances gives True.
        MyProcceses = System.Diagnostics.Process.GetProcessesByName(strProcesName)

        If Not MyProcceses.Count = 0 Then
            Return True
        End If
        Return False

FuncCatch:
        LogMessage(">>> ERROR in IsProcesRunning: " & Err.Description, _
                   LogMessageEnum.eError, True)
        Return False
    End Function


    '---------------------------------------------------------------------------
    'Name       :  DoForNext
    'Purpose    :  Handles all ForNext statements
    'Parameters :  Data     - parameters to operator
    '            :  orgData  - Data before andy replacements
    ' Returns   :  None
    '---------------------------------------------------------------------------
    Private Sub DoForNext(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo SubCatch

        Dim Current As Integer
        Dim FNFrom As Integer
        Dim FNTo As Integer
        Dim FNStep As Integer
        Dim CurrVal As String

        CurrVal = ""
        ' Val gives 0 for non-numeric text, and CInt rounds to the nearest even value, e.g. "2.5"
        ' gives 2 and "3.5" gives 4.
        FNFrom = CInt(Val(Data(1)))
        FNTo = CInt(Val(Data(2)))
        ' An empty or zero step defaults to 1; with From 1, To 5 and Step 2 the loop runs for 1, 3 and 5.
        If Data(3).Length = 0 OrElse CInt(Val(Data(3))) = 0 Then
            FNStep = 1
        Else
            FNStep = CInt(Val(Data(3)))
        End If
        For Current = FNFrom To FNTo Step FNStep
            LogMessage("ForNext" & _
                        " from:" & FNFrom.ToString() & _
                        " to:" & FNTo.ToString() & _
                        " step:" & FNStep.ToString() & _
                        ", current:" & Current.ToString() & " .....", _
                        LogMessageEnum.eNormal, gAutoLog)
            CurrVal = Current.ToString()
            'Set userVariable if desired
            If orgData(9) = "<ForNextValue>" Then
                gForNextValue = CurrVal
            Else
                SetUserVar(orgData(9), CurrVal)
            End If

            Select Case Data(4)
                Case "WORKFLOW"
                    'Fork a workflow
                    DoForkWorkflow(Data(5), Data(6))
                Case "PLUGIN"
                    'Fork or run plugn based on ini entry
                    DoSetVarSub(orgData(8), orgData(7))
            End Select

            'Reload the command
            FNFrom = CInt(Val(CommandInterpreter(orgData(1))))
            FNTo = CInt(Val(CommandInterpreter(orgData(2))))
            If Data(3).Length = 0 Then
                FNStep = 1
            Else
                FNStep = CInt(Val(CommandInterpreter(orgData(3))))
            End If
            ' Abort is checked after each pass, so a started pass always finishes its workflow or
            ' plugin first.
            If gActiveWorkflow.AbortCommands Or gRunning = False Or gAbort = True Then
                Exit Sub
            End If

        Next


        Exit Sub

SubCatch:
        LogMessage(">>> ERROR in ForNext: " & Err.Description, _
                   LogMessageEnum.eError, True)
    End Sub
    ''' <summary>
    ''' Only logs the configured error action when AutoLog is on; gOnError is reset to False either
    ''' way.
    ''' </summary>
    Private Sub DoOnErrorSetting(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo SubCatch

        'Default to do not log error processing
        gOnError = False

        If gAutoLog = False Then
            Exit Sub
        End If

        If Data(1) = "WORKFLOW" Then _
            LogMessage("Action: Run Workflow [" & Data(2) & "]", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "PLUGIN" Then _
            LogMessage("Action: Run Plugin [" & Data(4) & "]", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "ABORT" Then _
            LogMessage("Action: Abort", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "ABORTTREE" Then _
            LogMessage("Action: Abort-Tree", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "STOP" Then _
            LogMessage("Action: Stop Daemon", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "STOPWORKFLOW" Then _
            LogMessage("Action: Stop Workflow", _
                       LogMessageEnum.eNormal, gAutoLog)

        If Data(1) = "CONTINUE" Then _
            LogMessage("Action: Continue On Error", _
                       LogMessageEnum.eNormal, gAutoLog)

        ' The post-action in Data(6) is logged only for actions that do not themselves end or skip
        ' the error handling.
        If Data(1) <> "ABORT" And _
            Data(1) <> "ABORTTREE" And _
            Data(1) <> "CONTINUE" Then


            Select Case Data(6)
                Case "RESUME"
                    LogMessage("Post-action: Resume", _
                               LogMessageEnum.eNormal, gAutoLog)
                Case "ABORT"
                    LogMessage("Post-action: Abort", _
                               LogMessageEnum.eNormal, gAutoLog)
                Case "ABORTALL"
                    LogMessage("Post-action: Abort-Tree", _
                               LogMessageEnum.eNormal, gAutoLog)
                Case "DISABLE"
                    LogMessage("Post-action: Disable", _
                               LogMessageEnum.eNormal, gAutoLog)
            End Select
        End If

        Exit Sub

SubCatch:
        LogMessage(">>> ERROR in ErrorActionSetting: " & Err.Description, _
                   LogMessageEnum.eError, True)

    End Sub

    '---------------------------------------------------------------------------
    'Name:        SetUserVar
    'Purpose:     Sets the value of the specified user variable. This takes
    '             user variables that are/were passed as commandline parameters
    '             stored in memory and updates their value in the relevnet
    '             collection object in memory.
    'Parameters:  VarName - Key name of the variable to set
    '             varData - Value of data to set variable to
    'Returns:     None
    '---------------------------------------------------------------------------
    Friend Sub SetUserVar(ByVal VarName As String, _
                        ByVal varData As String)

        On Error GoTo SubCatch

        'Trim off the delimiting '%' percent chars
        VarName = VarName.Substring(1, VarName.Length - 2)
        ' Local variables are checked first, so a name defined both locally and shared always
        ' updates the local one.
        If IsLocalUserVar(VarName) Then
            If gVariables(VarName).varReadOnly Then
                LogMessage(">>> Write to read-only variable <" & VarName & _
                           "> blocked!", LogMessageEnum.eWarning, True)
            Else
                gVariables(VarName).varValue = varData
            End If
        ElseIf IsSharedUserVar(VarName) Then
            If gVariablesShared(VarName).varReadOnly Then
                LogMessage(">>> Write to read-only variable <" & VarName & _
                           "> blocked!", LogMessageEnum.eWarning, True)
            Else
                gVariablesShared(VarName).varValue = varData
            End If
        Else
            ' An unknown name takes the same warning path as a runtime error, so both are logged
            ' as an undefined variable.
            GoTo SubCatch
        End If
        Exit Sub

SubCatch:
        LogMessage(">>> WARNING: Undefined variable: " & VarName, _
                     LogMessageEnum.eWarning, True)
    End Sub

    '---------------------------------------------------------------------------
    'Name:       IsValidCommand
    'Purpose:    Check if command is valid FSTP command or plugin
    'Parameters: strCommand - Name of plugin to run or FSTP command
    'Returns:    True - Valid command
    '            False - Invalid command
    '---------------------------------------------------------------------------
    Private Function IsValidCommand(ByVal strCommand As String) As Boolean

        On Error GoTo Invalid

        Dim strPluginCommand As String

        ' The lookup raises for an unknown key, which the handler turns into False; only names in
        ' gPlugins count as valid.
        strPluginCommand = gPlugins.Item(strCommand).Command

        Return True

Invalid:

        Return False

    End Function

    '---------------------------------------------------------------------------
    'Name:       IsLocalUserVar
    'Purpose:    Checks if variable used in Set is user var or plugin
    'Parameters: VarName - Name of variable or plugin to check
    'Returns:    True - var is user, False - var is plugin
    'Change history:
    '   Find 5: Added SharedUserVar
    '---------------------------------------------------------------------------
    Private Function IsLocalUserVar(ByVal VarName As String) As Boolean

        On Error GoTo IsUserVarErr

        'If Err 438 then not user var
        gVariables(VarName).varValue = gVariables(VarName).varValue
        Return True

IsUserVarErr:
        Return False

    End Function
    '---------------------------------------------------------------------------
    'Name:       IsSharedUserVar
    'Purpose:    Checks if variable used in Set is shared user var or plugin
    'Parameters: VarName - Name of variable or plugin to check
    'Returns:    True - var is user, False - var is plugin
    'Change history:
    '   Find 5: Added SharedUserVar 
    '   Find 6: Changed localVar 
    '---------------------------------------------------------------------------
    Private Function IsSharedUserVar(ByVal VarName As String) As Boolean

        On Error GoTo IsUserVarErr

        'If Err 438 then not user var
        gVariablesShared(VarName).varValue = gVariablesShared(VarName).varValue
        Return True

IsUserVarErr:
        Return False

    End Function

    ''' <summary>
    ''' Each of the seven cases takes four slots from Data(2): value, action, and two arguments;
    ''' case 3 (CaseIndex 2) uses Data(10) to Data(13). Data(30) is the case-sensitivity flag and
    ''' Data(31) to Data(33) the Case Else.
    ''' </summary>
    Private Sub DoSelectCase(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo SubCatch

        Dim CaseIndex As Integer
        Dim Hit As Boolean
        Dim op1 As String
        Dim op2 As String

        'See if we are doing a case insensitive selectcase
        If Data(30) = "0" Then
            LogMessage("Case-sensitive match is OFF", LogMessageEnum.eNormal, gAutoLog)
        Else
            LogMessage("Case-sensitive match is ON", LogMessageEnum.eNormal, gAutoLog)
        End If

        CaseIndex = 0
        Hit = False
        Do
            ' A case with an empty value is skipped.
            If Data(CaseIndex * 4 + 2).Length > 0 Then

                If Data(30) = "0" Then
                    'A case insensitive selectcase, so set %param% and %case%
                    ' to uppercase
                    op1 = Data(1).ToUpper()
                    op2 = Data(CaseIndex * 4 + 2).ToUpper()
                Else
                    'Normal case sentitive match
                    op1 = Data(1)
                    op2 = Data(CaseIndex * 4 + 2)
                End If

                ' Every matching case runs, not only the first; the loop stops early only on abort
                ' or stop.
                If op1 = op2 Then
                    LogMessage("SelectCase [" & Data(1) & _
                                "] [" & Data(CaseIndex * 4 + 2) & "]", _
                               LogMessageEnum.eNormal, gAutoLog)

                    LogMessage("  -> Execute    : [Case" & _
                               (CaseIndex + 1).ToString & "]", _
                               LogMessageEnum.eNormal, gAutoLog)
                    Hit = True
                    ' An action of length 7 is PLUGIN plus one flag character, and a trailing "1"
                    ' requests an abort after the command runs.
                    If Microsoft.VisualBasic.Left(Data(CaseIndex * 4 + 3), 6) = "PLUGIN" Then
                        If (Data(CaseIndex * 4 + 3).Length) = 7 Then
                            If Microsoft.VisualBasic.Right(Data(CaseIndex * 4 + 3), 1) = "1" Then
                                gActiveWorkflow.AbortCommands = True
                            End If
                        End If
                        DoSetVarSub(orgData(CaseIndex * 4 + 4), orgData(CaseIndex * 4 + 5))
                    Else
                        ' Any non-PLUGIN action runs as a workflow; only a nine-character action
                        ' has its last character read as the abort flag.
                        If Data(CaseIndex * 4 + 3).Length = 9 Then
                            If Microsoft.VisualBasic.Right(Data(CaseIndex * 4 + 3), 1) = "1" Then
                                gActiveWorkflow.AbortCommands = True
                            End If
                        End If
                        DoForkWorkflow(Data(CaseIndex * 4 + 4), Data(CaseIndex * 4 + 5))
                    End If

                End If
            End If
            If gActiveWorkflow.AbortCommands Or gRunning = False Or gAbort = True Then
                Exit Do
            End If
            CaseIndex = CaseIndex + 1
        Loop Until CaseIndex > 6

        ' Case Else runs only when no case matched and it is not set to DISABLED.
        If Hit = False Then
            If Data(31) <> "DISABLED" Then
                LogMessage("SelectCase [" & Data(1) & "]", _
                           LogMessageEnum.eNormal, gAutoLog)
                LogMessage("  -> Execute    : Case Else", _
                           LogMessageEnum.eNormal, gAutoLog)
                Hit = True
                If Microsoft.VisualBasic.Left(Data(31), 6) = "PLUGIN" Then
                    If (Data(31).Length) = 7 Then
                        If Microsoft.VisualBasic.Right(Data(31), 1) = "1" Then
                            gActiveWorkflow.AbortCommands = True
                        End If
                    End If
                    DoSetVarSub(orgData(32), orgData(33))
                Else
                    If Data(31).Length = 9 Then
                        If Microsoft.VisualBasic.Right(Data(31), 1) = "1" Then
                            gActiveWorkflow.AbortCommands = True
                        End If
                    End If
                    DoForkWorkflow(Data(32), Data(33))
                End If
            End If
        End If
        If Hit = False Then
            LogMessage("SelectCase did not find a match for [" & _
                        Data(1) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If
        Exit Sub

SubCatch:
        LogMessage(">>> ERROR in SelectCase: " & Err.Description, _
                   LogMessageEnum.eError, True)
    End Sub

End Module
