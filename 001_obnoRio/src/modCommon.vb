' Holds the process-wide settings and state for logging and routes every message through
' LogMessage, which tags it with a status, timestamps it and appends it to a per-day workflow log
' and, optionally, a shared All.log. Errors can also be collected into gErrorList, matched against
' crash-recovery patterns that restart the service, and copied into a database table.
' OpenLogDatabase is meant to run first: it opens the "LOGGING" connection and makes sure the log
' table exists. Any database failure clears gLog2Database and reports itself through LogMessage as
' a system error. Because the flag is cleared first, that nested call does not loop back into
' Log2Database.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions
Imports System.IO


Module modCommon

#Region "GLOBAL VARIABLES"

    Public Const PWIDENT As String = "_$PW$_"
    ''' <summary>
    ''' ServiceName joined with gInstance names both the event log source and the service that the
    ''' crash-recovery restart targets.
    ''' </summary>
    Friend gInfo As ProductInfo
    ''' <summary>
    ''' gError, gErrorMessage and gErrorCounter are only updated by LogMessage when a message has
    ''' eError status; the counter also becomes the ErrorID of collected errors.
    ''' </summary>
    Friend gError As Boolean
    Friend gPluginName As String
    Friend gCommandName As String
    Friend gInstance As String
    Friend gWorkflowName As String
    Friend gWorkflowID As String
    Friend gAutoLog As Boolean
    Friend gLogDir As String
    Friend gUserVarName() As String
    Friend gUserVarData() As String
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gData() As String
    Friend gErrorMessage As String
    Friend gAbort As Boolean
    Friend gCMmain As ContextMenuStrip
    ''' <summary>
    ''' gLastLogString and gLogTime together keep lines that land in the same millisecond
    ''' distinguishable and in order.
    ''' </summary>
    Friend gLastLogString As String
    Friend gLogTime As Integer
    Friend gErrorCounter As Integer
    Friend gVariables As New Collection
    Friend gVariablesShared As New Collection
    Friend gRegistered As Boolean = False
    ''' <summary>
    ''' Each entry is read as a clsTrigger whose varTrigger is used as a regular expression against
    ''' every logged message while gACR is on.
    ''' </summary>
    Friend gACRlist As New Collection
    Friend gCollectErrors As Boolean = False
    Friend gErrorList As New Collection
    Friend gACR As Boolean = False
    Friend gDBlog As New clsDBpreset
    ''' <summary>
    ''' OpenLogDatabase appends the instance number to this name and upper-cases it.
    ''' </summary>
    Friend gLogTable As String
    ''' <summary>
    ''' Cleared on any database logging failure, which turns off all later database writes.
    ''' </summary>
    Friend gLog2Database As Boolean = False
    ''' <summary>
    ''' When set, only eError and eSystemError messages are written to the database.
    ''' </summary>
    Friend gLogErrors As Boolean = False

    Friend MAXDATA As Short = 50
#End Region

#Region "ENUMS"

    '/// Selecting LogMessage Message Status
    
    Friend Enum LogMessageEnum
        ''' <summary>
        ''' The numeric value is what appears in the log line, for example eSystemWarning is written
        ''' as [4].
        ''' </summary>
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum

#End Region

#Region "MISC"

    '/// LogMessage(Message, Message_Status, Log_Message)
    '///
    '/// Message = Message to be displayed and/or logged
    '/// Message_Status = Selected from LogMessageEnum
    '/// Log_Message = boolean, if true message will be logged, if false message will only be displayed

    Friend Sub LogMessage(ByVal strMessage As String, Optional ByVal mStatus As LogMessageEnum = LogMessageEnum.eNormal, Optional ByVal bDoLog As Boolean = True, Optional ByVal bLog2WebMonitor As Boolean = False)
        ' The handler reports to the event log rather than through LogMessage, so a failure while
        ' writing the log file cannot recurse.
        On Error GoTo err_handler

        '/// Local Fields
        Dim lStatus As String
        Dim lLogFilePath As String
        Dim lLogWriter As StreamWriter
        Dim lAllLogWriter As StreamWriter
        Dim lLogFile As String = ""
        Dim lTimeString As String
        Dim LTriggerMatched As Boolean = False
        Dim lTriggerString As String = ""

        ' Every status writes to the same workflow log file. Warnings and errors override bDoLog,
        ' so passing False cannot hide them.
        Select Case mStatus
            Case LogMessageEnum.eNormal
                lStatus = "[0]"
                lLogFile = gWorkflowName & ".log"
            Case LogMessageEnum.eWarning
                lStatus = "[1]"
                lLogFile = gWorkflowName & ".log"
                bDoLog = True
            Case LogMessageEnum.eError
                lStatus = "[2]"
                lLogFile = gWorkflowName & ".log"
                gError = True
                gErrorMessage = strMessage
                gErrorCounter = gErrorCounter + 1
                bDoLog = True
            Case Else
                ' System and debug statuses fall here and are shown by number, [3] to [6].
                lStatus = "[" & CInt(mStatus).ToString & "]"
                lLogFile = gWorkflowName & ".log"
        End Select

        If Not bDoLog Then Exit Sub

        lTimeString = Format(Date.Now, "dd-MM-yyyy HH:mm:ss.fff")
        ' Example: two messages in one millisecond get suffixes .00 and .01; the next new
        ' millisecond starts again at .00. Past 99 the suffix grows to three digits.
        If gLastLogString = lTimeString Then gLogTime += 1 Else gLogTime = 0
        gLastLogString = lTimeString

        lTimeString = lTimeString & "." & gLogTime.ToString.PadLeft(2, "0")

        ' Builds gLogDir\DaemonNN\yyyy\MM\dd with the instance padded to two digits, so instance
        ' "3" gives Daemon03.
        lLogFilePath = gLogDir & "\Daemon" & gInstance.PadLeft(2, "0") & "\" & Format(Date.Now, "yyyy") & "\" & Format(Date.Now, "MM") & "\" & Format(Date.Now, "dd")

        ' Collected errors keep the counter value and the full log file path so each one can be
        ' traced to its line.
        If gCollectErrors Then
            If mStatus = LogMessageEnum.eError Then
                Dim lErrorList As New clsErrorList
                With lErrorList
                    .Command = gCommandName
                    .Timestamp = lTimeString
                    .ErrorID = CStr(gErrorCounter)
                    .ErrorMessage = strMessage
                    .WorkflowName = gWorkflowName
                    .Logfile = lLogFilePath & "\" & lLogFile
                End With
                gErrorList.Add(lErrorList)
            End If
        End If

        ' Every trigger is tested, and each match appends its own note to the message, so the
        ' notes are logged with it. lTriggerString keeps only the last match. A restart is started
        ' at most once, after the message has been written.
        If gACR Then
            If gACRlist.Count > 0 Then
                Dim ACE As clsTrigger
                For Each ACE In gACRlist
                    If System.Text.RegularExpressions.Regex.IsMatch(strMessage, ACE.varTrigger) Then
                        strMessage = strMessage & vbNewLine & ">>> *** Automatic Crash Recovery triggered by : " & ACE.varTrigger & " [" & ACE.varDescription & "] ***"
                        lTriggerString = ACE.varTrigger & " [" & ACE.varDescription & "]"
                        LTriggerMatched = True
                    End If
                Next
            End If
        End If

        If gEnableLogging Then
            '/// Get Individual Messages to be logged
            Dim tMessage() As String
            Dim tLine As String
            ' Multi-line messages become separate log lines, each with the same timestamp and
            ' status. Empty lines are skipped below.
            tMessage = Split(strMessage, vbNewLine, -1, CompareMethod.Text)

            '/// Create Log Directory if it does not exist
            If Not Directory.Exists(lLogFilePath) Then
                Directory.CreateDirectory(lLogFilePath)
            End If
            ' All.log sits at the daemon root, not in the dated folder. It is opened every time
            ' and closed at once when gLogAll is off, so it is only written while that flag is
            ' set.
            lAllLogWriter = New StreamWriter(gLogDir & "\Daemon" & gInstance.PadLeft(2, "0") & "\All.log", True, System.Text.Encoding.Default)
            lLogWriter = New StreamWriter(lLogFilePath & "\" & lLogFile, True, System.Text.Encoding.Default)
            If Not gLogAll Then lAllLogWriter.Close()

            For Each tLine In tMessage
                If tLine <> "" Then
                    lLogWriter.WriteLine("[" & lTimeString & "]" & lStatus & " " & tLine)

                    ' All.log lines also carry the workflow ID padded to three digits, so ID "7"
                    ' shows as [WF007].
                    If gLogAll Then lAllLogWriter.WriteLine("[" & lTimeString & "]" & lStatus & "[WF" & gWorkflowID.PadLeft(3, "0") & "] " & tLine)

                End If
            Next
            lLogWriter.Close()
            If gLogAll Then lAllLogWriter.Close()

            If gLog2Database Then
                ' The database gets the whole unsplit message, including any trigger notes. This
                ' only happens when file logging is enabled.
                Log2Database(strMessage, mStatus, lTimeString)
            End If
        End If
        If LTriggerMatched Then TriggerACR(lTriggerString)

        Exit Sub

err_handler:
        LogEvent(Err.Description, EventLogEntryType.Error)

        On Error Resume Next
        lLogWriter.Close()
        lAllLogWriter.Close()
    End Sub
    ''' <summary>
    ''' Writes one row to the log table with the next LogEntry number. A closed connection or a
    ''' failed insert disables database logging and reports it.
    ''' </summary>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        On Error GoTo err_handler
        ' And binds tighter than AndAlso, so the test reads: gLogErrors is set and the status is
        ' neither eError nor eSystemError.
        If gLogErrors AndAlso (mStatus <> LogMessageEnum.eError) And (mStatus <> LogMessageEnum.eSystemError) Then Exit Sub

        If gDatabase("LOGGING").dbCON.isOpen Then
            Dim ID As Integer = 1
            Dim LStatus As String = ""
            Select Case mStatus
                Case LogMessageEnum.eDebug
                    LStatus = "DEBUG"
                Case LogMessageEnum.eError
                    LStatus = "ERROR"
                Case LogMessageEnum.eNormal
                    LStatus = "NORMAL"
                Case LogMessageEnum.eWarning
                    LStatus = "WARNING"
                Case LogMessageEnum.eSystemError
                    LStatus = "SYSTEM_ERROR"
                Case LogMessageEnum.eSystemNormal
                    LStatus = "SYSTEM_NORMAL"
                Case LogMessageEnum.eSystemWarning
                    LStatus = "SYSTEM_WARNING"
            End Select

            ' The next ID is the highest existing LogEntry plus one. An empty table leaves ID at
            ' 1.
            If gDatabase("LOGGING").dbCON.Query("SELECT LogEntry FROM " & gLogTable & " ORDER BY LogEntry DESC") Then
                If gDatabase("LOGGING").dbCON.Read.Read() Then
                    ID = gDatabase("LOGGING").dbCON.Read()("LogEntry") + 1
                End If
            End If

            ' Single quotes in the message are doubled so the text fits inside the quoted SQL
            ' literal.
            If Not gDatabase("LOGGING").dbCON.Query("INSERT INTO " & gLogTable & " (LogEntry, fldTimeStamp, fldStatus, fldMessage) VALUES ('" & ID.ToString & "','" & strTimestamp & "','" & LStatus & "','" & Replace(strMessage, "'", "''") & "')") Then
                ' The flag is cleared before logging the failure, so the system-error messages
                ' below do not call back into this method.
                gLog2Database = False
                Call LogMessage(">>> ERROR in Log2Database: " & gDatabase("LOGGING").dbCON.ErrorMessage, LogMessageEnum.eSystemError, True)
                Call LogMessage(">>> Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
            End If
        Else
            gLog2Database = False
            Call LogMessage(">>> LogDatabase is no longer open! Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
        End If

        Exit Sub
err_handler:
        gLog2Database = False
        Call LogMessage(">>> ERROR in Log2Database: " & Err.Description, LogMessageEnum.eSystemError, True)
        Call LogMessage(">>> Log2Database is now disabled!", LogMessageEnum.eSystemError, True)
    End Sub
    ''' <summary>
    ''' Opens the logging connection, settles the table name and creates the table when the schema
    ''' lists no table of that name.
    ''' </summary>
    Friend Sub OpenLogDatabase()
        On Error GoTo err_handler
        Dim strError As String = ">>> ERROR could not open Logdatabase!"
        OpenDatabase(gDBlog)

        ' OpenDatabase clears gLog2Database when opening fails, so this check detects that
        ' failure.
        If Not gLog2Database Then GoTo LogAbort

        If gDatabase("LOGGING").dbCON.isOpen Then
            ' The instance is appended only when the name does not already end with it: "LOG" with
            ' instance "2" becomes "LOG2", and "LOG2" stays as it is.
            If Right(gLogTable, gInstance.Length) <> gInstance Then gLogTable = gLogTable & gInstance
            gLogTable = gLogTable.ToUpper

            Dim tempTable As DataTable = gDatabase("LOGGING").dbCON.SchemaTables
            Dim boolLogTableFound As Boolean = False

            For nIndex As Integer = 0 To tempTable.Rows.Count - 1
                ' Only rows whose TABLE_TYPE is "TABLE" count, and names are compared in upper
                ' case.
                If tempTable.Rows(nIndex).Item("TABLE_TYPE").ToString = "TABLE" AndAlso tempTable.Rows(nIndex).Item("TABLE_NAME").ToString.ToUpper = gLogTable Then
                    boolLogTableFound = True
                    Exit For
                End If

            Next

            If Not boolLogTableFound Then
                ' Access gets a memo column for the message text; every other driver gets
                ' VarChar(4096).
                If gDatabasePresets("LOGGING").dbDriver = DatabaseDriver.dbAccess Then
                    If Not gDatabase("LOGGING").dbCON.Query("CREATE TABLE " & gLogTable & " (LogEntry Int, fldTimeStamp Char(50), fldStatus Char(25), fldMessage memo)") Then
                        strError = gDatabase("LOGGING").dbCON.ErrorMessage
                        GoTo LogAbort
                    End If
                Else
                    If Not gDatabase("LOGGING").dbCON.Query("CREATE TABLE " & gLogTable & " (LogEntry Int, fldTimeStamp Char(50), fldStatus Char(25), fldMessage VarChar(4096))") Then
                        strError = gDatabase("LOGGING").dbCON.ErrorMessage
                        GoTo LogAbort
                    End If
                End If

                Call LogMessage(">>> Logging table [" & gLogTable & "] successfully created", LogMessageEnum.eSystemNormal, True)
            End If
        Else
            strError = gDatabase("LOGGING").dbCON.ErrorMessage
            GoTo LogAbort
        End If

        Exit Sub
' An unexpected error takes its description as the message and falls through to the same abort
' path.
err_handler:
        strError = Err.Description
LogAbort:
        gLog2Database = False
        Call LogMessage(">>> ERROR in OpenLogDatabase: " & strError, LogMessageEnum.eSystemError, True)
    End Sub
    ''' <summary>
    ''' Registers a new clsDatabase under the preset's name in gDatabase before opening, so the
    ''' connection can be looked up by that handle afterwards.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        On Error GoTo err_handler
        Dim tDBase As New clsDatabase
        tDBase.dbCON = Nothing
        tDBase.dbDriver = lDatabase.dbDriver
        tDBase.strHandle = lDatabase.dbName
        tDBase.strDescription = lDatabase.dbDescription
        tDBase.intConnectionTimeout = lDatabase.dbConnectionTimeout
        tDBase.intQueryTimeout = lDatabase.dbQueryTimeout
        gDatabase.Add(tDBase, lDatabase.dbName)
        gDatabaseError = ""
        Dim tDBString As String = ""

        Select Case lDatabase.dbDriver
            Case DatabaseDriver.dbOdbc
                tDBString = "ODBC"
            Case DatabaseDriver.dbSQLserver
                tDBString = "SQLSERVER"
            Case DatabaseDriver.dbOracle
                tDBString = "ORACLE"
            Case DatabaseDriver.dbmsOracle
                tDBString = "MSORACLE"
            Case DatabaseDriver.dbAccess
                tDBString = "MSACCESS"
        End Select

        If Not PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then GoTo open_failed

        Exit Sub
