' Writes workflow log messages to daily per-instance text files, and can also send them to a
' database table, a web monitor procedure, a collected error list and regex-based triggers that
' launch a program. LogMessage is the single entry point: it labels the message by status, builds
' a timestamp with a per-millisecond sequence number, and then feeds each enabled output in a
' fixed order. All outputs read module-level flags and names, such as the instance, workflow ID
' and name, log directory and table, which callers must set before logging. OpenLogDatabase has to
' run before database logging can work, because it registers the "Logging" connection and adjusts
' the table name.
Imports System.Text.RegularExpressions
Imports System.IO


Module modCommon

    Friend MAXDATA As Int16 = 50

    Public Const PWIDENT As String = "_$PW$_"   'identifier for passwords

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
    ''' <summary>
    ''' The two arrays are parallel: entries at the same index in gUserVarName and gUserVarData form
    ''' one name/value pair, and Save2Variable appends to both together.
    ''' </summary>
    Friend gUserVarName() As String
    Friend gUserVarData() As String
    Friend gVariables As New Collection
    Friend gVariablesShared As New Collection
    ''' <summary>
    ''' Holds clsTrigger objects, each with a regex pattern and a description, which LogMessage
    ''' checks against each message it logs.
    ''' </summary>
    Friend gACRlist As New Collection
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gData() As String
    Friend gErrorMessage As String = ""
    Friend gAbort As Boolean
    Friend gCMmain As ContextMenuStrip
    ''' <summary>
    ''' gLastLogString keeps the last "HHmmss,fff" stamp and gLogTime keeps a sequence number for
    ''' it, so lines written within the same millisecond still get distinct, ordered stamps.
    ''' </summary>
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    Friend gErrorList As New Collection
    Friend gErrorCounter As Integer
    Friend gACR As Boolean = False
    Friend gDBlog As New clsDBpreset
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    Friend gLogErrors As Boolean = False
    ''' <summary>
    ''' Both paths are reassigned on every file write, so after a call they hold the files last
    ''' written.
    ''' </summary>
    Friend wfLog As String = ""
    Friend wfAllLog As String = ""
    Friend gMonitorWarning As Boolean = False   'log warning messages to webmonitor
    Friend gMonitorError As Boolean = False     'log error messages to webmonitor
    Friend gTitle As String = ""                'title of the current task

    Friend Enum LogMessageEnum
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum

    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean, Optional bLog2WebMonitor As Boolean = False)
        If strMessage = "" Then
            Exit Sub
        End If

        Dim strText As String = ""
        Dim strLogEntry2ACR As String = ""
        Dim bDoACR As Boolean = False
        Dim strACR As String = ""
        Dim strLogDir As String = ""
        Dim strLogFile As String = "(init)"
        Dim strLineStamp As String = ""
        Dim strTimeStamp As String = ""

        Try
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strText = "NORMAL"
                    ' Only the three non-system statuses set a label here; system and debug
                    ' statuses keep an empty one and write to the Info file. Example: workflow ID
                    ' "7" named "Import" gives "Info0007WFImport.txt".
                    strLogEntry2ACR = "Info" & gWorkflowID.PadLeft(4, "0"c) & "WF" & gWorkflowName & ".txt"
                Case LogMessageEnum.eWarning
                    strText = "WARNING"
                    strLogEntry2ACR = "Warn" & gWorkflowID.PadLeft(4, "0"c) & "WF" & gWorkflowName & ".txt"
                    ' Warnings and errors force bDoLog on, so they reach the outputs even when the
                    ' caller passed False.
                    bDoLog = True
                Case LogMessageEnum.eError
                    strText = "ERROR"
                    strLogEntry2ACR = "Error" & gWorkflowID.PadLeft(4, "0"c) & "WF" & gWorkflowName & ".txt"
                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter += 1
                    bDoLog = True
                Case Else
                    strLogEntry2ACR = "Info" & gWorkflowID.PadLeft(4, "0"c) & "WF" & gWorkflowName & ".txt"
            End Select

            ' Suppose two calls land in the same millisecond "143015,123". The first call resets
            ' the counter to 0 and writes ",00". The second call finds the stamp unchanged and
            ' increments the counter. The per-line increments in the write loop also keep
            ' advancing it.
            strTimeStamp = Date.Now.ToString("HHmmss,fff")

            If gLastLogString = strTimeStamp Then
                gLogTime += 1
            Else
                gLogTime = 0
            End If

            gLastLogString = strTimeStamp
            strLineStamp = strTimeStamp & "," & gLogTime.ToString.PadLeft(2, "0"c)

            If bDoLog = True Then
                ' strLogFile is used only as a stage marker, so the Catch message shows which step
                ' failed: path building, error collection, trigger matching or file writing.
                strLogFile = "(logpath)"
                ' The folder is the log directory, then the instance padded to two digits, then
                ' the current date. For example, instance "3" on the fifth of March gives
                ' gLogDir\03\yyyy-03-05.
                strLogDir = gLogDir & "\" & gInstance.PadLeft(2, "0"c) & "\" & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString.PadLeft(2, "0"c) & "-" & Date.Now.Day.ToString.PadLeft(2, "0"c)

                strLogFile = "logfile.txt"
                ' An error always forces bDoLog on, so whenever gCollectErrors is set, every error
                ' is added to gErrorList together with its counter value and the file it was
                ' written to.
                If gCollectErrors Then 'save the current error message
                    If mStatus = LogMessageEnum.eError Then
                        Dim e As New clsErrorList
                        e.Command = gCommandName
                        e.Timestamp = strLineStamp
                        e.ErrorID = gErrorCounter
                        e.ErrorMessage = strMessage
                        e.WorkflowName = gWorkflowName
                        e.Logfile = strLogDir & "\" & strLogEntry2ACR
                        gErrorList.Add(e)
                    End If
                End If

                strLogFile = "(trigger)"
                If gACR = True Then
                    If gACRlist.Count > 0 Then
                        Dim Trig As clsTrigger
                        ' Every matching trigger appends its annotation to the message. strACR
                        ' keeps only the last match, and TriggerACR runs once after all outputs
                        ' are done.
                        For Each Trig In gACRlist
                            If Regex.IsMatch(strMessage, Trig.varTrigger) Then
                                strMessage &= " {Trigger: " & Trig.varTrigger & " Description: " & Trig.varDescription & "}"
                                strACR = Trig.varTrigger & " {" & Trig.varDescription & "}"
                                bDoACR = True
                            End If
                        Next

                    End If
                End If

                strLogFile = "(logfile)"
                If gEnableLogging Then

                    Dim lines() As String
                    lines = Split(strMessage, vbNewLine, -1, CompareMethod.Text)

                    If Directory.Exists(strLogDir) = False Then
                        Directory.CreateDirectory(strLogDir)
                    End If

                    ' The all-instances file is opened in append mode on every call. When gLogAll
                    ' is False it is closed at once and never written to.
                    wfAllLog = gLogDir & "\" & gInstance.PadLeft(2, "0"c) & "\logfileall.txt"
                    'Open the Logfile
                    Using sw As New StreamWriter(wfAllLog, True, System.Text.Encoding.Default)
                        wfLog = strLogDir & "\" & strLogEntry2ACR
                        Using lw As New StreamWriter(wfLog, True, System.Text.Encoding.Default)
                            'Write to Logfile

                            If gLogAll = False Then
                                sw.Close()
                            End If
                            For Each line In lines
                                Dim xline As String = line
                                xline = xline.Replace(vbTab, " ")
                                ' Blank or tab-only lines are not written, but they still consume
                                ' a sequence number, so the stamps of the following lines keep
                                ' counting.
                                If xline.Trim = "" Then GoTo lg_empty_line

                                lw.WriteLine(" " & strLineStamp & ": " & strText & " - " & gWorkflowID.PadLeft(3, "0"c) & ": " & xline)

                                If gLogAll Then sw.WriteLine(" " & strLineStamp & ": " & strText & " - " & gWorkflowID.PadLeft(3, "0"c) & ": " & xline)
