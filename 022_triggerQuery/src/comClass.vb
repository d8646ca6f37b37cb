' Exposes a query trigger to a COM host and keeps nearly all of its state in shared module globals
' (the g-prefixed names), not in instance fields. The host writes its settings through write-only
' properties and setter methods, each of which copies values into those globals. SetupInit creates
' the preset collection and the trigger images. Properties shows the setup dialog over delimited
' command data held in gData, and SetupData reads it back. Execute clears the per-run error and
' log state, hands the command data to modQuery.TriggerQuery and always closes the log database
' afterwards.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports ComponentFactory.Krypton.Toolkit
Imports QueryADataset

''' <summary>
''' ComClass publishes the public members of this class through a COM class interface and an events
''' interface, using the three GUID constants below.
''' </summary>
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "e5c71a64-1cd1-49e3-bcc6-5811b355a823"
    Public Const InterfaceId As String = "c52bf629-7a61-49b5-af67-099ad104b500"
    Public Const EventsId As String = "8a984760-1256-4cd2-acac-60ed71cfde14"
#End Region

#Region "Public Methodes"
    ''' <summary>
    ''' The log database is opened only when database logging, warning monitoring or error
    ''' monitoring is switched on, so those properties must be set before this call for it to have
    ''' any effect.
    ''' </summary>
    Public Sub OpenLogDatabase()
        If gLog2Database = True Or gMonitorWarning = True Or gMonitorError = True Then
            Call modCommon.OpenLogDatabase()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Author and info strings are fixed in the constructor and exposed read-only through Author
    ''' and Info.
    ''' </summary>
    Private lAuthor As String
    Private lInfo As String
    ''' <summary>
    ''' Both image lists stay empty until SetupInit adds one image to each under the key
    ''' gTriggerName.
    ''' </summary>
    Private lImageSmall As ImageList
    Private lImageLarge As ImageList
    ''' <summary>
    ''' Reset to False by each Properties call and set to True when the setup dialog ends with
    ''' anything other than OK.
    ''' </summary>
    Private lSetupCanceled As Boolean

    ''' <summary>
    ''' gTriggerName ("Query") is both the value returned by Name and the key under which SetupInit
    ''' stores the images. The license check runs once, here, and its result is what Registered
    ''' returns.
    ''' </summary>
    Public Sub New()
        gInfo = New ProductInfo
        gTriggerName = "Query"
        Dim objDongle As New DongleCode
        gRegistered = objDongle.CheckLicense
        lAuthor = "Example Vendor Ltd"
        lInfo = "Query Trigger:native"
        lImageSmall = New ImageList
        lImageLarge = New ImageList
    End Sub

