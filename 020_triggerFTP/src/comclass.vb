' Exposes an FTP trigger plug-in to COM clients. The caller writes configuration into shared
' module-level globals through write-only properties and reads status back through read-only ones:
' errors, images, setup data and license state. A few methods drive the work. Construction comes
' first, then SetupInit creates the preset and error collections and loads the images, and
' optional SetPresetDatabases and SetACRlist calls add data. After that, Properties runs the
' interactive setup dialog, or Execute runs the FTP trigger unattended. The logging flags must be
' set before OpenLogDatabase, because it only opens the database when one of them is on, and
' Execute closes that database when it finishes.
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit

<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no  longer be able to access the class.
    Public Const ClassId As String = "13ce0924-4715-4ca7-89c3-cc6a81167527"
    Public Const InterfaceId As String = "146598f8-3f9a-4442-b0ff-fbf63cf52767"
    Public Const EventsId As String = "7dcee788-7413-43ca-90be-f4689a29346f"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.

#Region "Trigger Plugin"
    ' below are the public memebers used to implement the plug-in

    Private lAuthor As String
    Private lInfo As String
    ''' <summary>
    ''' Keyed by gTriggerName and empty until SetupInit adds the 16x16 image, so TriggerImageSmall
    ''' depends on SetupInit having run.
    ''' </summary>
    Private lImageSmall As ImageList
    Private lImageLarge As ImageList
    ''' <summary>
    ''' Set by Properties: False when the dialog returns OK, True for any other dialog result.
    ''' </summary>
    Private lSetupCanceled As Boolean

    Public Sub New()
        ' Sets the trigger name, which also serves as the image key in both image lists.
        gInfo = New ProductInfo
        gTriggerName = "FTP"
        Dim objDongle As New DongleCode
        ' The license result is taken once at construction and is later reported unchanged by
        ' Registered.
        gRegistered = objDongle.CheckLicense
        lAuthor = "Example Vendor Ltd"
        lInfo = "FTP Trigger:native"
        lImageSmall = New ImageList
        lImageLarge = New ImageList
    End Sub

#Region "Common Properties"

#Region "Database properties (common)"
    ' properties used for the common database connection,
    ' must be implemented!

    ''' <summary>
    ''' Open connection to logging database
    ''' </summary>
    Public Sub OpenLogDatabase()
        ' Opens the log database only when database logging, warning monitoring or error
        ' monitoring is on. Log2Database, MonitorWarning and MonitorError must therefore be set
        ' before this call. Execute closes the database in its Finally block.
        If gLog2Database Or gMonitorWarning Or gMonitorError Then _
            modCommon.OpenLogDatabase()
    End Sub

    ''' <summary>
    ''' Set the trigger (iceBlocks) title; used for database logging
    ''' </summary>
    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            gTitle = Value
        End Set
    End Property


    ''' <summary>
    ''' monitor warning count
    ''' </summary>
    Public WriteOnly Property MonitorWarning() As Boolean
        Set(ByVal Value As Boolean)
            gMonitorWarning = Value
        End Set
    End Property

    ''' <summary>
    ''' monitor error count
    ''' </summary>
    Public WriteOnly Property MonitorError() As Boolean
        Set(ByVal Value As Boolean)
            gMonitorError = Value
        End Set
    End Property

    ''' <summary>
    ''' if monitor error or warning count, also log to our database
    ''' </summary>
    Public WriteOnly Property LogErrors() As Boolean
        Set(ByVal Value As Boolean)
            gLogErrors = Value
        End Set
    End Property

    ''' <summary>
    ''' log table defined in our database
    ''' </summary>
    Public WriteOnly Property LogTable() As String
        Set(ByVal Value As String)
            gLogTable = Value
        End Set
    End Property

    ''' <summary>
    ''' Log errors, warnings or runtime information
    ''' to database
    ''' </summary>
    Public WriteOnly Property Log2Database() As Boolean
        Set(ByVal Value As Boolean)
            gLog2Database = Value
        End Set
    End Property

    ''' <summary>config string for logging database connection</summary>
    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal Value As String)
            Dim cfg() As String
            ' Expects at least fourteen delimited fields in fixed order: timeout, database,
            ' driver, DSN, MDB, name, persist flag, password, query timeout, server, trusted flag,
            ' type, user and logon-identity flag. There is no Try block here, so a short string
            ' raises IndexOutOfRangeException and an unconvertible number or Boolean raises a
            ' conversion error straight to the COM caller.
            cfg = Split(Value, StringConstants.Delimiter, -1, CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(cfg(0))
            gDBlog.dbDB = cfg(1)
            ' Enum.Parse without an ignoreCase argument needs the text to match an enum member
            ' name exactly, for example dbSQLserver.
            gDBlog.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), cfg(2)), DatabaseDriver)
            gDBlog.dbDSN = cfg(3)
            gDBlog.dbMDB = cfg(4)
            gDBlog.dbName = cfg(5)
            gDBlog.dbPersistSecurityInfo = CBool(cfg(6))
            gDBlog.dbPWD = cfg(7)
            gDBlog.dbQueryTimeout = CInt(cfg(8))
            gDBlog.dbServer = cfg(9)
            gDBlog.dbTrustedConnection = CBool(cfg(10))
            gDBlog.dbType = cfg(11)
            gDBlog.dbUID = cfg(12)
            gDBlog.dbUseLogonIdentity = CBool(cfg(13))
        End Set
    End Property

