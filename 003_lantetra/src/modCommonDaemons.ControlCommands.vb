' Carries out control commands whose parameters arrive as a string array, each value at a fixed
' position: switching log targets, collecting and exporting errors, restarting a daemon, changing
' the configuration, and the DO WHILE, ON CONDITION and FOR EACH flow commands. The flow commands
' use ExecuteOperator to test a condition and then run their body through DoForkWorkflow or
' DoSetVarSub. The loops share the flags gRunning and gAbort and the active workflow's
' AbortCommands, and they stop when any of them is set, so a restart or configuration change ends
' a running loop. Each routine catches its own errors with On Error and logs them instead of
' passing them to the caller.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Partial Module modCommonDaemons

    'Logcontrol-Command
    Private Sub DoLogControl(ByVal Data() As String)
        On Error GoTo ErrHandler

        ' Each of the three positions is checked on its own, and any other value leaves that
        ' setting as it is. An array shorter than four entries reaches the handler only after the
        ' earlier settings have already been applied.
        Select Case Data(1)
            Case "DISK0" 'disable disk logging
                gConfiguration.EnableLogging = False
                LogMessage("Disk-Logging Disabled", LogMessageEnum.eNormal, gAutoLog)
            Case "DISK1" 'enable disk logging
                gConfiguration.EnableLogging = True
                LogMessage("Disk-Logging Enabled", LogMessageEnum.eNormal, gAutoLog)
        End Select
        Select Case Data(2)
            Case "AUTOLOG0" 'disable plugin-internal logging
                LogMessage("Plugin Internal Logging Disabled", LogMessageEnum.eNormal, gAutoLog)
                gConfiguration.AutoLogInternal = False
            Case "AUTOLOG1" 'enable plugin-internal logging
                LogMessage("Plugin Internal Logging Enabled", LogMessageEnum.eNormal, gAutoLog)
                gConfiguration.AutoLogInternal = True
        End Select
        Select Case Data(3)
            Case "LOGDB0" 'disable database logging
                LogMessage("Logging to Database Disabled", LogMessageEnum.eNormal, gAutoLog)
                gConfiguration.Log2Database = False
                CloseLogDB()
            Case "LOGDB1" 'enable database logging
                LogMessage("Logging to Database Enabled", LogMessageEnum.eNormal, gAutoLog)
                ' The flag takes the result of opening the database, so a failed open leaves
                ' database logging switched off.
                gConfiguration.Log2Database = OpenLogDatabase()
                If gConfiguration.Log2Database = False Then
                    LogMessage("Logging Database could not be opened! Logging to Database disabled!", LogMessageEnum.eError, True)
                End If
        End Select
        Exit Sub