err_handler:
        gDatabaseError = Err.Description
open_failed:
        ' On failure, database logging is disabled and the "LOGGING" entry is closed and removed.
        gLog2Database = False
        Call LogMessage(">>> ERROR in OpenDatabase: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("LOGGING")
    End Sub
    ''' <summary>
    ''' Errors are ignored, so the handle is still removed from gDatabase even when the connection
    ''' was never open.
    ''' </summary>
    Private Sub dbClose(ByVal strHandle As String)
        On Error Resume Next
        If gDatabase(strHandle).dbCON.isOpen Then
            gDatabase(strHandle).dbCON.Close()
            gDatabase(strHandle).dbCON = Nothing
            gDatabase(strHandle).rsTable1 = Nothing
            gDatabase(strHandle).rsTable2 = Nothing
        End If
        gDatabase.Remove(strHandle)

    End Sub
    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)
    End Sub
    ''' <summary>
    ''' Both arrays grow by one and the new pair goes into the new last slot, so a name and its data
    ''' always share an index.
    ''' </summary>
    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)
        ReDim Preserve gUserVarName(gUserVarName.Length)
        ReDim Preserve gUserVarData(gUserVarData.Length)

        gUserVarName(gUserVarName.Length - 1) = strVarName
        gUserVarData(gUserVarData.Length - 1) = strVarData
    End Sub
    ''' <summary>
    ''' Writes a warning to the event log, then runs Utilities.exe from the startup folder with
    ''' -restart and the service name plus instance, in a hidden window.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        On Error GoTo err_handler


        LogEvent("Automatic Crash Recovery triggered by: " & strTriggerString, EventLogEntryType.Warning)

        ' Shell does not wait for the utility to finish by default, so logging carries on while
        ' the restart is under way.
        Shell(IO.Path.Combine(Application.StartupPath, "Utilities.exe") & " -restart " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)

        Exit Sub
err_handler:
        LogEvent(">>> ERROR in TriggerACR: " & Err.Description, EventLogEntryType.Error)

    End Sub
    ''' <summary>
    ''' Uses the service name plus instance as the event source. Any failure to write is silently
    ''' ignored.
    ''' </summary>
    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        On Error Resume Next
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

#End Region

End Module
