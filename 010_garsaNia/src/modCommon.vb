Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' Module...........: modCommon
''' Description......: Common used variables and code
''' </summary>
''' <remarks></remarks>
Module modCommon


#Region "Declarations"

    '**********************************************************************
    ' String constants 
    '**********************************************************************
    Public Const PWIDENT As String = "_$PW$_"


    '**********************************************************************
    ' Program error levels
    '**********************************************************************
    Friend Enum LogMessageEnum
        eNormal = 0
        eWarning = 1
        eError = 2
        eSystemNormal = 3
        eSystemWarning = 4
        eSystemError = 5
        eDebug = 6
    End Enum

    '**********************************************************************
    ' Program variables
    '**********************************************************************
    Friend MAXDATA As Int16 = 50
    Friend gRegistered As Boolean
    Friend gInfo As ProductInfo

    Friend gError As Boolean                 ' True when an error occured
    Friend gPluginName As String             ' The name of this plugin
    Friend gCommandName As String            ' The name of the current command
    Friend gInstance As String
    Friend gWorkflowName As String           ' The name of the current/active workflow
    Friend gWorkflowID As String             ' The ID of the current/active workflow 
    Friend gAutoLog As Boolean               ' Auto log for Workflow is enabled?
    Friend gLogDir As String                 ' Log directory
    Friend gUserVarName() As String          ' Holds User variable name (Tools -> Options -> Macro Parameters -Line->Variable)
    Friend gUserVarData() As String          ' Holds User variable content (Tools -> Options -> Macro Parameters -Column->Value)
    Friend gVariables As Collection          ' Holds the variables names of the current/active workflow
    Friend gVariablesShared As Collection    ' Holds the SHARED variables names of the current/active workflow
    Friend gACRlist As Collection            ' Holds the automated change request list
    Friend gEnableLogging As Boolean         ' ENABLE (or disable) logging
    Friend gLogAll As Boolean                ' Store all log information in one log file (master.log) 
    Friend gData() As String                 ' Holds ixvolorDATA userdefined datatable values
    Friend gErrorMessage As String           ' Holds the last logged error as string
    Friend gAbort As Boolean                 ' ABORT plugin
    Friend gCMmain As ContextMenuStrip       ' the context menue of the RMC
    Friend gLastLogString As String          ' Holds the last log timestamp to prevent dublicate logging
    Friend gLogTime As Int32                 ' Holds the second part of the logging string to prevent dublicates
    Friend gCollectErrors As Boolean         ' Gather errors in the ixvolorErrorList class
    Friend gErrorList As Collection          ' Collects Error Lists
    Friend gErrorCounter As Integer
    Friend gACR As Boolean                   ' Automated ChangeRequests are enabled
    '
    ' Log2WEB part
    '
    Friend gDBlog As clsDBpreset             ' Holds the LOG database
    Friend gLog2Database As Boolean          ' Is LOG2WEB active?
    Friend gLogTable As String               ' Holds the table name of the database if LOG2WEB is enabled
    Friend gLogErrors As Boolean             ' Wether or not the webserver monitor only gets logged errors
    Friend wfLog As String              ' Holds the workflow log file name (derived from workflowname + instaceID + date + .log
    Friend wfAllLog As String           ' Holds the all workflow log file name (like master.log )
    '
    ' Monitor warnings and errors
    '
    Friend gMonitorWarning As Boolean        ' Monitor will received warnings from the infinity
    Friend gMonitorError As Boolean          ' Monitor will show errors
    Friend gTitle As String                  ' Holds the form title for the (database-) login form


#End Region '------------------------------------------------------------------------

    ''' <summary>
    ''' Runs once, before the module is first used. The collections are created here, so Count and
    ''' Add work before any workflow is loaded. Fields not set here, such as gEnableLogging and
    ''' gLogAll, start as False.
    ''' </summary>
    Sub New()
        gRegistered = False
        gError = False
        gPluginName = ""
        gCommandName = ""
        gInstance = ""
        gWorkflowName = ""
        gWorkflowID = ""
        gAutoLog = False
        gLogDir = ""
        gVariables = New Collection
        gVariablesShared = New Collection
        gACRlist = New Collection
        gErrorMessage = ""
        gLastLogString = ""
        gLogTime = 0
        gCollectErrors = False
        gErrorList = New Collection
        gACR = False

        gDBlog = New clsDBpreset
        gLog2Database = False
        gLogTable = ""
        gLogErrors = False
        wfLog = ""
        wfAllLog = ""

        gMonitorWarning = False
        gMonitorError = False
        gTitle = ""
    End Sub