lg_empty_line:
                                gLogTime += 1
                                strLineStamp = strTimeStamp & "," & gLogTime.ToString.PadLeft(2, "0"c)
                            Next
                        End Using
                    End Using

                    If gLog2Database = True Then
                        ' The database gets the whole message, including any trigger annotations,
                        ' as one row stamped with the base timestamp and no sequence suffix.
                        Call Log2Database(strMessage, mStatus, strTimeStamp)
                    End If

                End If

            End If

            ' The web monitor does not depend on bDoLog or gEnableLogging. Only the status and the
            ' two monitor flags decide whether a message is sent.
            If (gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning)) Or (gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError)) Then
                Log2WEB(strMessage, mStatus, strTimeStamp)
            End If

            If bDoACR Then
                Call TriggerACR(strACR)
            End If

        Catch ex As Exception
            ' Failures go to LogEvent instead of back into LogMessage, so a broken log path cannot
            ' recurse.
            LogEvent("Error writing Logfile " & strLogFile & " (" & gCommandName & "): " & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Dim Count As Integer
        Dim strLOGTYPE As String

        Try
            ' When gLogErrors is set, only eError and eSystemError rows reach the table. All other
            ' statuses are dropped here.
            If gLogErrors AndAlso (Not mStatus = LogMessageEnum.eError) And (Not mStatus = LogMessageEnum.eSystemError) Then Exit Sub
            If Not CBool(gDatabase("Logging").dbCON.IsOpen) Then
                ' The flag is cleared before logging the problem, so the nested LogMessage call
                ' cannot re-enter this method.
                gLog2Database = False
                Call LogMessage("Logging database is not open! Logging to database terminated!", modCommon.LogMessageEnum.eSystemError, True)
                Exit Sub
            End If

            strLOGTYPE = ""
            Select Case mStatus
                Case LogMessageEnum.eError
                    strLOGTYPE = "Error"
                Case LogMessageEnum.eNormal
                    strLOGTYPE = "Normal"
                Case LogMessageEnum.eWarning
                    strLOGTYPE = "Warning"
                Case LogMessageEnum.eSystemError
                    strLOGTYPE = "SystemError"
                Case LogMessageEnum.eSystemNormal
                    strLOGTYPE = "SystemNormal"
                Case LogMessageEnum.eSystemWarning
                    strLOGTYPE = "SystemWarning"
                Case LogMessageEnum.eDebug
                    strLOGTYPE = "Debugging"
            End Select

            ' The new ID is the table's highest TS_ID plus one. An empty table or a NULL maximum
            ' leaves it at 1. For example, if MAX is 41, the row is inserted with 42.
            Count = 1

            If CBool(gDatabase("Logging").dbCON.ExecuteQuery("SELECT MAX(TS_ID) AS MAXID FROM " & gLogTable & " WHERE TS_ID IS NOT NULL")) Then
                If gDatabase("Logging").dbCON.Command.DataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(gDatabase("Logging").dbCON.Command.DataSet.Tables(0).Rows.Item(0).Item("MAXID")) Then
                    Count = gDatabase("Logging").dbCON.Command.DataSet.Tables(0).Rows.Item(0).Item("MAXID") + 1
                End If
            End If
            If Not gDatabase("Logging").dbCON.ExecuteNonQuery("INSERT INTO " & gLogTable & " (TS_ID,TS_TIMESTAMP,TS_LOGTYPE,TS_MESSAGE) VALUES (" & Count.ToString & ",'" & strTimestamp & "','" & strLOGTYPE & "','" & Replace(strMessage, "'", "''") & "')") Then
                gLog2Database = False
                Call LogMessage("Logging database connection is " & gDatabase("Logging").dbCON.State, modCommon.LogMessageEnum.eSystemError, True)
                Call LogMessage("Logging to database terminated!", modCommon.LogMessageEnum.eSystemError, True)
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception permanently turns off database logging for the rest of the run, until
            ' something sets gLog2Database again.
            gLog2Database = False
            Call LogMessage("Logging to database terminated! " & ex.Message, modCommon.LogMessageEnum.eSystemError, True)
            Call LogMessage("Logging to database terminated!", modCommon.LogMessageEnum.eSystemError, True)
        End Try

    End Sub

    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Try
            If CBool(gDatabase("WebMonitor").dbCON.IsOpen) Then
                ' Single quotes are doubled in the free-text values. The workflow ID is padded to
                ' four digits, and the status is passed as its enum number, from 0 to 6.
                If Not CBool(gDatabase("WebMonitor").dbCON.ExecuteNonQuery("EXEC uSP_LOGEVENT '" & System.Environment.MachineName & "','" & strTimestamp & "','" & gInstance & "','" & Replace(gTitle, "'", "''") & "','" &
                                                                             Replace(gWorkflowName, "'", "''") & "','" & gWorkflowID.PadLeft(4, "0"c) & "'," & CInt(mStatus) & ",'" & Replace(strMessage, "'", "''") & "'")) Then
                    ' Failures are reported through LogEvent, because passing an error through
                    ' LogMessage would send it straight back here when gMonitorError is set.
                    LogEvent("WebMonitor connection is " & gDatabase("WebMonitor").dbCON.State, EventLogEntryType.Error)
                End If
            End If

        Catch ex As Exception
            LogEvent("Logging to Web terminated! " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    Friend Sub OpenLogDatabase()
        Dim strText As String = "Unknown error"

        Try
            ' OpenDatabase registers the "Logging" entry in gDatabase. The checks below depend on
            ' that entry existing.
            Call OpenDatabase(gDBlog)

            If gLog2Database Then
                If Not CBool(gDatabase("Logging").dbCON.IsOpen) Then
                    strText = gDatabase("Logging").dbCON.ErrorMessage
                    GoTo log_error
                End If
                ' The instance is appended, and the whole name upper-cased, unless the name
                ' already ends with it. For example, "log" with instance "2" becomes "LOG2". An
                ' empty instance always matches, so the name is left unchanged.
                If Right(gLogTable, gInstance.Length) <> gInstance Then
                    gLogTable = (gLogTable & gInstance).ToUpper
                End If
            End If

        Catch ex As Exception
            strText = ex.Message
            GoTo log_error
        End Try
        Exit Sub

log_error:
        ' Any failure here disables database logging before it is reported, so the report itself
        ' does not try the database again.
        gLog2Database = False
        Call LogMessage("Error open Logging Database: " & strText, modCommon.LogMessageEnum.eSystemError, True)
    End Sub

    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)

        Dim objClass As clsDatabase
        Dim sOpenmode As String


        Try
            objClass = New clsDatabase
            objClass.dbCON = Nothing

            objClass.dbDriver = lDatabase.dbDriver
            objClass.strHandle = lDatabase.dbName
            objClass.strDescription = lDatabase.dbDescription
            objClass.intConnectionTimeout = lDatabase.dbConnectionTimeout
            objClass.intQueryTimeout = lDatabase.dbQueryTimeout

            ' The object is added to gDatabase under dbName before the connection is opened, so
            ' PresetOpenDatabase gets the registered instance. A failed open still leaves that
            ' entry in the collection.
            gDatabase.Add(objClass, lDatabase.dbName)
            gDatabaseError = ""
            sOpenmode = ""

            Select Case lDatabase.dbDriver

                Case DatabaseDriver.dbOdbc
                    sOpenmode = "ODBC"
                Case DatabaseDriver.dbOLEDB
                    sOpenmode = "OLEDB"
                Case DatabaseDriver.dbSQLserver
                    sOpenmode = "SQLSERVER"
                Case DatabaseDriver.dbMYSQL
                    sOpenmode = "MYSQL"
                Case DatabaseDriver.dbOracle
                    sOpenmode = "ORACLE"
                Case DatabaseDriver.dbOracleODP
                    sOpenmode = "ORACLEODP"

                Case DatabaseDriver.dbmsOracle
                    sOpenmode = "ORACLE"
                Case DatabaseDriver.dbAccess
                    sOpenmode = "ACCESS"

            End Select
            If Not PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then GoTo skip_db
        Catch ex As Exception
            gDatabaseError = ex.Message
            GoTo skip_db
        End Try
        Exit Sub

skip_db:
        ' Any failure to open turns database logging off and reports it as a system error.
        gLog2Database = False
        Call LogMessage("Error open Database: " & gDatabaseError, modCommon.LogMessageEnum.eSystemError, True)
        Call dbClose("Logging")
    End Sub

    Friend Sub CloseLogDatabase()

        Try
            ' Errors while closing are ignored, so shutdown goes on even if the connection was
            ' never opened.
            Call dbClose("Logging")
        Catch ex As Exception
        End Try
    End Sub

    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)
    End Sub


    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)
        Try
            ' Each call grows both arrays by one and stores the pair at the new last index. For
            ' example, two arrays of length 2 become length 3, with the pair at index 2. Both
            ' arrays must already be allocated. Otherwise the exception is swallowed and nothing
            ' is stored.
            ReDim Preserve gUserVarName(gUserVarName.Length)
            ReDim Preserve gUserVarData(gUserVarData.Length)

            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TriggerACR(ByVal strTriggerString As String)

        Try
            ' The trigger is recorded as a warning before the program is launched, so there is a
            ' record even if the launch fails.
            Call LogEvent("Error Trigger: ACR triggered! " & strTriggerString, EventLogEntryType.Warning)
            ' The program path is the application's startup folder, then gInfo.ServiceName with
            ' gInstance appended. It runs hidden, and the call does not wait for it to finish.
            Call Shell(Application.StartupPath & "\" & gInfo.ServiceName & gInstance, AppWinStyle.Hide, False)
        Catch ex As Exception
            Call LogEvent("Error Trigger Handling: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

End Module