#Region "Public Properties"
    Public WriteOnly Property Title() As String
        Set(ByVal value As String)
            gTitle = value
        End Set
    End Property
    Public WriteOnly Property MonitorWarning() As Boolean
        Set(ByVal value As Boolean)
            gMonitorWarning = value
        End Set
    End Property
    Public WriteOnly Property MonitorError() As Boolean
        Set(ByVal value As Boolean)
            gMonitorError = value
        End Set
    End Property
    Public WriteOnly Property LogErrors() As Boolean
        Set(ByVal value As Boolean)
            gLogErrors = value
        End Set
    End Property

    Public WriteOnly Property LogTable() As String
        Set(ByVal value As String)
            gLogTable = value
        End Set
    End Property
    Public WriteOnly Property Log2Database() As Boolean
        Set(ByVal value As Boolean)
            gLog2Database = value
        End Set
    End Property
    'configuratio string for database access used for error logging in db tables
    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal value As String)
            ' The string is split into exactly indexed fields. Field 0 is the connection timeout,
            ' 1 the database, 2 the driver and 13 use-logon-identity. This order differs from the
            ' preset format used by SetPresetDatabases. With fewer than 14 fields an
            ' IndexOutOfRangeException escapes, because this setter has no Try block.
            Dim lList() As String
            lList = Split(value, gsDelimiter, -1, CompareMethod.Text)
            With gDBlog
                .dbConnectionTimeout = lList(0)
                .dbDB = lList(1)
                ' Enum.Parse is case-sensitive here and also accepts a numeric string. An unknown
                ' driver name throws ArgumentException to the caller. SetPresetDatabases handles
                ' this differently: there an unknown name is silently left unmatched.
                .dbDriver = CType(System.Enum.Parse(GetType(DatabaseDriver), lList(2)), DatabaseDriver)
                .dbDSN = lList(3)
                .dbMDB = lList(4)
                .dbName = lList(5)
                .dbPersistSecurityInfo = lList(6)
                .dbPWD = lList(7)
                .dbQueryTimeout = lList(8)
                .dbServer = lList(9)
                .dbTrustedConnection = lList(10)
                .dbType = lList(11)
                .dbUID = lList(12)
                .dbUseLogonIdentity = lList(13)
            End With
        End Set
    End Property
    ''' <summary>
    ''' list of preset database connections used for tables database setup
    ''' is just a list of databases which can be used for operations
    ''' delimited string format: name|desc|drivername|connection-timeout|query-timeout|server|dsn|uid|pwd|db|mdb|use-logon-identity|persist-security-info
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetPresetDatabases(ByVal lDBpreset As String)
        Dim lList() As String
        Dim lDriverName As String
        Dim lPreset As clsDBpreset

        Try
            ' Each call parses one preset and appends it. Nothing checks for duplicates, so
            ' passing the same string twice adds two presets.
            lList = Split(lDBpreset, gsDelimiter, -1, CompareMethod.Text)
            lPreset = New clsDBpreset
            lPreset.dbName = lList(0)
            lPreset.dbDescription = lList(1)
            lDriverName = lList(2)
            ' Only an exact match with one of the ten enum member names sets the driver. Any other
            ' name leaves dbDriver at whatever default clsDBpreset gives it, and no error is
            ' raised.
            Select Case lDriverName
                Case DatabaseDriver.dbOdbc.ToString
                    lPreset.dbDriver = DatabaseDriver.dbOdbc
                Case DatabaseDriver.dbOLEDB.ToString
                    lPreset.dbDriver = DatabaseDriver.dbOLEDB
                Case DatabaseDriver.dbSQLserver.ToString
                    lPreset.dbDriver = DatabaseDriver.dbSQLserver
                Case DatabaseDriver.dbMYSQL.ToString
                    lPreset.dbDriver = DatabaseDriver.dbMYSQL
                Case DatabaseDriver.dbOracle.ToString
                    lPreset.dbDriver = DatabaseDriver.dbOracle
                Case DatabaseDriver.dbOracleODP.ToString
                    lPreset.dbDriver = DatabaseDriver.dbOracleODP
                Case DatabaseDriver.dbmsOracle.ToString
                    lPreset.dbDriver = DatabaseDriver.dbmsOracle
                Case DatabaseDriver.dbAccess.ToString
                    lPreset.dbDriver = DatabaseDriver.dbAccess
                Case DatabaseDriver.dbText.ToString
                    lPreset.dbDriver = DatabaseDriver.dbText
                Case DatabaseDriver.dbXML.ToString
                    lPreset.dbDriver = DatabaseDriver.dbXML
            End Select
            ' If the string has fewer than 13 fields, the first missing index throws, and the
            ' catch logs it before the preset is added.
            lPreset.dbConnectionTimeout = lList(3)
            lPreset.dbQueryTimeout = lList(4)
            lPreset.dbServer = lList(5)
            lPreset.dbDSN = lList(6)
            lPreset.dbUID = lList(7)
            lPreset.dbPWD = lList(8)
            lPreset.dbDB = lList(9)
            lPreset.dbMDB = lList(10)
            lPreset.dbUseLogonIdentity = lList(11)
            lPreset.dbPersistSecurityInfo = lList(12)
            ' This adds to the collection created by SetupInit, so calling SetupInit again
            ' discards every preset added so far.
            gDatabasePresets.Add(lPreset)
            Exit Sub
        Catch ex As Exception
            ' Exceptions whose message is blank are swallowed without logging. The same guard
            ' appears in the other catch blocks of this class.
            If ex.Message.Trim <> "" Then
                LogMessage("Error @ SetPresetDatabases: " & ex.Message, LogMessageEnum.eError, True)
            End If
        End Try

    End Sub
    Public ReadOnly Property Registered() As Boolean
        Get
            Return gRegistered
        End Get
    End Property

    Public ReadOnly Property TriggerImageSmall() As System.Drawing.Image
        Get
            ' The image is looked up by the trigger name key. Before SetupInit has added it, the
            ' key is absent and the ImageList collection returns Nothing.
            Return lImageSmall.Images.Item(gTriggerName)
        End Get
    End Property
    Public ReadOnly Property TriggerImageLarge() As System.Drawing.Image
        Get
            Return lImageLarge.Images.Item(gTriggerName)
        End Get
    End Property
    Public ReadOnly Property Info() As String
        Get
            Return lInfo
        End Get
    End Property
    Public ReadOnly Property Author() As String
        Get
            Return lAuthor
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Return gTriggerName
        End Get
    End Property
    ''' <summary>
    ''' The host's context menu is stored in gCMmain; this class keeps no reference to it.
    ''' </summary>
    Public WriteOnly Property Popup() As ContextMenuStrip
        Set(ByVal value As ContextMenuStrip)

            gCMmain = value

        End Set
    End Property

    Public ReadOnly Property Version() As String
        Get
            ' Reports the version of this assembly, not the version of the host calling it.
            Return Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property
#End Region

#Region "Public"
    ''' <summary>
    ''' Execute clears this value at the start of every run, so it only describes the most recent
    ''' Execute.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Execute resets this to 0 at the start of each run.
    ''' </summary>
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal value As String)
            gLastLogString = value
        End Set
    End Property
    ''' <summary>
    ''' extended logging fields, temporal field for TS log entry
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LastLogtime() As Integer
        Get
            ' Execute resets this to 0 and LastLogString to an empty string at the start of each
            ' run. The host can also overwrite both through the setters.
            Return gLogTime
        End Get
        Set(ByVal value As Integer)
            gLogTime = value
        End Set
    End Property
    ''' <summary>
    ''' flag to indicate that all messages are logged regardless the tirgger return value
    ''' this is useful for debugging when all message must be logged.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal value As Boolean)
            gLogAll = value
        End Set
    End Property
    ''' <summary>
    ''' activates/deactivates logging related to this trigger/action
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property EnableLogging() As Boolean
        Set(ByVal value As Boolean)
            gEnableLogging = value
        End Set
    End Property
    Public WriteOnly Property LogDirectory() As String
        Set(ByVal value As String)
            gLogDir = value
        End Set
    End Property
    Public WriteOnly Property AutoLog() As Boolean
        Set(ByVal value As Boolean)
            gAutoLog = value
        End Set
    End Property
    ''' <summary>
    ''' sets the workflow Id for logging purposes
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property WorkflowID() As String
        Set(ByVal value As String)
            gWorkflowID = value
        End Set
    End Property
    ''' <summary>
    ''' True if setup has been left by clicking cancel
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property
    ''' <summary>
    ''' Workflowname (txml filename)
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property WorkflowName() As String
        Set(ByVal value As String)
            gWorkflowName = value
        End Set
    End Property
    ''' <summary>
    ''' instanceID of instance
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property Instance() As String
        Set(ByVal value As String)
            gInstance = value
        End Set
    End Property
    ''' <summary>
    ''' activates additional mode ACR which is using a list provided in SetACR property to check for variables within a query
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property ACR() As Boolean
        Set(ByVal value As Boolean)
            gACR = value
        End Set
    End Property
    ''' <summary>
    ''' can be used to provide a list of variables if ACR property is set to TRUE
    ''' list format: var1|description;var2|desc...
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetACRlist(ByVal strVarlist As String)
        ' gACRlist is replaced by a new empty collection before parsing. Any earlier list is
        ' therefore gone, even when the new string is empty or parsing fails.
        Dim lVarlist() As String
        Dim lStr() As String
        Dim lTmplist As String
        Try
            gACRlist = New Collection
            If strVarlist <> "" Then
                lVarlist = Split(strVarlist, gsDelimiter, -1, CompareMethod.Text)
                For Each lTmplist In lVarlist
                    If lTmplist <> "" Then
                        ' Each non-empty entry must contain gsPairDelimiter: the part before it
                        ' becomes varTrigger and the part after it becomes varDescription. Empty
                        ' entries, such as those left by a trailing delimiter, are skipped.
                        lStr = Split(lTmplist, gsPairDelimiter, -1, CompareMethod.Text)
                        Dim lTrigger As New clsTrigger
                        ' An entry without a pair delimiter splits into one element, so lStr(1)
                        ' throws and the loop stops. Entries added before it remain in gACRlist.
                        lTrigger.varTrigger = lStr(0)
                        lTrigger.varDescription = lStr(1)
                        gACRlist.Add(lTrigger)
                    End If
                Next lTmplist
            End If
        Catch ex As Exception
            If ex.Message.Trim = "" Then
            Else
                Call LogMessage("Error @ ACRlist writhing: " & ex.Message, LogMessageEnum.eError, True)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' defines the DSN database connections to be checked as connection source for triggerQuery
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property DSNlist() As String
        Set(ByVal value As String)
            gDSNlist = value
        End Set
    End Property
    Public WriteOnly Property RemoteServer() As String
        Set(ByVal value As String)
            ' Unlike the other settings, the remote server name goes straight into a field of
            ' frmMain instead of a module global.
            frmMain.lRemoteServer = value
        End Set
    End Property
    Public WriteOnly Property RemoteConnected() As Boolean
        Set(ByVal value As Boolean)
            gRemoteConnected = value
        End Set
    End Property
    ''' <summary>
    ''' usually errors which do not change anything are ignored - like update queries which do not update any record. By setting this option to TRUE all errors are collected and can be reviewed
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal value As Boolean)
            gCollectErrors = value
        End Set
    End Property
    ''' <summary>
    ''' read only list includng errors. each item is delimited by gsDelimiter
    ''' the last error message is also available as individual property (.ErrorMessage)
    ''' The list is only filled if property CollectErrors is set to TRUE 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ErrorList() As String
        Get
            ' gErrorList is recreated by every Execute, so the list covers only the latest run. If
            ' it has never been created, the For Each throws and the catch returns an empty
            ' string.
            Try
                Dim lretList As String = ""
                ' Each error adds six fields separated by gsDelimiter and ends with gsRecordDelimiter.
                ' An empty collection yields "".
                For Each lerror As clsErrorList In gErrorList
                    lretList = lretList & lerror.Command & gsDelimiter & "ID=" & lerror.ErrorID & gsDelimiter & _
                    "Message=" & lerror.ErrorMessage & gsDelimiter & _
                    "Logfile=" & lerror.Logfile & gsDelimiter & _
                    "Timestamp=" & lerror.Timestamp & gsDelimiter & _
                    "WorkflowName=" & lerror.WorkflowName & gsRecordDelimiter
                Next lerror
                Return lretList
            Catch ex As Exception
                If ex.Message.Trim <> "" Then
                    Call LogMessage("Error @ ErrorList read: " & ex.Message, LogMessageEnum.eError, True)
                End If
                Return ""
            End Try
        End Get
    End Property
    Public ReadOnly Property SetupData() As String
        Get
            Dim lStr As String
            Dim strOut As String
            Dim lStrItem As String
            Try
                strOut = ""
                ' After Properties, gData always has MAXDATA + 1 elements. Slots that were never
                ' filled are Nothing, which concatenates as an empty string, so empty fields still
                ' produce their delimiters.
                For Each lStrItem In gData
                    strOut = strOut & lStrItem & gsDelimiter
                Next lStrItem
                If strOut <> "" Then
                    ' Takes three characters off the end of the joined string, which is the only
                    ' thing separating the result from a plain join of every item with gsDelimiter
                    ' after it.
                    strOut = strOut.Substring(0, strOut.Length - 3)
                End If
                lStr = strOut
            Catch ex As Exception
                If ex.Message.Trim <> "" Then
                    Call LogMessage("Error @ SetupData: " & ex.Message, LogMessageEnum.eError, True)
                End If
                lStr = ""
            End Try
            Return lStr
        End Get
    End Property
#End Region

    Public Sub SetupInit()
        Try
            ' A fresh collection is created on every call, which discards any presets added by
            ' earlier SetPresetDatabases calls.
            gDatabasePresets = New Collection
            lImageSmall.ImageSize = New System.Drawing.Size(16, 16)
            lImageSmall.ColorDepth = ColorDepth.Depth32Bit
            ' The small image is 16 by 16 and the large one 48 by 48, both 32-bit, and both are
            ' keyed by gTriggerName so the two TriggerImage properties can find them.
            lImageSmall.Images.Add(gTriggerName, My.Resources.trigger_query_16xp)
            lImageLarge.ImageSize = New System.Drawing.Size(48, 48)
            lImageLarge.ColorDepth = ColorDepth.Depth32Bit
            lImageLarge.Images.Add(gTriggerName, My.Resources.trigger_query_48)
            Exit Sub
        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Error Setup Init: " & ex.Message, LogMessageEnum.eError, True)
            End If
            Exit Sub
        End Try
    End Sub

    Public Sub Properties(ByVal CommandData As String)
        Dim lNewForm As KryptonForm = Nothing
        Try


            ' For example, CommandData holding two fields splits into gData(0) and gData(1). ReDim
            ' Preserve then extends the array to indices 0 through MAXDATA and leaves the rest as
            ' Nothing. Input with more than MAXDATA + 1 fields is truncated, and an empty string
            ' gives an array made up entirely of Nothing.
            If CommandData = "" Then
                ReDim gData(MAXDATA)
            Else
                gData = Split(CommandData, gsDelimiter)
                ReDim Preserve gData(MAXDATA)
            End If

            lSetupCanceled = False
            ' bInteractive is True only on this dialog path; Execute sets it back to False.
            bInteractive = True

            lNewForm = New frmTriggerSetup()

            ' Closing the dialog any way other than OK, including the window close button, counts
            ' as canceled for SetupCanceled.
            If lNewForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                lSetupCanceled = True
            End If

            Exit Sub
        Catch ex As Exception
            ' Unlike the other members of this class, setup errors are shown to the user in a
            ' message box rather than passed to LogMessage.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' The form is disposed whether the dialog completed or an exception occurred.
            If lNewForm IsNot Nothing Then lNewForm.Dispose()
        End Try
    End Sub


    
    Public Function Execute(ByVal CommandData() As String) As Boolean
        Try
            ' All per-run error and log state is cleared first, so ErrorList, ErrorMessage,
            ' ErrorCounter, LastLogString and LastLogtime reflect only this call.
            gErrorList = New Collection
            bInteractive = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0

            ' The trigger's result is whatever modQuery.TriggerQuery returns. Any exception it
            ' throws is logged, and Execute then reports False.
            Execute = modQuery.TriggerQuery(CommandData)
            Exit Function
        Catch ex As Exception
            Call LogMessage("Error @ comClass.Execute: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        Finally
            ' CloseLogDatabase runs after every Execute, whether the query returned True or False
            ' or threw.
            Call CloseLogDatabase()
        End Try
    End Function


End Class
