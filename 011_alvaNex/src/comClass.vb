Imports System.ComponentModel.Design
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The COM identity comes from these three constants, so changing any of them makes the host
''' see a different class.
''' </summary>
<ProgId("ixvoloralvaNex.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

    ' guids of the class interface and the event interface. 
    ' must be static strings, changing the guid generates a new identity.
    ' the identity is used to distinguish between mulitple versions of the class, so don't change the 
    ' identity of a class you've already released.
    ' when changing the class behaviour or interface create a new class with a new identity guid!
    Public Const ClassId As String = "5b42d958-3be6-419d-b515-d1ec974a6c94"
    Public Const InterfaceId As String = "1cfd5607-fab5-4db4-a009-b7e0e075363c"
    Public Const EventsId As String = "88f2924e-9d82-4df4-b3a6-c3a8e3bea441"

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

    ' PUBLIC PROPERTIES
    ' =================

    Sub OpenLogDatabase()
        ' The log database is opened only when database logging or warning or error monitoring
        ' is on, so those properties must be set before this call.
        If gLog2Database Or gMonitorWarning Or gMonitorError Then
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
            ' Store the DBLogconfig in all its glory.  In this
            ' plugin we only support SQLServer and MSAccess
            ' Setting initially PlugIn variables so setup default is not shown
            Dim ArgArr() As String

            ' Fields are separated by Chr(230) and read by position, so the host must send at
            ' least 14 of them in this order. With fewer, the indexing throws. Text that CInt,
            ' CBool or the DatabaseDriver names cannot parse also throws, and any fields
            ' already assigned stay changed.
            ArgArr = Split(Value, Chr(230), -1, CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(ArgArr(0))
            gDBlog.dbDB = ArgArr(1)
            gDBlog.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), ArgArr(2)), DatabaseDriver)
            gDBlog.dbDSN = ArgArr(3)
            gDBlog.dbMDB = ArgArr(4)
            gDBlog.dbName = ArgArr(5)
            gDBlog.dbPersistSecurityInfo = CBool(ArgArr(6))
            gDBlog.dbPWD = ArgArr(7)
            gDBlog.dbQueryTimeout = CInt(ArgArr(8))
            gDBlog.dbServer = ArgArr(9)
            gDBlog.dbTrustedConnection = CBool(ArgArr(10))
            gDBlog.dbType = ArgArr(11)
            gDBlog.dbUID = ArgArr(12)
            gDBlog.dbUseLogonIdentity = CBool(ArgArr(13))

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

    Sub SetACRlist(ByVal strVarlist As String)
        Dim i As Integer

        Dim Arg As String

        Dim ArgArr() As String

        'Resets the collection
        gACRlist = New Collection

        'Splits the list
        If strVarlist = "" Then Exit Sub
        ' Getting here means the list is not empty; an empty string has already left an empty
        ' collection. Entries are separated by "]|[", and trigger and description by "]~[", as
        ' the daemon sends them. Empty entries are skipped, but an entry without "]~[" throws on
        ' varDetail(1) and leaves the list partly filled.
        ArgArr = Split(strVarlist, "]|[", -1, CompareMethod.Text)


        For i = 0 To ArgArr.Length - 1 Step 1
            Arg = ArgArr(i)
            If Arg = "" Then GoTo skipARG

            'Splits the variable and its value
            Dim varDetail() As String = Split(Arg, "]~[", -1, CompareMethod.Text)
            Dim objTrigger As New clsTrigger()
            objTrigger.varTrigger = varDetail(0)
            objTrigger.varDescription = varDetail(1)
            gACRlist.Add(objTrigger)