ErrHandler:
        LogMessage(">>> ERROR in LogControl: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    'CollectErrors-command
    Private Sub DoCollectErrors(ByVal Data() As String)
        On Error GoTo ErrHandler

        Dim File As StreamWriter
        Dim i As Integer
        Select Case Data(1)
            Case "START" 'begin saving of errors
                ' START and STOP only log a notice when the flag is already in the requested
                ' state, so repeating them does no harm.
                If gSaveErrors = False Then
                    gSaveErrors = True
                    LogMessage("Collect Errors started", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage("Collect Errors already started", LogMessageEnum.eNormal, gAutoLog)
                End If
            Case "STOP" 'stop saving of errors
                If gSaveErrors = True Then
                    gSaveErrors = False
                    LogMessage("Collect Errors stopped", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage("Collect Errors already stopped", LogMessageEnum.eNormal, gAutoLog)
                End If
            Case "CLEAR" 'clear all errors in the list
                gErrorCounter = 0
                ' A new empty Collection replaces the old one, and the counter goes back to zero
                ' with it.
                gErrorList = New Collection
                LogMessage("All errors cleared", LogMessageEnum.eNormal, gAutoLog)
            Case "EXPORT" 'export the collected errors
                If gErrorList.Count > 0 Then
                    LogMessage("Exporting ErrorList to [" & Data(2) & "].....", LogMessageEnum.eNormal, gAutoLog)
                    ' The file at Data(2) is opened for appending, so repeated exports add to the
                    ' end of an existing file. It is written with the system's default ANSI
                    ' encoding.
                    File = New StreamWriter(Data(2), True, System.Text.Encoding.Default)
                    ' VB Collections are 1-based, so the loop runs from 1 to Count. The six fields
                    ' of each line are joined with Data(4); with ";" a line reads
                    ' ErrorID;Timestamp;WorkflowName;Command;ErrorMessage;Logfile.
                    For i = 1 To gErrorList.Count
                        File.WriteLine(gErrorList.Item(i).ErrorID & Data(4) & gErrorList.Item(i).Timestamp & Data(4) & gErrorList.Item(i).WorkflowName & Data(4) & gErrorList.Item(i).Command & Data(4) & gErrorList.Item(i).ErrorMessage & Data(4) & gErrorList.Item(i).Logfile)
                    Next i
                    File.Close()
                    LogMessage("Errorlist-export complete (" & gErrorList.Count.ToString & " error(s) exported)", LogMessageEnum.eNormal, gAutoLog)
                Else
                    LogMessage("No errors collected", LogMessageEnum.eNormal, gAutoLog)
                End If
                ' Clearing after the export is requested by Data(3) = "1" and happens even when
                ' nothing was collected. It is only reached when the export did not raise, so a
                ' failed write keeps the list.
                If Data(3) = "1" Then
                    gErrorCounter = 0
                    gErrorList = New Collection
                    LogMessage("All errors cleared", LogMessageEnum.eNormal, gAutoLog)
                End If
        End Select
        Exit Sub
ErrHandler:
        LogMessage(">>> ERROR in CollectErrors: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    'Restart daemon
    Friend Sub DoRestartDaemon(ByVal DaemonIndex As String)
        On Error GoTo ErrHandler

        ' When DaemonIndex equals dInstance, the command restarts this daemon itself, and only
        ' then are the loop flags set below.
        If DaemonIndex = dInstance Then
            LogMessage("Restarting daemon.....", LogMessageEnum.eNormal, gAutoLog)
        Else
            LogMessage("Restarting daemon#" & DaemonIndex & ".....", LogMessageEnum.eNormal, gAutoLog)
        End If
        ' Utilities.exe in the startup directory receives "-restart " followed by the service name
        ' with DaemonIndex appended directly, with no separator.
        System.Diagnostics.Process.Start(IO.Path.Combine(gInfo.StartupDir, "Utilities.exe"), "-restart " & gInfo.ServiceName & DaemonIndex)
        ' Set only after the helper process started and only when it restarts this daemon; both flags
        ' make the loops in this module stop. Another daemon's restart leaves this one running. If
        ' Process.Start raises, the handler runs and the flags stay unchanged.
        If DaemonIndex = dInstance Then
            gAbort = True
            gRunning = False
        End If
        Exit Sub
ErrHandler:
        LogMessage(">>> ERROR in RestartDaemon: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Set only by DoLoadConfig. As it is Private, the request is seen only by code in this module,
    ''' and it stays set until that code acts on it.
    ''' </summary>
    Private gLoadConfig As Boolean = False

    'Load another daemon-configuration
    Private Sub DoLoadConfig(ByVal ConfigFile As String)
        On Error GoTo ErrHandler

        ' A missing file only produces a warning: gInifile and gRunning stay unchanged and the
        ' daemon keeps its current configuration.
        If File.Exists(ConfigFile) = False Then
            LogMessage(">>> WARNING in LoadConfig: Configuration-file [" & ConfigFile & "] not found!", LogMessageEnum.eWarning, gAutoLog)
            Exit Sub
        End If

        'set configfilename
        gInifile = ConfigFile
        LogMessage("Loading configuration-file [" & ConfigFile & "]", LogMessageEnum.eNormal, gAutoLog)

        'kill the the MainEventLoop
        gRunning = False
        ' This command runs inside the main event loop, which can only stop once it returns: the
        ' loop loads the new configuration itself when it has stopped (RunMainEventLoop).
        gLoadConfig = True
        Exit Sub
ErrHandler:
        LogMessage(">>> ERROR in LoadConfig: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    'dowhile-command
    Private Sub DoDoWhile(ByVal Data() As String)
        On Error GoTo ErrHandler

        ' blnResult starts as True so the loop is entered, and the condition is first evaluated at
        ' the top of the first pass.
        Dim blnResult As Boolean = False
        Dim ActiveWF As clsWorkflow = gActiveWorkflow
        Dim Value As String = ""
        Dim Value2 As String = ""
        Dim Message As String
        ' Result records whether the body ran at least once, which decides the "Result is False"
        ' message after the loop.
        Dim Result As Boolean = False

        blnResult = True
        Do While blnResult And gRunning

            ' Both operands go through CommandInterpreter again on every pass, so variables
            ' changed by the body take effect on the next test.
            Value = CommandInterpreter(Data(1))
            Value2 = CommandInterpreter(Data(4))

            ' Data(3) "0" uppercases both values, making text comparisons ignore case;
            ' ExecuteOperator receives Data(3) as strCS.
            If Data(3) = "0" Then
                'if case-senstive-flag is not set convert strings to uppercase
                Value = Value.ToUpper
                Value2 = Value2.ToUpper
            End If

            'execute operator
            blnResult = ExecuteOperator(Data(2), Value, Value2, Data(3), Data(10))

            'check for invert-flag
            If Data(7) = "1" Then
                ' Data(7) = "1" inverts the test, turning the loop into "while NOT condition", for
                ' example while NOT rsEOF.
                blnResult = Not (blnResult)
            End If

            If blnResult = True Then
                Result = True
                ' Data(8) selects the body. Data(5) and Data(6) go to DoForkWorkflow, while
                ' Data(9) and Data(11) go to DoSetVarSub. Any other value runs no body, but the
                ' loop still repeats while the condition holds.
                If Data(8) = "WORKFLOW" Then
                    Message = "Running Workflow (" & Data(5) & ") while "
                    If Data(7) = "1" Then
                        Message = Message & "NOT "
                    End If
                    Message = Message & "[" & Value & "] {" & Data(2) & "}"
                    If Value2 <> "" Then
                        Message = Message & " [" & Value2 & "]"
                    End If
                    LogMessage(Message, LogMessageEnum.eNormal, gAutoLog)
                    DoForkWorkflow(Data(5), Data(6))
                ElseIf Data(8) = "PLUGIN" Then
                    Message = "Running Plugin (" & Data(11) & ") while "
                    If Data(7) = "1" Then
                        Message = Message & "NOT "
                    End If
                    Message = Message & "[" & Value & "] {" & Data(2) & "}"
                    If Value2 <> "" Then
                        Message = Message & " [" & Value2 & "]"
                    End If
                    LogMessage(Message, LogMessageEnum.eNormal, gAutoLog)
                    DoSetVarSub(Data(9), Data(11))
                End If
            End If

            ' Abort is checked after the body, so a body that sets AbortCommands, gAbort or clears
            ' gRunning ends the loop before the recordset moves.
            If ActiveWF.AbortCommands = True Or gRunning = False Or gAbort = True Then Exit Do
            'if Operator was rsEOF and MoveNext is set: move to the next record of the recordset (DO WHILE rsEOF DB1)
            If Data(2) = "rsEOF" And Data(10) = "1" Then
                ' The recordset is looked up under Value, the interpreted operand. When Data(3) is
                ' "0" this key has already been uppercased.
                gDatabase.Item(Value).MoveNext()
            End If
        Loop

        ' This message is logged only when the condition was false on the very first test.
        If Result = False Then
            Message = "Result is False: "
            If Data(7) = "1" Then
                Message = Message & "NOT "
            End If
            Message = Message & "[" & Value & "] {" & Data(2) & "}"
            If Value2 <> "" Then
                Message = Message & " [" & Value2 & "]"
            End If
            LogMessage(Message, LogMessageEnum.eNormal, gAutoLog)
        End If

        Exit Sub
ErrHandler:
        ' An error in any pass leaves the loop at once, and the remaining passes are skipped.
        LogMessage(">>> ERROR in DoWhile: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    'oncondition-command
    Private Function DoOnCondition(ByVal Data() As String) As Boolean
        On Error GoTo ErrHandler

        Dim Result As Boolean = False
        Dim Value As String
        Dim Value2 As String

        ' Unlike DoDoWhile, the operands are used as given, without CommandInterpreter. An empty
        ' strMoveNext is passed, so rsEOF never moves the recordset here.
        Value = Data(1)
        Value2 = Data(3)
        If Data(4) = "0" Then
            'if case-senstive-flag is not set convert strings to uppercase
            Value = Value.ToUpper
            Value2 = Value2.ToUpper
        End If

        Result = ExecuteOperator(Data(2), Value, Value2, Data(4), "")
        LogMessage("OnCondition result is " & Result.ToString & " (" & Value & " {" & Data(2) & "} " & Value2 & ")", LogMessageEnum.eNormal, gAutoLog)

        Return Result
' After logging, the function ends without Return, so the caller receives the default value False.
ErrHandler:
        LogMessage(">>> ERROR in OnCondition: " & Err.Description, LogMessageEnum.eError, True)
    End Function

    'execute If-Then-Else-Operator
    Private Function ExecuteOperator(ByVal strOperator As String, ByVal strValue1 As String, ByVal strValue2 As String, ByVal strCS As String, ByVal strMoveNext As String) As Boolean
        On Error GoTo ErrHandler

        Dim arrValues() As String
        Dim RegExpOptions As System.Text.RegularExpressions.RegexOptions

        ' An operator name that matches no case, or a case that does not return True, falls
        ' through to Return False.
        Select Case strOperator
            Case "Equals"
                ' Val reads only a leading number and gives 0 for text, so Val("12abc") = 12 and
                ' "abc" Equals "0" is True.
                If Val(strValue1) = Val(strValue2) Then Return True
            Case "EqualsString"
                ' The String variants compare text directly. Any case-insensitivity comes from the
                ' caller uppercasing both operands when the flag is "0".
                If strValue1 = strValue2 Then Return True
            Case "NotEquals"
                If Val(strValue1) <> Val(strValue2) Then Return True
            Case "NotEqualsString"
                If strValue1 <> strValue2 Then Return True
            Case "LessThen"
                If Val(strValue1) < Val(strValue2) Then Return True
            Case "LessThenString"
                If strValue1 < strValue2 Then Return True
            Case "GreaterThen"
                If Val(strValue1) > Val(strValue2) Then Return True
            Case "GreaterThenString"
                If strValue1 > strValue2 Then Return True
            Case "LessEquals"
                If Val(strValue1) <= Val(strValue2) Then Return True
            Case "LessEqualsString"
                If strValue1 <= strValue2 Then Return True
            Case "GreaterEquals"
                If Val(strValue1) >= Val(strValue2) Then Return True
            Case "GreaterEqualsString"
                If strValue1 >= strValue2 Then Return True
            Case "ContainsString"
                ' With strCS "0" both values are already uppercase, and String.Contains compares
                ' them character for character. Any other flag value uses InStr, whose result is
                ' 1-based, so 0 means not found.
                If strCS = "0" Then
                    Return strValue1.Contains(strValue2)
                Else
                    If InStr(1, strValue1, strValue2) <> 0 Then Return True
                End If
            Case "FileExists"
                ' An empty path skips the check and returns False through the final Return.
                If strValue1 <> "" Then Return File.Exists(strValue1)
            Case "DirectoryExists"
                If strValue1 <> "" Then Return Directory.Exists(strValue1)
            Case "FileContainsString"
                Return FileContainsString(strValue1, strValue2, strCS)
            Case "ProcesRunning"
                Return IsProcesRunning(strValue1)
            Case "ServiceRunning"
                Return IsServiceRunning(strValue1, ".")
            Case "IsEven"
                ' Val returns a Double, so 3.5 Mod 2 = 1.5 and is neither even nor odd. Math.Abs
                ' makes a negative number such as -3 count as odd, since -3 Mod 2 = -1.
                If Val(strValue1) Mod 2 = 0 Then Return True
            Case "IsOdd"
                If Math.Abs(Val(strValue1) Mod 2) = 1 Then Return True
            Case "WindowExists"
                Return WindowExists(strValue1)
            Case "SubString"
                'extract substring from string (Value1: string [startpos,length] )
                arrValues = strValue1.Split(","c)
                If arrValues.Length = 3 Then
                    If strValue2 = arrValues(0).Substring(CInt(arrValues(1)) - 1, CInt(arrValues(2))) Then
                        Return True
                    End If
                End If
            Case "Left"
                'get substring from and of a string (Value1: string,length)
                arrValues = strValue1.Split(","c)
                If arrValues.Length = 2 Then
                    ' For "Hello,2" Left gives "He", which must equal strValue2. Without exactly
                    ' one comma the result is False.
                    If strValue2 = Left(arrValues(0), CInt(arrValues(1))) Then
                        Return True
                    End If
                End If
            Case "Right"
                'get substring from and of a string (Value1: string,length)
                arrValues = strValue1.Split(","c)
                If arrValues.Length = 2 Then
                    ' For "Hello,3" Right gives "llo", which is compared with strValue2.
                    If strValue2 = Right(arrValues(0), CInt(arrValues(1))) Then
                        Return True
                    End If
                End If
            Case "RegExpTest"
                'test a regexp match of a string (Value1: string,regular expression,options)
                arrValues = strValue1.Split(","c)
                RegExpOptions = RegexOptions.None
                ' Options are honoured only for exactly three parts, and only "I" or "i" enables
                ' IgnoreCase. "text,pattern" with no third part returns False, and a pattern
                ' cannot contain a comma.
                If arrValues.Length = 3 AndAlso arrValues(2).ToUpper = "I" Then RegExpOptions = RegexOptions.IgnoreCase
                If arrValues.Length = 3 Then
                    Return Regex.IsMatch(arrValues(0), arrValues(1), RegExpOptions)
                End If
            Case "TimeBefore"
                'checks if time1 is before time2
                If DateDiff(DateInterval.Second, CDate(strValue1), CDate(strValue2)) > 0 Then Return True
            Case "TimeAfter"
                'checks if time1 is after time2
                If DateDiff(DateInterval.Second, CDate(strValue1), CDate(strValue2)) < 0 Then Return True
            Case "DateBefore"
                'checks if date1 is before date2
                If DateDiff(DateInterval.Day, CDate(strValue1), CDate(strValue2)) > 0 Then Return True
            Case "DateAfter"
                'checks if date1 is after date2
                If DateDiff(DateInterval.Day, CDate(strValue1), CDate(strValue2)) < 0 Then Return True
            Case "rsEOF"
                'checks if a recordset is at the end
                strValue2 = Nothing
                ' strValue1 is the key of an entry in gDatabase. This case only reads the
                ' end-of-records state, and advancing the recordset is left to DoDoWhile.
                Return CBool(gDatabase.Item(strValue1).isEOF)
        End Select

        Return False
ErrHandler:
        LogMessage(">>> ERROR in ExecuteOperator: " & Err.Description, LogMessageEnum.eError, True)
    End Function

    'foreach-Command
    Private Sub DoForEach(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHandler

        Dim Value As String = ""
        Dim File As StreamReader
        Dim i As Integer

        ' Data(6) chooses the source of values. Any value other than "file" or "string" does
        ' nothing.
        Select Case Data(6)
            Case "file" 'iterate through all lines of a file
                LogMessage("Executing For Each Line In [" & Data(7) & "]", LogMessageEnum.eNormal, gAutoLog)

                File = New StreamReader(Data(7), System.Text.Encoding.Default)
                Do While File.Peek() <> -1
                    Value = File.ReadLine()
                    ' The target variable name and the plugin arguments are read from orgData
                    ' rather than Data. "<ForEachValue>" writes the shared gForEachValue, and any
                    ' other name is set as a user variable.
                    If orgData(13) = "<ForEachValue>" Then
                        gForEachValue = Value
                    Else
                        SetUserVar(orgData(13), Value)
                    End If

                    ' Data(8) = "1" skips the body for empty lines, although the variable is still
                    ' assigned. A value that is neither "0" nor "1" skips the body for every line.
                    If Data(8) = "0" Or (Data(8) = "1" And Value <> "") Then
                        LogMessage("  -> ForEachValue : " & Value, LogMessageEnum.eNormal, gAutoLog)
                        Select Case Data(1)
                            Case "WORKFLOW" 'Workflow forken und diesen Workflow aufrufen
                                DoForkWorkflow(Data(2), Data(3))
                            Case "PLUGIN" 'run plugin
                                DoSetVarSub(orgData(5), orgData(4))
                        End Select
                    End If
                    ' The abort flags are tested after every line, including lines whose body was
                    ' skipped.
                    If gActiveWorkflow.AbortCommands = True Or gRunning = False Or gAbort = True Then Exit Do
                Loop
                File.Close()
            Case "string" 'iterate through all parts of the string (separated by Data(12))
                LogMessage("Executing For Each Part In [" & Data(11) & "] Separator:" & Data(12), LogMessageEnum.eNormal, gAutoLog)
                ' CompareMethod.Text matches the separator without regard to case, so "aXbxc" with
                ' "x" gives a, b and c. Empty parts are kept and run the body, as there is no
                ' empty-value filter here.
                Dim Parts() As String = Split(Data(11), Data(12), , CompareMethod.Text)
                For i = 0 To Parts.Length - 1
                    Value = Parts(i)
                    If orgData(13) = "<ForEachValue>" Then
                        gForEachValue = Value
                    Else
                        SetUserVar(orgData(13), Value)
                    End If
                    LogMessage("  -> ForEachValue : " & Value, LogMessageEnum.eNormal, gAutoLog)
                    Select Case Data(1)
                        Case "WORKFLOW" 'Workflow forken und diesen Workflow aufrufen
                            DoForkWorkflow(Data(2), Data(3))
                        Case "PLUGIN" 'run plugin
                            DoSetVarSub(orgData(5), orgData(4))
                    End Select
                    If gActiveWorkflow.AbortCommands = True Or gRunning = False Or gAbort = True Then
                        Exit For
                    End If
                Next i
        End Select
        Exit Sub
ErrHandler:
        LogMessage(">>> ERROR in ForEach: " & Err.Description, LogMessageEnum.eError, True)
        ' An error raised here, inside the handler, would end the caller's run: a reader that was
        ' never opened is not closed.
        On Error Resume Next

        Select Case Data(6)
            Case "file" 'iterate through all lines of a file
                ' The reader is closed only if it was created, so a failed open does not cause a
                ' second error here.
                If Not File Is Nothing Then File.Close()
            Case "rs" 'iterate through all records of a recordset
        End Select
    End Sub

End Module