#Region "Common code"


    ''' <summary>
    ''' Function to perform logging
    ''' </summary>
    ''' <param name="strMessage"> The message to log</param>
    ''' <param name="mStatus"> The status message </param>
    ''' <remarks></remarks>
    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, Optional ByVal bDoLog As Boolean = True, Optional ByVal bLog2WebMonitor As Boolean = False)
        Dim strLocation As String
        Dim strErrorMessage As String
        Dim strStat As String
        Dim strLogFileName As String
        Dim strLogString As String
        Dim strTimestamp As String
        Dim bTriggerACR As Boolean
        Dim sACRMessage As String
        Dim clsACR As clsTrigger
        Dim csErrorList As clsErrorList                         'ErrorList class
        Dim strLine As String


        '
        ' Return when no message is logged
        '
        If strMessage = "" Then
            Return
        End If

        strErrorMessage = ""                                'error message (and WEBservice monitor)
        strStat = ""                                        'status (log) file name
        bTriggerACR = False                                 'Automated Change Request
        sACRMessage = ""                                    'Change Request Message
        strLogFileName = ""
        strLocation = ""
        strTimestamp = ""
        strLogString = ""                                   '1st part of timestamp (date and milliseconds)

        Try
            ' System levels and eDebug write to the same status file as the workflow levels.
            Select Case mStatus                                 'Define the properties of the different log types
                Case LogMessageEnum.eNormal                 'Normal logging
                    strErrorMessage = "NOR"
                    ' Example: ID "7" and name "Upload" give "workflow_0007_Upload.status". The
                    ' line prefix below pads the same ID to three digits, "007".
                    strStat = "workflow_" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".status"

                Case LogMessageEnum.eWarning                'Logging a warning
                    strErrorMessage = "WAR"
                    strStat = "workflow_" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".status"
                    ' Warnings and errors are always written, whatever the caller passed in
                    ' bDoLog.
                    bDoLog = True

                Case LogMessageEnum.eError                  'Logging an error
                    strErrorMessage = "ERR"
                    strStat = "workflow_" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".status"
                    gError = True
                    gErrorMessage = strMessage
                    ' Counts errors for the whole run and supplies the ErrorID of collected
                    ' errors.
                    gErrorCounter = gErrorCounter + 1
                    bDoLog = True

                Case Else                                   'System levels and debugging
                    strErrorMessage = If(mStatus = LogMessageEnum.eDebug, "DBG", "SYS")
                    strStat = "workflow_" & gWorkflowID.PadLeft(4, "0") & "_" & gWorkflowName & ".status"
            End Select
            Dim dtNow As Date = Date.Now
            Dim strDate As String = dtNow.ToString(ciLongDate) 'create a short dateFormat with untis of time (uniform for filenames
            Dim strStamp As String = "-"
            ' First part of the timestamp: the date string, a dash, then the millisecond padded to
            ' three digits. For example, 7 ms becomes "007".
            strLogString = strDate & strStamp & dtNow.Millisecond.ToString.PadLeft(3, "0")     'put it all together

            ' this part is a bit tricky. as log time is two blocks (1. milliseconds and 2. an increasing number)
            ' only the first part is being set in timestamp, the second part will only be added if a logcollision occurs
            ' to do so, the increasing number gets byte 0 filled (lpad) to make the timestamp automatically sortable. means 00, 10, 01, 02 unitll 99
            If gLastLogString = strLogString Then           ' current and last timestamp are identical - we have an duplicate.
                ' The counter is not reset inside the line loop below, so it carries on after a
                ' multi-line message. A message with three lines in one millisecond uses 00, 01
                ' and 02 and leaves the counter at 3. The next call in the same millisecond
                ' continues at 4, so no suffix repeats.
                gLogTime += 1                               ' for DB integity the timestamp of every logs should be uniq. therefor we just add a second number if needed
            Else
                gLogTime = 0                                ' No duplicate -> second part of timestamp (number incrementor) os set back to 0
            End If
            gLastLogString = strLogString                   ' save the current log string (1st part - milliseconds) for next check
            ' The collision counter is padded to two digits, so 3 becomes "03" and suffixes sort
            ' in order up to 99.
            strTimestamp = strLogString & cDash & gLogTime.ToString.PadLeft(2, "0")       ' put both parts of the timestamp into one: 14110059276-021 
            If bDoLog Then
                strLocation = "Setting up logging"
                ' This is a dated directory, not a file: gLogDir\<instance padded to
                ' 2>\yyyy-MM-dd. Instance "3" on the fifth of a month gives ...\03\yyyy-MM-05.
                strLogFileName = gLogDir & "\" & gInstance.PadLeft(2, "0") & "\" & System.DateTime.Now.Year.ToString & "-" & System.DateTime.Now.Month.ToString.PadLeft(2, "0") & "-" & System.DateTime.Now.Day.ToString.PadLeft(2, "0")

                strLocation = "Collecting errors"
                If gCollectErrors Then
                    If mStatus = LogMessageEnum.eError Then
                        csErrorList = New clsErrorList              ' crate a clsErrorList class
                        csErrorList.Command = gCommandName              ' fill it with data
                        csErrorList.Timestamp = strTimestamp
                        csErrorList.ErrorID = gErrorCounter
                        csErrorList.ErrorMessage = strMessage
                        csErrorList.WorkflowName = gWorkflowName
                        ' Points to the workflow status file inside the dated directory.
                        csErrorList.Logfile = strLogFileName & "\" & strStat
                        gErrorList.Add(csErrorList)                     ' add it to the errorlist collection
                    End If
                End If

                '************************************************************
                ' Start tag one: Log Entry for Automated change Request (ACR)
                '
                strLocation = "Processing Automated Change Requests"
                ' Triggers are checked only inside the bDoLog branch. A normal message logged with
                ' bDoLog False never starts an ACR.
                If gACR Then                                            ' if ACRs are enabled - gACR is true
                    If gACRlist.Count > 0 Then                          ' ...and ACRs are set in the INIT
                        ' The loop does not stop at the first match. Every matching trigger
                        ' appends its text to strMessage. sACRMessage keeps only the last match,
                        ' and TriggerACR runs once.
                        For Each clsACR In gACRlist                     ' loop through that list and if the list varTrigger matches the strMessage
                            If System.Text.RegularExpressions.Regex.IsMatch(strMessage, clsACR.varTrigger) Then
                                ' This runs before any writing, so the files, the log database and
                                ' the web monitor all get the message with the ACR text added.
                                strMessage = strMessage & spSep & clsACR.varTrigger & vbTab & clsACR.varDescription & " {Automated Change Request}"
                                sACRMessage = clsACR.varTrigger & " matched: " & clsACR.varDescription & "."       ' built the change request messaage (will be returned at end of call)
                                bTriggerACR = True                      ' set the trigger to logacr=true
                            End If
                        Next
                    End If
                End If
                '
                ' End ACR
                '************************************************************

                strLocation = "Enable logging"
                If gEnableLogging Then                              ' if gEnableLogging is enabled (<logging><file>true</file></logging>
                    ' Each CR/LF-separated part is written as its own line with its own timestamp.
                    ' Only the CR/LF pair splits; a lone LF does not.
                    Dim strLines = Split(strMessage, vbCrLf, -1, CompareMethod.Text)            'Fix for CR/LF. When having a CR/LF it starts a new line, so a timestamp is required.
                    'logging - start physical file logging
                    '
                    ' 1) Check - and create if needed - the (dated) log directory
                    '
                    If Not IO.Directory.Exists(strLogFileName) Then                        'Check for the directory exists.
                        IO.Directory.CreateDirectory(strLogFileName)                      'Create directory.
                    End If

                    ' 1.1) build the all log full filename, instance enhanced. 
                    '
                    wfAllLog = gLogDir & "\" & gInstance.PadLeft(2, "0") & "\Master.log"

                    '
                    ' 2) Open the Log (All) file
                    '
                    Dim oStreamWriterAll As IO.StreamWriter = New IO.StreamWriter(wfAllLog, True, System.Text.Encoding.Default)
                    ' The master file is opened in append mode even when gLogAll is False.
                    ' Master.log is therefore created, then closed again before any line is
                    ' written.
                    Using aLogAll As IO.StreamWriter = oStreamWriterAll     ' the .net filehandle


                        '
                        ' 3) Open or create - log file for each workflow
                        '
                        wfLog = strLogFileName & "\" & strStat
                        Dim oStreamWriter As IO.StreamWriter = New IO.StreamWriter(wfLog, True, System.Text.Encoding.Default)        ' .net filehandle 

                        Using aLog As IO.StreamWriter = oStreamWriter

                            '
                            ' 4) if there is a Multiline message add additional lines to the files
                            '
                            If Not gLogAll Then
                                ' With gLogAll False the master file is closed at once. The writes
                                ' below check gLogAll again before using it.
                                aLogAll.Close()
                            End If
                            For Each strLine In strLines                       ' fo every line in the message
                                strLine = strLine.Replace(vbTab, cTab)      ' replace the <TAB> characters
                                If strLine.Trim <> "" Then                  ' Write every non empty line
                                    aLog.WriteLine(strTag & strTimestamp & spSep & strErrorMessage & spSep & gWorkflowID.PadLeft(3, "0") & spSep & strLine)
                                    If gLogAll Then                             ' if gLogal (write every line into every file is true) write into "all" file
                                        aLogAll.WriteLine(strTag & strTimestamp & spSep & strErrorMessage & spSep & gWorkflowID.PadLeft(3, "0") & spSep & strLine)
                                    End If
                                End If
                                ' Counted outside the empty-line check, so a blank line still uses
                                ' up one suffix value.
                                gLogTime += 1                       ' add a new logtime for every line
                                strTimestamp = strLogString & spSep & gLogTime.ToString.PadLeft(2, "0")        ' and rebuild the timestamp for every line
                            Next                                    ' and continue with next line and do the same. until all file done
                        End Using                                       ' close, flush and dispose the file handles 
                    End Using                                           ' close, flush and dispose the file handles
                    '
                    ' 5) Write to the database if LOG2Database is enabled
                    '
                    If gLog2Database Then Log2Database(strMessage, mStatus, strLogString)

                End If
            End If


            '******************************************************
            ' Start tag two: Log Entry to WEBservice Monitor (RFC)
            '
            ' if enabled (monitor.warning or monitor.error) it depens on the call what of the next two ifs will be true
            If gMonitorWarning And (mStatus = LogMessageEnum.eWarning Or mStatus = LogMessageEnum.eSystemWarning) Then
                Log2WEB(strMessage, mStatus, strLogString)          ' write to webserver monitor
            ElseIf gMonitorError And (mStatus = LogMessageEnum.eError Or mStatus = LogMessageEnum.eSystemError) Then
                Log2WEB(strMessage, mStatus, strLogString)          ' write to webserver monitor
            End If
            '
            ' End Log Entry to WEBserver Monitor
            '******************************************************

            '********************************************************
            '
            ' Log Entry to WEBserver Monitor for Automated Change Request
            '
            If bTriggerACR Then
                ' Called last, after the files and the monitor have the message.
                TriggerACR(sACRMessage)
            End If
            '
            ' END Log Entry to WEBserver Monitor for Automated Change Request
            '******************************************************

        Catch ex As Exception
            ' Failures go to the event log instead of back into LogMessage. strLocation names the
            ' stage that was reached.
            LogEvent("Failed logging to file (" & strLocation & " = " & gCommandName & "): " & ex.Message, EventLogEntryType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Save logging info to a database table. Database has to be opened already
    ''' </summary>
    ''' <param name="strMessage"></param>
    ''' <param name="mStatus"></param>
    ''' <param name="strTimestamp"></param>
    ''' <remarks></remarks>
    Private Sub Log2Database(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)

        Dim sLogMessageType As String               ' Holds the loglevel
        Dim sLogTime As Integer                     ' Holds the number of the new log entry

        Try
            '
            ' Check if errors only option is enabled.
            '
            If gLogErrors AndAlso (mStatus <> LogMessageEnum.eError) And (mStatus <> LogMessageEnum.eSystemError) Then Exit Sub
            '
            ' Check if database connection exists
            '
            If Not CBool(gDatabase(gDBlog.dbName).connect.IsOpen) Then
                ' Switched off before LogMessage is called. That call is a system error with
                ' bDoLog True and would come back here, so the flag must already be False to stop
                ' the loop.
                gLog2Database = False
                LogMessage("Cannot connect to LOG database. Logging to database permanently switched off", LogMessageEnum.eSystemError, True, False)
                Exit Sub
            End If

            sLogMessageType = ""                    'Holds the message type
            Select Case mStatus
                Case LogMessageEnum.eDebug
                    sLogMessageType = "Debug"
                Case LogMessageEnum.eError
                    sLogMessageType = "Error"
                Case LogMessageEnum.eNormal
                    sLogMessageType = "Normal"
                Case LogMessageEnum.eWarning
                    sLogMessageType = "Warning"
                Case LogMessageEnum.eSystemError
                    sLogMessageType = "SystemError"
                Case LogMessageEnum.eSystemNormal
                    sLogMessageType = "SystemNormal"
                Case LogMessageEnum.eSystemWarning
                    sLogMessageType = "SystemWarning"
            End Select

            '
            ' Obtain the number of the new log entry
            '
            sLogTime = 1
            ' The workflowid column holds a running entry number, not gWorkflowID. Example: 41
            ' rows with workflowid above 0 give 42. If the query fails or returns no row, 1 is
            ' used.
            If gDatabase(gDBlog.dbName).connect.ExecuteQuery("SELECT COUNT(1) AS logcount FROM " & gLogTable & " WHERE workflowid > 0") Then
                If gDatabase(gDBlog.dbName).connect.Result.DataSet.Tables(0).Rows.Count > 0 Then
                    sLogTime = CInt(gDatabase(gDBlog.dbName).connect.Result.DataSet.Tables(0).Rows.Item(0).Item("logcount") + 1)
                End If
            End If

            '
            ' Build the insert statement
            ' 
            If Not gDatabase(gDBlog.dbName).connect.ExecuteNonQuery("INSERT INTO " & gLogTable & " (workflowid, timestamp, type, message) VALUES (" & sLogTime.ToString & ",'" & strTimestamp & "','" & sLogMessageType & "','" & Replace(strMessage, "'", "''") & "')") Then
                ' Cleared before logging for the same reason as above. Otherwise the two
                ' LogMessage calls would each try the database again.
                gLog2Database = False
                LogMessage("Failed to write to LOG database: " & gDatabase(gDBlog.dbName).connect.dbError, LogMessageEnum.eSystemError, True, False)
                LogMessage("Logging to database permanently switched off", LogMessageEnum.eSystemError, True, False)
                Exit Sub
            End If

        Catch ex As Exception
            ' Cleared first here too, so the error messages below cannot come back into this sub.
            gLog2Database = False
            LogMessage("Failed to write to LOG database (disabled): " & ex.Message, LogMessageEnum.eSystemError, True, False)
            LogMessage("Logging to database permanently switched off", LogMessageEnum.eSystemError, True, False)

        End Try

    End Sub
    ''' <summary>
    ''' Save logging (if enabled) to the WEBservice
    ''' </summary>
    ''' <param name="strMessage"></param>
    ''' <param name="mStatus"></param>
    ''' <param name="strTimestamp"></param>
    ''' <remarks></remarks>
    Private Sub Log2WEB(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal strTimestamp As String)
        Try
            ' When the connection is closed, nothing is written and nothing is reported.
            If gDatabase(gDBlog.dbName).connect.IsOpen Then
                '
                ' Create the log entry
                '
                If Not CBool(gDatabase(gDBlog.dbName).connect.ExecuteNonQuery("INSERT INTO t_log ( id_log, SERVERNAME, TIMESTAMP, INSTANCE, CUSTOMER, WORKFLOWNAME, WORKFLOWID, TYPE, LOG ) " & _
                                                                                         "VALUES (seq_log.nextval ,'" & System.Environment.MachineName & "','" & strTimestamp & "','" & gInstance & "','" & Replace(gTitle, " ", "_") & "','" & Replace(gWorkflowName, " ", "_") & "','" & gWorkflowID.PadLeft(4, "0") & "','" & mStatus & "','" & Replace(strMessage, "'", "") & "') ")) Then
                    ' Errors here go to the event log, not LogMessage, so a monitor failure cannot
                    ' call the monitor again.
                    LogEvent("Failed to write to LOG monitor: " & gDatabase(gDBlog.dbName).connect.dbError, EventLogEntryType.Error)
                End If
            End If
        Catch ex As Exception
            LogEvent("Failed to write to LOG database. """ & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Log database Open
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub OpenLogDatabase()

        Dim sMessage As String                  ' Holds the EXCEPTION message

        sMessage = "Unknown error"
        Try
            '
            ' Add the current workflow instance at the end of the logtable to make it unique for every instance
            '
            OpenDatabase(gDBlog)
            If gLog2Database Then           ' Append the instance if it is switched on. otherwise exit
                If Not CBool(gDatabase(gDBlog.dbName).connect.IsOpen) Then
                    sMessage = gDatabase(gDBlog.dbName).connect.dbError
                    GoTo LogError
                End If
                ' The instance is appended only if the table name does not already end with it, so
                ' opening again does not add it twice. Example: "log" with instance "03" becomes
                ' "LOG03". With an empty instance, Right returns "" and the name is left as it is.
                If Right(gLogTable, gInstance.Length) <> gInstance Then gLogTable = (gLogTable & gInstance).ToUpper    'Make the logtable instance depending
            End If
        Catch ex As Exception
            sMessage = ex.Message                               ' Get the exception message
            GoTo LogError
        End Try
        Exit Sub

LogError:
        ' Clearing the flag before LogMessage keeps this failure message from trying the log
        ' database that just failed.
        gLog2Database = False                                   ' Set the database logging to OFF to avoid deadlocking
        LogMessage("Cannot open logging database: " & sMessage, LogMessageEnum.eSystemError, True, False)
    End Sub

#End Region '------------------------------------------------------------------------

#Region "Database code"
    ''' <summary>
    ''' Open a presetted database
    ''' </summary>
    ''' <param name="lDatabase">contains an initialized dbpreset-de</param>
    ''' <remarks></remarks>
    Private Sub OpenDatabase(ByVal lDatabase As clsDBpreset)
        Const sSUB As String = "OpenDatabase"                   ' Holds subroutine name (for logging)
        Dim sHandle As String                                   ' Holds driver specific connection string
        Dim gDatabaseItem As clsDatabase

        Try
            gDatabaseItem = New clsDatabase
            gDatabaseItem.dbCON = Nothing

            With gDatabaseItem
                .dbDriver = lDatabase.dbDriver
                .strHandle = lDatabase.dbName
                .strDescription = lDatabase.dbDescription
                .intConnectionTimeout = lDatabase.dbConnectionTimeout
                .intQueryTimeout = lDatabase.dbQueryTimeout
            End With
            ' Stored under dbName, the key that the lookups above and dbClose use.
            gDatabase.Add(gDatabaseItem, lDatabase.dbName)
            gDatabaseError = ""
            sHandle = ""
            Select Case lDatabase.dbDriver                       ' Open database for appropriate databasetype
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbMYSQL
                    sHandle = "Database=&DBNAME&;Data Source=&HOST&;User Id=&USER&;Password=&PASS&;"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOracle
                    sHandle = "Data Source=&HOST&;Persist Security Info=True;User Id=&USER&;Password=&PASS&;"   'Faster...otherwise not
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOracleODP
                    sHandle = "Data Source=&HOST&;Persist Security Info=True;User Id=&USER&;Password=&PASS&;"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbmsOracle
                    sHandle = "Database=&DBNAME&;Data Source=&HOST&;User Id=&USER&;Password=&PASS&"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOdbc
                    sHandle = "DSN=&DBNAME&;UID=&USER&;PWD=&PASS&"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbOLEDB
                    sHandle = "Provider=&DBNAME&;Data Source=&HOST&;User Id=&USER&;Password=&PASS&;"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbSQLserver
                    sHandle = "Data Source=&HOST&;Initial Catalog=&DBNAME&;Persist Security Info=True;User ID=&USER&;Password=&PASS&"
                Case modDatabaseObjectsPlugins.DatabaseDriver.dbAccess
                    sHandle = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=&HOST%;jet oledb:database password=&PASS&"
            End Select
            ' Success returns here. Every other path falls through to the failure handling below.
            If PresetOpenDatabase(lDatabase, gDatabase(lDatabase.dbName)) Then               ' opening the database 
                Exit Sub
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
        End Try

        ' Reached only when PresetOpenDatabase did not report success or an exception was caught.
        ' The flag is cleared before LogMessage so this message does not go to the database.
        gLog2Database = False
        LogMessage("Failed to open database: " & gDatabaseError, LogMessageEnum.eSystemError, True, False)
        dbClose(gDBlog.dbName)

    End Sub

    ''' <summary>
    ''' Close the logging database
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub CloseLogDatabase()
        ' Errors on close are ignored.
        Try
            dbClose(gDBlog.dbName)
        Catch ex As Exception
        End Try
    End Sub


#End Region '------------------------------------------------------------------------

#Region "Variable code"

    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)


    End Sub

    ''' <summary>
    ''' Save data to varname, varalue array
    ''' </summary>
    ''' <param name="strVarName">Variable name</param>
    ''' <param name="strVarData">Variable data</param>
    ''' <remarks></remarks>
    Friend Sub Save2Variable(ByVal strVarName As String, ByVal strVarData As String)
        '
        ' Expand the initial dimensions of this array
        '
        Try
            ' gUserVarName and gUserVarData must already be dimensioned. On Nothing, Length
            ' throws, the exception is swallowed and the value is dropped.
            ReDim Preserve gUserVarName(gUserVarName.Length)
            ReDim Preserve gUserVarData(gUserVarData.Length)
            gUserVarName(gUserVarName.Length - 1) = strVarName
            gUserVarData(gUserVarData.Length - 1) = strVarData
        Catch ex As Exception
        End Try

    End Sub

#End Region '------------------------------------------------------------------------
#Region "Automated Change Request"

    ''' <summary>
    ''' Trigger the Automated Change Request pugin
    ''' </summary>
    ''' <param name="strTriggerString"></param>
    ''' <remarks></remarks>
    Private Sub TriggerACR(ByVal strTriggerString As String)

        Try

            '
            ' Start the ACR (hidden)
            '  
            LogEvent("ACR Triggered: " & strTriggerString, EventLogEntryType.Warning)

            ' Shell does not wait, so logging goes on while the helper runs. The service name and
            ' the instance are joined with no separator into one argument.
            Shell(Application.StartupPath & "\pluginStarter.exe FSTPNACR " & gInfo.ServiceName & gInstance, AppWinStyle.Hide)
        Catch ex As Exception
            LogEvent("Failed to trigger automated change request: " & ex.Message, EventLogEntryType.Error)
        End Try

    End Sub



#End Region

End Module
