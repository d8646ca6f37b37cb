' Shared global state and logging for a workflow service instance. LogMessage is the entry point:
' it shows a message box when interactive, and otherwise writes timestamped lines to a per-day
' file and optionally to a combined file. It can also insert a row through Log2Database, report
' warnings or errors through Log2WEB, and run a restart batch file through TriggerACR when a
' message matches an ACR pattern. OpenLogDatabase must run before database logging, because both
' database routines look up the connection under the key "LOGGING" in gDatabase. Any failure there
' clears gLog2Database so later calls stop trying.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Data
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Partial Module modCommon
    Friend MAXDATA As Short = 50
    Public Const PWIDENT As String = "_$PW$_"
    ' Separators of the host protocol: setup data, ACR records and DB presets "]|[", the two parts
    ' of an ACR record "]~[", error records "}|{" (their fields "]|[").
    Friend Const vN_DELIMITER As String = "]|["
    Friend Const vP_DELIMITER As String = "]~["
    Friend Const vDB_DELIMITER As String = "]|["
    Friend Const vR_DELIMITER As String = "}|{"

    ''' <summary>
    ''' Set to True by every eError message, along with gErrorMessage and gErrorCounter.
    ''' </summary>
    Friend gError As Boolean
    Friend gData() As String
    Friend gCMmain As ContextMenuStrip
    Friend gWorkflowName As String = ""
    Friend gWorkflowID As String = ""
    Friend gAutoLog As Boolean
    Friend gLogDir As String = ""
    Friend gErrorMessage As String = ""
    Friend gErrorCounter As Integer = 0
    ''' <summary>
    ''' gLastLogString and gLogTime carry a sequence counter across calls, so entries with the same
    ''' timestamp string stay in order.
    ''' </summary>
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False

    ''' <summary>
    ''' Filled with clsErrorList items by LogMessage only when gCollectErrors is True.
    ''' </summary>
    Friend gErrorList As Collection = New Collection
    Friend gInstance As String = ""
    Friend gTriggerName As String = ""

    ''' <summary>
    ''' Holds clsTrigger entries whose varTrigger is used as a regular expression against each
    ''' logged message when gACR is True.
    ''' </summary>
    Friend gACRlist As Collection = New Collection
    Friend gACR As Boolean = False
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gInfo As ProductInfo
    Friend gRegistered As Boolean
    ''' <summary>
    ''' When True, LogMessage shows non-normal messages in a message box and writes nothing at all.
    ''' </summary>
    Friend bInteractive As Boolean
    Friend gDBlog As clsDBpreset = New clsDBpreset
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    ''' <summary>
    ''' When True, Log2Database keeps only eError and eSystemError messages.
    ''' </summary>
    Friend gLogErrors As Boolean = False
    Friend gMonitorWarning As Boolean = False
    Friend gMonitorError As Boolean = False
    Friend gTitle As String = ""

    Friend Enum LogMessageEnum As Integer
        eNormal = 0
        eWarning
        eError
        eSystemNormal
        eSystemWarning
        eSystemError
        eDebug
    End Enum

    ''' <summary>
    ''' An empty message is ignored. Interactive mode bypasses every file, database and trigger
    ''' output. All other outputs depend on bDoLog, except the monitor insert, which depends only on
    ''' status and the gMonitor flags.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)
        Dim strStep As String
        Dim strLogDirectory As String
        Dim aLine() As String
        Dim thisError As clsErrorList
        Dim logEntry As clsTrigger
        If strMessage = "" Then
            Exit Sub
        End If
        Dim strStatusString As String = ""
        Dim strLogfilename As String = ""
        Dim bACR As Boolean = False
        Dim strACR As String = ""
        strStep = "01"
        Dim strLogMessage As String = ""
        Dim strTimeStamp As String = ""
        Try
            If bInteractive Then
                If Not mStatus = LogMessageEnum.eNormal Then
                    MessageBox.Show(strMessage, "Workflow Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Exit Sub
            End If
            ' Only the three workflow statuses set a status text; system and debug statuses leave
            ' it empty and write to the same file. Warnings and errors force bDoLog to True,
            ' overriding the caller.
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strStatusString = "NORMAL"
                    ' Example: gWorkflowID "7" and gWorkflowName "Import" give
                    ' "WF0007-Import.log".
                    strLogfilename = "WF" & gWorkflowID.PadLeft(4, CChar("0")) & "-" & gWorkflowName & ".log"

                Case LogMessageEnum.eWarning
                    strStatusString = "WARNING"
                    strLogfilename = "WF" & gWorkflowID.PadLeft(4, CChar("0")) & "-" & gWorkflowName & ".log"
                    bDoLog = True

                Case LogMessageEnum.eError
                    strStatusString = "ERROR:"
                    strLogfilename = "WF" & gWorkflowID.PadLeft(4, CChar("0")) & "-" & gWorkflowName & ".log"

                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter += 1
                    bDoLog = True
                Case Else
                    strLogfilename = "WF" & gWorkflowID.PadLeft(4, CChar("0")) & "-" & gWorkflowName & ".log"
            End Select
            ' The stamp is the date plus only the millisecond part of the current time, for
            ' example the date followed by "-042". Calls whose stamps match the previous one
            ' continue the gLogTime counter instead of restarting at 0.
            strTimeStamp = Now.ToString("yyyy-MM-dd") & "-" & System.DateTime.Now.Millisecond.ToString.PadLeft(3, CChar("0"))
            If gLastLogString = strTimeStamp Then
                gLogTime = gLogTime + 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strTimeStamp
            ' Example: two calls with the same stamp get ",00" and then a higher number. The loop
            ' below also advances gLogTime per line, so after a three-line message the next
            ' matching call starts at 4.
            strLogMessage = strTimeStamp & "," & gLogTime.ToString.PadLeft(2, CChar("0"))

            If bDoLog Then
                strStep = "02"
                ' Example: gLogDir "C:\Logs" and gInstance "3" give C:\Logs\wf03\ followed by the
                ' year, then the zero-padded month and day.
                strLogDirectory = gLogDir & "\wf" & gInstance.PadLeft(2, CChar("0")) & "\" & System.DateTime.Now.Year.ToString() & "\" & System.DateTime.Now.Month.ToString.PadLeft(2, CChar("0")) & "\" & System.DateTime.Now.Day.ToString.PadLeft(2, CChar("0"))
                strStep = "03"
                '   Collect errors
                If gCollectErrors AndAlso mStatus = LogMessageEnum.eError Then
                    thisError = New clsErrorList
                    thisError.Command = gTriggerName
                    thisError.Timestamp = strLogMessage
                    thisError.ErrorID = CStr(gErrorCounter)
                    thisError.ErrorMessage = strMessage
                    thisError.WorkflowName = gWorkflowName
                    thisError.Logfile = strLogDirectory & "\" & strLogfilename
                    gErrorList.Add(thisError)
                End If
                strStep = "04"
                '   Evaluate triggers
                If gACR AndAlso gACRlist.Count > 0 Then
                    For Each logEntry In gACRlist
                        ' Every matching trigger appends its text to the message, but strACR keeps
                        ' only the last match, so TriggerACR runs at most once per message.
                        If Regex.IsMatch(strMessage, logEntry.varTrigger) Then
                            strMessage = strMessage & " ACR/" & logEntry.varTrigger & ", Description: " & logEntry.varDescription & "."
                            strACR = logEntry.varTrigger & ", Description: " & logEntry.varDescription & "."
                            bACR = True
                        End If
                    Next
                End If
                strStep = "05"
                If gEnableLogging Then
                    ' Each CRLF-separated line is written as its own record; blank lines are
                    ' skipped but still advance the counter.
                    aLine = Split(strMessage, ControlChars.CrLf, -1, CompareMethod.Text)
                    '	Create new directory...
                    If Not Directory.Exists(strLogDirectory) Then
                        Directory.CreateDirectory(strLogDirectory)
                    End If
                    ' Both files are opened in append mode; opening the combined file creates it
                    ' even when gLogAll is False.
                    Using logfileStream As StreamWriter = New StreamWriter(gLogDir & "\wf" & gInstance.PadLeft(2, CChar("0")) & "-LogAll.log", True, System.Text.Encoding.Default), logStream As StreamWriter = New StreamWriter(strLogDirectory & "\" & strLogfilename, True, System.Text.Encoding.Default)
                        If Not gLogAll Then
                            ' Closing early keeps the combined file untouched; the Using block
                            ' still disposes it at the end.
                            logfileStream.Close()
                        End If
                        For Each ln As String In aLine
                            If Not ln.Trim = "" Then
                                ' The workflow ID here is padded to three digits, for example
                                ' "WF007", while the file name uses four.
                                logStream.WriteLine(">" & strLogMessage & "," & strStatusString & "," & "WF" & gWorkflowID.PadLeft(3, CChar("0")) & "," & ln)
                                If gLogAll Then
                                    logfileStream.WriteLine(">" & strLogMessage & "," & strStatusString & "," & "WF" & gWorkflowID.PadLeft(3, CChar("0")) & "," & ln)
                                End If
                            End If
                            gLogTime = gLogTime + 1
                            strLogMessage = strTimeStamp & "," & gLogTime.ToString.PadLeft(2, CChar("0"))
                        Next
                    End Using

                    If gLog2Database Then
                        ' The database gets the whole message, including any ACR suffix, with the
                        ' call's base timestamp rather than the per-line counter.
                        Log2Database(strMessage, mStatus, strTimeStamp)
                    End If

                End If
            End If
            ' Runs even when bDoLog is False, so monitored warnings and errors are reported
            ' regardless of file logging.
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or _
                (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, strTimeStamp)
            End If
            If bACR Then
                TriggerACR(strACR)
            End If
        Catch ex As Exception
            ' Failures go to the Windows event log instead of LogMessage, which avoids calling
            ' back into the routine that just failed.
            LogEvent("Logging error (" & strStep & "): " & ex.Message & ".", EventLogEntryType.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Dim i As Integer
        Dim strTypeString As String
        Try
            ' With gLogErrors set, only eError and eSystemError rows are inserted.
            If gLogErrors AndAlso (mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError) Then
                Exit Sub
            End If
            If gDatabase.Item("LOGGING").dbCON.IsOpen Then
                strTypeString = ""
                Select Case mStatus
                    Case LogMessageEnum.eDebug
                        strTypeString = "DEBUG"
                    Case LogMessageEnum.eError
                        strTypeString = "ERROR"
                    Case LogMessageEnum.eNormal
                        strTypeString = "NORMAL"
                    Case LogMessageEnum.eSystemError
                        strTypeString = "SYSTEM_ERROR"
                    Case LogMessageEnum.eSystemNormal
                        strTypeString = "SYSTEM_NORMAL"
                    Case LogMessageEnum.eSystemWarning
                        strTypeString = "SYSTEM_WARNING"
                    Case LogMessageEnum.eWarning
                        strTypeString = "WARNING"

                End Select
                ' The ID is MAX(ID)+1, so an empty table or a NULL maximum starts at 1; for
                ' example, an existing maximum of 41 gives 42.
                i = 1
                If gDatabase.Item("LOGGING").dbCON.dbQuery("SELECT MAX(ID) as maxId FROM " & gLogTable & " ") Then
                    If gDatabase.Item("LOGGING").dbCON.dbRS.DataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(gDatabase.Item("LOGGING").dbCON.dbRS.DataSet.Tables(0).Rows.Item(0).Item("maxId")) Then
                        i = gDatabase.Item("LOGGING").dbCON.dbRS.DataSet.Tables(0).Rows.Item(0).Item("maxId") + 1
                    End If
                End If
                If Not gDatabase.Item("LOGGING").dbCON.dbExecute("INSERT INTO " & gLogTable & " (ID, TIMESTAMP, TYPE, MESSAGE) " & _
                         "VALUES ('" & i.ToString() & "','" & strTimestamp & "','" & strTypeString & "', '" & Replace(strMessage, "'", "''") & "')") Then
                    ' gLog2Database is cleared before logging the failure so that the nested
                    ' LogMessage calls do not re-enter this routine.
                    gLog2Database = False
                    LogMessage("Disabling logging to database due to error: " & gDatabase.Item("LOGGING").dbCON.dbError, LogMessageEnum.eSystemError, True)
                    LogMessage("Disabling 'Log to Database'...", LogMessageEnum.eSystemError, True)
                End If
            Else
                gLog2Database = False
                LogMessage("Disabling logging to database (not connected to the database)...", LogMessageEnum.eSystemError, True)
            End If
        Catch excE As Exception
            gLog2Database = False
            LogMessage("Disabling logging to database due to error: " & excE.Message, LogMessageEnum.eSystemError, True)
            LogMessage("Disabling 'Log to Database'...", LogMessageEnum.eSystemError, True)
        End Try
    End Sub

    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            If gDatabase.Item("LOGGING").dbCON.IsOpen Then
                ' TYPE stores the enum's integer value, for example 2 for eError. Single quotes in
                ' the title, workflow name and message are doubled for the SQL literal.
                If gDatabase.Item("LOGGING").dbCON.dbExecute("INSERT INTO PROCESS_MGR (LAST_PING, HOST, TIMESTAMP, INSTANCE, NAME, WORKFLOWNAME, WORKFLOWID, TYPE, STATUSMESSAGE) VALUES (CURRENT_TIMESTAMP, '" & _
                        Environment.MachineName & "', '" & strTimestamp & "', '" & gInstance & _
                        "', '" & _
                        Replace(gTitle, "'", "''") & _
                        "', '" & Replace(gWorkflowName, "'", "''") & "'" & _
                        ", '" & gWorkflowID.PadLeft(4, CChar("0")) & "', " & CInt(mStatus) & _
                        ", '" & Replace(strMessage, "'", "''") & "')") Then

                Else
                    ' Failures go to the event log, not LogMessage, because a system error there
                    ' could re-enter this routine through the monitor check.
                    LogEvent("Failed to write to database: " & gDatabase.Item("LOGGING").dbCON.dbError, EventLogEntryType.Error)
                End If
            End If
        Catch excE As Exception
            LogEvent("Failed write to database: " & excE.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Each path that does not reach the Exit Sub below ends by clearing gLog2Database and logging
    ''' why. That includes gLog2Database already being False, for example after OpenDatabase failed.
    ''' </summary>
    Friend Sub OpenLogDatabase()

        Dim strException As String = "Missing Log Database"
        Try
            OpenDatabase(gDBlog)
            If gLog2Database Then
                If gDatabase.Item("LOGGING").dbCON.IsOpen Then
                    ' Appends the instance to the table name once. Example: gLogTable "wflog" and
                    ' gInstance "3" give "WFLOG3"; a name already ending in "3" is left unchanged.
                    If Not Right(gLogTable, gInstance.Length) = gInstance Then
                        gLogTable = (gLogTable & gInstance).ToUpper
                    End If
                    Exit Sub
                Else
                    strException = gDatabase.Item("LOGGING").dbCON.dbError
                End If
            End If
        Catch excE As Exception
            strException = excE.Message
        End Try
        gLog2Database = False
        LogMessage("Disabling logging to database due to error: " & strException, LogMessageEnum.eSystemError, True)
        Exit Sub
    End Sub
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Dim cService As clsDatabase
        Dim strDriver As String
        Try
            ' The service is added to gDatabase under the preset's name before opening, so
            ' PresetOpenDatabase receives the registered instance.
            cService = New clsDatabase
            cService.dbCON = Nothing
            With cService
                .dbDriver = lDatabase.dbDriver
                .strHandle = lDatabase.dbName
                .strDescription = lDatabase.dbDescription
                .intConnectionTimeout = lDatabase.dbConnectionTimeout
                .intQueryTimeout = lDatabase.dbQueryTimeout
                gDatabase.Add(cService, lDatabase.dbName)
                gDatabaseError = ""
                strDriver = ""
                Select Case lDatabase.dbDriver
                    Case DatabaseDriver.dbOdbc
                        strDriver = "modODBCam.dll"
                    Case DatabaseDriver.dbOLEDB
                        strDriver = "modOLEDBam.dll"
                    Case DatabaseDriver.dbSQLserver
                        strDriver = "modSQLamNet.dll"
                    Case DatabaseDriver.dbMYSQL
                        strDriver = "MySQLDB.dll"
                    Case DatabaseDriver.dbOracle, DatabaseDriver.dbOracleODP, DatabaseDriver.dbmsOracle
                        strDriver = "modOracleamODP.dll"
                    Case DatabaseDriver.dbAccess
                        strDriver = "modAccessam.dll"
                    Case DatabaseDriver.dbRecordset
                    Case DatabaseDriver.dbText
                    Case DatabaseDriver.dbXML
                End Select
            End With
            If Not PresetOpenDatabase(lDatabase, gDatabase.Item(lDatabase.dbName)) Then GoTo BailOut
        Catch excE As Exception
            gDatabaseError = excE.Message
            GoTo BailOut
        End Try
        Exit Sub
' On failure, database logging is turned off and the "LOGGING" handle is closed and removed from
' gDatabase.
BailOut:
        gLog2Database = False
        LogMessage("Error Connecting to database: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("LOGGING")
    End Sub
    ''' <summary>
    ''' Closes and removes the "LOGGING" connection; any error is swallowed.
    ''' </summary>
    Friend Sub CloseLogDatabase()
        Try
            dbClose("LOGGING")
        Catch excE As Exception
            'do nothing - just trying to close...
        End Try

    End Sub
    ''' <summary>
    ''' Writes a warning event, then starts service.bat hidden with the service name plus instance
    ''' as its argument. Shell does not wait for it to finish.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        Try
            LogEvent("Message triggers ACR [" & strTriggerString, System.Diagnostics.EventLogEntryType.Warning)
            Shell(Application.StartupPath & "\service.bat " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)
        Catch excE As Exception
            LogEvent("Error triggering ACR: " & excE.Message, System.Diagnostics.EventLogEntryType.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Returns its input unchanged.
    ''' </summary>
    Friend Function CommandInterpreter(ByVal strData As String) As String
        Return strData
    End Function
    Private Sub dbClose(ByVal strHandle As String)
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        ' Remove is still attempted if Close fails, so the key is freed either way.
        gDatabase(strHandle).Close()
        gDatabase.Remove(strHandle)
    End Sub
    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        ' The event source is the service name followed by the instance, matching the argument
        ' TriggerACR passes to service.bat.
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

End Module
