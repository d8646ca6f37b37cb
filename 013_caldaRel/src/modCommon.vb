Imports System.IO
Imports System.Text.RegularExpressions

Module modCommon

    Friend MAXDATA As Int16 = 50
    Public Const PWIDENT As String = "_$PW$_" ' identifier of encrypted fields

    'licensing
    Friend gRegistered As Boolean = False

    Friend gInfo As ProductInfo
    Friend gError As Boolean = False
    Friend gPluginName As String = "" ' name of the plugin
    Friend gCommandName As String = "" ' name of the command in the plugin
    Friend gInstance As String = "" ' name of the instance

    Friend gWorkflowName As String = "" ' name of the current workflow
    Friend gWorkflowID As String = "" ' id of the current workflow

    Friend gAutoLog As Boolean = False ' flag indicating if each worker logs his own entries or if the workflow logs when a worker is logging

    Friend gLogDir As String = "" ' path to log directory (Ergebnislisten)
    Friend gUserVarName() As String ' array of variable names
    Friend gUserVarData() As String ' array of variable data

    Friend gVariables As New Collection ' collection of global variables (local as well as shared)
    Friend gVariablesShared As New Collection ' collection of all shared global variables (those starting with an @)
    Friend gACRlist As New Collection ' list of Strings for ACR to look for, collection of class clsTrigger

    Friend gEnableLogging As Boolean ' if true logging will be done to log files
    Friend gLogAll As Boolean ' if true logging will be also done into the central log file of the instance

    Friend gData() As String ' temporary file containing the data string array
    Friend gErrorMessage As String = "" ' variable holding the last error message
    Friend gAbort As Boolean ' flag inidicating that an immediate abort of the workflow shall take place

    Friend gCMmain As ContextMenuStrip ' this contextstrip displays the options of the main item

    Friend gLastLogString As String = "" ' stores the last log string to recognize entries occuring in the same millisecond
    Friend gLogTime As Integer = 0 ' increases the time in the log entry to indicate correct chronological order
    Friend gCollectErrors As Boolean = False ' stores the values whether to collect errors for reporting
    Friend gErrorList As New Collection ' holds clsErrors for error reporting
    Friend gErrorCounter As Integer ' holds number of errors
    Friend gACR As Boolean = False ' holds the attribute if ACR is to be used
    Friend gDBlog As New clsDBpreset()
    Friend gLog2Database As Boolean = False ' holds the info if logging to a database is enabled or not
    Friend gLogTable As String = "" ' holds the database log table
    Friend gLogErrors As Boolean = False ' holds the attribute if only errors should be logged to the database
    Friend wfLog As String = "" ' stores the file name of the workflow log file
    Friend wfAllLog As String = "" ' stores the file name of the workflow central log file
    Friend gMonitorWarning As Boolean = False ' a flag stating if warnings should be logged to the WEB monitor
    Friend gMonitorError As Boolean = False ' a flag stating if error should be logged to the WEB monitor
    Friend gTitle As String = ""

    ''' <summary>
    ''' Status of logging message.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Enum LogMessageEnum
        ''' <summary>
        ''' Log2WEB stores these members as their integer value (eNormal = 0 through eDebug = 6), so
        ''' reordering or inserting members changes what the monitor table receives.
        ''' </summary>
        eNormal
        eWarning
        eError
        eSystemNormal
        eSystemWarning
        eSystemError
        eDebug
    End Enum


    ''' <summary>
    ''' Logs messages to the logfiles.
    ''' </summary>
    ''' <param name="strMessage">Message to log.</param>
    ''' <param name="mStatus">Status of message.</param>
    ''' <param name="bDoLog">Log even if log is disabled.</param>
    ''' <remarks></remarks>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean, Optional ByVal bLog2WebMonitor As Boolean = False)
        Dim bTriggerMatched As Boolean
        Dim strTimestamp As String
        Dim Logfile As String
        Dim trigger As String

        Dim strStatus As String
        Dim strTime As String

        Dim objTrigger As clsTrigger

        Dim objErrors As clsErrorList

        Dim overall As String
        Dim workflow As String

        Dim strLines() As String


        ' Empty messages leave before anything else runs, so they are not counted as errors and
        ' cannot fire a trigger.
        If strMessage = "" Then Return

        strStatus = ""
        workflow = ""
        bTriggerMatched = False

        ' PREPARE STUFF
        trigger = ""
        Logfile = ""
        overall = "01"
        strTimestamp = ""
        strTime = ""

        Try
            ' attach the log message to the workflow log as well
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strStatus = " NORMAL: "
                    workflow = "Workflow_" & gWorkflowID.PadLeft(4, "0"c) & _
                        "_" & gWorkflowName & ".log"

                Case LogMessageEnum.eWarning ' write warning into Log file
                    strStatus = " WARNING: "
                    workflow = "Workflow_" & gWorkflowID.PadLeft(4, "0"c) & _
                        "_" & gWorkflowName & ".log"
                    ' Warnings and errors are written even when the caller passed bDoLog = False.
                    bDoLog = True

                Case LogMessageEnum.eError ' write error into Log file
                    strStatus = " ERROR: "
                    workflow = "Workflow_" & gWorkflowID.PadLeft(4, "0"c) & _
                        "_" & gWorkflowName & ".log"
                    gError = True
                    gErrorMessage = strMessage ' store the last error
                    ' The counter is raised before the report entry is built, so ErrorID starts at
                    ' 1 for the first error.
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True

                Case Else
                    workflow = "Workflow_" & gWorkflowID.PadLeft(4, "0"c) & _
                        "_" & gWorkflowName & ".log"

            End Select

            ' prepare timestamp
            strTime = Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff")

            ' gLastLogString holds only the millisecond timestamp. Entries in the same millisecond
            ' get a rising two-digit suffix so they still sort in order, e.g. two calls at ".123"
            ' become ".123.00" and ".123.01".
            If gLastLogString = strTime Then
                gLogTime += 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strTime

            ' gLogTime also advances once per written piece below, so a three-piece message at
            ' ".123" ends with gLogTime = 3, and the next call in that millisecond gets ".123.04".
            strTimestamp = strTime & "." & gLogTime.ToString.PadLeft(2, "0"c)

            If bDoLog Then ' only log if this is intended
                ' The "overall" stage code goes into the event log entry if an exception occurs,
                ' showing which step failed.
                overall = "02"

                ' prepare Logfile directory
                Logfile = gLogDir & "\instance_" & gInstance.PadLeft(2, "0"c) & "\" & _
                    Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0"c) & "-" & Date.Now.Day.ToString.PadLeft(2, "0"c)

                ' DO ERROR LOGGING
                overall = "03"

                ' information for error reporting
                If gCollectErrors AndAlso mStatus = LogMessageEnum.eError Then
                    objErrors = New clsErrorList

                    objErrors.Command = gCommandName
                    objErrors.Timestamp = strTimestamp
                    objErrors.ErrorID = gErrorCounter
                    objErrors.ErrorMessage = strMessage
                    objErrors.WorkflowName = gWorkflowName
                    objErrors.Logfile = Logfile & "\" & workflow

                    gErrorList.Add(objErrors)
                End If

                ' do error report triggering
                overall = "04"

                ' Every matching trigger appends its own marker to the message, but "trigger"
                ' keeps only the last match. The client is started once, after the message has
                ' been written.
                If gACR AndAlso gACRlist.Count > 0 Then
                    For Each objTrigger In gACRlist
                        If Regex.IsMatch(strMessage, objTrigger.varTrigger) Then
                            strMessage = String.Concat(strMessage, " # ACR: ", _
                            objTrigger.varTrigger, " # ", objTrigger.varDescription, " #")

                            trigger = objTrigger.varTrigger & " # " & objTrigger.varDescription & " #"
                            bTriggerMatched = True
                        End If
                    Next

                End If

                overall = "05"

                If gEnableLogging Then
                    ' Each "|"-separated piece becomes its own line with its own timestamp suffix.
                    strLines = Split(strMessage, "|", -1, CompareMethod.Text)

                    If Not Directory.Exists(Logfile) Then Directory.CreateDirectory(Logfile)

                    wfAllLog = gLogDir & "\log_all_" & gInstance.PadLeft(2, "0"c) & ".log"

                    ' The central file is opened, and created if missing, even when gLogAll is
                    ' False. It is then closed straight away.
                    Dim ioAll As New System.IO.StreamWriter(wfAllLog, True, System.Text.Encoding.Default) ' central log file for instance
                    Try
                        wfLog = Logfile & "\" & workflow
                        Dim io As New System.IO.StreamWriter(wfLog, True, System.Text.Encoding.Default) ' local log file for workflow
                        Try
                            If Not gLogAll Then ioAll.Close()

                            ' replace end of line characters
                            For Each strLine As String In strLines
                                ' Only the CR+LF pair is replaced, so a piece stays on one line in
                                ' the file.
                                strLine = strLine.Replace(Chr(13) & Chr(10), " ")
                                ' Blank pieces are not written, but they still use up a timestamp
                                ' suffix.
                                If strLine.Trim <> "" Then
                                    ' The workflow ID is padded to 3 digits here but to 4 in the
                                    ' file name.
                                    io.WriteLine("[" & strTimestamp & "]" & strStatus & "WF" & gWorkflowID.PadLeft(3, "0"c) & ": " & strLine)
                                    If gLogAll Then ioAll.WriteLine("[" & strTimestamp & "]" & strStatus & "WF" & gWorkflowID.PadLeft(3, "0"c) & ": " & strLine)
                                End If
                                ' move up timestamp but keep relative position in millisecond area
                                gLogTime += 1
                                strTimestamp = strTime & "." & gLogTime.ToString.PadLeft(2, "0"c)
                            Next

                        Finally
                            If Not io Is Nothing Then io.Dispose() ' closes the IO-stream
                        End Try
                    Finally
                        If Not ioAll Is Nothing Then ioAll.Dispose() ' closes the IO-stream
                    End Try

                    ' Database logging only happens on this path, so it also needs bDoLog and
                    ' gEnableLogging. It gets the message with any trigger markers added.
                    If gLog2Database Then
                        'Log to Database
                        Log2Database(strMessage, mStatus, strTime)
                    End If
                End If

            End If

            ' check if it is necessary to log to the WEB Monitor
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or _
               (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then

                Log2WEB(strMessage, mStatus, strTime)

            End If

            ' The recovery client starts only after the lines are written, so the trigger entry is
            ' already in the log.
            If bTriggerMatched Then
                TriggerACR(trigger)
            End If

        Catch ex As Exception
            ' No exception leaves LogMessage. Failures go only to the event log.
            LogEvent("LogMessage error (" & overall & "): " & gCommandName & ": " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Logs a message to the database.
    ''' </summary>
    ''' <param name="strMessage">Message to log.</param>
    ''' <param name="mStatus">Status of message.</param>
    ''' <param name="strTimestamp">Timestamp of message.</param>
    ''' <remarks></remarks>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Dim status As String ' holds the statusstring
        Dim id As Integer ' holds the ID of the new log entry

        Try

            ' With gLogErrors set, only eError and eSystemError reach the table.
            If gLogErrors Then
                ' only errors are logged
                If Not (mStatus = LogMessageEnum.eError) And Not (mStatus = LogMessageEnum.eSystemError) Then Exit Sub
            End If

            ' check if database is connected
            If Not gDatabase("Default").dbDBengine.dbConnected Then
                ' The flag is cleared before calling LogMessage. Otherwise the system error logged
                ' here would come back into this routine.
                gLog2Database = False
                LogMessage("Database logging disabled, the database is not connected!", LogMessageEnum.eSystemError, True)
                Exit Sub
            End If

            status = ""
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
                    status = "SYSTEM ERROR"
                Case LogMessageEnum.eSystemNormal
                    status = "SYSTEM NORMAL"
                Case LogMessageEnum.eSystemWarning
                    status = "SYSTEM WARNING"
            End Select

            ' If the query fails or returns no rows, the first entry gets ID 1.
            id = 1

            ' get the next ID of the log table
            If gDatabase("Default").dbDBengine.ExecuteSQLquery("select max(id) as maxid from " & gLogTable & " where id is not null") Then
                If gDatabase("Default").dbDBengine.Result.Dataset.Tables(0).Rows.Count > 0 AndAlso _
                    Not IsDBNull(gDatabase("Default").dbDBengine.Result.Dataset.Tables(0).Rows.Item(0).Item("maxid")) Then
                    id = gDatabase("Default").dbDBengine.Result.Dataset.Tables(0).Rows.Item(0).Item("maxid") + 1
                End If
            End If

            ' Single quotes in the message are doubled so they survive the string literal.
            If Not gDatabase("Default").dbDBengine.ExecuteSQLquery("insert into " & gLogTable & _
                " (id, logtime, status, message) values (" & _
                id.ToString & ", '" & strTimestamp & "', '" & status & "', '" & Replace(strMessage, "'", "''") & "')") Then

                ' The flag is cleared before logging, for the same reason as above.
                gLog2Database = False
                LogMessage("Disabling database logging because of problems: " & gDatabase("Default").dbDBengine.Error, LogMessageEnum.eSystemError, True)
                LogMessage("Database logging disabled!", LogMessageEnum.eSystemError, True)
            End If

        Catch ex As Exception
            ' Any exception switches database logging off for the rest of the run, and it stays
            ' off.
            gLog2Database = False
            LogMessage("Disabling database logging because of problems: " & ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage("Database logging disabled!", LogMessageEnum.eSystemError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Logs a message to the WEB monitor.
    ''' </summary>
    ''' <param name="strMessage">Message to log.</param>
    ''' <param name="mStatus">Status of message.</param>
    ''' <param name="strTimestamp">Timestamp of message.</param>
    ''' <remarks></remarks>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try

            ' check if database is connected
            If gDatabase("monitor").dbDBengine.dbConnected Then

                ' insert data into tables
                If Not gDatabase("monitor").dbDBengine.ExecuteSQLquery( _
                    "insert into monitor005 (node,timestamp,instance,plugin,status,message) " & _
                    "values ('" & System.Environment.MachineName & "','" & strTimestamp & "','" & Replace(gInstance, "'", "''") & "','" & _
                    Replace(Replace(gTitle, "  ", " "), "'", "''") & ": " & Replace(gWorkflowName, "'", "") & ", " & gWorkflowID.PadLeft(4, "0"c) & "'," & CStr(CInt(mStatus)) & _
                    ",'" & Replace(strMessage, "'", "") & "')") Then

                    ' Failures here go only to the event log. Calling LogMessage would re-enter
                    ' this routine for errors when gMonitorError is set.
                    LogEvent("Problems logging to WEB monitor: " & gDatabase("monitor").dbDBengine.Error, EventLogEntryType.Error)
                End If

            End If

        Catch ex As Exception
            LogEvent("Problems logging error to WEB monitor, error was: " & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' This function is responsible for opening a logging database.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub OpenLogDatabase()
        Dim strError As String

        strError = "unknown problem"

        Try
            ' open the logging database
            OpenDatabase(gDBlog)

            ' check for correct loading
            If gLog2Database Then
                ' Exit Try skips the Exit Sub and falls through to the failure handling below.
                If Not gDatabase("Default").dbDBengine.dbConnected Then
                    strError = gDatabase("Default").dbDBengine.Error
                    Exit Try
                End If

                ' The instance suffix is added only if the table name does not already end with
                ' it. This keeps repeated calls from doubling it, e.g. "log" with instance "03"
                ' becomes "LOG03". Upper-casing only happens when the suffix is appended.
                If Not Right(gLogTable, gInstance.Length) = gInstance Then
                    gLogTable = (gLogTable & gInstance).ToUpper
                End If
            End If

            ' Reaching this line means success. Both failure paths continue below it.
            Exit Sub

        Catch ex As Exception
            strError = ex.Message
        End Try

        ' The flag is cleared before LogMessage so the error report is not sent to the database
        ' that just failed.
        gLog2Database = False
        LogMessage("ERROR - Cannot access Archiv-Database. Desc.:" & strError, LogMessageEnum.eSystemError, True)

    End Sub

    ''' <summary>
    ''' Actually opens a database.
    ''' </summary>
    ''' <param name="lDatabase">Database to open.</param>
    ''' <remarks>Only used for accessing a logging database.</remarks>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Dim strInform As String
        Dim tDatabase As clsDatabase

        Try
            tDatabase = New clsDatabase

            tDatabase.dbCON = Nothing
            tDatabase.dbDriver = lDatabase.dbDriver

            tDatabase.strHandle = lDatabase.dbName ' name of database
            tDatabase.strDescription = lDatabase.dbDescription ' description of database
            tDatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout ' connection timeout
            tDatabase.intQueryTimeout = lDatabase.dbQueryTimeout ' query timeout
            ' The collection key is dbName, so later lookups use that name.
            gDatabase.Add(tDatabase, lDatabase.dbName)

            gDatabaseError = ""

            strInform = ""
            Select Case lDatabase.dbDriver
                Case DatabaseDriver.dbOLEDB
                    strInform = "OLEDB"
                Case DatabaseDriver.dbSQLserver
                    strInform = "SQL server"
                Case DatabaseDriver.dbMYSQL
                    strInform = "MySQL"
                Case DatabaseDriver.dbOracle
                    strInform = "Oracle"
                Case DatabaseDriver.dbOracleODP
                    strInform = "Oracle ODP"
                Case DatabaseDriver.dbmsOracle
                    strInform = "MS Oracle"
                Case DatabaseDriver.dbAccess
                    strInform = "Access"
                Case DatabaseDriver.dbOdbc
                    strInform = "ODBC"
            End Select

            ' A successful open returns here. Any other outcome disables database logging.
            If PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then Exit Sub

        Catch ex As Exception
            gDatabaseError = ex.Message
        End Try

        gLog2Database = False
        LogMessage("Error opening: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("dbLoggingDatabase")
    End Sub

    ''' <summary>
    ''' This function is responsible for closing the log database.        
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CloseLogDatabase()
        Try
            dbClose("dbLoggingDatabase")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This function is currently not used, as there are no user variables from the workflow, but only global variables set with ECI-variables
    ''' </summary>
    ''' <param name="Dummy1"></param>
    ''' <param name="Dummy2"></param>
    ''' <remarks></remarks>
    Friend Sub SetUserVar(Dummy1 As String, Dummy2 As String)

    End Sub

    ''' <summary>
    ''' This function saves a variable.
    ''' </summary>
    ''' <param name="strVarName">Name of the variable to save.</param>
    ''' <param name="strVarData">Data of the variable to save.</param>
    ''' <remarks>The variable is appended to <see cref='gUserVarName'/> and <see cref='gUserVarData'/>.</remarks>
    Friend Sub Save2Variable(ByVal strVarName As String, _
                                      ByVal strVarData As String)

        Try
            ' for logging reasons we need to keep track of previous variables
            If gUserVarName Is Nothing Then ReDim gUserVarName(0) Else ReDim Preserve gUserVarName(gUserVarName.Length)
            If gUserVarData Is Nothing Then ReDim gUserVarData(0) Else ReDim Preserve gUserVarData(gUserVarData.Length)
            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Starts an ACR client for a trigger that has been found inside the log string.
    ''' </summary>
    ''' <param name="strTriggerString">Trigger string that has been found.</param>
    ''' <remarks></remarks>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        Try
            ' The event log receives the trigger pattern and description before the client is
            ' started.
            LogEvent(" ACR TRIGGER -- " & strTriggerString, EventLogEntryType.Warning)

            ' start an ACR client
            Shell(Application.StartupPath & "\ACRclient.exe " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)

        Catch ex As Exception
            LogEvent("CRIT: problem starting the ACR client: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

End Module
