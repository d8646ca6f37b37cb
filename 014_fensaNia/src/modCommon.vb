' Shared module state and the logging pipeline for a workflow run. LogMessage is the single entry
' point: it derives a status code and a target file name from the message kind, stamps each line
' with a millisecond timestamp plus a counter, optionally collects errors and fires ACR regex
' triggers, and appends to per-day and combined text files. It then hands off to Log2Database and
' Log2WEB. OpenLogDatabase must run first for database logging; it registers the connection in
' gDatabase, and Log2Database reads the entry keyed "gLog2Database". Database failures clear
' gLog2Database and report back through LogMessage, so logging continues to files only.
Option Explicit On
Imports System.IO
Imports System.Text.RegularExpressions

Partial Module modCommon

    Friend gRegistered As Boolean = False
    Friend gInfo As ProductInfo
    Public Const PWIDENT As String = "_$PW$_"

    Friend MAXDATA As Short = 50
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

    ''' <summary>
    ''' Holds clsTrigger items whose varTrigger patterns LogMessage tests against each logged
    ''' message while gACR is True.
    ''' </summary>
    Friend gACRlist As New Collection

    Friend gEnableLogging As Boolean, gLogAll As Boolean
    Friend gData() As String
    Friend gErrorMessage As String = ""
    Friend gAbort As Boolean

    Friend gCMmain As ContextMenuStrip
    Friend gLastLogString As String = ""
    ''' <summary>
    ''' Sequence suffix for timestamps; reset to 0 when the millisecond timestamp changes and
    ''' advanced once per written line, so lines from the same millisecond still sort in order.
    ''' </summary>
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    Friend gErrorList As New Collection
    ''' <summary>
    ''' Incremented on every eError message and used as the ErrorID of the collected clsErrorList
    ''' entry.
    ''' </summary>
    Friend gErrorCounter As Integer
    Friend gACR As Boolean = False 'active component recovery

    Friend gDBlog As New clsDBpreset
    Friend gLog2Database As Boolean = False, gLogTable As String = "", gLogErrors As Boolean = False

    ''' <summary>
    ''' Hold the paths of the last per-message and combined log files written, reassigned on each
    ''' logged message.
    ''' </summary>
    Friend wfLog As String = "", wfAllLog As String = ""

    Friend gMonitorWarning As Boolean = False, gMonitorError As Boolean = False
    Friend gTitle As String = ""

    ''' <summary>
    ''' The system and debug kinds fall into LogMessage's Case Else: they leave Status empty, go to
    ''' the SUCCESS file, and neither set gError nor force bDoLog.
    ''' </summary>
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
    ''' Writes the specified message to the workflow logfile.
    ''' </summary>
    ''' <param name="strMessage">Message string</param>
    ''' <param name="mStatus">Message Status</param>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean, Optional ByVal bLog2WebMonitor As Boolean = False)
        Dim wfLogDir As String = "", MessageString As String = "", strTimeStamp As String = "", Status As String = ""
        Dim bTriggerACR As Boolean
        Dim currentPath As String

        ' An empty message returns before any shared state changes, so gLogTime is not advanced.
        If strMessage = "" Then
            Exit Sub
        End If

        bTriggerACR = False
        Dim ACRTrigger As String = ""
        ' Tracks the stage reached so the catch handler can name it in the event log entry.
        currentPath = "init"
        Dim cTimeStamp As String = ""
        Try

            ' MessageString also becomes the file name. For workflow ID "7" named "Import", "  -
            ' SUCCESS: WID=0007Import" loses its colon and is trimmed to "-  SUCCESS
            ' WID=0007Import". Warnings and errors force bDoLog regardless of the caller.
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    Status = "NORM"
                    MessageString = "  -  SUCCESS: WID=" & gWorkflowID.PadLeft(4, "0"c) & gWorkflowName
                Case LogMessageEnum.eWarning
                    Status = "WARN"
                    MessageString = "  -  WARNING: WID=" & gWorkflowID.PadLeft(4, "0"c) & gWorkflowName
                    bDoLog = True
                Case LogMessageEnum.eError
                    Status = "ERR "
                    MessageString = "  -      FAIL: WID=" & gWorkflowID.PadLeft(4, "0"c) & gWorkflowName
                    ' Errors leave global state for the caller to inspect: the error flag, the
                    ' last error text and a running count.
                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True
                Case Else
                    MessageString = "  -  SUCCESS: WID=" & gWorkflowID.PadLeft(4, "0"c) & gWorkflowName
            End Select
            Dim dtNow As Date = Date.Now
            ' Timestamp has the form yyyyMMdd_HHmmss_mmm. gLogTime is appended as two digits to
            ' separate entries that share a millisecond.
            cTimeStamp = dtNow.ToString("yyyyMMdd_HHmmss") & "_" & dtNow.Millisecond.ToString.PadLeft(3, "0"c)
            ' Example: a three-segment message in a fresh millisecond uses suffixes 00, 01 and 02,
            ' leaving gLogTime at 3. A second call in the same millisecond then increments it to
            ' 4, so its lines start at 04 and never collide.
            If gLastLogString = cTimeStamp Then
                gLogTime += 1
            Else
                gLogTime = 0
            End If
            gLastLogString = cTimeStamp
            strTimeStamp = cTimeStamp & "_" & gLogTime.ToString.PadLeft(2, "0"c)

            If bDoLog = True Then

                currentPath = "logdir"
                ' Per-day folder gLogDir\logs\<instance padded to two digits>\yyyyMMdd, for
                ' example instance "3" gives "...\logs\03\...".
                wfLogDir = gLogDir & "\logs\" & gInstance.PadLeft(2, "0"c) & "\" & DateTime.Now.Year.ToString & DateTime.Now.Month.ToString.PadLeft(2, "0"c) & DateTime.Now.Day.ToString.PadLeft(2, "0"c)

                currentPath = "errorlist"
                'collect errors for csv output ?
                If gCollectErrors AndAlso mStatus = LogMessageEnum.eError Then
                    Dim cE As New clsErrorList
                    cE.Command = modCommon.gCommandName
                    cE.Timestamp = strTimeStamp
                    cE.ErrorID = gErrorCounter
                    cE.ErrorMessage = strMessage
                    cE.WorkflowName = gWorkflowName
                    ' Records the path of the FAIL file this error will be written to, for the CSV
                    ' error list.
                    cE.Logfile = wfLogDir & "\" & MessageString.Replace(":", "").Trim
                    gErrorList.Add(cE)
                End If

                currentPath = "acr"
                If gACR = True Then
                    'trigger functions
                    If gACRlist.Count > 0 Then
                        For Each t As clsTrigger In gACRlist
                            ' varTrigger is a regular expression. Every trigger is tested, and
                            ' each match appends to strMessage, so later triggers also see the
                            ' text added by earlier ones. ACRTrigger collects each match, so every
                            ' matching trigger reaches TriggerACR.
                            If Regex.IsMatch(strMessage, t.varTrigger) = True Then
                                'write to event
                                strMessage = strMessage & vbTab & vbTab & "Trigger=" & t.varTrigger & vbTab & " Calling: " & t.varDescription
                                ACRTrigger &= t.varTrigger & " - " & t.varDescription & vbCr
                                bTriggerACR = True
                            End If
                        Next
                    End If
                End If

                currentPath = "logfile"
                If gEnableLogging = True Then
                    ' Each tab-separated segment becomes its own log line, so text appended by ACR
                    ' triggers lands on separate lines.
                    Dim strParameter As String() = Split(strMessage, vbTab, -1, CompareMethod.Text)
                    'test if directory exists
                    If Not Directory.Exists(wfLogDir) Then
                        Directory.CreateDirectory(wfLogDir)
                    End If
                    ' Combined log gLogDir\WFnn_log.txt, opened in append mode like the
                    ' per-message file.
                    wfAllLog = gLogDir & "\WF" & gInstance.PadLeft(2, "0"c) & "_log.txt"
                    Using swLogAll As New System.IO.StreamWriter(wfAllLog, True, System.Text.Encoding.Default)

                        wfLog = wfLogDir & "\" & MessageString.Replace(":", "").Trim
                        Using swLog As New System.IO.StreamWriter(wfLog, True, System.Text.Encoding.Default)

                            ' With gLogAll off, the combined writer is closed at once and receives
                            ' no lines; the Using block still disposes it.
                            If gLogAll = False Then
                                swLogAll.Close()
                            End If

                            For Each P As String In strParameter
                                P = P.Replace(vbCrLf, vbCr)
                                If P.Trim <> "" Then
                                    ' Line layout: timestamp, tab, status, tab, the workflow ID
                                    ' padded to three digits (four in the file name), an
                                    ' underscore and the segment.
                                    swLog.WriteLine(strTimeStamp & vbTab & Status & vbTab & gWorkflowID.PadLeft(3, "0"c) & "_" & P)
                                    If gLogAll Then
                                        swLogAll.WriteLine(strTimeStamp & vbTab & Status & vbTab & gWorkflowID.PadLeft(3, "0"c) & "_" & P)
                                    End If
                                End If
                                ' The counter advances for blank segments too, so skipped segments
                                ' leave gaps in the suffix sequence.
                                gLogTime += 1
                                strTimeStamp = cTimeStamp & "_" & gLogTime.ToString.PadLeft(2, "0"c)
                            Next
                        End Using
                    End Using

                    'database logging
                    If gLog2Database Then
                        ' Database logging runs only inside the file-logging branch. It receives
                        ' cTimeStamp without the counter suffix.
                        Log2Database(strMessage, mStatus, cTimeStamp)
                    End If
                End If
            End If ' DoLog


            'monitoring functions
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, cTimeStamp)
            End If

            ' The trigger fires after the files are written, so the log already shows which
            ' triggers matched before the external program starts.
            If bTriggerACR Then
                TriggerACR(ACRTrigger)
            End If
        Catch ex As Exception
            ' No exception leaves LogMessage; failures go to the event log with the stage name
            ' from currentPath.
            LogEvent("ERROR 13: Unexpected error writing logfile" & vbCrLf & "File: " & currentPath & vbCrLf & "Command: " & gCommandName & vbCrLf & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one row per message to gLogTable. SEQ is computed as MAX(SEQ)+1, or 1 when the table
    ''' is empty or the maximum is NULL; for example, a stored maximum of 41 gives 42.
    ''' </summary>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Dim strStatus As String
        Dim pOk As Integer

        Try
            ' With gLogErrors set, only eError and eSystemError messages reach the table.
            If gLogErrors Then
                If mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError Then Exit Sub
            End If

            If Not CBool(gDatabase("gLog2Database").dbObject.dbExists) Then GoTo xError

            strStatus = ""
            ' Maps each message kind to the short status code stored in the STATUS column.
            Select Case mStatus
                Case LogMessageEnum.eDebug
                    strStatus = "D"
                Case LogMessageEnum.eError
                    strStatus = "E"
                Case LogMessageEnum.eNormal
                    strStatus = "S"
                Case LogMessageEnum.eWarning
                    strStatus = "W"
                Case LogMessageEnum.eSystemError
                    strStatus = "SE"
                Case LogMessageEnum.eSystemNormal
                    strStatus = "SN"
                Case LogMessageEnum.eSystemWarning
                    strStatus = "S"
            End Select

            pOk = 1
            If gDatabase("gLog2Database").dbObject.dbExecute("SELECT MAX(SEQ) FROM " & gLogTable) Then
                If gDatabase("gLog2Database").dbObject.dbRecordset.DataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(gDatabase("gLog2Database").dbObject.dbRecordset.DataSet.Tables(0).Rows.Item(0).Item("MAX(SEQ)")) Then
                    pOk = gDatabase("gLog2Database").dbObject.dbRecordset.DataSet.Tables(0).Rows.Item(0).Item("MAX(SEQ)") + 1
                End If
            End If

            ' Single quotes in the message are doubled so the text can sit inside the SQL string
            ' literal.
            If Not gDatabase("gLog2Database").dbObject.dbExecute("INSERT INTO " & gLogTable & " (SEQ, TSTAMP, STATUS, MESSAGE) VALUES (" & pOk.ToString & ", '" & strTimestamp & "', '" & strStatus & "', '" & Replace(strMessage, "'", "''") & "')") Then
                ' gLog2Database is cleared before calling LogMessage, because LogMessage would
                ' otherwise route the failure report back into Log2Database and repeat the
                ' failure.
                gLog2Database = False
                LogMessage("ERROR while writing logfile to database" & ": " & gDatabase("gLog2Database").dbObject.dbErrorMessage, LogMessageEnum.eSystemError, True)
                LogMessage("DISABLING DATABASE LOGGING", LogMessageEnum.eSystemError, True)
                Exit Sub
            End If

            Exit Sub
            '
            'Database Error processing
            '
xError:
            gLog2Database = False
            LogMessage("Log table does not exists.", LogMessageEnum.eSystemError, True)

            Exit Sub

        Catch ex As Exception
            gLog2Database = False
            LogMessage("Exception during database logging" & ": " & ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage("DISABLING DATABASE LOGGING", LogMessageEnum.eSystemError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts into LOGMESSAGES on the "LOG2WEB" connection only when that connection exists.
    ''' STATUS receives the numeric enum value, for example "1" for eWarning.
    ''' </summary>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Try

            If gDatabase("LOG2WEB").dbObject.dbExists Then
                If Not CBool(gDatabase("LOG2WEB").dbObject.dbExecute("INSERT INTO LOGMESSAGES (SERVER,TIMESTAMP, INSTANCE, PLUGIN, WORKFLOW, WORKFLOWID, STATUS, MESSAGE) VALUES " & _
                    "('" & System.Environment.MachineName & "','" & strTimestamp & "','" & gInstance & "','" & Replace(gTitle, "'", "''") & "','" & Replace(gWorkflowName, "'", "''") & "','" & gWorkflowID.PadLeft(4, "0"c) & "','" & CStr(mStatus) & "','" & Replace(strMessage, "'", "''") & "')")) Then
                    ' Failures go to the event log rather than LogMessage, which would re-enter
                    ' this monitoring path for error messages.
                    LogEvent("ERROR while writing logfile to database" & ": " & gDatabase("LOG2WEB").dbObject.dbErrorMessage, EventLogEntryType.Error)
                End If
            End If

        Catch ex As Exception
            LogEvent("Exception while writing logfile to database: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the preset in gDBlog. If database logging is still enabled, it checks the connection
    ''' and qualifies the table name with the instance.
    ''' </summary>
    Friend Sub OpenLogDatabase()
        Dim dbError As String = "unknown"

        Try
            Call OpenDatabase(gDBlog)
            If gLog2Database Then
                If Not CBool(gDatabase("gLog2Database").dbObject.dbExists) Then
                    dbError = CStr(gDatabase("gLog2Database").dbObject.dbErrorMessage)
                    GoTo xError
                End If
                ' Appends and uppercases the instance suffix once. "wflog" with instance "02"
                ' becomes "WFLOG02", while a name already ending in "02" is left unchanged.
                If Right(gLogTable, gInstance.Length) <> gInstance Then
                    gLogTable = (gLogTable & gInstance).ToUpper
                End If
            End If
        Catch ex As Exception
            dbError = ex.Message
            GoTo xError
        End Try

        Exit Sub
' Any failure disables database logging and reports through LogMessage as a system error.
xError:
        gLog2Database = False

        LogMessage("Error while opening logfile database" & ": " & dbError, LogMessageEnum.eSystemError, True)
    End Sub

    ''' <summary>
    ''' Builds a clsDatabase from the preset's settings and adds it to gDatabase under the preset's
    ''' dbName before opening, so PresetOpenDatabase receives the stored entry. A duplicate name
    ''' makes Collection.Add throw, which takes the xError path.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Dim lDBlocal As clsDatabase
        Dim dbName As String

        Try
            lDBlocal = New clsDatabase
            lDBlocal.dbCON = Nothing

            'the following is needed to pass instance dependend properties
            lDBlocal.dbDriver = lDatabase.dbDriver
            lDBlocal.strHandle = lDatabase.dbName
            lDBlocal.strDescription = lDatabase.dbDescription
            lDBlocal.intConnectionTimeout = lDatabase.dbConnectionTimeout
            lDBlocal.intQueryTimeout = lDatabase.dbQueryTimeout

            gDatabase.Add(lDBlocal, lDatabase.dbName)
            gDatabaseError = ""
            dbName = ""
            Select Case lDatabase.dbDriver
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbMYSQL
                    dbName = "MYSQL"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOracle
                    dbName = "Oracle"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOracleODP
                    dbName = "OracleODP"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbmsOracle
                    dbName = "OracleMSODP"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbAccess
                    dbName = "MSAccess"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOdbc
                    dbName = "ODBC-Generic"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOLEDB
                    dbName = "OLEDB-Generic"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbSQLserver
                    dbName = "Microsoft SQLserver"
            End Select

            If Not PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then
                GoTo xError
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
            GoTo xError
        End Try

        Exit Sub
' On failure the "gLog2Database" entry is closed after the error is logged.
xError:
        gLog2Database = False

        LogMessage("ERROR connecting to Log-Database: " & gDatabaseError, LogMessageEnum.eSystemError, True)

        dbClose("gLog2Database")
    End Sub

    ''' <summary>
    ''' Closes the log connection; any exception is ignored so shutdown continues.
    ''' </summary>
    Friend Sub CloseLogDatabase()

        Try
            dbClose("gLog2Database")

        Catch ex As Exception

        End Try
    End Sub


    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)

    End Sub

    ''' <summary>
    ''' Appends a name/value pair to the parallel arrays. Both grow together, so index i of
    ''' gUserVarName pairs with index i of gUserVarData.
    ''' </summary>
    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)

        Try

            ' An upper bound of Length makes each array one element longer, and the value goes
            ' into the last slot; for example, 3 elements become 4 and the value is stored at
            ' index 3. The arrays must already be allocated, because otherwise the exception is
            ' swallowed and nothing is stored.
            ReDim Preserve gUserVarName(gUserVarName.Length)
            ReDim Preserve gUserVarData(gUserVarData.Length)

            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Writes the matched trigger list to the event log as a warning. It then starts the program in
    ''' the startup folder named by ServiceName followed by the instance, hidden, without waiting
    ''' for it to finish.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)

        Try
            LogEvent("Writing ACR Methodtrigger" & vbCrLf & strTriggerString, EventLogEntryType.Warning)
            'start ACR App To Trigger ACR Methods
            Shell("""" & Application.StartupPath & "\" & gInfo.ServiceName & gInstance & """", AppWinStyle.Hide, False)
        Catch ex As Exception
            LogEvent("Error starting Methodtrigger" & vbCrLf & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

End Module