skipARG:
        Next i

    End Sub
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            ' Reset to zero at the start of every ExecuteTrial, so it counts errors of the
            ' current job only.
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
            Dim strErrors As String = ""

            ' Produces one record per error, ending in "}|{", with "]|["-separated fields in the
            ' order Command, ErrorID, ErrorMessage, Logfile, Timestamp, WorkflowName. An empty
            ' list gives "".
            For Each errorObject As clsErrorList In gErrorList
                strErrors &= errorObject.Command & "]|[" & errorObject.ErrorID & "]|[" & errorObject.ErrorMessage & "]|[" & errorObject.Logfile & "]|[" & errorObject.Timestamp & "]|[" & errorObject.WorkflowName & "}|{"
            Next
            Return strErrors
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

    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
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
            Version = System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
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

            'Get setup data from forms
            Dim strData As String = ""
            Dim i As Integer

            For Each strI As String In gData 'each string in the array
                strData = strData & strI & "]|["
            Next strI

            'No trailing ]|[
            If strData = "" Then Return strData
            strData = strData.Substring(0, strData.Length - 3)
            Return strData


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
            Return gPluginName
        End Get
    End Property

    Public ReadOnly Property ModCount() As Short
        Get
            ModCount = lModCount
        End Get
    End Property

    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            Return lModName(Index)
        End Get
    End Property

    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            Return lModCat(Index)
        End Get
    End Property

    Public ReadOnly Property Registered() As Boolean
        Get
            Registered = gRegistered
        End Get
    End Property

    Public ReadOnly Property RunError() As Boolean
        Get
            Return gError
        End Get
    End Property

    Public ReadOnly Property UserVarName() As String()
        Get
            Return gUserVarName
        End Get
    End Property

    Public ReadOnly Property UserVarData() As String()
        Get
            Return gUserVarData
        End Get
    End Property

    ' PUBLIC METHODS
    ' ==============

    Sub SetVariables(ByVal strVarList As String)
        Dim i As Integer

        Dim Arg As String

        Dim ArgArr() As String

        Dim varItem As New clsVariable()

        'Resets the collection
        gVariables = New Collection
        If strVarList = "" Then Exit Sub

        'Splits the list
        ArgArr = Split(strVarList, "]|[", -1, CompareMethod.Text)

        ' Entries are separated by "]|[", and name and group by "]~[". Empty entries are
        ' skipped. An entry without "]~[" throws on varDetail(1) and leaves the collection
        ' partly filled.
        For i = 0 To ArgArr.Length - 1 Step 1
            Arg = ArgArr(i)
            If Arg = "" Then GoTo skipARG

            'Splits the variable and its value
            Dim varDetail() As String = Split(Arg, "]~[", -1, CompareMethod.Text)
            ' A new object is needed on every pass. The collection keeps references, so
            ' reusing one instance would leave every entry holding the last name and group.
            varItem = New clsVariable()
            varItem.varName = varDetail(0)
            varItem.varGroup = varDetail(1)
            gVariables.Add(varItem)

skipARG:
        Next i

    End Sub
    Sub SetVariablesShared(ByVal strVarList As String)
        Dim i As Integer

        Dim Arg As String

        Dim ArgArr() As String

        'Resets the collection
        gVariablesShared = New Collection
        If strVarList = "" Then Exit Sub

        'Splits the list
        ArgArr = Split(strVarList, "]|[", -1, CompareMethod.Text)

        ' Same format and rules as SetVariables: "]|[" between entries and "]~[" between
        ' name and group.
        For i = 0 To ArgArr.Length - 1 Step 1
            Arg = ArgArr(i)
            If Arg = "" Then GoTo skipARG

            'Splits the variable and its value
            Dim varDetail() As String = Split(Arg, "]~[", -1, CompareMethod.Text)
            Dim varItem As New clsVariable
            varItem.varName = varDetail(0)
            varItem.varGroup = varDetail(1)
            gVariablesShared.Add(varItem)


