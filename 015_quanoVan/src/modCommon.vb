Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Text.RegularExpressions
Imports quanoVan.modSettings

Module modCommon
    ' General Plugin Variables
    Friend MAXDATA As Short = 50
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

    ' Variable table
    Friend gVariables As New Collection
    Friend gVariablesShared As New Collection
    Friend gACRlist As New Collection

    ' Logging Variables
    Friend gEnableLogging As Boolean
    Friend gLogAll As Boolean
    Friend gData() As String
    Friend gErrorMessage As String = ""
    Friend gAbort As Boolean
    Friend gCMmain As ContextMenuStrip
    Friend gLastLogString As String = ""
    Friend gLogTime As Integer = 0
    Friend gCollectErrors As Boolean = False
    Friend gErrorList As New Collection
    Friend gErrorCounter As Integer

    'Trigger ACR
    Friend gACR As Boolean = False

    Friend gDBlog As New clsDBpreset
    Friend gLog2Database As Boolean = False
    Friend gLogTable As String = ""
    Friend gLogErrors As Boolean = False
    Friend wfLog As String = ""
    Friend wfAllLog As String = ""

    ' Web Monitor Globals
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

    ' Log a message to the logfile
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean, Optional ByVal bLog2WebMonitor As Boolean = False)
        ' Called for every log entry: it builds the file names and a timestamp, then writes the
        ' message to the per-day workflow file, optionally to the instance-wide file and the
        ' database, then to the web monitor, and finally fires ACR. Shared counters (gLogTime,
        ' gErrorCounter) and flags (gError, gLog2Database) change as a side effect, so call order
        ' across messages matters.
        Dim strLogdir As String
        Dim strWorklowMarker As String
        Dim strType As String = ""
        Dim strWFname As String = ""
        Dim bDoACR As Boolean = False
        Dim strTRIGGERstring As String = ""
        Dim newTRIGGER As clsTrigger
        Dim strTimestamp As String = ""
        Dim strTime As String = ""

        ' An empty message returns before any counter or error flag is touched.
        If strMessage = "" Then Exit Sub

        Try
            strLogdir = ""
            ' strWorklowMarker is moved forward at each stage so the catch block can report which
            ' stage was running when an exception was thrown.
            strWorklowMarker = gLanguage.GetString(18)
            ' Warnings and errors force bDoLog to True whatever the caller passed. System statuses
            ' and eDebug fall to Case Else, which leaves strType empty and uses the normal
            ' file-name pattern.
            Select Case mStatus
                Case LogMessageEnum.eNormal
                    strType = gLanguage.GetString(26)
                    strWFname = gLanguage.GetString(36) & gWorkflowID.PadLeft(4, "0"c) & gLanguage.GetString(44) & gWorkflowName & gLanguage.GetString(50)
                Case LogMessageEnum.eWarning
                    strType = gLanguage.GetString(62)
                    strWFname = gLanguage.GetString(72) & gWorkflowID.PadLeft(4, "0"c) & gLanguage.GetString(80) & gWorkflowName & gLanguage.GetString(86)
                    bDoLog = True
                Case LogMessageEnum.eError
                    strType = gLanguage.GetString(98)
                    strWFname = gLanguage.GetString(108) & gWorkflowID.PadLeft(4, "0"c) & gLanguage.GetString(116) & gWorkflowName & gLanguage.GetString(122)
                    ' Error state is recorded before anything is written, so gError and
                    ' gErrorCounter change even if file writing later fails.
                    gError = True
                    gErrorMessage = strMessage
                    gErrorCounter += 1
                    bDoLog = True
                Case Else
                    strWFname = gLanguage.GetString(36) & gWorkflowID.PadLeft(4, "0"c) & gLanguage.GetString(44) & gWorkflowName & gLanguage.GetString(50)
            End Select
            ' One DateTime.Now is captured so the formatted time and the millisecond part come
            ' from the same instant.
            Dim dtNow As Date = DateTime.Now
            Dim timestamp As String = dtNow.ToString(gLanguage.GetString(134))
            ' Milliseconds are padded to three digits, so 7 becomes 007.
            strTime = timestamp & gLanguage.GetString(176) & dtNow.Millisecond.ToString.PadLeft(3, "0"c)
            ' gLogTime orders entries that share a millisecond. Take a two-line message at a new
            ' time: the counter resets to 0, and its lines are stamped 00 and 01. The loop leaves
            ' the counter at 2, so a following message in the same millisecond gets 03.
            If gLastLogString = strTime Then
                gLogTime += 1
            Else
                gLogTime = 0
            End If
            gLastLogString = strTime
            ' The counter is padded to two digits, so 3 becomes 03. Values above 99 simply print
            ' wider.
            strTimestamp = strTime & gLanguage.GetString(182) & gLogTime.ToString.PadLeft(2, "0"c)
            If bDoLog Then
                strWorklowMarker = gLanguage.GetString(188)
                ' The directory is gLogDir plus the instance padded to two digits and the date,
                ' with month and day padded. For example, instance 1 in month 3 gives 01 and 03 in
                ' the path.
                strLogdir = gLogDir & gLanguage.GetString(196) & gInstance.PadLeft(2, "0"c) & gLanguage.GetString(214) & Date.Now.Year.ToString & gLanguage.GetString(220) & (Date.Now.Month.ToString.PadLeft(2, "0"c) & gLanguage.GetString(226)) & Date.Now.Day.ToString.PadLeft(2, "0"c)

                strWorklowMarker = gLanguage.GetString(232)

                ' Error records are only collected on this path, which every eError reaches
                ' because bDoLog was forced above.
                If gCollectErrors AndAlso mStatus = LogMessageEnum.eError Then
                    Dim lError As New clsErrorList
                    lError.Command = gCommandName
                    lError.Timestamp = strTimestamp
                    lError.ErrorID = gErrorCounter
                    lError.ErrorMessage = strMessage
                    lError.WorkflowName = gWorkflowName
                    lError.Logfile = strLogdir & gLanguage.GetString(240) & strWFname
                    gErrorList.Add(lError)
                End If
                strWorklowMarker = gLanguage.GetString(246)
                ' Each trigger pattern is tested as a regular expression, and every match appends
                ' text to strMessage itself. Later triggers are therefore tested against the
                ' extended message, and the file, database and web-monitor output all carry the
                ' appended text.
                If gACR Then
                    If gACRlist.Count > 0 Then
                        For Each newTRIGGER In gACRlist
                            If Regex.IsMatch(strMessage, newTRIGGER.varTrigger) Then
                                strMessage = strMessage & _
                                              gLanguage.GetString(254) & newTRIGGER.varTrigger & gLanguage.GetString(358) & newTRIGGER.varDescription & gLanguage.GetString(366)
                                strTRIGGERstring &= newTRIGGER.varTrigger & gLanguage.GetString(380) & newTRIGGER.varDescription & gLanguage.GetString(388)
                                bDoACR = True
                            End If
                        Next
                    End If
                End If
                strWorklowMarker = gLanguage.GetString(394)
                If gEnableLogging Then
                    ' The message is split with a case-insensitive comparison, and each part
                    ' becomes its own log line sharing the same timestamp base.
                    Dim lstrData() As String = Split(strMessage, gLanguage.GetString(402), -1, CompareMethod.Text)
                    ' Check if log directory exists
                    If Not Directory.Exists(strLogdir) Then
                        Directory.CreateDirectory(strLogdir)
                    End If

                    wfAllLog = gLogDir & gLanguage.GetString(410) & gInstance.PadLeft(2, "0"c) & gLanguage.GetString(428)
                    ' The instance-wide file is opened in append mode even when gLogAll is False.
                    ' In that case it is closed straight away, and the Using still disposes it at
                    ' the end.
                    Using swAll As New StreamWriter(wfAllLog, True, System.Text.Encoding.Default)

                        ' write to log file
                        wfLog = strLogdir & gLanguage.GetString(448) & strWFname
                        Using sw As New StreamWriter(wfLog, True, System.Text.Encoding.Default)
                            If Not gLogAll Then
                                swAll.Close()
                            End If
                            For Each strData As String In lstrData
                                strData = strData.Replace(gLanguage.GetString(454), gLanguage.GetString(460))
                                ' Blank parts are not written but still advance gLogTime, because
                                ' the increment sits outside this If.
                                If Not (strData.Trim = "") Then
                                    ' File lines pad the workflow ID to three digits, while file
                                    ' names pad it to four.
                                    sw.WriteLine(gLanguage.GetString(466) & strTimestamp & gLanguage.GetString(472) & strType & gLanguage.GetString(478) & gWorkflowID.PadLeft(3, "0"c) & gLanguage.GetString(488) & strData)
                                    If gLogAll Then
                                        swAll.WriteLine(gLanguage.GetString(496) & strTimestamp & gLanguage.GetString(502) & strType & gLanguage.GetString(508) & gWorkflowID.PadLeft(3, "0"c) & gLanguage.GetString(518) & strData)
                                    End If
                                End If
                                gLogTime += 1
                                strTimestamp = strTime & gLanguage.GetString(526) & gLogTime.ToString.PadLeft(2, "0"c)

                            Next
                        End Using
                    End Using
                    ' Database logging runs only inside gEnableLogging. It receives the possibly
                    ' extended message and the time without the sequence counter.
                    If gLog2Database Then
                        Log2Database(strMessage, mStatus, strTime)
                    End If
                End If
            End If
            ' Web-monitor output does not depend on bDoLog or gEnableLogging; only
            ' gMonitorWarning, gMonitorError and the status decide it.
            If gMonitorWarning Then
                If mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning Then
                    Log2WEB(strMessage, mStatus, strTime)
                End If
            End If
            If gMonitorError Then
                If mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError Then
                    Log2WEB(strMessage, mStatus, strTime)
                End If
            End If
            ' ACR runs once, after all output, even when several triggers matched.
            If bDoACR Then TriggerACR(strTRIGGERstring)

        Catch ex As Exception
            ' Exceptions are not rethrown; they go to the event log together with the stage marker
            ' and gCommandName.
            LogEvent(gLanguage.GetString(532) & strWorklowMarker & gLanguage.GetString(578) & gCommandName & gLanguage.GetString(586) & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ' Log a message to database
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        ' Writes one row to gLogTable through late-bound calls on the gDatabase entry, with member
        ' names read from gLanguage. On any failure it clears gLog2Database before calling
        ' LogMessage, so that logging call cannot re-enter this method.
        Dim intId As Integer
        Dim strType As String
        Try
            ' With gLogErrors set, only eError and eSystemError reach the database.
            If gLogErrors AndAlso (Not mStatus = LogMessageEnum.eError And Not mStatus = LogMessageEnum.eSystemError) Then Exit Sub
            If Not CBool(CallByName(CallByName(gDatabase(gLanguage.GetString(594)), gLanguage.GetString(612), CallType.Get), gLanguage.GetString(626), CallType.Get)) Then
                gLog2Database = False
                LogMessage(gLanguage.GetString(1620), LogMessageEnum.eSystemError, True)
                Exit Sub
            End If
            strType = ""
            ' Every LogMessageEnum member has its own type label here, unlike the file path, which
            ' gives system statuses no label.
            Select Case mStatus
                Case LogMessageEnum.eSystemWarning
                    strType = gLanguage.GetString(762)
                Case LogMessageEnum.eError
                    strType = gLanguage.GetString(656)
                Case LogMessageEnum.eNormal
                    strType = gLanguage.GetString(670)
                Case LogMessageEnum.eWarning
                    strType = gLanguage.GetString(686)
                Case LogMessageEnum.eSystemError
                    strType = gLanguage.GetString(704)
                Case LogMessageEnum.eSystemNormal
                    strType = gLanguage.GetString(732)
                Case LogMessageEnum.eDebug
                    strType = gLanguage.GetString(642)
            End Select
            ' The row ID defaults to 1. It becomes one more than a value read back through
            ' gDatabase when that query succeeds and reports a count above zero, so a read value
            ' of 41 gives 42.
            intId = 1
            If CBool(CallByName(CallByName(gDatabase(gLanguage.GetString(794)), gLanguage.GetString(812), CallType.Get), gLanguage.GetString(826), CallType.Get, gLanguage.GetString(840) & gLogTable & gLanguage.GetString(886))) Then
                If CallByName(CallByName(CallByName(CallByName(CallByName(CallByName(gDatabase(gLanguage.GetString(936)), gLanguage.GetString(954), CallType.Get), gLanguage.GetString(968), CallType.Get), gLanguage.GetString(994), CallType.Get), gLanguage.GetString(1010), CallType.Get, 0), gLanguage.GetString(1022), CallType.Get), gLanguage.GetString(1034), CallType.Get) > 0 Then
                    intId = CallByName(CallByName(CallByName(CallByName(CallByName(CallByName(CallByName(gDatabase(gLanguage.GetString(1048)), gLanguage.GetString(1066), CallType.Get), gLanguage.GetString(1080), CallType.Get), gLanguage.GetString(1106), CallType.Get), gLanguage.GetString(1122), CallType.Get, 0), gLanguage.GetString(1134), CallType.Get), gLanguage.GetString(1146), CallType.Get, 0), gLanguage.GetString(1158), CallType.Get, gLanguage.GetString(1170)) + 1
                End If
            End If
            ' The message goes through the same Replace pair that Log2WEB applies before it is
            ' placed in the command text. A failed call disables database logging and logs two
            ' system errors.
            If Not CallByName(CallByName(gDatabase(gLanguage.GetString(1190)), gLanguage.GetString(1208), CallType.Get), gLanguage.GetString(1222), CallType.Get, gLanguage.GetString(1236) & gLogTable & gLanguage.GetString(1264) & intId.ToString & gLanguage.GetString(1394) & strTimestamp & gLanguage.GetString(1404) & strType & gLanguage.GetString(1414) & Replace(strMessage, gLanguage.GetString(2366), gLanguage.GetString(2372)) & gLanguage.GetString(1424)) Then
                gLog2Database = False
                LogMessage(gLanguage.GetString(1432) & CallByName(CallByName(gDatabase(gLanguage.GetString(1490)), gLanguage.GetString(1508), CallType.Get), gLanguage.GetString(1522), CallType.Get), LogMessageEnum.eSystemError, True)
                LogMessage(gLanguage.GetString(1550), LogMessageEnum.eSystemError, True)
            End If
        Catch ex As Exception
            ' Any exception also disables database logging for the rest of the run.
            gLog2Database = False
            LogMessage(gLanguage.GetString(1752) & ex.Message, LogMessageEnum.eSystemError, True)
            LogMessage(gLanguage.GetString(1810), LogMessageEnum.eSystemError, True)
        End Try
    End Sub

    ' Log a message to web-monitor
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        ' Sends one record to the web monitor only when the first late-bound check on the
        ' gDatabase entry returns True; otherwise it does nothing. Failures go to the event log,
        ' not LogMessage, so an error here cannot loop back into LogMessage and this method.
        Try
            If CBool(CallByName(CallByName(gDatabase(gLanguage.GetString(1880)), gLanguage.GetString(1898), CallType.Get), gLanguage.GetString(1912), CallType.Get)) Then
                ' The status is sent as its numeric value through CStr, so eWarning sends 1 and
                ' eSystemError sends 5. Title, workflow name and message each pass through the
                ' same Replace pair, and the workflow ID is padded to four digits.
                If Not CBool(CallByName(CallByName(gDatabase(gLanguage.GetString(1928)), gLanguage.GetString(1946), CallType.Get), gLanguage.GetString(1960), CallType.Get, gLanguage.GetString(1974) & System.Environment.MachineName & gLanguage.GetString(2264) & strTimestamp & gLanguage.GetString(2274) & gInstance & gLanguage.GetString(2284) & Replace(gTitle, gLanguage.GetString(2294), gLanguage.GetString(2300)) & gLanguage.GetString(2308) & Replace(gWorkflowName, gLanguage.GetString(2318), gLanguage.GetString(2324)) & gLanguage.GetString(2332) & gWorkflowID.PadLeft(4, "0"c) & gLanguage.GetString(2346) & CStr(mStatus) & gLanguage.GetString(2356) & Replace(strMessage, gLanguage.GetString(2366), gLanguage.GetString(2372)) & gLanguage.GetString(2380))) Then
                    LogEvent(gLanguage.GetString(2388) & CallByName(CallByName(gDatabase(gLanguage.GetString(2428)), gLanguage.GetString(2446), CallType.Get), gLanguage.GetString(2460), CallType.Get), EventLogEntryType.Error)
                End If
            End If
        Catch ex As Exception
            LogEvent(gLanguage.GetString(2488) & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' OpenDatabase can clear gLog2Database on failure, in which case the state check and the
    ''' table-name step below are skipped.
    ''' </summary>
    Friend Sub OpenLogDatabase()
        ' This default text is reported only when no more specific message replaces it.
        Dim strError As String = gLanguage.GetString(2536)
        Try
            OpenDatabase(gDBlog)
            If gLog2Database Then
                If Not CBool(CallByName(CallByName(gDatabase(gLanguage.GetString(2614)), gLanguage.GetString(2632), CallType.Get), gLanguage.GetString(2646), CallType.Get)) Then
                    strError = CStr(CallByName(CallByName(gDatabase(gLanguage.GetString(2662)), gLanguage.GetString(2680), CallType.Get), gLanguage.GetString(2694), CallType.Get))
                    GoTo ERROR_LOG2DB
                End If
                ' The instance is appended and the name upper-cased only when the table name does
                ' not already end with it. For example, log with instance 2 becomes LOG2, and a
                ' repeat call leaves LOG2 unchanged. An empty gInstance leaves the name as it is.
                If Not (Right(gLogTable, gInstance.Length) = gInstance) Then gLogTable = (gLogTable & gInstance).ToUpper
            End If
        Catch ex As Exception
            strError = ex.Message
            GoTo ERROR_LOG2DB
        End Try
        Exit Sub
' Reached only through GoTo from the Try block above; the normal path leaves at Exit Sub.
ERROR_LOG2DB:
        gLog2Database = False
        LogMessage(gLanguage.GetString(2722) & strError, LogMessageEnum.eSystemError, True)
    End Sub

    ''' <summary>
    ''' Copies the preset into a new clsDatabase, adds it to gDatabase under dbName and then
    ''' connects with PresetOpenDatabase. The entry is added before connecting, so it exists even
    ''' when the connection fails, and the error path closes it.
    ''' </summary>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Try
            Dim newDatabase As New clsDatabase
            newDatabase.dbCON = Nothing

            ' Copy database settings to the plugin database object
            newDatabase.dbDriver = lDatabase.dbDriver
            newDatabase.strHandle = lDatabase.dbName
            newDatabase.strDescription = lDatabase.dbDescription
            newDatabase.intConnectionTimeout = lDatabase.dbConnectionTimeout

            ' Set the query timeout
            newDatabase.intQueryTimeout = lDatabase.dbQueryTimeout

            ' add database
            gDatabase.Add(newDatabase, lDatabase.dbName)
            ' Cleared so the handler below reports only a message set during this attempt.
            gDatabaseError = ""

            Dim strDataSource As String = ""

            ' Access goes through the MSACCESS label, and every other driver jumps past it to
            ' CONNECT. A driver matching no case leaves strDataSource empty.
            Select Case lDatabase.dbDriver
                ' ODBC
                Case DatabaseDriver.dbOdbc
                    strDataSource = gLanguage.GetString(2786)

                Case DatabaseDriver.dbOLEDB
                    strDataSource = gLanguage.GetString(2798)

                    ' SQLserver
                Case DatabaseDriver.dbSQLserver
                    strDataSource = gLanguage.GetString(2812)
                    ' MySQL
                Case DatabaseDriver.dbMYSQL
                    strDataSource = gLanguage.GetString(2834)

                    ' Oracle
                Case DatabaseDriver.dbOracle
                    strDataSource = gLanguage.GetString(2848)

                Case DatabaseDriver.dbOracleODP
                    strDataSource = gLanguage.GetString(2864)
                Case DatabaseDriver.dbmsOracle
                    strDataSource = gLanguage.GetString(2886)

                    ' Access
                Case DatabaseDriver.dbAccess
                    GoTo MSACCESS
            End Select
            GoTo CONNECT
            ' MS Access
MSACCESS:
            strDataSource = gLanguage.GetString(2906)
CONNECT:
            ' A False result is treated the same as an exception.
            If PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) = False Then GoTo ERROR_HANDLER

            Exit Sub
        Catch ex As Exception
            gDatabaseError = ex.Message
            GoTo ERROR_HANDLER
        End Try
        Exit Sub
' gLog2Database is cleared before LogMessage runs, so reporting this failure cannot call back into
' Log2Database.
ERROR_HANDLER:
        gLog2Database = False
        ' write error message to log
        LogMessage(gLanguage.GetString(2926) & gDatabaseError, LogMessageEnum.eSystemError, True)
        dbClose(gLanguage.GetString(2984))
    End Sub

    ''' <summary>
    ''' Errors from closing are ignored, so this can be called even when the open failed.
    ''' </summary>
    Friend Sub CloseLogDatabase()
        Try
            dbClose(gLanguage.GetString(3002))
        Catch ex As Exception

        End Try
    End Sub

    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Grows both arrays by one and stores the pair at the new last index; for example, a length of
    ''' 2 becomes 3 and index 2 is filled. If either array was never allocated, the exception is
    ''' swallowed and nothing is stored.
    ''' </summary>
    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)
        Try
            ReDim Preserve gUserVarName(gUserVarName.Length)
            ReDim Preserve gUserVarData(gUserVarData.Length)
            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData
        Catch ex As Exception

        End Try
    End Sub

    ' Trigger ACR
    Private Sub TriggerACR(ByVal strTriggerString As String)
        ' Records the matched triggers as an event-log warning, then starts a program from the
        ' application's startup folder with the service name and instance appended. The program
        ' runs hidden, and Shell is called with Wait False, so this returns without waiting. Any
        ' failure goes to the event log only.
        Try
            LogEvent(gLanguage.GetString(3132) & strTriggerString, EventLogEntryType.Warning)
            Shell(Application.StartupPath & gLanguage.GetString(3214) & gInfo.ServiceName & gInstance, AppWinStyle.Hide, False, -1)
        Catch ex As Exception
            LogEvent(gLanguage.GetString(3284) & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub
End Module
