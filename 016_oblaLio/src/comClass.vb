Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' COM entry point for the host. Most members only read or write g-prefixed state held outside this
''' class, so setters must run before Init, SetupInit, PropertiesTrial or ExecuteTrial rely on that
''' state.
''' </summary>
<ProgId("ixvoloroblaLio.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "1faa76d6-7f89-4166-9eb4-5b1a0674209f"
    Public Const InterfaceId As String = "a2fbf98d-8826-4eb4-a726-09079a8bd565"
    Public Const EventsId As String = "78983b82-1ab6-466c-b732-3636cc4fbd2b"
#End Region

#Region "public consts"
    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters, otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.

    'These strings names and data can be easily read and modified in the AWP environment. All other strings should
    'be declared private and read/write handled to read/write with the Get/Set property procedures.

    'GENERAL
    Private lAuthor As String
    Private lInfo As String

    'MODULES
    Private lModCount As Int16
    Private lModName() As String
    Private lIconsSmall As New Windows.Forms.ImageList
    Private lIconsLarge As New Windows.Forms.ImageList
    Private lCatIconsSmall As New Windows.Forms.ImageList
    Private lCatIconsLarge As New Windows.Forms.ImageList
    Private lModCat() As String
#End Region

    ''' <summary>
    ''' Reset to False at the start of every PropertiesTrial call.
    ''' </summary>
    Private lSetupCanceled As Boolean = False

    '************PUBLIC CLASS MEMBERS

    '***GENERAL EVENTS
    Public Sub OpenLogDatabase()
        ' Does nothing unless Log2Database was set True first. DBlogConfig should be set before
        ' this call.
        If gLog2Database Then
            modCommon.OpenLogDatabase()
        End If
    End Sub
    Public WriteOnly Property LogErrors() As Boolean
        Set(ByVal Value As Boolean)
            gLogErrors = Value
        End Set
    End Property
    Public WriteOnly Property LogTable() As String
        Set(ByVal Value As String)
            gLogTable = Value
        End Set
    End Property
    Public WriteOnly Property Log2Database() As Boolean
        Set(ByVal Value As Boolean)
            gLog2Database = Value
        End Set
    End Property
    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal Value As String)
            ' Expects at least 14 fields in this fixed order, joined by "]|[". Fewer fields raise
            ' an index error. Non-numeric timeout or non-boolean flag text raises a conversion
            ' error. Field 2 must be a DatabaseDriver member name or number, matched
            ' case-sensitively.
            Dim strData() As String = Split(Value, "]|[", -1, CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(strData(0))
            gDBlog.dbDB = strData(1)
            gDBlog.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), strData(2)), DatabaseDriver)
            gDBlog.dbDSN = strData(3)
            gDBlog.dbMDB = strData(4)
            gDBlog.dbName = strData(5)
            gDBlog.dbPersistSecurityInfo = CBool(strData(6))
            gDBlog.dbPWD = strData(7)
            gDBlog.dbQueryTimeout = CInt(strData(8))
            gDBlog.dbServer = strData(9)
            gDBlog.dbTrustedConnection = CBool(strData(10))
            gDBlog.dbType = strData(11)
            gDBlog.dbUID = strData(12)
            gDBlog.dbUseLogonIdentity = CBool(strData(13))
        End Set
    End Property

    '***ACR
    Public WriteOnly Property Popup() As Windows.Forms.ContextMenuStrip
        Set(ByVal Value As Windows.Forms.ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property
    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property
    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim strRow() As String
        Dim strData As String
        Dim thisVariable As clsTrigger

        ' Every call replaces the whole list, so the host must send the full set each time.
        ' Duplicate triggers are kept as separate entries.
        gACRlist = New Collection
        If strVarlist <> "" Then
            For Each strData In Split(strVarlist, "]|[", -1, CompareMethod.Text)
                If strData <> "" Then
                    ' Each non-empty row must hold at least two "]~["-separated fields, or the
                    ' index on the next lines fails. Extra fields are ignored. Empty rows, such as
                    ' one left by a trailing "]|[", are skipped.
                    strRow = Split(strData, "]~[", -1, CompareMethod.Text)
                    thisVariable = New clsTrigger
                    thisVariable.varTrigger = strRow(0)
                    thisVariable.varDescription = strRow(1)
                    gACRlist.Add(thisVariable)
                End If
            Next
        End If
    End Sub


    'ERROR HANDLING
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property
    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property
    Public ReadOnly Property ErrorList() As String
        Get
            Dim strList As String = ""
            Dim thisError As clsErrorList
            For Each thisError In gErrorList
                ' Fields are joined by "]|[" and every record, including the last, ends with
                ' "}|{". No errors gives an empty string.
                strList &= thisError.Command & "]|[" & thisError.ErrorID & "]|[" & _
                    thisError.ErrorMessage & "]|[" & thisError.Logfile & "]|[" & _
                    thisError.Timestamp & "]|[" & thisError.WorkflowName & "}|{"
            Next
            Return strList
        End Get
    End Property

    'LOGGING
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property

    '***ICONS
    Public ReadOnly Property IconsSmall() As Windows.Forms.ImageList
        Get
            Return lIconsSmall
        End Get
    End Property
    Public ReadOnly Property IconsLarge() As Windows.Forms.ImageList
        Get
            Return lIconsLarge
        End Get
    End Property
    Public ReadOnly Property CatIconsSmall() As Windows.Forms.ImageList
        Get
            Return lCatIconsSmall
        End Get
    End Property
    Public ReadOnly Property CatIconsLarge() As Windows.Forms.ImageList
        Get
            Return lCatIconsLarge
        End Get
    End Property

    '***VERSION
    Public ReadOnly Property Version() As String
        'Returns version info on the component package
        Get
            Dim aName As System.Reflection.AssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
            Return aName.Version.ToString
        End Get
    End Property

    '***ERROR MESSAGE STRING
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property

    '***LOGALL MODE
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
    End Property
    '***CHECK SETUP CANCELED
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property
    '***RETURN SETUP DATA AND PASS THAT DATA TO THE PLUG-IN
    Public ReadOnly Property SetupData() As String
        Get
            Dim strArray As String = ""

            ' Every slot of gData is written, including empty ones, so the result always has one
            ' field per slot. For example, slots "x", "y", "z" give "x]|[y]|[z]|[", and trimming
            ' the last three characters leaves "x]|[y]|[z".
            For Each strItem As String In gData
                strArray &= strItem & "]|["
            Next strItem
            'REMOVE 3 LAST CHARACTERS
            If strArray <> "" Then strArray = strArray.Substring(0, strArray.Length - 3)
            Return strArray
        End Get
    End Property

    '***ENABLE LOGGING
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

    '***ABOUT INFO
    '####################################################################################################################
    ' These members optionally provide product information for this component.
    '####################################################################################################################
    ' 
    '***INFO
    Public ReadOnly Property Info() As String
        Get
            ' Return a description of the component. 
            Return lInfo
        End Get
    End Property

    '***AUTHOR
    Public ReadOnly Property Author() As String
        Get
            ' Return information about the author of the component. 
            Return lAuthor
        End Get
    End Property

    '***NAME
    Public ReadOnly Property Name() As String
        Get
            Return gPluginName
        End Get
    End Property

    '###################################################################################################################
    ' PUBLISHED METHODS AND PROPERTIES
    '###################################################################################################################
    ' These are exposed methods and properties in this component. Do not change
    ' the public interface once this component has been released or any existing companies
    ' using your component will no longer function.

    ' ModCount is a required property that stores the number of different
    ' functions performed by the component. You may need to investigate
    ' the CreateObject and COM classes to get more detailed information.
    Public ReadOnly Property ModCount() As Int16
        Get
            Return lModCount
        End Get
    End Property

    ' The ModName property stores the name of each function as a (one based) 
    ' array. This is a required property.
    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ' One-based: 1 returns the only module name, 0 returns Nothing, and 2 or more raises
            ' an index error.
            Return lModName(Index)
        End Get
    End Property

    ' The ModCat property stores the category of each function as a (one based) 
    ' array. This is a required property.
    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            ' Same one-based indexing as ModName.
            Return lModCat(Index)
        End Get
    End Property
    Public ReadOnly Property Registered() As Boolean
        Get
            Return gRegistered
        End Get
    End Property
    Public ReadOnly Property RunError() As Boolean
        Get
            Return gError
        End Get
    End Property

    '***GET VARNAMES PROPERTY

    Public ReadOnly Property UserVarName() As String()
        Get
            Return gUserVarName
        End Get
    End Property

    '***GET DATA FROM THE VARNAMES PROPERTY

    Public ReadOnly Property UserVarData() As String()
        Get
            Return gUserVarData
        End Get
    End Property

    '***VARNAMES PROPERTY

    Public Sub SetVariables(ByVal strVarList As String)
        Dim strRow() As String
        Dim strData As String
        Dim thisVariable As New clsVariable

        'LOAD VARIABLES INTO COLLECTION
        gVariables = New Collection
        If strVarList <> "" Then
            For Each strData In Split(strVarList, "]|[", -1, CompareMethod.Text)
                If strData <> "" Then
                    ' Same row format as SetACRlist: name then group, with at least two fields per
                    ' row. The collection is rebuilt on every call, and duplicate names are kept.
                    strRow = Split(strData, "]~[", -1, CompareMethod.Text)
                    thisVariable = New clsVariable
                    thisVariable.varName = strRow(0)
                    thisVariable.varGroup = strRow(1)
                    'LOAD VARIABLES INTO COLLECTION
                    gVariables.Add(thisVariable)
                End If
            Next
        End If
    End Sub

    '***SHARED VARNAMES PROPERTY

    Public Sub SetVariablesShared(ByVal strVarList As String)
        Dim strRow() As String
        Dim strData As String
        Dim thisVariable As New clsVariable

        gVariablesShared = New Collection
        If strVarList <> "" Then
            For Each strData In Split(strVarList, "]|[", -1, CompareMethod.Text)
                If strData <> "" Then
                    strRow = Split(strData, "]~[", -1, CompareMethod.Text)
                    thisVariable = New clsVariable
                    thisVariable.varName = strRow(0)
                    thisVariable.varGroup = strRow(1)
                    gVariablesShared.Add(thisVariable)
                End If
            Next
        End If
    End Sub

    '***ABORT METHOD

    Public Sub Abort()
        gAbort = True
    End Sub

    '***INIT METHOD

    Public Sub Init()
        Dim bm As System.Drawing.Image
        bm = My.Resources.is_SetVariable
        'SET IMAGELIST PROPERTIES
        lIconsSmall.ImageSize = New System.Drawing.Size(16, 16)
        lIconsLarge.ImageSize = New System.Drawing.Size(32, 32)
        lCatIconsSmall.ImageSize = New System.Drawing.Size(16, 16)
        lCatIconsLarge.ImageSize = New System.Drawing.Size(32, 32)
        lIconsSmall.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = Windows.Forms.ColorDepth.Depth32Bit
        'ADD ICONS TO ICONLISTS
        lIconsSmall.Images.Add("SetVariable", My.Resources.is_SetVariable)
        lIconsLarge.Images.Add("SetVariable", My.Resources.il_SetVariable)
        ' Both category lists reuse the 16x16 resource, so the large list stores it scaled to
        ' 32x32.
        lCatIconsSmall.Images.Add("SetVariable", bm)
        lCatIconsLarge.Images.Add("SetVariable", bm)
    End Sub

    ''' <summary>
    ''' Clears the variable lists and resets the user variable arrays to one empty slot before a
    ''' setup dialog opens.
    ''' </summary>
    Public Sub SetupInit()
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub

    '***PROPERTIES METHOD

    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        ' Errors are skipped from here on. If the form cannot be created, the sub still returns
        ' and SetupCanceled keeps the value set below.
        On Error Resume Next

        Dim frmSetup As New KryptonForm

        If CommandData <> "" Then
            gData = Split(CommandData, "]|[")
            ' Pads or cuts the split data to exactly MAXDATA + 1 slots, with added slots left as
            ' Nothing. Any fields past index MAXDATA are dropped, and setup code can index any
            ' slot up to MAXDATA.
            ReDim Preserve gData(MAXDATA)
        Else
            ReDim gData(MAXDATA)
        End If
        lSetupCanceled = False
        ' Names are matched case-insensitively. For any other name no dialog is shown, the plain
        ' form is just disposed, and SetupCanceled stays False.
        Select Case PluginName.ToUpper
            Case "SETVARIABLE" : frmSetup.Dispose() : frmSetup = New frmCommandSetVariable()
                ' Any result other than OK, including closing the window, counts as canceled.
                If frmSetup.ShowDialog <> DialogResult.OK Then lSetupCanceled = True
        End Select
        frmSetup.Dispose()
    End Sub
    '***EXECUTE METHOD
    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        'ON AN UNFORESEEN ERROR GOTO THE ERROR HANDLER AT THE BOTTOM OF THIS FUNCTION
        On Error GoTo ErrorHandler

        'LOGMESSAGE NATIVE
        LogMessage("***TrialVersion*** (" & PluginName & ")", LogMessageEnum.eError, gAutoLog)

        'RESET USERVAR STRING ARRAY
        ReDim gUserVarName(0)
        ' ReDim to 0 leaves one Nothing slot. Together with the resets below, this makes RunError,
        ' ErrorMessage, ErrorCounter and the UserVar arrays describe only this run.
        ReDim gUserVarData(0)

        'SET ACTIVE COMMANDNAME
        gCommandName = PluginName

        'SET ERROR TO FALSE
        gError = False

        'RESET ERRORMESSAGE STRING
        gErrorMessage = ""

        'RESET ERRORCOUNTER
        gErrorCounter = 0
        'INITIALISE ERRORLIST COLLECTION
        gErrorList = New Collection

        'EXECUTE CODE
        Select Case PluginName.ToUpper

            Case "SETVARIABLE" : modSetVariable.RunSetVariable(Data, DataOrg)

            Case Else
                'LOGMESSAGE NATIVE
                LogMessage(">>> ERROR: " & PluginName & " is unknown!", LogMessageEnum.eError, gAutoLog)
        End Select

        ' Keeps the normal path from falling into the handler, which would log a spurious error.
        Exit Sub

        'CATCH ANY UNFORESEEN ERROR
ErrorHandler:
        ' Always written to the log regardless of AutoLog, so unexpected failures are recorded.
        LogMessage(">>> ERROR in Execute: " & Err.Description, LogMessageEnum.eError, True)

    End Sub


    '***INITIALISE THE PLUGIN
    Public Sub New()
        Dim objDongle As DongleCode
        'ESTABLISH PLUGIN INFO
        On Error Resume Next

        'GENERAL
        gInfo = New ProductInfo
        gInfo.ApplicationID = "Tools"

        ' Under Resume Next, a failure in plugin setup or the licence check does not stop
        ' construction. COM creation still succeeds and Registered keeps whatever value the global
        ' already had.
        modBranoNix.PluginInit()

        objDongle = New DongleCode
        gRegistered = objDongle.CheckLicense
        objDongle = Nothing

        'NUMBER OF MODULES
        lModCount = 1
        'DIM ARRAYS
        ReDim lModName(lModCount)
        ' Arrays are sized lModCount + 1 so the lists are one-based. Slot 0 stays Nothing, and an
        ' index above lModCount raises an error.
        ReDim lModCat(lModCount)

        gPluginName = "Tools"
        lAuthor = "Example Software"
        lInfo = "Tools Plugin Pack:native"

        'NAMES OF THE SUB MODULES
        lModName(1) = "SetVariable"

        'CATEGORIES OF THE SUB MODULES
        lModCat(1) = "Tools"

    End Sub

End Class