skipARG:
        Next i
    End Sub
    ''' <summary>
    ''' Only sets the flag; a running conversion stops only where code checks gAbort.
    ''' </summary>
    Public Sub Abort()
        ' This routine was added just in case the host wants to do something
        gAbort = True 'This could also help the task completion screen have something nicer than the shabby abort we have now
    End Sub

    Public Sub Init()
        ' called by Design Server after loading the plugin. Might be used to
        ' initialize anything else we need, fetching resources for example

        Dim img As System.Drawing.Image
        img = My.Resources.photo_scenery1

        ' Size and colour depth are set before any image is added, so each image is stored at
        ' 16x16 or 32x32 in 32-bit colour.
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        ' Images are added under string keys, so they can be looked up by name as well as by
        ' index.
        lIconsSmall.Images.Add("alvaNex.SimpleImageConvert", My.Resources.photo_scenery1)
        lIconsLarge.Images.Add("alvaNex.SimpleImageConvert", My.Resources.photo_scenery)
        lCatIconsSmall.Images.Add("alvaNex", img)
        lCatIconsLarge.Images.Add("alvaNex", img)
        lIconsSmall.Images.Add("alvaNex.CMYK2Composite", My.Resources.is_SimpleImageConvert)
        lIconsLarge.Images.Add("alvaNex.SimpleImageConvert", My.Resources.il_SimpleImageConvert)
        lCatIconsSmall.Images.Add("alvaNex.CMYK2Composite", img)
        lCatIconsLarge.Images.Add("alvaNex.CMYK2Composite", img)

    End Sub

    Public Sub SetupInit()
        ' called by Design Server after loading the plugin, and before any call
        ' to ExecuteTrial().Difference is that when running in a workflow, ExecuteTrial() is
        ' called for every item passing through the plugin. Here, on the contrary,
        ' only once at server startup.
        ' Might be used to initialize anything that's in common to all jobs running 
        ' this plugin (expensive initializations) and can not be saved the typical 
        ' way Design Server saves job entry data and restores it.
        ' As an example, running a database query when the plugin loads, and holds
        ' a single string array as a result to be used by ExecuteTrial().

        'nullifies the collections to prevent duplicates
        gVariables = New Collection
        gVariablesShared = New Collection

        ' Each ReDim leaves a one-element array, so UserVarName and UserVarData return an
        ' array rather than Nothing after this call.
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)

    End Sub

    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)

        ' called by Design Server in response to the user clicking the properties of 
        ' this plugin in the Workflow Design screen. Normally calls PropertiesTrial() to display 
        ' the custom interface to set initialization parameters and built a single 
        ' string to initialize the plugin in Setup/ExecuteTrial() methods.
        Dim frm As KryptonForm
        Try
            frm = New KryptonForm
            ' An empty CommandData means a new instance; gData then holds MAXDATA + 1 empty
            ' slots.
            If CommandData = "" Then
                'Initializes data for new plugin instance
                ReDim gData(MAXDATA)
            Else
                'Initializes data for existing plugin instance
                gData = Split(CommandData, "]|[", , CompareMethod.Binary)
                ' Pads the stored data to MAXDATA, so the forms can index gData(0) to
                ' gData(MAXDATA) even when a saved setup holds fewer fields. Fields past
                ' MAXDATA are dropped.
                ReDim Preserve gData(MAXDATA)
            End If
            ' Cleared before any dialog so SetupCanceled reflects only this call. An
            ' unrecognised plugin name shows no dialog and leaves it False.
            lSetupCanceled = False
            ' The match ignores case because the name is upper-cased first.
            Select Case PluginName.ToUpper
                Case "CMYK2COMPOSITE"
                    frm.Dispose()
                    frm = New frmCommandCMYK2Composite
                    If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True 'to avoid errors
                    End If
                Case "SIMPLEIMAGECONVERT"
                    frm.Dispose()
                    frm = New frmCommandSimpleImageConvert
                    If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True 'to avoid errors
                    End If
            End Select
            frm.Dispose()

        Catch E As Exception
            If frm IsNot Nothing Then frm.Dispose()
            ' Errors are shown to the user and not rethrown, so the host gets no exception
            ' from this call.
            MessageBox.Show(E.Message, "Simple Image Convert Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data As String(), ByVal DataOrg As String())

        ' called by Design Server every time a job enters this plugin in a workflow.
        ' Receives runtime entry parameters as set in PropertiesTrial() method and stored
        ' by Design Server.

        Try
            'Initializes variables
            LogMessage("Entering ExecuteTrial " & PluginName & ".", LogMessageEnum.eError, gAutoLog, False)
            ' Per-job state is reset before dispatch so that errors, messages, log data and
            ' user variables from the previous job do not carry into this one. Each ReDim
            ' leaves a one-element array, not Nothing.
            ReDim gUserVarName(0)
            ReDim gUserVarData(0)
            gCommandName = PluginName 'This variable keeps the name of the subtool (loaded dll)
            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0

            'reset errors
            gErrorCounter = 0
            gErrorList = New Collection
            ' Uses the same case-insensitive names as PropertiesTrial. An unknown name is only
            ' logged and no converter runs.
            Select Case PluginName.ToUpper
                Case "CMYK2COMPOSITE"
                    RunCMYK2Composite(Data, DataOrg)
                Case "SIMPLEIMAGECONVERT"
                    RunSimpleImageConvert(Data, DataOrg)
                Case Else
                    LogMessage("Could not select Plugin Name" & PluginName & " in ExecuteTrial", LogMessageEnum.eError, gAutoLog, False)
            End Select

        Catch E As Exception
            ' Passes True where the other calls pass gAutoLog, so this failure is logged
            ' whatever the automatic logging setting is. The exception does not reach the
            ' host.
            LogMessage("Unsuccessful Entering ExecuteTrial():" & E.Message, LogMessageEnum.eError, True, False)
        End Try

    End Sub

    Public Sub New()
        gInfo = New ProductInfo
        gInfo.ApplicationID = "Imaging"
        ' The arrays are 1-based: ModName and ModCat are read for 1 to ModCount.
        lModCount = 2
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "Imaging"
        lAuthor = "Example Vendor Ltd"
        lInfo = "Imaging Plugin Pack:native"

        lModName(1) = "CMYK2Composite"
        lModCat(1) = "Imaging"
        lModName(2) = "SimpleImageConvert"
        lModCat(2) = "Imaging"
    End Sub

End Class
