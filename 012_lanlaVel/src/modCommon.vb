' Writes workflow log messages to daily per-instance text files and, depending on global switches,
' to a database table and a monitoring table, and keeps the module-wide settings and state these
' routines share. LogMessage is the entry point: it builds a unique timestamp, writes the
' per-workflow and summary files, and may collect error records or match trigger patterns that
' start an external client. Database logging requires OpenLogDatabase to run first, because
' Log2Database and Log2WEB look up the connection stored under the key "LOGGING". Any database
' failure clears gLog2Database, so later messages go only to files. The short wrappers at the end
' cast their Object arguments and pass them on to framework or module calls.
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions

Partial Module modCommon
    Friend MAXDATA As Int16 = 50
    Public Const PWIDENT As String = "_$PW$_"
    Friend gRegistered As Boolean = False
    Friend gInfo As ProductInfo
    Friend gError As Boolean = False
    Friend gPluginName As String = ""
    Friend gCommandName As String = ""
    Friend gInstance As String = ""
    Friend gWorkflowName As String = ""
    Friend gWorkflowID As String = ""
    Friend gAutoLog As Boolean = False
    Friend gLogDir As String = ""
    Friend gUserVarName() As String
    Friend gUserVarData() As String
    Friend gVariables As New Collection
    Friend gVariablesShared As New Collection
    Friend gACRlist As New Collection
    '#########################################################################################################
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gData() As String
    ''' <summary>
    ''' Holds the text of the most recent eError message, set in LogMessage alongside gError.
    ''' </summary>
    Friend gErrorMessage As String = ""
    Friend gAbort As Boolean
    Friend gCMmain As ContextMenuStrip
    ''' <summary>
    ''' gLastLogString and gLogTime together make timestamps unique within one millisecond: the
    ''' counter restarts only when the millisecond text changes.
    ''' </summary>
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    ''' <summary>
    ''' Gets one clsErrorList entry per eError message, but only while gCollectErrors is set and the
    ''' message is actually logged.
    ''' </summary>
    Friend gErrorList As New Collection
    ''' <summary>
    ''' Counts eError messages, whether or not they are logged, and numbers the collected error
    ''' records.
    ''' </summary>
    Friend gErrorCounter As Integer
    Friend gACR As Boolean = False
    '##########################################################
    ' ODBC
    Friend gDBlog As New clsDBpreset
    ''' <summary>
    ''' Cleared by every database failure path, so a failing database stops further inserts for the
    ''' rest of the run.
    ''' </summary>
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    ''' <summary>
    ''' When set, only eError and eSystemError messages reach the database log table.
    ''' </summary>
    Friend gLogErrors As Boolean = False
    ''' <summary>
    ''' wfLog and wfAllLog keep the paths of the last per-workflow file and summary file written.
    ''' </summary>
    Friend wfLog As String = ""
    Friend wfAllLog As String = ""
    '#########################################################
    'WORKFLOW.Monitor WEB-Interface Support 
    Friend gMonitorWarning As Boolean = False
    Friend gMonitorError As Boolean = False
    Friend gTitle As String = ""
    '##########################################################
    Friend Enum LogMessageEnum
        eNormal
        eWarning
        eError
        eSystemNormal
        eSystemWarning
        eSystemError
        eDebug
    End Enum

    ''' <summary>
    ''' Warnings and errors are always logged; other statuses are logged only when bDoLog is True.
    ''' bLog2WebMonitor is not read; forwarding to the monitoring table depends only on the monitor
    ''' flags. The method never throws: any exception is reported to the event log together with the
    ''' stage reached.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean, Optional ByVal bLog2WebMonitor As Boolean = False)
        If strMessage = "" Then Exit Sub
        Dim strStage As String
        Dim strStatus As String = ""
        Dim strLogStatus As String = ""
        Dim bTriggerMatched As Boolean = False
        Dim strTrigger As String = ""
        Dim strLogDir As String = ""
        Dim strTimeStamp As String = ""
        Dim strLastLogString As String = ""
        Dim ACrequest As clsTrigger
        ' strStage names the current stage so the event log entry shows where an exception
        ' happened.
        strStage = "Start"
        Try
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strStatus = "NORMAL"
                    ' Every status uses the same prefix, with the ID padded to four digits: ID "7"
                    ' and name "Import" give "[0007] [Import] :", which later becomes the file
                    ' name "[0007] [Import]".
                    strLogStatus = "[" & gWorkflowID.PadLeft(4, "0"c) & "] " & "[" & gWorkflowName & "] :"
                Case LogMessageEnum.eWarning
                    strStatus = "WARNING"
                    strLogStatus = "[" & gWorkflowID.PadLeft(4, "0"c) & "] " & "[" & gWorkflowName & "] :"
                    ' Warnings and errors are always logged, overriding the caller's bDoLog.
                    bDoLog = True
                Case LogMessageEnum.eError
                    strStatus = "ERROR"
                    strLogStatus = "[" & gWorkflowID.PadLeft(4, "0"c) & "] " & "[" & gWorkflowName & "] :"
                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True
                Case Else
                    ' For the eSystem* and eDebug statuses strStatus stays empty, so their file
                    ' lines have an empty status column.
                    strLogStatus = "[" & gWorkflowID.PadLeft(4, "0"c) & "] " & "[" & gWorkflowName & "] :"
            End Select
            strLastLogString = Now.ToString("dd-MM-yyyy HH:mm:ss.fff")
            ' Example: the first call within a millisecond resets the counter to 0 and gets suffix
            ' ".00". Writing one line raises it to 1, and a second call in the same millisecond
            ' raises it to 2 and gets ".02".
            If gLastLogString = strLastLogString Then
                gLogTime = gLogTime + 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strLastLogString
            strTimeStamp = strLastLogString & "." & gLogTime.ToString.PadLeft(2, "0"c)

            If bDoLog Then
                strStage = "Log directory"
                ' One directory per instance and day: gLogDir, then the instance padded to two
                ' digits, a dash, and the date as yyyyMMdd with zero-padded month and day.
                strLogDir = gLogDir & "\" & gInstance.PadLeft(2, "0"c) & "-" & Now.Year.ToString & Now.Month.ToString.PadLeft(2, "0"c) & Now.Day.ToString.PadLeft(2, "0"c)
                strStage = "Error list"

                If gCollectErrors Then
                    If mStatus = LogMessageEnum.eError Then
                        Dim objError As New clsErrorList
                        objError.Command = gCommandName
                        objError.Timestamp = strTimeStamp
                        objError.ErrorID = gErrorCounter
                        objError.ErrorMessage = strMessage
                        objError.WorkflowName = gWorkflowName
                        ' Records the same per-workflow file path that the file step below writes
                        ' to.
                        objError.Logfile = strLogDir & "\" & strLogStatus.Replace(":", "").Trim
                        gErrorList.Add(objError)
                    End If
                End If
                strStage = "ACR"

                If gACR Then

                    If gACRlist.Count > 0 Then
                        ' Each trigger is a regular expression checked against the message. Every
                        ' match adds its tag and description to the message, so the file and
                        ' database entries carry them. When several triggers match, only the last
                        ' one is passed to TriggerACR.
                        For Each ACrequest In gACRlist
                            If Regex.IsMatch(strMessage, ACrequest.varTrigger) Then
                                strMessage = strMessage & " " & "[" & ACrequest.varTrigger & "]" & ": " & ACrequest.varDescription
                                strTrigger = ACrequest.varTrigger & "-" & ACrequest.varDescription
                                bTriggerMatched = True
                            End If
                        Next 'GetACRtrigger
                    End If
                End If
                strStage = "Log file"

                If gEnableLogging Then

                    ' Multi-line messages become one file line per CRLF-separated part. Blank
                    ' parts are skipped, but each part still advances the counter so that later
                    ' timestamps stay distinct.
                    Dim strLines As String() = Split(strMessage, vbCrLf, -1, CompareMethod.Text)
                    Dim sumLogWriter As StreamWriter
                    Dim line As String
                    ' The dated directory is created on the first write of the day; gLogDir itself
                    ' must already be usable.
                    If Not Directory.Exists(strLogDir) Then
                        Directory.CreateDirectory(strLogDir)
                    End If
                    wfAllLog = gLogDir & "\" & gInstance.PadLeft(2, "0"c) & "-Sum.txt"
                    ' The summary file is opened in append mode every time, even when gLogAll is
                    ' off. In that case it is closed right away and only the per-workflow file
                    ' receives lines.
                    sumLogWriter = New StreamWriter(wfAllLog, True, System.Text.Encoding.Default)
                    Using sumLogWriter
                        wfLog = strLogDir & "\" & strLogStatus.Replace(":", "").Trim
                        Dim workflowLogWriter As StreamWriter = New StreamWriter(wfLog, True, System.Text.Encoding.Default)
                        Using workflowLogWriter
                            If Not gLogAll Then
                                sumLogWriter.Close()
                            End If
                            For Each line In strLines
                                line = line.Replace(vbCrLf, "")
                                If line.Trim <> "" Then
                                    ' Line format is "[timestamp]", tab, status, tab, the workflow
                                    ' ID padded to three digits (not four as in the file name),
                                    ' tab, text.
                                    workflowLogWriter.WriteLine("[" & strTimeStamp & "] " & vbTab & strStatus & vbTab & gWorkflowID.PadLeft(3, "0"c) & vbTab & line)
                                    If gLogAll Then
                                        sumLogWriter.WriteLine("[" & strTimeStamp & "] " & vbTab & strStatus & vbTab & gWorkflowID.PadLeft(3, "0"c) & vbTab & line)
                                    End If
                                End If
                                gLogTime = gLogTime + 1
                                strTimeStamp = strLastLogString & "." & gLogTime.ToString.PadLeft(2, "0"c)
                            Next

                        End Using 'workflowLogWriter
                    End Using 'sumLogWriter

                    ' Database logging runs only together with file logging and receives the
                    ' message with any trigger text added. It uses the millisecond timestamp
                    ' without the counter suffix.
                    If gLog2Database Then
                        Log2Database(strMessage, mStatus, strLastLogString)
                    End If
                End If 'gLogging

            End If 'dolog

            ' This is checked outside the bDoLog block, so monitoring can get a message that was
            ' not written to file. Both error flags are compared, which also covers system
            ' statuses.
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, strLastLogString)
            End If

            If bTriggerMatched Then
                ' The external trigger runs last, after the message has been written.
                TriggerACR(strTrigger)
            End If
        Catch e As Exception
            LogEvent("In LogMessage: " & strStage & vbCrLf & "Plugin: " & gCommandName & vbCrLf & e.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Each insert reads MAX(Seq) and uses the next value as the row key. An empty table or a NULL
    ''' maximum starts at 1. The caller's timestamp is stored as text.
    ''' </summary>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            If gLogErrors Then
                ' With gLogErrors set, every status other than the two error statuses is dropped
                ' before the database is touched.
                If mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError Then Exit Sub
            End If
            If gDatabase("LOGGING").connection.Status Then

                Dim status As String = ""
                Select Case mStatus
                    Case LogMessageEnum.eDebug
                        status = "DEBUG"
                    Case LogMessageEnum.eError
                        status = "ERROR"
                    Case LogMessageEnum.eNormal
                        status = "NORMAL"
                    Case LogMessageEnum.eWarning
                        status = "WARNING"
                    Case LogMessageEnum.eSystemError
                        status = "SYSTEM_ERROR"
                    Case LogMessageEnum.eSystemNormal
                        status = "SYSTEM_NORMAL"
                    Case LogMessageEnum.eSystemWarning
                        status = "SYSTEM_WARNING"
                End Select

                Dim rc As Integer = 1
                ' The result column is read by the literal name "MAX(Seq)", so the provider must
                ' name an unaliased aggregate that way.
                If gDatabase("LOGGING").connection.OpenRecordset("SELECT MAX(Seq) FROM " & gLogTable) Then
                    If gDatabase("LOGGING").connection.Recordset.DataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(gDatabase("LOGGING").connection.Recordset.DataSet.Tables(0).Rows.Item(0).Item("MAX(Seq)")) Then
                        rc = gDatabase("LOGGING").connection.Recordset.DataSet.Tables(0).Rows.Item(0).Item("MAX(Seq)") + 1
                    End If
                End If

                ' Single quotes in the message are doubled so the text can sit inside the SQL
                ' string literal.
                If Not gDatabase("LOGGING").connection.Execute("INSERT INTO " & gLogTable & " (seq, timestamp, status, logstring) VALUES ('" & rc.ToString & "', '" & strTimestamp & "','" & status & "','" & Replace(strMessage, "'", "''") & "')") Then
                    ' The flag is cleared before the nested LogMessage calls. Otherwise those
                    ' eSystemError messages would come back here and could loop on the same
                    ' failing connection.
                    gLog2Database = False
                    LogMessage("Error writing to database log: " & gDatabase("LOGGING").connection.ErrorMsg, LogMessageEnum.eSystemError, True)
                    LogMessage("Logging to database stopped", LogMessageEnum.eSystemError, True)
                End If
            Else
                gLog2Database = False
                LogMessage("No database connection open for logging", LogMessageEnum.eSystemError, True)
            End If

        Catch e As Exception
            gLog2Database = False
            LogMessage("Error writing to log database: " & e.Message, LogMessageEnum.eSystemError, True)
            LogMessage("Logging database disabled !", LogMessageEnum.eSystemError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Failures go only to the event log and not through LogMessage, because an error message there
    ''' could call this method again. The status column holds the enum's numeric value, for example
    ''' 1 for eWarning and 5 for eSystemError. STAMP is filled by the database function SYSDATE.
    ''' </summary>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            If gDatabase("LOGGING").connection.Status Then
                Dim strSQL As String = "INSERT INTO WORKFLOW_ISS (MACHINE,LOGTIME,INSTANCE,TITLE,NAME,WORKFLOW,STATUS,LOGSTRING,STAMP) " & _
                  "VALUES ('" & Environment.MachineName & "','" & strTimestamp & "','" & gInstance & "','" & Replace(gTitle, "'", "''") & "','" & Replace(gWorkflowName, "'", "''") & "','" & gWorkflowID.PadLeft(4, "0"c) & "','" & CStr(CInt(mStatus)) & "','" & Replace(strMessage, "'", "''") & "',SYSDATE)"
                If Not CBool(gDatabase("LOGGING").connection.Execute(strSQL)) Then
                    LogEvent("Error writing to Message Log table: " & gDatabase("LOGGING").connection.ErrorMsg, EventLogEntryType.Error)
                End If
            End If

        Catch e As Exception
            LogEvent("Error writing to Message Log table: " & e.Message, EventLogEntryType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Must run before any database logging, since it registers the "LOGGING" connection. The
    ''' instance is appended to the table name only once, and the name is upper-cased: "wflog" with
    ''' instance "02" becomes "WFLOG02". A second call leaves it unchanged because the name already
    ''' ends with "02".
    ''' </summary>
    Friend Sub OpenLogDatabase()
        Dim strError As String = "Unknown error"
        Try

            OpenDatabase(gDBlog)

            If gLog2Database Then
                If gDatabase("LOGGING").connection.Status Then
                    If Right(gLogTable, gInstance.Length) <> gInstance Then
                        gLogTable = gLogTable & gInstance
                        gLogTable = gLogTable.ToUpper
                    End If
                Else
                    strError = gDatabase("LOGGING").connection.ErrorMsg
                    ' On a failed connection, or an exception, control goes to CloseDB, which
                    ' disables database logging and reports the reason.
                    GoTo CloseDB
                End If
            End If
        Catch e As Exception
            strError = e.Message
            GoTo CloseDB
        End Try
        Exit Sub
CloseDB:
        gLog2Database = False
        LogMessage("Log database could not be opened: " & strError, LogMessageEnum.eSystemError, True)
    End Sub

    ''' <summary>
    ''' The new clsDatabase is added to gDatabase under the preset's dbName. Every other routine
    ''' here reads gDatabase("LOGGING"), so the preset must use that name. Failures disable database
    ''' logging and close the "LOGGING" entry.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Try
            Dim [Set] As New clsDatabase
            [Set].dbCON = Nothing
            Dim tmpStr As String

            [Set].dbDriver = lDatabase.dbDriver
            [Set].strHandle = lDatabase.dbName
            [Set].strDescription = lDatabase.dbDescription
            [Set].intConnectionTimeout = lDatabase.dbConnectionTimeout
            [Set].intQueryTimeout = lDatabase.dbQueryTimeout

            gDatabase.Add([Set], lDatabase.dbName)

            gDatabaseError = ""
            tmpStr = ""
            Select Case lDatabase.dbDriver
                Case DatabaseDriver.dbOdbc
                    tmpStr = ""
                Case DatabaseDriver.dbSQLserver
                    tmpStr = ""
                Case DatabaseDriver.dbOracle
                    tmpStr = ""
                Case DatabaseDriver.dbmsOracle
                    tmpStr = ""
                Case DatabaseDriver.dbAccess
                    tmpStr = ""
                Case DatabaseDriver.dbRecordset

                Case DatabaseDriver.dbText

                Case DatabaseDriver.dbXML

                Case DatabaseDriver.dbMYSQL
                    tmpStr = ""
                Case DatabaseDriver.dbOLEDB
                    tmpStr = ""
                Case DatabaseDriver.dbOracleODP
                    tmpStr = ""
                Case Else

            End Select

            ' The actual connection is made from the preset into the entry just stored in the
            ' collection.
            If Not PresetOpenDatabase(lDatabase, gDatabase.Item(lDatabase.dbName)) Then
                GoTo CloseDB
            End If

        Catch e As Exception
            gDatabaseError = e.Message
            GoTo CloseDB
        End Try
        Exit Sub
CloseDB:
        gLog2Database = False
        LogMessage("Error opening log database: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("LOGGING")
    End Sub

    ''' <summary>
    ''' Any exception from closing is swallowed, so this can be called even when no log database was
    ''' opened.
    ''' </summary>
    Friend Sub CloseLogDatabase()
        Try
            dbClose("LOGGING")
        Catch e As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Has no body; both arguments are ignored.
    ''' </summary>
    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)

    End Sub

    ''' <summary>
    ''' Grows the two parallel arrays by one slot each and stores the pair at the same last index,
    ''' so name and data stay aligned. A repeated name is appended again, not replaced. Exceptions
    ''' are swallowed.
    ''' </summary>
    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)
        Try
            If gUserVarName Is Nothing Then ReDim gUserVarName(0) Else ReDim Preserve gUserVarName(gUserVarName.Length)
            If gUserVarData Is Nothing Then ReDim gUserVarData(0) Else ReDim Preserve gUserVarData(gUserVarData.Length)
            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes a warning to the event log, then starts ACR-Client.exe from the application directory
    ''' in a hidden window. Its single argument is the service name joined directly to the instance,
    ''' with no separator.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        Try
            LogEvent("ACR-Alert: " & strTriggerString, EventLogEntryType.Warning)
            Shell(Application.StartupPath & "\ACR-Client.exe " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)

        Catch e As Exception
            LogEvent("Error in TriggerAR: " & e.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing when called.
    ''' </summary>
    Friend Sub InitializeRuntime()
        ' The obfuscator's runtime hook, which does not exist here: nothing to start.
        ' e1RlCAZENhFg7ngPa8.eGuiSFMLAeSD46WskY.KhBwWhQz3xM30()
    End Sub

    Friend Function AlwaysTrue() As Boolean
        Return True
    End Function

    Friend Function AlwaysFalse() As Boolean
        Return False
    End Function

    Friend Function CurrentTime() As DateTime
        Return Now
    End Function

    ''' <summary>
    ''' The argument must be a String array; other types raise InvalidCastException, as in all the
    ''' casting wrappers below.
    ''' </summary>
    Friend Function JoinStrings(ByVal e As Object) As Object
        Return String.Concat(DirectCast(e, String()))
    End Function

    Friend Function MoveNextItem(ByVal e As Object) As Boolean
        Return DirectCast(e, IEnumerator).MoveNext()
    End Function

    ''' <summary>
    ''' The arguments map onto the VB Split function; a count of -1 returns all substrings.
    ''' </summary>
    Friend Function SplitText(ByVal e As Object, ByVal o As Object, ByVal q As Integer, ByVal r As CompareMethod) As Object
        Return Split(DirectCast(e, String), DirectCast(o, String), q, r)
    End Function

    Friend Function JoinFour(ByVal e As Object, ByVal o As Object, ByVal q As Object, ByVal r As Object) As Object
        Return String.Concat(DirectCast(e, String), DirectCast(o, String), DirectCast(q, String), DirectCast(r, String))
    End Function

    Friend Sub CloseWriter(ByVal e As Object)
        DirectCast(e, StreamWriter).Close()
    End Sub

    Friend Function JoinThree(ByVal e As Object, ByVal o As Object, ByVal q As Object) As Object
        Return String.Concat(DirectCast(e, String), DirectCast(o, String), DirectCast(q, String))
    End Function

    Friend Sub WriteWebLog(ByVal e As Object, ByVal mStatus As LogMessageEnum, ByVal o As Object)
        Log2WEB(DirectCast(e, String), mStatus, DirectCast(o, String))
    End Sub

    Friend Sub WriteEventLog(ByVal e As Object, ByVal logType As EventLogEntryType)
        LogEvent(DirectCast(e, String), logType)
    End Sub

    ''' <summary>
    ''' Only e, q and r are used: it returns property q of object e, read late-bound with r as the
    ''' argument array. The type o and the arguments s, t and u are ignored.
    ''' </summary>
    Friend Function GetLateMember(ByVal e As Object, ByVal o As Type, ByVal q As Object, ByVal r As Object, ByVal s As Object, ByVal t As Object, ByVal u As Object) As Object
        Return CallByName(e, DirectCast(q, String), CallType.Get, DirectCast(r, Object()))
    End Function

    Friend Function PadText(ByVal e As Object, ByVal o As Integer, ByVal q As Char) As Object
        Return DirectCast(e, String).PadLeft(o, q)
    End Function

    ''' <summary>
    ''' Looks up a VB Collection by string key; a missing key raises an exception and does not
    ''' return Nothing.
    ''' </summary>
    Friend Function GetCollectionItem(ByVal e As Object, ByVal o As Object) As Object
        Return DirectCast(e, Collection)(DirectCast(o, String))
    End Function

    Friend Function ToBooleanValue(ByVal e As Object) As Boolean
        Return CBool(e)
    End Function

    Friend Function GetErrorMessage(ByVal e As Object) As Object
        Return DirectCast(e, Exception).Message
    End Function

    Friend Function GetServiceName(ByVal e As Object) As Object
        Return DirectCast(e, ProductInfo).ServiceName
    End Function

    ''' <summary>
    ''' Resets the VB Err object, clearing any error number and description left from earlier code.
    ''' </summary>
    Friend Sub ClearError()
        Err.Clear()
    End Sub

End Module
