' Exposes a plugin to COM hosts that offers five directory commands. It holds their names,
' categories and icons, shows a setup dialog for each command and runs the chosen one. The host
' pushes logging, workflow and database settings through write-only properties into g-prefixed
' module-level globals, which the forms and run routines read. A typical order is to construct the
' object, call Init to fill the image lists, set configuration and variable lists, and then call
' PropertiesTrial or ExecuteTrial. Afterwards the host reads results such as SetupData,
' SetupCanceled, RunError, ErrorList and the user variable arrays from the same shared globals.
Imports System.Runtime.InteropServices
Imports ComponentFactory.Krypton.Toolkit

<ProgId("ixvolorrenroNo.comClass"), _
ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "c797171e-7f80-42db-a45e-ede4f37c55bc"
    Public Const InterfaceId As String = "5535c25c-c56a-4fdc-9423-6eb4e795a3f8"
    Public Const EventsId As String = "6f95b895-a9c0-41ac-bd75-2a990acbc4b0"
#End Region

    ' A creatable COM class must have a Public Sub New() 
    ' with no parameters. Otherwise, the class will not be 
    ' registered in the COM registry and cannot be created 
    ' via CreateObject.
    Public Sub New()
        ' Fills the module catalogue the host reads through ModCount, ModName and ModCat; the
        ' image lists stay empty until Init runs.
        MyBase.New()
        gInfo = New ProductInfo
        gInfo.ApplicationID = "Active Directory"
        ' The arrays are 1-based: ModName and ModCat are read for 1 to ModCount.
        lModCount = 5
        ' ReDim(5) creates indices 0 to 5, so index 0 stays Nothing and only 1 to lModCount hold
        ' entries.
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "Active Directory"
        lAuthor = "Example Vendor Ltd"
        lInfo = "Active Directory Plugin Pack:native"

        lModName(1) = "ADcreateGroup"
        lModCat(1) = "Active Directory"
        lModName(2) = "ADdeleteGroup"
        lModCat(2) = "Active Directory"
        lModName(3) = "ADdeleteUser"
        lModCat(3) = "Active Directory"
        lModName(4) = "ADcreateUser"
        lModCat(4) = "Active Directory"
        lModName(5) = "ADmodifyUser"
        lModCat(5) = "Active Directory"
    End Sub

    Private lAuthor As String
    Private lInfo As String
    Private lModCount As Short
    Private lModName() As String
    Private lIconsSmall As New ImageList
    Private lIconsLarge As New ImageList
    Private lCatIconsSmall As New ImageList
    Private lCatIconsLarge As New ImageList
    Private lModCat() As String
    Private lSetupCanceled As Boolean

    'Properties
    '------------------------------------------------------------------------------------------
    Public Sub OpenLogDatabase()
        ' The database is opened only when at least one of the three flags is already True, so set
        ' Log2Database, MonitorWarning or MonitorError before calling this.
        If (gLog2Database = True) Or (gMonitorWarning = True) Or (gMonitorError = True) Then
            modCommon.OpenLogDatabase()
        End If
    End Sub
    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            gTitle = Value
        End Set
    End Property
    Public WriteOnly Property MonitorWarning() As Boolean
        Set(ByVal Value As Boolean)
            gMonitorWarning = Value
        End Set
    End Property
    Public WriteOnly Property MonitorError() As Boolean
        Set(ByVal Value As Boolean)
            gMonitorError = Value
        End Set
    End Property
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
            Dim strData() As String
            ' Expects at least fourteen comma-separated fields in the fixed order read below;
            ' fewer fields raise an index error, and a value containing a comma shifts every later
            ' field.
            strData = Split(Value, CHARcomma, , CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(strData(0))
            gDBlog.dbDB = strData(1)
            ' Enum.Parse matches the DatabaseDriver member name and throws on unknown text, just
            ' as CInt and CBool do on non-numeric or non-boolean fields.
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
    Public WriteOnly Property Popup() As ContextMenuStrip
        Set(ByVal Value As ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property
    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property
    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim strData() As String
        Dim varData As clsTrigger
        Dim strVariables() As String
        Dim intField As Integer
        ' The list is replaced before the empty check, so passing "" clears any triggers set by an
        ' earlier call.
        gACRlist = New Collection
        If strVarlist = "" Then Exit Sub
        strVariables = Split(strVarlist, CHARcrlf, , CompareMethod.Text)
        For intField = 0 To strVariables.Length - 1
            If strVariables(intField) = "" Then
                'Ignore
            Else
                ' Only the text before the first CHARequal and the text between the first and
                ' second become trigger and description, so "run=Start job" gives trigger "run"
                ' and description "Start job"; a line without CHARequal has no strData(1) and
                ' throws.
                strData = Split(strVariables(intField), CHARequal, , CompareMethod.Text)
                varData = New clsTrigger
                varData.varTrigger = strData(0)
                varData.varDescription = strData(1)
                gACRlist.Add(varData)
            End If
        Next
    End Sub
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            ErrorCounter = gErrorCounter
        End Get
    End Property
    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property
    Public ReadOnly Property ErrorList() As String
        Get
            Dim strErrors As String = ""
            Dim varData As clsErrorList
            ' Reads the collection that ExecuteTrial recreates on each run, so the list covers
            ' only the most recent execution.
            For Each varData In gErrorList
                ' Fields are joined with "]|[", and every record, including the last, ends with
                ' "}|{". No errors yields "".
                strErrors = strErrors & varData.Command & CHARcrlf _
                                      & varData.ErrorID & CHARcrlf _
                                      & varData.ErrorMessage & CHARcrlf _
                                      & varData.Logfile & CHARcrlf _
                                      & varData.Timestamp & CHARcrlf _
                                      & varData.WorkflowName & "}|{"
            Next
            ' Splitting the result on "}|{" yields one element per record plus an empty last
            ' element, and each record splits on CHARcrlf into Command, ErrorID, ErrorMessage,
            ' Logfile, Timestamp and WorkflowName.
            ErrorList = strErrors
        End Get
    End Property
    Public Property LastLogString() As String
        Get
            LastLogString = gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property
    Public Property LastLogtime() As Integer
        Get
            LastLogtime = gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property
    Public ReadOnly Property IconsSmall() As ImageList
        Get
            IconsSmall = lIconsSmall
        End Get
    End Property
    Public ReadOnly Property IconsLarge() As ImageList
        Get
            IconsLarge = lIconsLarge
        End Get
    End Property
    Public ReadOnly Property CatIconsSmall() As ImageList
        Get
            CatIconsSmall = lCatIconsSmall
        End Get
    End Property
    Public ReadOnly Property CatIconsLarge() As ImageList
        Get
            CatIconsLarge = lCatIconsLarge
        End Get
    End Property
    Public ReadOnly Property Version() As String
        Get
            ' Reports the version of the assembly that holds this class, not the host's version.
            Version = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = gErrorMessage
        End Get
    End Property
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
    End Property
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            SetupCanceled = lSetupCanceled
        End Get
    End Property
    Public ReadOnly Property SetupData() As String
        Get
            Dim strData As String = ""
            Dim strValue As String
            ' Joins every slot of gData, including the empty padding slots PropertiesTrial adds up
            ' to MAXDATA.
            For Each strValue In gData
                strData = strData & strValue & VARIABLEdelimiterCRLF
            Next
            If strData = "" Then
            Else
                ' Drops the last three characters, which removes the trailing delimiter added by
                ' the loop when VARIABLEdelimiterCRLF is three characters long; for two entries
                ' "a" and "b" the result is "a", delimiter, "b".
                strData = strData.Substring(0, strData.Length - 3)
            End If
            SetupData = strData
        End Get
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

    ' Plugin Management
    Public ReadOnly Property Info() As String
        Get
            Info = lInfo
        End Get
    End Property
    Public ReadOnly Property Author() As String
        Get
            Author = lAuthor
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Name = gPluginName
        End Get
    End Property
    Public ReadOnly Property ModCount() As Short
        Get
            ModCount = lModCount
        End Get
    End Property
    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ' Valid indices are 1 to ModCount; 0 returns Nothing and anything above 5 throws.
            ModName = lModName(Index)
        End Get
    End Property
    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            ModCat = lModCat(Index)
        End Get
    End Property
    ' Trial plugins
    Public ReadOnly Property Registered() As Boolean
        Get
            Registered = gRegistered
        End Get
    End Property
    Public ReadOnly Property RunError() As Boolean
        Get
            RunError = gError
        End Get
    End Property
    Public ReadOnly Property UserVarName() As String()
        Get
            ' Returns the global array itself rather than a copy, and ExecuteTrial and SetupInit
            ' reallocate it, so read it after the run that fills it.
            UserVarName = gUserVarName
        End Get
    End Property
    Public ReadOnly Property UserVarData() As String()
        Get
            UserVarData = gUserVarData
        End Get
    End Property
    ''' <summary>
    ''' Rebuilds gVariables from delimiter-separated "name=group" entries, skipping empty entries;
    ''' the initial New clsVariable is replaced for each entry before use.
    ''' </summary>
    Public Sub SetVariables(ByVal strVarList As String)
        Dim strData() As String
        Dim varData As New clsVariable
        Dim strVariables() As String
        Dim intField As Integer
        gVariables = New Collection
        If strVarList = "" Then Exit Sub
        strVariables = Split(strVarList, VARIABLEdelimiterCRLF, , CompareMethod.Text)
        For intField = 0 To strVariables.Length - 1
            If strVariables(intField) = "" Then
                'Ignore
            Else
                strData = Split(strVariables(intField), VARIABLEdelimiterEqual, , CompareMethod.Text)
                varData = New clsVariable
                ' As in SetACRlist, an entry without VARIABLEdelimiterEqual has no second part and
                ' throws.
                varData.varName = strData(0)
                varData.varGroup = strData(1)
                gVariables.Add(varData)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same parsing as SetVariables, but fills gVariablesShared, leaving gVariables untouched.
    ''' </summary>
    Public Sub SetVariablesShared(ByVal strVarList As String)
        Dim strData() As String
        Dim varData As New clsVariable
        Dim strVariables() As String
        Dim intField As Integer
        gVariablesShared = New Collection
        If strVarList = "" Then Exit Sub
        strVariables = Split(strVarList, VARIABLEdelimiterCRLF, , CompareMethod.Text)
        For intField = 0 To strVariables.Length - 1
            If strVariables(intField) = "" Then
                'Ignore
            Else
                strData = Split(strVariables(intField), VARIABLEdelimiterEqual, , CompareMethod.Text)
                varData = New clsVariable
                varData.varName = strData(0)
                varData.varGroup = strData(1)
                gVariablesShared.Add(varData)
            End If
        Next
    End Sub
    Public Sub Abort()
        ' Only sets the shared flag; ExecuteTrial does not reset it, so it stays set for later
        ' runs of this instance.
        gAbort = True
    End Sub
    Public Sub Init()
        ' A single image is reused as the icon for every category added below.
        Dim imgCategory As Image = My.Resources.is_ADcreateGroup
        ' Size and colour depth are set before any image is added, because changing them on a
        ' WinForms ImageList discards images already in it.
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        'DIRECTORY_GROUPS,    "plugins.directory_group.name", 0003
        lIconsSmall.Images.Add("is_ADcreateGroup", My.Resources.is_ADcreateGroup)
        lIconsLarge.Images.Add("il_ADcreateGroup", My.Resources.il_ADcreateGroup)
        lCatIconsSmall.Images.Add("Directory_groups", imgCategory)
        lCatIconsLarge.Images.Add("Directory_groups", imgCategory)
        'DIRECTORY_ORGANISATIONAL_UNIT,    "plugins.directory_organisational_unit.name", 0004
        lIconsSmall.Images.Add("is_ADdeleteGroup", My.Resources.is_ADdeleteGroup)
        lIconsLarge.Images.Add("il_ADdeleteGroup", My.Resources.il_ADdeleteGroup)
        lCatIconsSmall.Images.Add("Directory_organisational_units", imgCategory)
        lCatIconsLarge.Images.Add("Directory_organisational_units", imgCategory)
        'DIRECTORY_USERS, "plugins.directory_user.name", 0002
        lIconsSmall.Images.Add("is_ADdeleteUser", My.Resources.is_ADdeleteUser)
        lIconsLarge.Images.Add("il_ADdeleteUser", My.Resources.il_ADdeleteUser)
        lCatIconsSmall.Images.Add("Directory_users", imgCategory)
        lCatIconsLarge.Images.Add("Directory_users", imgCategory)
        lIconsSmall.Images.Add("is_ADcreateUser", My.Resources.is_ADcreateUser)
        lIconsLarge.Images.Add("il_ADcreateUser", My.Resources.il_ADcreateUser)
        'DIRECTORY_ROOT, "plugins.directory_root.name", 0000
        lCatIconsSmall.Images.Add("directory_root", imgCategory)
        lCatIconsLarge.Images.Add("directory_root", imgCategory)
        'DIRECTORY_ADMINISTRATION, "plugins.directory_administration.name", 0001
        lIconsSmall.Images.Add("is_ADmodifyUser", My.Resources.is_ADmodifyUser)
        lIconsLarge.Images.Add("il_ADmodifyUser", My.Resources.il_ADmodifyUser)
        lCatIconsSmall.Images.Add("Directory_Administration", imgCategory)
        lCatIconsLarge.Images.Add("Directory_Administration", imgCategory)
    End Sub
    Public Sub SetupInit()
        ' Gives the setup forms empty variable collections and one-element user variable arrays,
        ' discarding anything set by SetVariables or SetVariablesShared.
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub
    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        Dim frmProperties As KryptonForm
        Try
            ' The placeholder form keeps frmProperties non-null, so the Dispose before each
            ' specific form and the final Dispose work even when PluginName matches no case.
            frmProperties = New KryptonForm
            If CommandData = "" Then
                'Set an empty dataset
                ReDim gData(MAXDATA)
            Else
                'This sub pre-sets all plugin setings
                gData = Split(CommandData, VARIABLEdelimiterCRLF)
                ' Pads the split values with empty strings up to index MAXDATA, or drops values
                ' beyond it, so the forms can index any slot up to MAXDATA.
                ReDim Preserve gData(MAXDATA)
            End If
            ' Reset on every call; an unknown PluginName shows no dialog and leaves it False.
            lSetupCanceled = False
            ' Set before the dialog opens so the form and shared code see which command is being
            ' edited.
            gCommandName = PluginName
            Select Case PluginName.ToUpper
                Case "ADCREATEGROUP" : frmProperties.Dispose() : frmProperties = New frmCommandADcreateGroup
                    If frmProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'Leave as is
                    Else
                        lSetupCanceled = True
                    End If
                Case "ADDELETEGROUP" : frmProperties.Dispose() : frmProperties = New FrmCommandADdeleteGroup
                    If frmProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'Leave as is
                    Else
                        lSetupCanceled = True
                    End If
                Case "ADDELETEUSER" : frmProperties.Dispose() : frmProperties = New frmCommandADdeleteUser
                    If frmProperties.ShowDialog = Windows.Forms.DialogResult.OK Then
                        'Leave as is
                    Else
                        lSetupCanceled = True
                    End If
                ' Both commands share one setup form; gCommandName is what tells them apart.
                Case "ADMODIFYUSER", "ADCREATEUSER"
                    frmProperties.Dispose()
                    frmProperties = New frmCommandADcreateUser
                    If frmProperties.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    End If
            End Select
            frmProperties.Dispose()
        Catch excError As Exception
            ' Disposing again is harmless if the form was already disposed before the exception.
            If frmProperties IsNot Nothing Then frmProperties.Dispose()
            MessageBox.Show(excError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        Try
            ' The start message is sent at the eError level, using the host's AutoLog setting.
            LogMessage("Executing Plugin """ & PluginName & """", LogMessageEnum.eError, gAutoLog, False)
            ' Clears all per-run results before dispatch, so results read after the call reflect
            ' only this execution.
            ReDim gUserVarName(0)
            ReDim gUserVarData(0)
            gCommandName = PluginName
            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            gErrorList = New Collection
            Select Case PluginName.ToUpper
                ' Only the group creation routine also receives DataOrg alongside Data.
                Case "ADCREATEGROUP" : RunADcreateGroup(Data, DataOrg)
                Case "ADDELETEGROUP" : RunADdeleteGroup(Data)
                Case "ADDELETEUSER" : RunADdeleteUser(Data)
                Case "ADCREATEUSER" : RunADcreateUser(Data)
                Case "ADMODIFYUSER" : RunADmodifyUser(Data)
                ' An unknown name is only logged; gError keeps the False set above.
                Case Else : LogMessage("Function """ & PluginName & """ not found", LogMessageEnum.eError, gAutoLog, False)
            End Select
        Catch excError As Exception
            ' Exceptions from a run routine are logged with the third argument forced to True
            ' regardless of gAutoLog, and are not passed back to the COM caller.
            LogMessage("Error raised: " & excError.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub
End Class
