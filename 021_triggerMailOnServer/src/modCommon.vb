' Shared state and logging for one service instance: the module-level flags and paths configure a
' single entry point, LogMessage, which every other routine here reports through. LogMessage
' builds a status label and a per-workflow file name, and stamps each line with a counter. When
' logging applies, it writes into a dated directory for the instance, can mirror lines to
' instance.log and records errors in gErrorList. It also matches ACR patterns, then hands the
' message to the log table and the monitor table. OpenLogDatabase must register and open the
' "globals" connection first. Any database-logging failure clears gLog2Database and reports back
' through LogMessage, and exceptions go to the Windows event log through LogEvent.
Imports Oracle.DataAccess
Imports ExportDLL
Imports QueryADataset

Module modCommon

    Friend MAXDATA As Short = 50

    Public Const PWIDENT As String = "_$PW$_"
    ' Separators of the host protocol: setup data, ACR records and DB presets "]|[", the two parts
    ' of an ACR record "]~[", error records "}|{" (their fields "]|[").
    Friend Const vN_DELIMITER As String = "]|["
    Friend Const vP_DELIMITER As String = "]~["
    Friend Const vR_DELIMITER As String = "}|{"
    ' Prefixes of the messages comClass logs, and the caption of its setup error box
    Friend Const c_SetupInit As String = "SetupInit: "
    Friend Const c_SetupData As String = "SetupData: "
    Friend Const c_ErrList As String = "ErrorList: "
    Friend Const c_DBlog As String = "SetPresetDatabases: "
    Friend Const c_ACR As String = "SetACRlist: "
    Friend Const c_PropertiesMsg As String = "Error"
    Friend gError As Boolean
    Friend gData() As String
    Friend gCMmain As ContextMenuStrip
    Friend gWorkflowName As String = ""
    Friend gWorkflowID As String = ""
    Friend gAutoLog As Boolean
    Friend gLogDir As String = ""
    Friend gErrorMessage As String = ""
    ''' <summary>
    ''' Incremented by each eError message that reaches LogMessage outside interactive mode, and
    ''' copied into each clsErrorList entry as its ErrorID.
    ''' </summary>
    Friend gErrorCounter As Integer = 0
    ''' <summary>
    ''' The last date-and-millisecond stamp used, compared with the next call's stamp to decide
    ''' whether gLogTime keeps counting or restarts.
    ''' </summary>
    Friend gLastLogString As String = ""
    ''' <summary>
    ''' Per-stamp sequence number appended as ":NN" so lines sharing a millisecond stamp stay
    ''' ordered; it also advances once per written line.
    ''' </summary>
    Friend gLogTime As Integer = 0
    '-- errorlist
    Friend gCollectErrors As Boolean = False
    Friend gErrorList As New Collection
    Friend gInstance As String = ""
    Friend gTriggerName As String = ""
    Friend gACRlist As New Collection
    Friend gACR As Boolean = False
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gInfo As ProductInfo
    Friend gRegistered As Boolean
    ''' <summary>
    ''' When set, LogMessage shows every non-eNormal message in a message box and returns, so those
    ''' messages are neither logged nor counted as errors.
    ''' </summary>
    Friend bInteractive As Boolean
    Friend gDBlog As New clsDBpreset
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    Friend gLogErrors As Boolean = False
    Friend gMonitorWarning As Boolean = False
    Friend gMonitorError As Boolean = False
    Friend gTitle As String = ""

    Friend Enum LogMessageEnum
        eNormal
        eWarning
        eError
        eSystemNormal
        eSystemWarning
        eSystemError
        eDebug
    End Enum

    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)

        Dim strLogDir As String = ""
        Dim sWhatHappened As String = ""
        Dim strStatus As String = ""
        Dim strTimestamp As String = ""
        Dim strTrigger As String = ""

        '-- cannot log empty messages (errors)
        If strMessage = "" Then Return

        Dim bACRtriggered As Boolean = False
        Dim strACRkode As String = ""

        Try
            If bInteractive Then
                ' Only eNormal messages fall through to file, database and monitor logging in
                ' interactive mode.
                If mStatus <> LogMessageEnum.eNormal Then
                    MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If
            End If

            Select Case mStatus

                Case LogMessageEnum.eNormal
                    strStatus = "Normal"
                    ' File name is the workflow ID padded to four digits, so ID "7" with name
                    ' "Daily" gives "0007_Daily.txt"; the same pattern is built in every branch.
                    strTrigger = gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".txt"

                Case LogMessageEnum.eDebug
                    strStatus = "Debug"
                    strTrigger = gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".txt"
                Case LogMessageEnum.eWarning
                    strStatus = "Feil"
                    strTrigger = gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".txt"
                    ' Warnings and errors are always written, whatever the caller passed in
                    ' bDoLog.
                    bDoLog = True

                Case LogMessageEnum.eError
                    strStatus = "Advarsel"
                    strTrigger = gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".txt"
                    '-- error-flag
                    gError = True
                    gErrorMessage = strMessage
                    '-- counting errors
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True

                ' The system statuses and any other value leave strStatus empty, so their file
                ' lines carry a blank status label.
                Case Else
                    strTrigger = gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".txt"
            End Select

            ' The stamp is the date plus only the millisecond part of the current second (0-999),
            ' not the time of day. For two calls that both read millisecond 42, the first restarts
            ' the counter and writes ":00", and the second continues from the counter.
            Dim strLogTimeStamp As String = System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.Millisecond.ToString.PadLeft(3, "0")
            If gLastLogString = strLogTimeStamp Then
                ' Because the line loop below also advances gLogTime, a two-line message writes
                ' :00 and :01 and leaves the counter at 2. A following call with the same stamp
                ' then starts at :03.
                gLogTime += 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strLogTimeStamp

            strTimestamp = strLogTimeStamp & ":" & gLogTime.ToString.PadLeft(2, "0")

            '-- SYSLOG
            If bDoLog = True Then
                '-- Building Paths: system first
                sWhatHappened = "Bygging av katalog-sti (Instance Log) ..."
                ' Example: gLogDir "C:\Logs" and instance "3" give "C:\Logs\03\yyyy\MM\dd" for
                ' today's date.
                strLogDir = gLogDir & "\" & gInstance.PadLeft(2, "0") & "\" & System.DateTime.Now.Year.ToString & "\" & System.DateTime.Now.Month.ToString.PadLeft(2, "0") & "\" & System.DateTime.Now.Day.ToString.PadLeft(2, "0")

                sWhatHappened = "Bygging av katalog-sti (Error Log) ..."
                ' Errors are collected only when gCollectErrors is on; the entry records the full
                ' path of the workflow log file that receives the message.
                If gCollectErrors = True And mStatus = LogMessageEnum.eError Then
                    '-- building the errorlist object
                    Dim oError As New clsErrorList
                    oError.Command = gTriggerName
                    oError.Timestamp = strTimestamp
                    oError.ErrorID = gErrorCounter
                    oError.ErrorMessage = strMessage
                    oError.WorkflowName = gWorkflowName
                    oError.Logfile = strLogDir & "\" & strTrigger
                    '-- appending to the errorlist collection
                    gErrorList.Add(oError)
                End If

                sWhatHappened = "Behandler ACR's..."
                If gACR = True Then
                    If gACRlist.Count > 0 Then
                        ' Each pattern is tested against the message as it has grown so far, so
                        ' later patterns also see the "acr>" lines added by earlier matches.
                        ' strACRkode keeps only the last match, and TriggerACR runs at most once
                        ' per message.
                        For Each item As clsTrigger In gACRlist
                            If System.Text.RegularExpressions.Regex.IsMatch(strMessage, item.varTrigger) Then
                                strMessage = strMessage & vbCrLf & "acr> " & item.varTrigger & vbTab & item.varDescription
                                '-- sets the matched acr trigger text
                                strACRkode = item.varTrigger & vbTab & item.varDescription
                                '-- sets the flag for execution (outside)
                                bACRtriggered = True
                            End If
                        Next

                    End If
                End If

                sWhatHappened = "Lagrer loggmeldingen..."
                If gEnableLogging = True Then
                    ' Split after the ACR step, so the appended "acr>" lines are written as
                    ' separate log lines.
                    Dim msgArray As String() = Split(strMessage, vbCrLf)

                    '-- write to instance logfile
                    If Not System.IO.Directory.Exists(strLogDir) Then System.IO.Directory.CreateDirectory(strLogDir)
                    Using sw As New System.IO.StreamWriter(gLogDir & "\" & gInstance.PadLeft(2, "0") & "\instance.log", True, System.Text.Encoding.Default)
                        '-- write to system-wide or detailed logfile
                        Using MyWriter As New System.IO.StreamWriter(strLogDir & "\" & strTrigger, True, System.Text.Encoding.Default)

                            If gLogAll = False Then
                                ' With gLogAll off, instance.log is opened in append mode and
                                ' closed at once, so it receives no lines from this message.
                                sw.Close()
                            End If

                            Dim msgText As String
                            For i As Integer = 0 To msgArray.Length - 1
                                msgText = msgArray(i)
                                ' Blank lines are skipped but still advance the counter, leaving
                                ' gaps in the ":NN" sequence.
                                If msgText.Trim <> "" Then
                                    ' Inside the line the workflow ID is padded to three digits
                                    ' ("[007]"), unlike the four used in the file name.
                                    MyWriter.WriteLine(strTimestamp & ": " & strStatus & " [" & gWorkflowID.PadLeft(3, "0") & "] " & msgText)
                                    If gLogAll = True Then
                                        sw.WriteLine(strTimestamp & ": " & strStatus & " [" & gWorkflowID.PadLeft(3, "0") & "] " & msgText)
                                    End If
                                End If

                                '-- increase the count (used in the database-record)
                                gLogTime += 1
                                strTimestamp = strLogTimeStamp & ":" & gLogTime.ToString.PadLeft(2, "0")

                            Next

                        End Using
                    End Using

                    ' The database gets the whole message, including any ACR text, and the stamp
                    ' without the ":NN" counter.
                    If gLog2Database = True Then Log2Database(strMessage, mStatus, strLogTimeStamp)
                End If
            End If

            ' Monitoring does not depend on bDoLog or gEnableLogging; warnings are forwarded only
            ' with gMonitorWarning and errors only with gMonitorError, and eNormal and eDebug
            ' never are.
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, strLogTimeStamp)
            End If

            If bACRtriggered Then TriggerACR(strACRkode)

        Catch ex As System.Exception
            LogEvent("Operation:" & sWhatHappened & vbNewLine & vbNewLine & _
                        ex.Message, _
                        EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row per message into gLogTable on the "globals" connection. Any failure clears
    ''' gLog2Database before reporting through LogMessage, so the nested system-error calls do not
    ''' come back here.
    ''' </summary>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Dim strWhatHappened As String
        Try

            ' With gLogErrors set, only eError and eSystemError rows are stored.
            If gLogErrors = True AndAlso (mStatus <> LogMessageEnum.eError And mStatus <> LogMessageEnum.eSystemError) Then Return

            If gDatabase("globals").dbCON.IsOpen Then

                strWhatHappened = ""
                ' One-letter event code stored in the EVENT column; statuses outside the enum
                ' leave it empty.
                Select Case mStatus
                    Case LogMessageEnum.eDebug
                        strWhatHappened = "D"
                    Case LogMessageEnum.eError
                        strWhatHappened = "E"
                    Case LogMessageEnum.eNormal
                        strWhatHappened = "I"
                    Case LogMessageEnum.eWarning
                        strWhatHappened = "W"
                    Case LogMessageEnum.eSystemError
                        strWhatHappened = "X"
                    Case LogMessageEnum.eSystemNormal
                        strWhatHappened = "S"
                    Case LogMessageEnum.eSystemWarning
                        strWhatHappened = "Y"
                End Select

                Dim iSuccess As Integer = 1

                Dim sqlCount As String = "SELECT COUNT(*) AS ID FROM " & gLogTable

                If gDatabase("globals").dbCON.QueryExecute(sqlCount) Then
                    If gDatabase("globals").dbCON.QueryResult.Tables.Item(0).Rows.Count > 0 Then
                        ' The new ID is the current row count plus one, so a table holding 41 rows
                        ' gets ID 42. If the count query fails or returns no row, the ID stays 1.
                        iSuccess = gDatabase("globals").dbCON.QueryResult.Tables.Item(0).Rows.Item(0).Item("ID") + 1
                    End If
                End If

                Dim sqlInsertBuffer As String = _
                "INSERT INTO " & gLogTable & " " & _
                "(ID,EXTERNAL_MESSAGE_CLASS,EVENT,INFO) " & _
                "VALUES (" & iSuccess.ToString & ", " & _
                "'" & strTimestamp & "', " & _
                "'" & strWhatHappened & "', " & _
                "'" & Replace(strMessage, "'", "''") & "')"

                If Not gDatabase("globals").dbCON.QueryExecute(sqlInsertBuffer) Then

                    '-- disable the database-logging
                    gLog2Database = False

                    '-- "report error"
                    LogMessage(gDatabase("globals").dbCON.QueryError, LogMessageEnum.eSystemError, True)

                    LogMessage("gLog2Database = False. CHECK LOG DATABSE!", LogMessageEnum.eSystemError, True)

                End If

            Else
                '-- disable the database-logging
                gLog2Database = False

                LogMessage("Unable to identify the logtable. Please verify configuration", LogMessageEnum.eSystemError, True)
            End If

        Catch ex As System.Exception
            '-- disable the database-logging
            gLog2Database = False

            LogMessage("Exception: " & ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage("gLog2Database = False. CHECK LOG DATABSE!", LogMessageEnum.eSystemError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Writes warnings and errors to SYSERRORLOG on the "MONITOR" connection, tagged with host
    ''' name, instance, title and workflow. Failures go only to the event log, because reporting
    ''' them through LogMessage as system errors would call back here while error monitoring is on.
    ''' </summary>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Try
            If gDatabase("MONITOR").dbCON.IsOpen Then

                Dim sqlInsertBuffer As String = _
                "INSERT INTO SYSERRORLOG " & _
                "(HOSTNAME,CREATED,INSTANCE,SUBJECT,SUBJECT2,DESCRIPTION) " & _
                "VALUES (" & _
                "'" & Environment.MachineName & "', " & _
                "'" & strTimestamp & "', " & _
                "'" & gInstance & "', " & _
                "'" & Replace(gTitle, "'", "''") & "', " & _
                "'" & Replace(gWorkflowName, "'", "''") & "', " & _
                "'" & "[" & gWorkflowID.PadLeft(4, "0") & "] : " & mStatus & " - " & Replace(strMessage, "'", "''") & "')"

                If Not CBool(gDatabase("MONITOR").dbCON.QueryExecute(sqlInsertBuffer)) Then
                    LogEvent("Unable to execute log-procedure (LOG2WEB)" & gDatabase("MONITOR").dbCON.QueryError, EventLogEntryType.Error)

                End If
            End If
        Catch ex As Exception
            LogEvent("Unable to start log-procedure (LOG2WEB)" & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the preset log database and, on success, makes the table name instance-specific.
    ''' </summary>
    Friend Sub OpenLogDatabase()

        '-- open DB
        Dim strWhatHappened As String = "Oppretter forbindelse mot registeret"
        Try
            Call OpenDatabase(gDBlog)

            If gLog2Database Then

                If gDatabase("globals").dbCON.IsOpen Then
                    '-- uppercase for oracle's sake
                    If Right(gLogTable, gInstance.Length) <> gInstance Then gLogTable = (gLogTable & gInstance).ToUpper
                    Return
                End If

                strWhatHappened = gDatabase("globals").dbCON.QueryError

            End If

        Catch ex As System.Exception
            strWhatHappened = ex.Message
        End Try

        '-- disable the database-logging
        gLog2Database = False
        LogMessage("OpenDatabase failed (" & strWhatHappened, LogMessageEnum.eSystemError, True)

    End Sub

    ''' <summary>
    ''' Builds a clsDatabase from the preset and registers it in gDatabase under the preset's name
    ''' before connecting. Any failure disables database logging, reports it and closes the
    ''' "globals" handle.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Try
            Dim oDB As New clsDatabase
            oDB.dbCON = Nothing

            oDB.dbDriver = lDatabase.dbDriver
            oDB.strHandle = lDatabase.dbName
            oDB.strDescription = lDatabase.dbDescription
            oDB.intConnectionTimeout = lDatabase.dbConnectionTimeout
            oDB.intQueryTimeout = lDatabase.dbQueryTimeout

            ' Collection.Add throws on a key already present, so a second open of the same preset
            ' lands in the Catch and takes the failure path.
            gDatabase.Add(oDB, lDatabase.dbName)

            gDatabaseError = ""

            Dim strType As String = ""
            Select Case lDatabase.dbDriver
                Case DatabaseDriver.dbOdbc
                    strType = "ODBC"
                Case DatabaseDriver.dbOLEDB
                    strType = "OLEDB"
                Case DatabaseDriver.dbSQLserver
                    strType = "SQL"
                Case DatabaseDriver.dbMYSQL
                    strType = "MySQL"
                Case DatabaseDriver.dbOracle
                    strType = "XE (OleDB)"
                Case DatabaseDriver.dbOracleODP
                    strType = "ODP (Oracle Direct Provider)"
                Case DatabaseDriver.dbmsOracle
                    strType = "Oracle"
                Case DatabaseDriver.dbAccess
                    strType = "Access"
            End Select

            ' The object passed is the one just registered, so the opened connection stays
            ' reachable through gDatabase by name.
            If PresetOpenDatabase(lDatabase, CType(gDatabase.Item(lDatabase.dbName), clsDatabase)) = True Then Return

        Catch ex As System.Exception
            gDatabaseError = ex.Message
        End Try

        gLog2Database = False
        LogMessage("OpenDatabase failed (" & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose("globals")

    End Sub

    Friend Sub CloseLogDatabase()
        Try
            dbClose("GDatabase")
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts triggerMailOnServer.exe from the application directory, hidden, passing the service
    ''' name joined directly to the instance. Shell starts the program without waiting for it to
    ''' finish.
    ''' </summary>
    Private Sub TriggerACR(ByVal strTriggerString As String)
        Try
            LogEvent("ACR is executing with the following trigger: " & strTriggerString, EventLogEntryType.Warning)
            Shell(Application.StartupPath & "\triggerMailOnServer.exe " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)
        Catch ex As Exception
            LogEvent("Multitrigger: Exception when executing trigger/ACR!" & vbCrLf & vbCrLf & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

#Region "Command Interpreter"
    ''' <summary>
    ''' Returns its input unchanged.
    ''' </summary>
    Friend Function CommandInterpreter(ByVal strData As String) As String
        Return strData
    End Function

#End Region

    Private Sub dbClose(ByVal strHandle As String)
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        gDatabase(strHandle).Close()
        gDatabase.Remove(strHandle)
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        ' The event source name is the service name followed by the instance, matching the
        ' argument passed to the program that TriggerACR starts.
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

#Region "Device Functions"
    ''' <summary>
    ''' Always reports success.
    ''' </summary>
    Friend Function Init() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Always reports False.
    ''' </summary>
    Friend Function Monitor() As Boolean
        Return False
    End Function


#End Region

End Module
