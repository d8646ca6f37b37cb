' Shared state and logging for a trigger process: module fields hold workflow identity, log
' folders, error counters and database options that LogMessage reads on every call. LogMessage
' either shows a dialog in interactive mode or writes each "||"-separated part of a message to a
' per-instance, per-day workflow log, and can also collect errors, test ACR regex triggers and
' forward the message to a log table and a monitor table. Database output uses the gDatabase entry
' keyed "log", which OpenLogDatabase opens from gDBlog through OpenDatabase and dbClose removes.
' Failures go to the Windows event log through LogEvent or switch database logging off rather than
' reaching the caller.
Option Strict Off
Option Explicit On

Module modCommon

    ''' <summary>
    ''' Values 0 to 2 are workflow levels, 3 to 5 system levels and 6 debug; Log2WEB stores the
    ''' number itself and Log2Database maps each value to a type name, while LogMessage gives 3 to 6
    ''' an empty line prefix.
    ''' </summary>
    Friend Enum LogMessageEnum
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum

    Public Const PWIDENT As String = "_$PW$_"

    Friend MAXDATA As Short = 50

    'XML properties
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
    ''' The previous timestamp and a sequence counter, so that lines written within the same
    ''' millisecond get increasing suffixes.
    ''' </summary>
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    ''' <summary>
    ''' Receives a clsErrorList entry for each logged error while gCollectErrors is True.
    ''' </summary>
    Friend gErrorList As New Collection
    Friend gInstance As String = ""
    Friend gTriggerName As String = ""


    ''' <summary>
    ''' clsTrigger entries whose varTrigger is used as a regex pattern against every logged message
    ''' while gACR is True.
    ''' </summary>
    Friend gACRlist As New Collection
    Friend gACR As Boolean = False

    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean

    Friend gInfo As ProductInfo
    Friend gRegistered As Boolean
    ''' <summary>
    ''' When True, LogMessage only shows dialogs and writes nothing.
    ''' </summary>
    Friend bInteractive As Boolean

    Friend gDBlog As New clsDBpreset
    ''' <summary>
    ''' Cleared by any database logging failure and not set again in this module, so one failure
    ''' stops database logging for the rest of the run.
    ''' </summary>
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    Friend gLogErrors As Boolean = False
    Friend gMonitorWarning As Boolean = False
    Friend gMonitorError As Boolean = False
    Friend gTitle As String = ""


    'for logging messages with log viewer
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)

        ' Empty messages return before the error flag, counter or sequence state change.
        If strMessage = "" Then Exit Sub

        Dim strLogFile As String
        Dim strLogMessage As String = ""
        Dim strOutMessage As String = ""
        Dim testACR As Boolean = False
        Dim strACRmessage As String = ""
        Dim strStep As String = "01"
        Dim strTimestamp As String = ""
        Dim strThread As String = ""
        Try

            ' In interactive mode a non-normal message gets a message box and a normal one is
            ' dropped; neither sets gError or reaches files, database or monitor.
            If bInteractive Then
                If mStatus <> LogMessageEnum.eNormal Then

                    MessageBox.Show(strMessage, "Message!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                Exit Sub
            End If


            ' Warnings and errors force bDoLog to True, so the caller cannot suppress them; every
            ' status uses the same file name, e.g. ID "7" and name "Import" give
            ' "WF0007_Import.log", and PadLeft never shortens a longer ID.
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strOutMessage = "   "
                    strLogMessage = "WF" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".log"
                Case LogMessageEnum.eWarning
                    strOutMessage = ">> "
                    strLogMessage = "WF" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".log"
                    bDoLog = True
                Case LogMessageEnum.eError
                    strOutMessage = "!! "
                    strLogMessage = "WF" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".log"

                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True
                Case Else
                    strLogMessage = "WF" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".log"
            End Select

            ' Trace of the sequence: a new millisecond resets gLogTime to 0, so a two-part message
            ' writes "-00" and "-01" and leaves gLogTime at 2; a second call in the same
            ' millisecond then starts at "-03", keeping numbers rising.
            strTimestamp = Date.Now.ToString("yyyy-MM-dd HH.mm.ss.fff")

            If gLastLogString = strTimestamp Then
                gLogTime = gLogTime + 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strTimestamp

            strThread = strTimestamp + "-" + gLogTime.ToString.PadLeft(2, "0")

            If bDoLog Then
                strStep = "02"
                ' Folder is gLogDir\instance\year\month\day, with instance, month and day padded
                ' to two digits, e.g. instance "3" becomes "03"; the file itself is named by
                ' strLogMessage.
                strLogFile = gLogDir + "\" + gInstance.PadLeft(2, "0") + "\" + Date.Now.Year.ToString + "\" + Date.Now.Month.ToString.PadLeft(2, "0") + "\" + Date.Now.Day.ToString.PadLeft(2, "0")
                strStep = "03"

                'collect errors
                If gCollectErrors Then
                    ' Errors always reach this point because bDoLog is forced for them; the entry
                    ' stores the sequenced timestamp and the full log file path.
                    If mStatus = LogMessageEnum.eError Then
                        Dim oError As New clsErrorList
                        oError.Command = gTriggerName
                        oError.Timestamp = strThread
                        oError.ErrorID = gErrorCounter
                        oError.ErrorMessage = strMessage
                        oError.WorkflowName = gWorkflowName
                        oError.Logfile = strLogFile + "\" + strLogMessage

                        gErrorList.Add(oError)
                    End If
                End If

                strStep = "04"
                ' Every pattern is tested, and each match appends a note to strMessage, so later
                ' patterns see the extended text and strACRmessage keeps only the last match; an
                ' invalid pattern makes Regex throw, which surfaces as step "04" in the event log.
                If gACR Then
                    If gACRlist.Count > 0 Then
                        For Each oTrigger As clsTrigger In gACRlist

                            If Text.RegularExpressions.Regex.IsMatch(strMessage, oTrigger.varTrigger) Then
                                strMessage = strMessage & "||ACR trigger matched: " & oTrigger.varTrigger & " (" & oTrigger.varDescription & ")"
                                testACR = True
                                strACRmessage = oTrigger.varTrigger + "=" + oTrigger.varDescription
                            End If
                        Next
                    End If
                End If 'triggers

                strStep = "05"
                ' Error collection and ACR checks above run even when file logging is off; this
                ' flag gates only the files and the log table.
                If gEnableLogging Then

                    ' Each "||" part becomes its own line; blank parts are skipped but still use
                    ' up a sequence number.
                    Dim lines As String() = Split(strMessage, "||", -1, CompareMethod.Text)
                    If Not IO.Directory.Exists(strLogFile) Then
                        IO.Directory.CreateDirectory(strLogFile)
                    End If

                    ' debug.log sits in the instance folder, outside the date folders, and is
                    ' opened in append mode on every call, so it is created even when gLogAll is
                    ' False.
                    Using writerT As New System.IO.StreamWriter(gLogDir & "\" & gInstance.PadLeft(2, "0") & "\debug.log", True, System.Text.Encoding.Default)

                        Using writer As New System.IO.StreamWriter(strLogFile & "\" & strLogMessage, True, System.Text.Encoding.Default)
                            ' Without gLogAll the debug writer is closed at once; disposing it
                            ' again at the end of the Using block is harmless.
                            If Not gLogAll Then writerT.Close()

                            For Each line As String In lines
                                If line.Trim <> "" Then
                                    ' Each line reads "(timestamp-seq) prefix (NNN) text", with
                                    ' the workflow ID padded to three digits here but four in the
                                    ' file name.
                                    writer.WriteLine("(" & strThread & ") " & strOutMessage & "(" + gWorkflowID.PadLeft(3, "0") + ") " + line)
                                    If gLogAll Then
                                        writerT.WriteLine("(" & strThread & ") " & strOutMessage & "(" + gWorkflowID.PadLeft(3, "0") + ") " + line)
                                    End If
                                End If
                                gLogTime = gLogTime + 1
                                strThread = strTimestamp + "-" + gLogTime.ToString.PadLeft(2, "0")
                            Next

                        End Using


                    End Using


                    '2010/01/08 write logs to datbase
                    If gLog2Database Then
                        ' The table gets the whole message, "||" separators and ACR notes
                        ' included, with the timestamp that has no sequence suffix.
                        Log2Database(strMessage, mStatus, strTimestamp)
                    End If

                End If
            End If

            'WEBLOG
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, strTimestamp)
            End If

            ' Runs after the lines are written, so the log already holds the match note when the
            ' external program starts.
            If testACR Then TriggerACR(strACRmessage)

        Catch ex As Exception
            ' strStep names the stage that failed; reporting through LogEvent instead of
            ' LogMessage avoids a second failure in the same path.
            LogEvent("Error in LogMessage: " + strStep + " | " + ex.Message, EventLogEntryType.Error)
        End Try


    End Sub

    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try

            ' With gLogErrors set, only eError and eSystemError rows are stored.
            If gLogErrors Then 'log errors only
                If (mStatus <> LogMessageEnum.eError) And (mStatus <> LogMessageEnum.eSystemError) Then Exit Sub
            End If


            ' If the connection is not open, database logging is turned off first, so the nested
            ' LogMessage cannot come back into this method.
            If gDatabase("log").dbCON.intState Then


                Dim strType = ""
                Dim intNextKey As Integer

                Select Case mStatus
                    Case LogMessageEnum.eDebug
                        strType = "DEBUG"
                    Case LogMessageEnum.eError
                        strType = "ERROR"
                    Case LogMessageEnum.eNormal
                        strType = "NORMAL"
                    Case LogMessageEnum.eWarning
                        strType = "WARNING"
                    Case LogMessageEnum.eSystemError
                        strType = "SYSTEM_ERROR"
                    Case LogMessageEnum.eSystemNormal
                        strType = "SYSTEM_NORMAL"
                    Case LogMessageEnum.eSystemWarning
                        strType = "SYSTEM_WARNING"
                End Select


                ' Key is the table's max PROC_ID plus one, e.g. 41 gives 42, and stays 1 when the
                ' table is empty or the max is NULL.
                intNextKey = 1

                Dim strSQL = "select max(PROC_ID) as NEXT_KEY from " & gLogTable

                If gDatabase("log").dbCON.Execute(strSQL) Then
                    If gDatabase("log").dbCON.QueryResult.DataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(gDatabase("log").dbCON.QueryResult.DataSet.Tables(0).Rows.Item(0).Item("NEXT_KEY")) Then
                        intNextKey = gDatabase("log").dbCON.QueryResult.DataSet.Tables(0).Rows.Item(0).Item("NEXT_KEY") + 1
                    End If
                End If


                ' Values go in column order: key, the server's SYSDATE, the millisecond timestamp,
                ' type name and message, with single quotes doubled so the text stays inside its
                ' literal.
                strSQL = "insert into " & gLogTable & " values (" & intNextKey.ToString & ", SYSDATE, '" & strTimestamp & "', '" & strType & "', '" & Replace(strMessage, "'", "''") & "')"

                If Not gDatabase("log").dbCON.Execute(strSQL) Then
                    ' Cleared before the two nested LogMessage calls so that they skip
                    ' Log2Database instead of recursing.
                    gLog2Database = False
                    LogMessage("trigger Logging failed Error: " & gDatabase("log").dbCON.errorString, LogMessageEnum.eSystemError, True)


                    LogMessage("Logging to database DISABLED", LogMessageEnum.eSystemError, True)
                End If
            Else
                gLog2Database = False
                LogMessage("Error connecting to database", LogMessageEnum.eSystemError, True)
            End If

        Catch ex As Exception
            gLog2Database = False
            LogMessage("Error in LogMessage (Log2Database) (Disabling Logging to Database.): " & ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage("Logging to database DISABLED", LogMessageEnum.eSystemError, True)
        End Try
    End Sub



    ''' <summary>
    ''' Failures here go only to the event log and disable nothing, so every later warning or error
    ''' tries the monitor insert again; it does not check gLog2Database.
    ''' </summary>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try

            If gDatabase("log").dbCON.intState Then

                Dim strSQL As String = "insert into TRIGGER_MONITOR (MACHINE, LOG_TIME, INSTANCE, TITLE, WORKFLOW_NAME, WORKFLOW_ID, STATUS, MESSAGE) values ('" & Environment.MachineName & "', '" & strTimestamp & "', '" & gInstance & "', '" & Replace(gTitle, "'", "''") & "', '" & Replace(gWorkflowName, "'", "''") & "', '" & gWorkflowID.PadLeft(4, "0") & "', " & CInt(mStatus) & ", '" & Replace(strMessage, "'", "''") & "')"

                If gDatabase("log").dbCON.Execute(strSQL) Then
                Else
                    LogEvent("trigger Logging failed Error: " & gDatabase("log").dbCON.errorString, EventLogEntryType.Error)
                End If
            End If

        Catch ex As Exception
            LogEvent("Error in LogMessage (Log2WEB): " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' On success the table name gets the instance appended and is upper-cased, e.g. "trig_log"
    ''' with instance "2" becomes "TRIG_LOG2"; a repeat call sees the suffix and leaves it, and an
    ''' empty instance always matches. Every other path, including gLog2Database already False, ends
    ''' by disabling database logging and logging the reason.
    ''' </summary>
    Friend Sub OpenLogDatabase()
        Dim strErr As String = "Logging to error table could not be initialized"

        Try
            OpenDatabase(gDBlog)
            If gLog2Database Then
                If gDatabase("log").dbCON.intState Then
                    If Right(gLogTable, gInstance.Length) = gInstance Then Exit Sub
                    gLogTable = (gLogTable + gInstance).ToUpper
                    Exit Sub
                End If
                strErr = gDatabase("log").dbCON.errorString
            End If
        Catch ex As Exception
            strErr = ex.Message
        End Try

        gLog2Database = False
        LogMessage("Logging Database Error : " & strErr, LogMessageEnum.eSystemError, True)

    End Sub

    ''' <summary>
    ''' The new entry is added to gDatabase under the preset's dbName before opening, because
    ''' PresetOpenDatabase is given the entry read back from the collection; any failure disables
    ''' database logging, logs the error and removes the "log" entry.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Dim strError As String

        Try

            Dim oDatabase As New clsDatabase

            oDatabase.dbCON = Nothing

            oDatabase.dbDriver = lDatabase.dbDriver
            oDatabase.strHandle = lDatabase.dbName
            oDatabase.strDescription = lDatabase.dbDescription
            oDatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout

            'set timers
            oDatabase.intQueryTimeout = lDatabase.dbQueryTimeout

            'add to collection
            gDatabase.Add(oDatabase, lDatabase.dbName)

            'open the database
            gDatabaseError = ""
            strError = ""
            Select Case lDatabase.dbDriver
                Case DatabaseDriver.dbOdbc
                    strError = "ODBC"
                Case DatabaseDriver.dbOLEDB
                    strError = "OLE DB"
                Case DatabaseDriver.dbSQLserver
                    strError = "SQL server"
                Case DatabaseDriver.dbMYSQL
                    strError = "MySQL"
                Case DatabaseDriver.dbOracle
                    strError = "ORACLE"

                Case DatabaseDriver.dbOracleODP
                    strError = "Oracle ODP-Net"
                Case DatabaseDriver.dbmsOracle
                    strError = "Oracle ODBC/OLE DB"
                Case DatabaseDriver.dbAccess
                    strError = "ACCESS"
            End Select

            ' Success is the only early exit; a False result and an exception both fall through to
            ' the cleanup below.
            If PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then
                Exit Sub
            End If

        Catch ex As Exception
            gDatabaseError = ex.Message
        End Try

        gLog2Database = False
        LogMessage("Cannot connect to log database|Error: " & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("log")

    End Sub
    ''' <summary>
    ''' Closing a handle that is already gone raises nothing here.
    ''' </summary>
    Friend Sub CloseLogDatabase()
        Try : dbClose("log") : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Writes a warning event, then starts the program named after service name plus instance under
    ''' the acrExec folder, hidden; Shell does not wait for it, so logging continues at once.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)

        Try

            LogEvent("!! trigger ACR: " & strTriggerString, EventLogEntryType.Warning)

            'imediate execution
            Shell(System.Windows.Forms.Application.StartupPath + "\acrExec\" & gInfo.ServiceName & gInstance, vbHide)
        Catch ex As Exception
            LogEvent("Error in ACR Event: " + ex.Message, EventLogEntryType.Error)
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns the input unchanged.
    ''' </summary>
    Friend Function CommandInterpreter(ByVal strData As String) As String
        Return strData
    End Function

    Private Sub dbClose(ByVal strHandle As String)
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        gDatabase(strHandle).Close()
        gDatabase.Remove(strHandle)
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        ' The event source is the service name followed by the instance, the same name TriggerACR
        ' uses for its program.
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

    ' Choices of the setup dialog's lists, as its designer fills them; element 0 is the default.
    Friend sFtpauthenticationtypes() As String = {"Password authentication", "Key authentication"}
    Friend sProxyTypes() As String = {"No proxy server", "Microsoft Internet Explorer", "Netscape/Mozilla", "SOCKS 4.x", "SOCKS 4A", "SOCKS 5", "Custom proxy server", "HTTP proxy"}

    ' Registry value names of the licence fields (DongleCode)
    Friend Const DONGLE_FEATURE_A As String = "FeatureA"
    Friend Const DONGLE_FEATURE_B As String = "FeatureB"
    Friend Const DONGLE_FEATURE_C As String = "FeatureC"
    Friend Const DONGLE_FEATURE_D As String = "FeatureD"

End Module

''' <summary>
''' Separators of the host protocol: setup data, DB presets, ACR records and the fields of an error
''' record "]|["; the two parts of an ACR record "]~["; error records "}|{".
''' </summary>
Friend Module StringConstants
    Friend Const Delimiter As String = "]|["
    Friend Const PairDelimiter As String = "]~["
    Friend Const RecordDelimiter As String = "}|{"
End Module
