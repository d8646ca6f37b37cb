' Shared state and logging for a query trigger. Module-level globals hold the workflow identity,
' error counters, ACR patterns and logging switches. LogMessage is the single entry point: it
' stamps each message, appends it to a per-day log folder, optionally forwards it to a "Logs"
' database and a "Web" monitoring database, and can launch a restart helper when the text matches
' an ACR pattern. OpenLogDatabase must run before Log2Database can find its handle, and
' CloseLogDatabase releases it. Failures in the database sinks turn gLog2Database off and are
' reported back through LogMessage, while failures inside LogMessage itself go to the Windows
' event log through LogEvent.
Imports System.Data.Odbc
Imports System.IO

Partial Module modCommon
    'My variables
    Friend MAXDATA As Short = 50
    Friend gError As Boolean
    Friend gData() As String 'Array for received variables
    'Other variables
    Friend gCMmain As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' The workflow ID is zero-padded to four digits in log file names and the monitoring record,
    ''' but to three digits inside each log line.
    ''' </summary>
    Friend gWorkflowName As String = ""
    Friend gWorkflowID As String = ""
    Friend gAutoLog As Boolean
    ''' <summary>
    ''' Base folder that holds the per-day folders and the shared busy log.
    ''' </summary>
    Friend gLogDir As String = ""

    'Error list
    Friend gErrorMessage As String = ""
    ''' <summary>
    ''' Counts eError messages and numbers the entries added to gErrorList, so the first collected
    ''' error gets ErrorID 1.
    ''' </summary>
    Friend gErrorCounter As Integer = 0
    ''' <summary>
    ''' Holds the millisecond timestamp text of the previous call; when the next call produces the
    ''' same text, gLogTime keeps counting instead of restarting at zero.
    ''' </summary>
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    ''' <summary>
    ''' Receives one clsErrorList per eError message, but only while gCollectErrors is set.
    ''' </summary>
    Friend gErrorList As New Collection
    'Trigger name for error identification
    Friend gInstance As String = ""
    Friend gTriggerName As String = ""
    'ACR
    Friend gACRlist As New Collection
    ''' <summary>
    ''' When set, every logged message is tested against each regular expression in gACRlist.
    ''' </summary>
    Friend gACR As Boolean = False
    'Variables
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gInfo As ProductInfo

    ' Declaration - A specific value for the password identifier prefix for encrypted strings.
    Public Const PWIDENT As String = "_$PW$_"
    ' Separators of the host protocol: setup data, DB presets and ACR records "]|[", the two parts
    ' of an ACR record "]~[", error records "}|{" (their fields "]|["); the remote schema details
    ' use gsSeparator between entries and gcSeparator between names and definitions.
    Friend Const gsDelimiter As String = "]|["
    Friend Const gsPairDelimiter As String = "]~["
    Friend Const gsRecordDelimiter As String = "}|{"
    Friend Const gsSeparator As String = "]|["
    Friend Const gcSeparator As String = "}|{"

    ' Slot 1 of the setup data: the caption of the database page chosen in the setup dialog
    Friend Const gQryTypeODBC As String = "ODBC"
    Friend Const gQryTypeOLEDB As String = "OLEDB"
    Friend Const gQryTypeSQLSERVER As String = "SQLserver"
    Friend Const gQryTypeORACLE As String = "Oracle"
    Friend Const gQryTypeMYSQL As String = "MySQL"
    Friend Const gQryTypeACCESS As String = "MDB"
    Friend Const gQryTypeTEXT As String = "Text"
    Friend Const gQryTypeXML As String = "XML"
    Friend Const gQryTypeSHAREPOINT As String = "sharepoint"
    Friend Const gQryTypePRESET As String = "Preset"
    ' Slots 18, 19, 23 and 15 as the setup dialog saves them
    Friend Const gQueryResultREC As String = "TRUE"
    Friend Const gQueryResultCON As String = "FALSE"
    Friend Const gQueryEquals As String = "EQUAL"
    Friend Const gQueryGreaterOrEquals As String = "GREATERTHAN"
    Friend Const gQueryLessOrEquals As String = "LESSTHAN"
    Friend Const gArrOne As String = "TRUE"
    Friend Const gOraMS As String = "TRUE"
    ' Each line of the query text (a line ending in "\" runs on) is one query.
    Friend Const gQryCommand As String = vbCrLf
    Friend Const gQueryDelimiter As String = vbCrLf
    Friend Const gMsgBoxCaption As String = "Query trigger"
    ' The query editor's language definition, beside the program
    Friend Const gACTIPROxmlPath As String = "\SupportedFileTypes.xml"

    ' Column types and directions of a stored procedure's parameters (DatabaseMYSQL.RunStoredProcedure)
    Friend Enum Datatypes
        CharType
        VarCharType
        DateTimeType
        NumericType
        FloatType
        IntType
        DoublePrecType
    End Enum

    Friend Enum ParameterDirEnum
        Input
        Output
    End Enum

    'Custom logging
    Friend gRegistered As Boolean
    ''' <summary>
    ''' When true, LogMessage only shows message boxes and writes, counts and stamps nothing.
    ''' </summary>
    Friend bInteractive As Boolean
    ''' <summary>
    ''' Connection preset opened by OpenLogDatabase for custom database logging.
    ''' </summary>
    Friend gDBlog As New clsDBpreset
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    Friend gLogErrors As Boolean = False
    Friend gMonitorWarning As Boolean = False
    Friend gMonitorError As Boolean = False
    Friend gTitle As String = ""
    ''' <summary>
    ''' The numeric value is sent as Severity to the monitoring database; the system levels and
    ''' eDebug fall through to Case Else in LogMessage and keep the caller's bDoLog.
    ''' </summary>
    Enum LogMessageEnum
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum
    ''' <summary>
    ''' Central logger: warnings and errors force bDoLog on, errors also update the global error
    ''' state, and each message goes to files, the database, the monitor and ACR in that order;
    ''' empty messages are ignored entirely.
    ''' </summary>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)
        If strMessage <> "" Then
            Dim strType As String = ""
            Dim strLogFile As String = ""
            Dim bComm As Boolean = False
            Dim strCommand As String = ""
            Dim strHeader As String = ""
            Dim strLogName As String
            Dim strTimestamp As String = ""
            Dim strNewTimestamp As String = ""
            Try
                ' Interactive runs show every non-normal message in a box and return before any
                ' file, counter or timestamp work.
                If bInteractive Then
                    If mStatus <> LogMessageEnum.eNormal Then
                        MessageBox.Show(strMessage, "Code synthesis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Exit Sub
                End If
                ' Only eError changes gError, gErrorMessage and gErrorCounter, and this happens
                ' before anything is written, so the counter advances even if a later file write
                ' throws.
                Select Case mStatus
                    Case LogMessageEnum.eNormal
                        strType = ""
                        strLogFile = "" & gWorkflowID.PadLeft(4, "0") & "" & gWorkflowName & ""
                    Case LogMessageEnum.eWarning
                        strType = ""
                        strLogFile = "" & gWorkflowID.PadLeft(4, "0") & "" & gWorkflowName & ""
                        bDoLog = True
                    Case LogMessageEnum.eError
                        strType = ""
                        strLogFile = "" & gWorkflowID.PadLeft(4, "0") & "" & gWorkflowName & ""
                        gError = True
                        gErrorMessage = strMessage
                        gErrorCounter += 1
                        bDoLog = True
                    Case Else
                        strLogFile = "" & gWorkflowID.PadLeft(4, "0") & "" & gWorkflowName & ""
                End Select

                ' Example of the suffix: three single-line calls within the same millisecond are
                ' stamped -00, -01 and -02 if no logging loop runs between them, because a new
                ' millisecond resets gLogTime to 0.
                strNewTimestamp = DateTime.Now.ToString("yyyyMMdd-HH:mm:ss.fff")
                If gLastLogString = strNewTimestamp Then
                    gLogTime += 1
                Else
                    gLogTime = 0
                End If
                gLastLogString = strNewTimestamp
                ' The counter is padded to two digits; from 100 upward the suffix simply grows to
                ' three digits.
                strTimestamp = strNewTimestamp & "-" & gLogTime.ToString.PadLeft(2, "0")

                If bDoLog Then
                    strHeader = ""
                    ' This is a folder name, not a file: instance padded to two digits, then
                    ' "_Workflows_", then the date as yyyyMMdd, so instance "3" gives a folder
                    ' starting "03_Workflows_".
                    strLogName = gLogDir & "\" & gInstance.PadLeft(2, "0") & "_Workflows_" & DateTime.Now.Year.ToString & "" & DateTime.Now.Month.ToString.PadLeft(2, "0") & "" & DateTime.Now.Day.ToString.PadLeft(2, "0")
                    ' strHeader records how far the method got, so the event log entry written on
                    ' failure names the failing step.
                    strHeader = "01"
                    ' Collected error entries carry the full path of the log file the message is
                    ' written to.
                    If gCollectErrors = True AndAlso mStatus = LogMessageEnum.eError Then
                        Dim thisError As New clsErrorList
                        thisError.Command = gTriggerName
                        thisError.Timestamp = strTimestamp
                        thisError.ErrorID = gErrorCounter
                        thisError.ErrorMessage = strMessage
                        thisError.WorkflowName = gWorkflowName
                        thisError.Logfile = strLogName & "_" & strLogFile
                        gErrorList.Add(thisError)
                    End If
                    strHeader = "02"
                    If gACR AndAlso gACRlist.Count > 0 Then
                        For Each lTrigger As clsTrigger In gACRlist
                            ' varTrigger is used as a regular expression; every match appends a
                            ' note line to the message, but strCommand keeps only the last match,
                            ' and ACR runs once at the end.
                            If System.Text.RegularExpressions.Regex.IsMatch(strMessage, lTrigger.varTrigger) Then
                                strMessage = strMessage & vbCrLf & "Message above triggered by '" & lTrigger.varTrigger & "' (" & lTrigger.varDescription & ")"
                                strCommand = lTrigger.varTrigger & "' (" & lTrigger.varDescription & ")"
                                bComm = True
                            End If
                        Next
                    End If

                    strHeader = "04"
                    If gEnableLogging Then
                        ' Each line of a multi-line message becomes its own log record sharing the
                        ' same base timestamp.
                        Dim strTxt() As String = Split(strMessage, vbCrLf, -1, CompareMethod.Text)
                        If Not Directory.Exists(strLogName) Then
                            Directory.CreateDirectory(strLogName)
                        End If
                        ' Both files are opened in append mode; without gLogAll the busy log is
                        ' closed at once and receives nothing, though the Using still disposes it.
                        Using strmFileBusy As New StreamWriter(gLogDir & "\" & gInstance.PadLeft(2, "0") & "_Workflows_Busy.log", True, System.Text.Encoding.Default)
                            Using objWriterLog As New StreamWriter(strLogName & "\" & strLogFile, True, System.Text.Encoding.Default)
                                If Not gLogAll Then
                                    strmFileBusy.Close()
                                End If

                                For Each line As String In strTxt
                                    If line.Trim <> "" Then
                                        ' Record layout: timestamp, type, three-digit workflow ID
                                        ' and the line text, separated by "|!|".
                                        objWriterLog.WriteLine("" & strTimestamp & "|!|" & strType & "|!|" & gWorkflowID.PadLeft(3, "0") & "|!|" & line)
                                        If gLogAll Then
                                            strmFileBusy.WriteLine("" & strTimestamp & "|!|" & strType & "|!|" & gWorkflowID.PadLeft(3, "0") & "|!|" & line)
                                        End If
                                    End If
                                    ' The counter also advances for blank lines, so a three-line
                                    ' call that started at -00 stamps -00, -01, -02 and leaves
                                    ' gLogTime at 3; the next call in that millisecond then gets
                                    ' -04.
                                    gLogTime += 1

                                    strTimestamp = strNewTimestamp & "-" & gLogTime.ToString.PadLeft(2, "0")
                                Next
                            End Using
                        End Using

                        ' Database logging runs only inside the file-logging branch and receives
                        ' the whole message, including any ACR notes, with the timestamp that has
                        ' no suffix.
                        If gLog2Database Then
                            Log2Database(strMessage, mStatus, strNewTimestamp)
                        End If
                    End If
                End If

                ' Monitoring does not depend on bDoLog or gEnableLogging: warning levels go out
                ' when gMonitorWarning is set, error levels when gMonitorError is set.
                If ((gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or _
                   (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError))) Then
                    Log2WEB(strMessage, mStatus, strNewTimestamp)
                End If

                ' The restart helper is launched last, after the message has been written and
                ' forwarded.
                If bComm Then
                    TriggerACR(strCommand)
                End If
            Catch ex As Exception
                ' Failures go to the event log rather than back into LogMessage, which would risk
                ' recursing on the same fault.
                LogEvent("Error in LogMessage(" & strHeader & "): " & ex.Message & "", EventLogEntryType.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one row per message to the log table, restricted to eError and eSystemError when
    ''' gLogErrors is set; any failure switches database logging off for the rest of the run.
    ''' </summary>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            If gLogErrors AndAlso (mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError) Then
                Exit Sub
            End If
            If gDatabase("Logs").dbCon.IsOpen Then
                Dim strType As String = ""
                Select Case mStatus
                    Case LogMessageEnum.eDebug
                        strType = "Debug"
                    Case LogMessageEnum.eError
                        strType = "Error"
                    Case LogMessageEnum.eNormal
                        strType = "Normal"
                    Case LogMessageEnum.eWarning
                        strType = "Warning"
                    Case LogMessageEnum.eSystemError
                        strType = "SystemError"
                    Case LogMessageEnum.eSystemNormal
                        strType = "SystemNormal"
                    Case LogMessageEnum.eSystemWarning
                        strType = "SystemWarning"
                End Select
                Dim iResult As Integer = 1

                If gDatabase("Logs").rsTables.Execute("upper(Table_name)=" & """" & gLogTable & """") Then
                    If gDatabase("Logs").rsTables.Result.DataSet.Tables(0).Rows.Count > 0 Then
                        ' The next ID is the first returned row's value plus one, for example 41
                        ' becomes 42; with no rows it stays 1.
                        iResult = CInt(gDatabase("Logs").rsTables.Result.DataSet.Tables(0).Rows.Item(0).Item("") + 1)
                    End If
                End If

                If Not gDatabase("Logs").rsLog.Execute("" & gLogTable & _
                            "ID=" & iResult.ToString & _
                            "Timestamp=" & """" & strTimestamp & _
                            """" & "Type=" & """" & strType & _
                            """" & "Message=" & """" & Replace(strMessage, """", "''") & """") Then
                    ' gLog2Database is cleared before logging the failure, so the nested
                    ' LogMessage calls cannot reach Log2Database again and loop.
                    gLog2Database = False
                    LogMessage("LogDB" & gDatabase("Logs").rsLog.ReturnError, LogMessageEnum.eSystemError, True)
                    LogMessage("", LogMessageEnum.eSystemError, True)
                End If
            Else
                gLog2Database = False
                LogMessage("", LogMessageEnum.eSystemError, True)
            End If
        Catch ex As Exception
            gLog2Database = False
            LogMessage("Log2Database failed: " + ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage("Disabled custom logging", LogMessageEnum.eSystemError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sends warnings and errors to the "Web" database; unlike Log2Database a failure is only
    ''' written to the event log and nothing is disabled, so each later message retries.
    ''' </summary>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            If gDatabase("Web").dbCon.IsOpen Then
                ' Double quotes in the title, workflow name and message are replaced with two
                ' single quotes, and Severity is the enum's number, for example 1 for eWarning.
                If Not CBool(gDatabase("Web").rsLog.Execute("" & Environment.MachineName & _
                            "LogDate=" & """" & strTimestamp & _
                            """" & "Workflow_Instance=" & """" & gInstance & _
                            """" & "Process_Step=" & """" & Replace(gTitle, """", "''") & _
                            """" & "Workflow_Name=" & """" & Replace(gWorkflowName, """", "''") & _
                            """" & "Workflow_ID=" & """" & gWorkflowID.PadLeft(4, "0") & _
                            """" & "Severity=" & mStatus & _
                            "Message=" & """" & Replace(strMessage, """", "''") & """")) Then
                    LogEvent("LogWEB" & gDatabase("Web").rsLog.ReturnError, EventLogEntryType.Error)
                End If
            End If
        Catch ex As Exception
            LogEvent("Log2WEB failed: " + ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the gDBlog preset and finishes the log table name. Every path other than an open
    ''' connection with gLog2Database still set ends in disabling database logging and logging the
    ''' reason, including when gLog2Database was already false on entry.
    ''' </summary>
    Friend Sub OpenLogDatabase()
        Dim strResult As String = ""
        Try
            OpenDatabase(gDBlog)
            If gLog2Database = True Then
                If gDatabase("Logs").dbCon.IsOpen Then
                    'Complete name of log table
                    If Not Microsoft.VisualBasic.Right(gLogTable, gInstance.Length) = gInstance Then
                        gLogTable = (gLogTable & gInstance).ToUpper

                    End If
                    Exit Sub
                Else
                    strResult = gDatabase("Logs").rsLog.ReturnError
                End If
            End If
        Catch ex As Exception
            strResult = ex.Message
        End Try
        gLog2Database = False
        LogMessage("Custom database logging disabled. Reason: " + strResult, LogMessageEnum.eSystemError, True)
    End Sub

    ''' <summary>
    ''' Copies the preset into a new clsDatabase, registers it in gDatabase under the preset's name
    ''' and opens it. Both a False open result and an exception reach the shared failure label,
    ''' which disables database logging, logs the error and closes the "Logs" handle.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Try
            Dim thisDatabase As New clsDatabase

            thisDatabase.dbCon = Nothing

            'try to open the database
            Dim strError As String

            thisDatabase.dbDriver = lDatabase.dbDriver
            thisDatabase.strHandle = lDatabase.dbName
            thisDatabase.strDescription = lDatabase.dbDescription
            thisDatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout
            thisDatabase.intQueryTimeout = lDatabase.dbQueryTimeout

            ' The object is stored before opening so that PresetOpenDatabase receives the
            ' registered instance looked up by the same key.
            gDatabase.Add(thisDatabase, lDatabase.dbName)

            gDatabaseError = ""

            strError = ""
            Select Case lDatabase.dbDriver
                Case (DatabaseDriver.dbSQLserver) : strError = "SQL Server"
                Case (DatabaseDriver.dbOracle) : strError = "Oracle"
                Case (DatabaseDriver.dbmsOracle) : strError = "Oracle (MSOraDb)"
                Case (DatabaseDriver.dbAccess) : strError = "MS-Access"
                Case (DatabaseDriver.dbMYSQL) : strError = "MySQL"
                Case (DatabaseDriver.dbOLEDB) : strError = "OLEDB"
                Case (DatabaseDriver.dbOracleODP) : strError = "Oracle.DataAccess"
                Case (DatabaseDriver.dbOdbc) : strError = "Natural ODBC"
            End Select

            If PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) = False Then GoTo Log2DBError
        Catch e As Exception
            'LOG2DATABASE failed
            gDatabaseError = e.Message
            GoTo Log2DBError
        End Try
        ' The success path leaves here and never reaches the failure label below.
        Exit Sub
Log2DBError:
        gLog2Database = False

        LogMessage("OpenDB: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("Logs")
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so shutdown continues even if the handle is missing.
    ''' </summary>
    Friend Sub CloseLogDatabase()
        Try
            dbClose("Logs")
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Records the matched pattern as a warning event and starts CRSRestart.exe from the program
    ''' folder, hidden, with the service name plus instance as its argument; Shell returns without
    ''' waiting for it.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        Try
            LogEvent("ACR: " & strTriggerString, EventLogEntryType.Warning)

            Shell(Application.StartupPath & "\CRSRestart.exe " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)
        Catch e As System.Exception
            LogEvent("Error in TriggerACR: " & e.Message, EventLogEntryType.Error)
        End Try
    End Sub

    'Functions

    Friend Function CommandInterpreter(ByVal strData As String) As String
        ' Returns its input unchanged.
        Return strData
    End Function

    Private Sub dbClose(ByVal strHandle As String)
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        ' With Resume Next, the handle is still removed from gDatabase even if Close fails.
        gDatabase(strHandle).Close()
        gDatabase.Remove(strHandle)
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        ' The event source is the service name followed by the instance, which matches the
        ' argument TriggerACR passes to the restart helper.
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

    ''' <summary>Enables or disables a panel of the setup dialog with all its controls.</summary>
    Friend Sub FadeControls(ByVal panel As Control, ByVal enabled As Boolean)
        panel.Enabled = enabled
    End Sub

    ''' <summary>Where a picture's context menu opens: at the click.</summary>
    Friend Function PositionContextMenu(ByVal e As MouseEventArgs) As Point
        Return e.Location
    End Function

    Friend Const CSIDL_COMMON_APPDATA As Integer = &H23

    ''' <summary>The shell folder for all users' application data (CSIDL_COMMON_APPDATA).</summary>
    Friend Function AOSRGetKeyValue(ByVal csidl As Integer) As String
        ' The path comes from the .NET special-folder lookup for common application data.
        Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
    End Function


End Module

''' <summary>
''' The remote server the manager works on: its name (comClass.RemoteServer) and its remote-control
''' object, which no host hands to a trigger (Nothing: schemas are read and written locally).
''' </summary>
Friend Module frmMain
    Friend lRemoteServer As String = ""
    Friend server As Object
End Module