#End Region

#Region "Database presets"
    ' database connections are defined in OTD
    Public Sub SetPresetDatabases(ByVal lDBpreset As Object)
        Try
            ' Parses one preset of thirteen delimited fields: name, description, driver name,
            ' connection and query timeouts, server, DSN, user, password, database, MDB and two
            ' Boolean flags.
            Dim lDBpresetString As String() = _
                        Split(CStr(lDBpreset), StringConstants.Delimiter, -1, CompareMethod.Text)
            Dim dbPreset As clsDBpreset

            ' fill our databasepreset collection
            dbPreset = New clsDBpreset
            dbPreset.dbName = lDBpresetString(0)
            dbPreset.dbDescription = lDBpresetString(1)
            ' Compares the driver text with each enum name in turn. Text that matches none leaves
            ' dbDriver at whatever value a new clsDBpreset starts with, instead of failing.
            Select Case lDBpresetString(2)
                Case DatabaseDriver.dbOdbc.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbOdbc
                Case DatabaseDriver.dbSQLserver.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbSQLserver
                Case DatabaseDriver.dbOracle.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbOracle
                Case DatabaseDriver.dbOracleODP.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbOracleODP
                Case DatabaseDriver.dbmsOracle.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbmsOracle
                Case DatabaseDriver.dbAccess.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbAccess
                Case DatabaseDriver.dbMYSQL.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbMYSQL
                Case DatabaseDriver.dbOLEDB.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbOLEDB
                Case DatabaseDriver.dbXML.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbXML
                Case DatabaseDriver.dbText.ToString
                    dbPreset.dbDriver = DatabaseDriver.dbText
            End Select
            dbPreset.dbConnectionTimeout = CInt(lDBpresetString(3))
            dbPreset.dbQueryTimeout = CInt(lDBpresetString(4))
            dbPreset.dbServer = lDBpresetString(5)
            dbPreset.dbDSN = lDBpresetString(6)
            dbPreset.dbUID = lDBpresetString(7)
            dbPreset.dbPWD = lDBpresetString(8)
            dbPreset.dbDB = lDBpresetString(9)
            dbPreset.dbMDB = lDBpresetString(10)
            dbPreset.dbUseLogonIdentity = CBool(lDBpresetString(11))
            dbPreset.dbPersistSecurityInfo = CBool(lDBpresetString(12))
            ' Each call appends one preset with no duplicate check. SetupInit recreates
            ' gDatabasePresets, so presets added before SetupInit are lost. If any earlier field
            ' is missing or unconvertible, the exception skips this Add and the preset is not
            ' stored.
            gDatabasePresets.Add(dbPreset)
        Catch ex As Exception
            ' Exceptions are logged as errors rather than rethrown, so the COM caller sees no
            ' failure; blank messages are not logged.
            If (ex.Message.Trim <> "") Then LogMessage("SetPresetDatabases: " + ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub
#End Region

#End Region

    Public ReadOnly Property Registered() As Boolean
        Get
            Return gRegistered
        End Get
    End Property

    Public ReadOnly Property TriggerImageSmall() As System.Drawing.Image
        Get
            ' Looks up the image by the trigger-name key that SetupInit adds; before SetupInit the
            ' list holds no images.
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
            'Change this to the exact trigger name
            Return gTriggerName
        End Get
    End Property

    Public WriteOnly Property Popup() As System.Windows.Forms.ContextMenuStrip
        Set(ByVal Value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property

    Public ReadOnly Property Version() As String
        Get
            ' Reports the version of this plug-in assembly.
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property

    Public ReadOnly Property ErrorCounter() As Integer
        Get
            ' Execute zeroes this before each run, so the value reflects only the latest run.
            Return gErrorCounter
        End Get
    End Property


    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property

    ''' <summary>
    ''' Execute resets this to 0 and LastLogString to empty at the start of every run.
    ''' </summary>
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property

    'Logging and monitoring
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
    End Property

    Public WriteOnly Property EnableLogging() As Boolean
        Set(ByVal Value As Boolean)
            gEnableLogging = Value
        End Set
    End Property

    Public WriteOnly Property LogDirectory() As String
        Set(ByVal Value As String)
            gLogDir = Value
        End Set
    End Property

    Public WriteOnly Property AutoLog() As Boolean
        Set(ByVal Value As Boolean)
            gAutoLog = Value
        End Set
    End Property

    Public WriteOnly Property WorkflowID() As String
        Set(ByVal Value As String)
            gWorkflowID = Value
        End Set
    End Property

    'Properties dialog
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property

    Public WriteOnly Property WorkflowName() As String
        Set(ByVal Value As String)
            gWorkflowName = Value
        End Set
    End Property

    Public WriteOnly Property Instance() As String
        Set(ByVal Value As String)
            gInstance = Value
        End Set
    End Property

    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property

    Public Sub SetACRlist(ByVal strVarlist As String)
        Try
            Dim strarList() As String
            Dim strarEntry() As String
            Dim strVarEntry As clsTrigger
            Dim strVarLine As String
            Dim intCount As Integer

            ' The list is rebuilt on each call, so an empty input leaves an empty collection and
            ' earlier entries are discarded.
            gACRlist = New Collection
            If strVarlist <> "" Then
                strarList = Split(strVarlist, StringConstants.Delimiter)
                For intCount = 0 To strarList.Length - 1
                    strVarLine = strarList(intCount)
                    If strVarLine <> "" Then
                        ' Splits each record into at most ten parts on the pair delimiter and
                        ' keeps only the first two, as trigger and description. A record without a
                        ' pair delimiter has no element 1, so the exception ends the loop and only
                        ' entries added before it remain. For example, records A-pair-first and
                        ' B-pair-second joined by the delimiter give two clsTrigger entries.
                        strarEntry = Split(strVarLine, StringConstants.PairDelimiter, 10)
                        strVarEntry = New clsTrigger
                        strVarEntry.varTrigger = strarEntry(0)
                        strVarEntry.varDescription = strarEntry(1)
                        gACRlist.Add(strVarEntry)
                    End If
                Next
            End If
        Catch ex As Exception
            If (ex.Message.Trim <> "") Then LogMessage("SetACRlist: " + ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property

    Public ReadOnly Property ErrorList() As String
        Get
            Try
                Dim objError As clsErrorList
                Dim lOutput As String = ""

                ' Serialises each error as six delimited fields followed by RecordDelimiter, so
                ' three errors produce three terminated records and an empty list returns an empty
                ' string.
                For Each objError In gErrorList
                    lOutput = lOutput & objError.Command & StringConstants.Delimiter & _
                        objError.ErrorID & StringConstants.Delimiter & _
                        objError.ErrorMessage & StringConstants.Delimiter & _
                        objError.Logfile & StringConstants.Delimiter & _
                        objError.Timestamp & StringConstants.Delimiter & _
                        objError.WorkflowName & StringConstants.RecordDelimiter
                Next

                Return lOutput
            Catch ex As Exception
                If (ex.Message.Trim <> "") Then LogMessage("ErrorList: " + ex.Message, LogMessageEnum.eError, True)
                Return ""
            End Try
        End Get
    End Property

    Public ReadOnly Property SetupData() As String
        Get
            Try
                Dim strSetupdata As String = ""
                Dim strarSetupData() As String

                ' Joins the setup fields held in gData with the delimiter, which reverses the
                ' Split in Properties; elements left unset by ReDim contribute empty text.
                strarSetupData = gData
                For intCount As Integer = 0 To strarSetupData.Length - 1
                    ' The trim below drops three characters, which equals the trailing delimiter
                    ' only when StringConstants.Delimiter is three characters long. For example,
                    ' fields a and b give a+D+b+D, which is trimmed to a+D+b.
                    strSetupdata = strSetupdata + strarSetupData(intCount) + StringConstants.Delimiter
                Next

                'remove the trailing delimiter
                If (strSetupdata <> "") Then strSetupdata = strSetupdata.Substring(0, strSetupdata.Length - 3)
                Return strSetupdata
            Catch ex As Exception
                If (ex.Message.Trim <> "") Then LogMessage("SetupData: " + ex.Message, LogMessageEnum.eError, True)
                Return ""
            End Try
        End Get
    End Property

    'Methods

    Public Sub SetupInit()
        Try
            ' Creates fresh preset and error collections, discarding any from earlier calls.
            gDatabasePresets = New Collection

            'initialise error list
            gErrorList = New Collection

            'Set all image properties for our FTP trigger image
            With lImageSmall
                .ImageSize = New Size(16, 16)
                .ColorDepth = ColorDepth.Depth32Bit
                ' The trigger name is the key later used by TriggerImageSmall; the 48x48 image
                ' below uses the same key for TriggerImageLarge.
                .Images.Add(gTriggerName, My.Resources.trigger_ftp_16xp)
            End With
            With lImageLarge
                .ImageSize = New Size(48, 48)
                .ColorDepth = ColorDepth.Depth32Bit
            End With
            'Set our image for the trigger
            lImageLarge.Images.Add(gTriggerName, My.Resources.trigger_ftp_48)

        Catch ex As Exception
            If (ex.Message.Trim <> "") Then LogMessage("SetupInit: " + ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    Public Sub Properties(ByVal CommandData As String)
        Dim f As KryptonForm = Nothing
        Try
            If CommandData <> "" Then
                ' Splits the saved setup string. ReDim Preserve then resizes gData to exactly
                ' MAXDATA+1 elements, padding shorter data with empty elements and cutting off
                ' fields past index MAXDATA. With no saved data, a blank array of the same size is
                ' created instead.
                gData = Split(CommandData, StringConstants.Delimiter)
                ReDim Preserve gData(MAXDATA)
            Else
                'Setup has not been run
                ReDim gData(MAXDATA)
            End If
            lSetupCanceled = False
            'Show the form to get the necessary information
            'OTD-58 set interactive session to true here, so that we bypass triggerprocessing
            bInteractive = True
            f = New frmTriggerSetup
            ' Only an OK result counts as accepted; closing the dialog any other way sets
            ' SetupCanceled.
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Else
                lSetupCanceled = True
            End If
        Catch ex As Exception
            ' Errors here are shown to the user in a message box rather than logged.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Disposes the dialog whether it closed normally or an exception occurred.
            If f IsNot Nothing Then f.Dispose()
        End Try
    End Sub

    Public Function Execute(ByVal CommandData() As String) As Boolean
        Try
            'initialise error trackers
            'get a new collection
            gErrorList = New Collection
            'OTD-58 we're running in auto mode and directly executing a workflow
            bInteractive = False
            ' Resets the shared error state and log markers so that ErrorMessage, ErrorCounter,
            ' ErrorList and the last-log properties describe only this run.
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0 ' we count errors in the ErrorCounter property
            ' The FTP run's result is returned directly; the Finally block still runs before the
            ' value reaches the caller.
            Return modFTP.TriggerFTP(CommandData) 'OTD-71
        Catch ex As Exception
            'if we're still here, report an error
            LogMessage("Execute: " + ex.Message, LogMessageEnum.eError, True)
            ' Any exception escaping the run is logged and reported as False.
            Return False
        Finally
            ' Closes the log database after every run, successful or not, pairing with
            ' OpenLogDatabase.
            CloseLogDatabase()
        End Try
    End Function

#End Region

End Class
