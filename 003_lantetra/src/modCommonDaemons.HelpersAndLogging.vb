' Holds the daemon's helper routines: regex escaping, process lookup by name, a left-to-right
' calculator, a root-workflow lookup and the central logger. LogMessage picks a tag and a log file
' from the status and the active workflow, then writes lines to a dated file and to a combined
' All.log. It can also record errors in gErrorList, pass the message on to Log2Database, and call
' TriggerACR when a recovery pattern matches. All of these share the global configuration,
' workflow and counter state. When a database or file write fails, that output is switched off, so
' later calls do not fail in the same way again.
Imports lantetra.modCommonAll
Imports lantetra.modDaemons

Imports System.Data.odbc
Imports System.Data.OleDb

Partial Module modCommonDaemons

    'General Daemon variables


    Private Function ciReplace(ByVal strData As String) As String

        ' Backslash comes first so it is escaped before the other tokens add their own
        ' backslashes; otherwise those would be doubled. Example: "a.b" becomes "a\.b".
        Dim strCItokens As String = "\$^?+*()[]{}.|"
        Dim lPos As Integer

        For lPos = 0 To strCItokens.Length - 1
            strData = strData.Replace(strCItokens.Substring(lPos, 1), "\" & strCItokens.Substring(lPos, 1))
        Next

        ciReplace = strData

    End Function

    ''' <summary>
    ''' Proces is used directly as a case-insensitive regex pattern, so any metacharacters in it
    ''' take effect unless escaped first, for example by ciReplace.
    ''' </summary>
    Private Function getPID(ByVal Proces As String) As String

        On Error GoTo errHandler

        Dim actProcess As Process

        For Each actProcess In Process.GetProcesses()
            If System.Text.RegularExpressions.Regex.IsMatch(actProcess.ProcessName, "(?i:" & Proces & ")") Then
                getPID = actProcess.Id.ToString
                Exit Function
            End If
        Next actProcess

' A loop that finds no match also falls through to this label, so both "not found" and a runtime
' error return an empty string.
errHandler:
        getPID = ""
        Exit Function

    End Function

    ''' <summary>
    ''' Evaluates strictly left to right with no operator precedence: "2+3*4" becomes (2+3)*4 and
    ''' returns "20". Any other character, digits included, is added to the current operand, and Val
    ''' reads the operand.
    ''' </summary>
    Private Function MF_Calculate(ByVal strData As String) As String

        On Error GoTo errHandler

        Dim lastAction As String = "" '+ - / *
        Dim lValue As Long = 0
        ' Starting at "0" lets a leading operator work on zero: in "-5", the "-" stores Val("0") =
        ' 0, then 0-5 gives -5.
        Dim strValue As String = "0"
        Dim lPos As Integer
        Dim actChar As String

        For lPos = 1 To strData.Length
            actChar = Mid(strData, lPos, 1)

            If actChar = "+" Then
                'Action
                If lastAction = "" Then
                    lValue = Val(strValue)
                Else
                    lValue = MF_SubCalculate(lastAction, lValue, strValue)
                End If
                ' Once cleared, the next appended digit builds a new operand: Nothing & "3" gives
                ' "3".
                strValue = Nothing
                lastAction = "+"
            ElseIf actChar = "-" Then
                'Action
                If lastAction = "" Then
                    lValue = Val(strValue)
                Else
                    lValue = MF_SubCalculate(lastAction, lValue, strValue)
                End If
                strValue = Nothing
                lastAction = "-"
            ElseIf actChar = "*" Then
                'Action
                If lastAction = "" Then
                    lValue = Val(strValue)
                Else
                    lValue = MF_SubCalculate(lastAction, lValue, strValue)
                End If
                strValue = Nothing
                lastAction = "*"
            ElseIf actChar = "/" Then
                'Action
                If lastAction = "" Then
                    lValue = Val(strValue)
                Else
                    lValue = MF_SubCalculate(lastAction, lValue, strValue)
                End If
                strValue = Nothing
                lastAction = "/"
            Else
                strValue = strValue & Mid(strData, lPos, 1)
            End If

        Next

        ' The last operand has no operator after it, so it is applied here with whatever operator
        ' came before it.
        If lastAction = "" Then
            lValue = Val(strValue)
        Else
            lValue = MF_SubCalculate(lastAction, lValue, strValue)
        End If

        MF_Calculate = lValue.ToString

        Exit Function

' On error the function returns Nothing, since no result was assigned.
errHandler:
        LogMessage(">>> ERROR in Calculate: " & Err.Description, LogMessageEnum.eError, True)
        Exit Function

    End Function

    ''' <summary>
    ''' Val returns Double, and each result is stored back into Long, which rounds to nearest with
    ''' ties to even. So 7/2 gives 4, and dividing by zero overflows the Long; that error reaches
    ''' MF_Calculate's handler.
    ''' </summary>
    Private Function MF_SubCalculate(ByVal lastAction As String, ByVal lValue As Long, ByVal strValue As String) As Long

        Select Case lastAction
            Case "+"
                MF_SubCalculate = lValue + Val(strValue)
            Case "-"
                MF_SubCalculate = lValue - Val(strValue)
            Case "*"
                MF_SubCalculate = lValue * Val(strValue)
            Case "/"
                MF_SubCalculate = lValue / Val(strValue)
            Case Else
                MF_SubCalculate = 0
        End Select

    End Function


    ''' <summary>
    ''' Follows ParentScanner links from the active workflow upward and returns the name of the
    ''' topmost one. It expects gActiveWorkflow to be set and each parent ID to exist in gWorkflows
    ''' under the key "I" plus the ID.
    ''' </summary>
    Private Function GetRootWorkflow() As String

        Dim strRootWorkflow As String = ""
        Dim lParentID As Integer

        lParentID = gActiveWorkflow.ParentScanner
        strRootWorkflow = gActiveWorkflow.Name

        While lParentID <> eParentScanner.eNone
            strRootWorkflow = gWorkflows.Item("I" & lParentID.ToString).Name
            lParentID = gWorkflows.Item("I" & lParentID.ToString).ParentScanner
        End While

        GetRootWorkflow = strRootWorkflow

    End Function

    Friend Sub LogMessage(ByVal strMessage As String, _
                            ByVal mStatus As LogMessageEnum, _
                            ByVal doLog As Boolean)

        On Error GoTo errHandler

        Dim strCrashString As String = ""
        Dim strLogFile As String = ""
        Dim strErrorMessage As String = Nothing
        Dim lOldStatus As LogMessageEnum
        Dim actError As clsErrorList
        Dim actACR As clsACRlist
        Dim lACRFound As Boolean = False
        Dim strTimestamp As String
        Dim aMessage() As String
        Dim objLogFile As System.IO.StreamWriter
        Dim objLogFile2 As System.IO.StreamWriter
        Dim strNewMessage As String

        ' If no workflow is active, workflow statuses are remapped to their system forms and
        ' written to System.log. Only eNormal with an active workflow obeys a caller's doLog =
        ' False; every other branch forces logging.
        Select Case mStatus
            Case LogMessageEnum.eNormal
                strErrorMessage = "[0]"
                If Not gActiveWorkflow Is Nothing Then
                    strLogFile = gActiveWorkflow.Name & ".log"
                Else
                    strErrorMessage = "[SYS]"
                    strLogFile = "System.log"
                    doLog = True
                    mStatus = LogMessageEnum.eSystemNormal
                End If
            Case LogMessageEnum.eWarning
                strErrorMessage = "[1]"
                If Not gActiveWorkflow Is Nothing Then
                    strLogFile = gActiveWorkflow.Name & ".log"
                Else
                    strErrorMessage = "[SYS]"
                    strLogFile = "System.log"
                    mStatus = LogMessageEnum.eSystemWarning
                End If
                doLog = True
            Case LogMessageEnum.eError
                strErrorMessage = "[2]"
                If Not gActiveWorkflow Is Nothing Then
                    strLogFile = gActiveWorkflow.Name & ".log"
                    ' A workflow error also sets the global error flag and message, and raises
                    ' both the global and the per-workflow error counters.
                    gOnError = True
                    gErrorMessage = strMessage
                    gErrorCounter += 1
                    gActiveWorkflow.ErrorCounter += 1
                Else
                    strErrorMessage = "[SYS]"
                    strLogFile = "System.log"
                    mStatus = LogMessageEnum.eSystemError
                End If
                doLog = True
            Case LogMessageEnum.eSystemNormal, LogMessageEnum.eSystemWarning
                strErrorMessage = "[SYS]"
                strLogFile = "System.log"
                doLog = True
            Case LogMessageEnum.eSystemError
                strErrorMessage = "[SYS]"
                strLogFile = "System.log"
                gOnError = True
                gErrorMessage = strMessage
                gErrorCounter += 1
                doLog = True
            Case LogMessageEnum.eDebug
                strErrorMessage = "[DEBUG]"
                strLogFile = "Debug.log"
                doLog = True
        End Select

        If Not doLog Then
            Exit Sub
        End If

        'Bepaal Timestamp voor log
        strTimestamp = Format(Date.Now, "dd-MM-yyyy HH:mm:ss.fff")
        ' Adds a two-digit counter to tell apart messages logged within the same millisecond: the
        ' first gets ".00", the next ".01", and so on. The counter resets whenever the millisecond
        ' timestamp changes.
        If gLastLogString = strTimestamp Then
            gLogTime += 1
        Else
            gLogTime = 0
        End If
        gLastLogString = strTimestamp
        strTimestamp = strTimestamp & "." & gLogTime.ToString.PadLeft(2, "0"c)

        ' The layout is LogDirectory\DaemonNN\yyyy\MM\dd, with the instance padded to two
        ' characters; All.log sits directly in DaemonNN.
        Dim strDirectory As String = gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0"c) & "\" & Format(Date.Now, "yyyy") & "\" & Format(Date.Now, "MM") & "\" & Format(Date.Now, "dd")

        'Put message in errorlog
        If gSaveErrors AndAlso (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError) Then
            actError = New clsErrorList
            ' gLastCommand is cleared once used, so a later error without a new command is filed
            ' under "System".
            If gLastCommand <> "" Then
                actError.Command = gLastCommand
                gLastCommand = Nothing
            Else
                actError.Command = "System"
            End If
            actError.Timestamp = strTimestamp
            actError.ErrorID = gErrorCounter
            actError.ErrorMessage = strMessage
            ' Reaching here as eError means a workflow was active, because the Select above remaps
            ' eError to eSystemError when none is.
            If mStatus = LogMessageEnum.eError Then
                actError.WorkflowName = gActiveWorkflow.Name
            Else
                actError.WorkflowName = "System"
            End If
            actError.Logfile = strDirectory & "\" & strLogFile
            gErrorList.Add(actError)
        End If

        If gConfiguration.AutomaticCrashRecovery Then
            If gACRlist.Count > 0 Then
                actACR = New clsACRlist
                ' Every trigger regex is tested, and each match appends a note to the message, so
                ' later triggers are tested against the longer text. strCrashString keeps only the
                ' last match.
                For Each actACR In gACRlist
                    If System.Text.RegularExpressions.Regex.IsMatch(strMessage, actACR.varTrigger) Then
                        strMessage = strMessage & vbNewLine & ">>> *** Automatic Crash Recovery triggered by : " & actACR.varTrigger & " [" & actACR.varDescription & "] ***"
                        strCrashString = actACR.varTrigger & " [" & actACR.varDescription & "]"
                        lACRFound = True
                    End If
                Next
            End If
        End If

        If gConfiguration.EnableLogging Then
            ' Each line of a multi-line message becomes its own log line with the same timestamp
            ' and tag; empty lines are skipped.
            aMessage = Split(strMessage, vbNewLine, -1, CompareMethod.Text)
            If Not IO.Directory.Exists(strDirectory) Then IO.Directory.CreateDirectory(strDirectory)
            objLogFile2 = New IO.StreamWriter(gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0"c) & "\" & "All" & ".log", True, System.Text.Encoding.Default)
            objLogFile = New IO.StreamWriter(strDirectory & "\" & strLogFile, True, System.Text.Encoding.Default)
            ' The All.log writer is still opened when that log is disabled, but it is closed at
            ' once and nothing is written to it.
            If gConfiguration.DisableAllLog Then objLogFile2.Close()
            For Each strNewMessage In aMessage
                If strNewMessage <> "" Then
                    objLogFile.WriteLine("[" & strTimestamp & "]" & strErrorMessage & " " & strNewMessage)
                    If Not gConfiguration.DisableAllLog Then
                        Select Case mStatus
                            Case LogMessageEnum.eNormal, LogMessageEnum.eWarning, LogMessageEnum.eError
                                ' Workflow messages carry the workflow ID padded to three digits
                                ' in All.log, so ID 7 becomes "[WF007]".
                                objLogFile2.WriteLine("[" & strTimestamp & "]" & strErrorMessage & "[WF" & gActiveWorkflow.ID.ToString.PadLeft(3, "0"c) & "] " & strNewMessage)
                            Case Else
                                objLogFile2.WriteLine("[" & strTimestamp & "]" & strErrorMessage & " " & strNewMessage)
                        End Select
                    End If
                End If
            Next
            objLogFile.Close()
            If Not gConfiguration.DisableAllLog Then
                objLogFile2.Close()
            End If

            'Log to Database
            If gConfiguration.Log2Database Then Log2Database(strMessage, mStatus, strTimestamp)
        End If

        ' Recovery runs only after the message, including its recovery note, has been written out.
        If lACRFound Then TriggerACR(strCrashString)

        Exit Sub

errHandler:
        ' The handler closes both writers and reports through the event log instead of LogMessage,
        ' then turns file logging off so later messages skip this path.
        CloseLogWriter(objLogFile)
        CloseLogWriter(objLogFile2)
        LogEvent(">>> ERROR in LogMessage, log2disk is now disabled! [" & Err.Description & "]", System.Diagnostics.EventLogEntryType.Error)
        gConfiguration.EnableLogging = False
        Exit Sub

    End Sub

    Private Sub Log2Database(ByVal strMessage As String, _
                            ByVal mStatus As LogMessageEnum, _
                            ByVal strTimestamp As String)

        On Error GoTo errHandler

        Dim lLogEntry As Integer
        Dim strStatus As String = ""

        ' With LogErrors set, only eError and eSystemError messages reach the database.
        If gConfiguration.LogErrors AndAlso (mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError) Then Exit Sub

        If gDatabase.Item("LOGGING").dbCON.isOpen Then
            Select Case mStatus
                Case LogMessageEnum.eDebug
                    strStatus = "DEBUG"
                Case LogMessageEnum.eError
                    strStatus = "ERROR"
                Case LogMessageEnum.eNormal
                    strStatus = "NORMAL"
                Case LogMessageEnum.eWarning
                    strStatus = "WARNING"
                Case LogMessageEnum.eSystemError
                    strStatus = "SYSTEM_ERROR"
                Case LogMessageEnum.eSystemNormal
                    strStatus = "SYSTEM_NORMAL"
                Case LogMessageEnum.eSystemWarning
                    strStatus = "SYSTEM_WARNING"
            End Select
            ' The next entry number is one more than the largest stored LogEntry, or 1 when the
            ' query returns no rows.
            lLogEntry = 1
            If gDatabase.Item("LOGGING").dbCON.Query("SELECT LogEntry FROM " & gConfiguration.LogTable & " ORDER BY LogEntry DESC") Then
                If gDatabase.Item("LOGGING").dbCON.Read.HasRows Then
                    gDatabase.Item("LOGGING").dbCON.Read.Read()
                    lLogEntry = gDatabase.Item("LOGGING").dbCON.Read()("LogEntry") + 1
                End If
            End If
            ' Single quotes in the message are doubled so they stay inside the SQL string literal.
            If Not gDatabase.Item("LOGGING").dbCON.Query("INSERT INTO " & gConfiguration.LogTable & " (LogEntry, fldTimeStamp, fldStatus, fldMessage) VALUES ('" & lLogEntry.ToString & "','" & strTimestamp & "','" & strStatus & "','" & Replace(strMessage, "'", "''") & "')") Then
                ' Log2Database is switched off before the failure is logged, so the LogMessage
                ' calls below do not come back into this routine.
                gConfiguration.Log2Database = False
                LogMessage(">>> ERROR in Log2Database: " & gDatabase.Item("LOGGING").dbCON.ErrorMessage, LogMessageEnum.eSystemError, True)
                LogMessage(">>> Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
            End If
        Else
            gConfiguration.Log2Database = False
            LogMessage(">>> LogDatabase is no longer open! Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
        End If

        Exit Sub

errHandler:
        gConfiguration.Log2Database = False
        LogMessage(">>> ERROR in Log2Database: " & Err.Description, LogMessageEnum.eSystemError, True)
        LogMessage(">>> Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
        Exit Sub

    End Sub

    Private Sub TriggerACR(ByVal strTriggerString As String)

        On Error GoTo errHandler

        ' The lines logged here name the trigger, so they would match it again: recovery is
        ' switched off for the rest of this run, and the restarted daemon reads it anew.
        gConfiguration.AutomaticCrashRecovery = False
        LogMessage("Automatic Crash Recovery triggered by: " & strTriggerString, LogMessageEnum.eSystemError, True)
        LogEvent("Automatic Crash Recovery triggered by: " & strTriggerString, System.Diagnostics.EventLogEntryType.Warning)

        ' Restarts this daemon instance; a failure is reported only to the event log.
        DoRestartDaemon(dInstance)

        Exit Sub

errHandler:
        LogEvent(">>> ERROR in TriggerACR: " & Err.Description, System.Diagnostics.EventLogEntryType.Error)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Errors are swallowed so that cleaning up inside an error handler cannot raise a second
    ''' error.
    ''' </summary>
    Private Sub CloseLogWriter(ByVal objWriter As System.IO.StreamWriter)
        On Error Resume Next
        If Not objWriter Is Nothing Then objWriter.Close()
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As System.Diagnostics.EventLogEntryType)
        On Error Resume Next

        ' The event source is the service name followed by the instance, and any failure here is
        ' ignored so that logging never stops the caller.
        EventLog.WriteEntry(gInfo.ServiceName & dInstance, Message, logType)

    End Sub

End Module
