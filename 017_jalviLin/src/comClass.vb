' Exposes a plug-in to COM hosts: the host writes settings through write-only properties that go
' straight into shared global variables, and reads results back through read-only properties over
' the same globals. Lists of variables, triggers and database settings arrive as single strings
' that are split on separators returned by MTLstr. PropertiesTrial opens a setup form for a named
' command, and SetupData then returns the edited fields joined into one string. ExecuteTrial
' clears the per-run error and log state, then passes the data to the run routine that matches the
' command name. After that run, ErrorCounter, ErrorList, RunError, ErrorMessage and the UserVar
' arrays describe its outcome.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' ComClass builds the COM interface from the public members below, so renaming or removing one
''' changes what COM hosts can call.
''' </summary>
<ProgId("ixvolorjalviLin.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass
    ''' <summary>
    ''' The three GUIDs identify the class, its interface and its events to COM; changing them
    ''' breaks clients that were built against the registered identities.
    ''' </summary>
    Public Const ClassId As String = "ed018afd-b48e-4fc8-9f79-79a8b4c706b7"
    Public Const InterfaceId As String = "3f5ae189-d2a4-491e-ad92-2f77ab7f0363"
    Public Const EventsId As String = "0671a33d-2a0a-47b3-bb39-251cd92b3b12"

    '   For Plugin Properties ===================================================================
    Private lAuthor As String
    Private lInfo As String
    ''' <summary>
    ''' Counts the modules this class reports; the constructor sizes lModName and lModCat from it.
    ''' </summary>
    Private lModCount As Short
    Private lModName() As String
    ''' <summary>
    ''' Each module's image sits at the same position and key in the small and large lists, so a
    ''' host can use one index or key for either size.
    ''' </summary>
    Private lIconsSmall As ImageList
    Private lIconsLarge As ImageList
    Private lCatIconsSmall As ImageList
    Private lCatIconsLarge As ImageList

    '   For Plugin Properties ===================================================================

    Private lModCat() As String
    Private lSetupCanceled As Boolean
    Public Sub OpenLogDatabase()
        ' Nothing is opened unless at least one of the three flags is True, so hosts must set
        ' those properties, and DBlogConfig, before calling this.
        If gLog2Database Or gMonitorWarning Or gMonitorError Then modCommon.OpenLogDatabase()
    End Sub
    Public WriteOnly Property Title() As String
        Set(value As String)
            gTitle = value
        End Set
    End Property
    Public WriteOnly Property MonitorWarning() As Boolean
        Set(value As Boolean)
            gMonitorWarning = value
        End Set
    End Property

    Public WriteOnly Property MonitorError() As Boolean
        Set(value As Boolean)
            gMonitorError = value
        End Set
    End Property
    Public WriteOnly Property LogErrors() As Boolean
        Set(value As Boolean)
            gLogErrors = value
        End Set
    End Property
    Public WriteOnly Property LogTable() As String
        Set(value As String)
            gLogTable = value
        End Set
    End Property

    Public WriteOnly Property Log2Database() As Boolean
        Set(value As Boolean)
            gLog2Database = value
        End Set
    End Property
    Public WriteOnly Property DBlogConfig() As String
        Set(value As String)
            Dim parts() As String
            ' Expects exactly the fields read below, indices 0 to 13 in this order. Fewer fields
            ' throw IndexOutOfRangeException; extra fields are ignored. Text comparison matches
            ' the separator without regard to case.
            parts = Split(value, MTLstr(1), -1, CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(parts(0))
            gDBlog.dbDB = parts(1)
            ' Enum.Parse is case-sensitive here and also accepts a numeric string; a name that is
            ' not in DatabaseDriver throws, as do bad numbers in the CInt and CBool fields.
            gDBlog.dbDriver = CType([Enum].Parse(GetType(DatabaseDriver), parts(2)), DatabaseDriver)
            gDBlog.dbDSN = parts(3)
            gDBlog.dbMDB = parts(4)
            gDBlog.dbName = parts(5)
            gDBlog.dbPersistSecurityInfo = CBool(parts(6))
            gDBlog.dbPWD = parts(7)
            gDBlog.dbQueryTimeout = CInt(parts(8))
            gDBlog.dbServer = parts(9)
            gDBlog.dbTrustedConnection = CBool(parts(10))
            gDBlog.dbType = parts(11)
            gDBlog.dbUID = parts(12)
            gDBlog.dbUseLogonIdentity = CBool(parts(13))
        End Set
    End Property

    Public WriteOnly Property Popup() As ContextMenuStrip
        Set(value As ContextMenuStrip)
            gCMmain = value
        End Set
    End Property

    Public WriteOnly Property ACR() As Boolean
        Set(value As Boolean)
            gACR = value
        End Set
    End Property

    Public Sub SetACRlist(strVarlist As String)
        Dim sList() As String
        Dim parts As String
        Dim lsItem As clsTrigger

        ' used if subroutine is called more than one time
        gACRlist = New Collection
        ' gACRlist is replaced before this check, so an empty string clears the list left by an
        ' earlier call.
        If strVarlist = "" Then Exit Sub
        sList = Split(strVarlist, MTLstr(2), -1, CompareMethod.Text)
        For Each parts In sList
            ' Skips empty entries, such as the one a trailing separator leaves behind.
            If parts = "" Then Continue For
            Dim s() As String
            ' Each entry needs at least two subfields: the first becomes the trigger and the
            ' second the description. An entry without a second subfield throws, and any further
            ' subfields are dropped.
            s = Split(parts, MTLstr(3), -1, CompareMethod.Text)
            lsItem = New clsTrigger
            lsItem.varTrigger = s(0)
            lsItem.varDescription = s(1)
            gACRlist.Add(lsItem)
        Next
    End Sub

    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property

    Public WriteOnly Property CollectErrors() As Boolean
        Set(value As Boolean)
            gCollectErrors = value
        End Set
    End Property
    Public ReadOnly Property ErrorList As String
        Get
            Dim myList As String = ""
            Dim el As clsErrorList

            For Each el In gErrorList
                ' Each entry adds its six fields with MTLstr(4) to MTLstr(9) after them, the last
                ' one included, so the result ends with a separator. An empty collection yields
                ' "".
                myList = myList & el.Command & MTLstr(4) & el.ErrorID & MTLstr(5) & el.ErrorMessage & MTLstr(6) & el.Logfile & MTLstr(7) & el.Timestamp & MTLstr(8) & el.WorkflowName & MTLstr(9)
            Next
            Return myList
        End Get
    End Property
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(value As String)
            gLastLogString = value
        End Set
    End Property

    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(value As Integer)
            gLogTime = value
        End Set
    End Property

    Public ReadOnly Property IconsSmall() As ImageList
        Get
            Return lIconsSmall
        End Get
    End Property

    Public ReadOnly Property IconsLarge() As ImageList
        Get
            Return lIconsLarge
        End Get
    End Property

    Public ReadOnly Property CatIconsSmall() As ImageList
        Get
            Return lCatIconsSmall
        End Get
    End Property

    Public ReadOnly Property CatIconsLarge() As ImageList
        Get
            Return lCatIconsLarge
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            ' Reports the assembly version of this plug-in as four dotted parts,
            ' major.minor.build.revision, not the version of the host.
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property

    Public WriteOnly Property LogAll() As Boolean
        Set(value As Boolean)
            gLogAll = value
        End Set
    End Property

    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property

    Public ReadOnly Property SetupData() As String
        Get
            Dim s As String = ""
            Dim i As Integer

            ' A canceled setup yields "", so the host cannot tell a cancel from empty data without
            ' also reading SetupCanceled.
            If lSetupCanceled Then Return ""
            For i = 0 To gData.Length - 1
                ' Concatenating a Nothing slot adds nothing, so padded slots that were never
                ' filled still contribute their separator.
                s = s & gData(i) & MTLstr(10)
            Next i
            ' Each element is followed by MTLstr(10), and the last three characters of the joined
            ' text are then cut off.
            If s <> "" Then s = s.Substring(0, s.Length - 3)
            Return s
        End Get
    End Property

    Public WriteOnly Property EnableLogging() As Boolean
        Set(value As Boolean)
            gEnableLogging = value
        End Set
    End Property

    Public WriteOnly Property LogDirectory() As String
        Set(value As String)
            gLogDir = value
        End Set
    End Property

    Public WriteOnly Property AutoLog() As Boolean
        Set(value As Boolean)
            gAutoLog = value
        End Set
    End Property

    Public WriteOnly Property WorkflowID() As String
        Set(value As String)
            gWorkflowID = value
        End Set
    End Property

    Public WriteOnly Property WorkflowName() As String
        Set(value As String)
            gWorkflowName = value
        End Set
    End Property

    Public WriteOnly Property Instance() As String
        Set(value As String)
            gInstance = value
        End Set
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
            Return gPluginName
        End Get
    End Property

    Public ReadOnly Property ModCount() As Short
        Get
            Return lModCount
        End Get
    End Property

    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ' The arrays run from 0 to lModCount; any index above that throws instead of returning
            ' Nothing.
            Return lModName(Index)
        End Get
    End Property

    Public ReadOnly Property ModCat(Index As Integer) As String
        Get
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

    Public Sub SetVariables(ByVal strVarList As String)
        Dim var As New clsVariable
        Dim sList() As String
        Dim parts As String

        ' used if subroutine is called more than one time
        gVariables = New Collection
        If strVarList = "" Then Exit Sub
        ' Each non-empty entry must split into at least a name and a group; a missing group throws
        ' and extra subfields are ignored. The collection is rebuilt on each call, so entries from
        ' an earlier call are not kept.
        sList = Split(strVarList, MTLstr(11), -1, CompareMethod.Text)
        For Each parts In sList
            If parts = "" Then Continue For
            Dim [string]() As String
            [string] = Split(parts, MTLstr(12), -1, CompareMethod.Text)
            var = New clsVariable
            var.varName = [string](0)
            var.varGroup = [string](1)
            gVariables.Add(var)
        Next
    End Sub

    Public Sub SetVariablesShared(strVarList As String)
        Dim var As New clsVariable
        Dim sList() As String
        Dim parts As String
        Dim [String]() As String

        ' used if subroutine is called more than one time
        gVariablesShared = New Collection
        If strVarList = "" Then Exit Sub
        ' Same format and rules as SetVariables, but fills the shared-variable collection and uses
        ' the separators MTLstr(13) and MTLstr(14).
        sList = Split(strVarList, MTLstr(13), -1, CompareMethod.Text)
        For Each parts In sList
            If parts = "" Then Continue For
            [String] = Split(parts, MTLstr(14), -1, CompareMethod.Text)
            var = New clsVariable
            var.varName = [String](0)
            var.varGroup = [String](1)
            gVariablesShared.Add(var)
        Next
    End Sub

    Public Sub Abort()
        ' Only sets the shared flag; the running command has to check gAbort for this to stop it.
        gAbort = True
    End Sub

    Public Sub Init()
        Dim is_base As Image

        ' Creates new lists, replacing those made in the constructor, so calling Init twice
        ' rebuilds the lists instead of adding images twice.
        lIconsSmall = New ImageList
        lIconsLarge = New ImageList
        lCatIconsSmall = New ImageList
        lCatIconsLarge = New ImageList
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)

        'if displaying images in a listview for Windows XP or higher, you MUST
        'use ImageList.colordepth=colordepth.depth32bit
        'otherwise you will get NO TRANSPARENCY on the images!
        ' XP or higher only = COMCTL32.DLL version 6!
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        ' All four lists use 32-bit color, following the transparency note above.
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        '    Fill small icon list ===========================================================

        lIconsSmall.Images.Add(MTLstr(15), My.Resources.is_ServicesControl)

        '    Fill large icon list ===========================================================

        lIconsLarge.Images.Add(MTLstr(16), My.Resources.il_ServicesControl)


        '    Fill base icon list ===========================================================

        is_base = My.Resources.is_ServicesControl


        '    Fill small icon list ===========================================================

        lCatIconsSmall.Images.Add(MTLstr(17), is_base)

        '    Fill large icon list ===========================================================

        lCatIconsLarge.Images.Add(MTLstr(18), is_base)

        '  RegEdit Service =================================================================
        '    Fill small icon list ===========================================================

        lIconsSmall.Images.Add(MTLstr(19), My.Resources.is_RegEdit)

        '    Fill large icon list ===========================================================

        lIconsLarge.Images.Add(MTLstr(20), My.Resources.il_RegEdit)


        '    Fill small icon list ===========================================================

        lCatIconsSmall.Images.Add(MTLstr(21), is_base)

        '    Fill large icon list ===========================================================

        lCatIconsLarge.Images.Add(MTLstr(22), is_base)

    End Sub

    '    For COM Plugin ==========================================================================
    Public Sub SetupInit()
        ' Gives setup a clean state: both variable collections are emptied and the user-variable
        ' arrays become single-slot arrays whose slot 0 is Nothing.
        gVariables = New Collection
        gVariablesShared = New Collection
        gUserVarName = New String(0) {}
        gUserVarData = New String(0) {}
    End Sub

    '    For COM Plugin ==========================================================================
    Public Sub PropertiesTrial(PluginName As String, CommandData As String)
        Dim frm As KryptonForm
        Try
            ' A plain form is created first so the Dispose calls at the end and in Catch have an
            ' object even when no case matches; each matching case disposes it before creating the
            ' real form.
            frm = New KryptonForm
            If CommandData <> "" Then
                ' Binary comparison makes this split case-sensitive, unlike the other splits here.
                ' ReDim Preserve then sets the array to MAXDATA + 1 slots: three fields fill slots
                ' 0 to 2 and leave the rest Nothing, while fields beyond MAXDATA are dropped.
                gData = Split(CommandData, MTLstr(25), , CompareMethod.Binary)
                ReDim Preserve gData(0 To MAXDATA)
            Else
                ReDim gData(0 To MAXDATA)
            End If

            ' Reset before the dialog opens, so a canceled earlier setup does not affect this one;
            ' an unmatched name leaves it False.
            lSetupCanceled = False

            ' The name is upper-cased before matching, so a case only matches if MTLstr(23) or
            ' MTLstr(24) returns upper-case text.
            Select Case PluginName.ToUpper
                Case MTLstr(23)
                    frm.Dispose()
                    frm = New frmCommandServicesControl
                    ' Any result other than OK, including closing the window, counts as canceled,
                    ' and SetupData then returns "".
                    If frm.ShowDialog <> DialogResult.OK Then
                        lSetupCanceled = True
                    End If
                Case MTLstr(24)
                    frm.Dispose()
                    frm = New frmCommandRegEdit
                    If frm.ShowDialog <> DialogResult.OK Then
                        lSetupCanceled = True
                    End If
            End Select
            frm.Dispose()
        Catch ex As Exception
            ' frm is still Nothing if creating the first form threw, which is why it is checked
            ' before Dispose.
            If frm IsNot Nothing Then frm.Dispose()
            MessageBox.Show(ex.Message, MTLstr(26), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '    For COM Plugin ==========================================================================
    Public Sub ExecuteTrial(PluginName As String, Data() As String, DataOrg() As String)
        Try
            LogMessage(MTLstr(27) & PluginName & MTLstr(28), LogMessageEnum.eError, gAutoLog, False)
            ' The per-run results are reset before dispatch, so ErrorCounter, ErrorList, RunError
            ' and LastLogString describe only this call.
            gUserVarName = New String(0) {}
            gUserVarData = New String(0) {}
            gCommandName = PluginName

            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            gErrorList = New Collection

            Select Case PluginName.ToUpper
                Case MTLstr(29)
                    RunServicesControl(Data, DataOrg)
                Case MTLstr(30)
                    RunRegEdit(Data, DataOrg)
                ' An unknown command name is logged and does not throw, so the host sees no
                ' exception for it.
                Case Else
                    LogMessage(MTLstr(31) & PluginName & MTLstr(32), LogMessageEnum.eError, gAutoLog, False)
            End Select
        Catch ex As Exception
            ' The exception is logged with True in place of gAutoLog for the third argument, and
            ' is not rethrown to the host.
            LogMessage(MTLstr(33) & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Public Sub New()
        ' Sets what the hosts read when they list the plug-in (ModCount, ModName, ModCat, Info,
        ' Author) and creates the image lists Init fills.
        On Error Resume Next

        gInfo = New ProductInfo
        ' On Error Resume Next skips any statement that fails, so the constructor always finishes,
        ' even if some fields stay unset.
        gInfo.ApplicationID = "Windows"

        lIconsSmall = New ImageList
        lIconsLarge = New ImageList
        lCatIconsSmall = New ImageList
        lCatIconsLarge = New ImageList

        ' The names are those the setup and run dispatch test in upper case (MTLstr 23/29 and 24/30).
        ' The arrays are 1-based; slot 0 stays Nothing.
        lModCount = 2
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "Windows"
        lAuthor = "Example Software"
        lInfo = "Windows Plugin Pack:native"

        lModName(1) = "ServicesControl"
        lModCat(1) = "Windows"
        lModName(2) = "RegEdit"
        lModCat(2) = "Windows"
    End Sub

End Class
