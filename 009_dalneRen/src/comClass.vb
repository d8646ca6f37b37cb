' Exposes a set of file commands to a COM host as a plugin. The host pushes logging, workflow and
' variable settings through write-only properties and setter subs. These store the settings in
' module-level globals shared with the command code, and the host reads results back through
' read-only properties. The constructor fills the list of four commands. Init loads their icons,
' PropertiesTrial shows one command's setup dialog and fills the setup data, and ExecuteTrial
' resets the per-run error state and then runs one command. Lists cross the COM boundary as
' strings: items are joined by "]|[" and fields within an item by "]~[".
Imports dalneRen.modCommon
Imports dalneRen.modBranoNix
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports dalneRen.modDatabaseObjectsPlugins

<System.Runtime.InteropServices.ProgId("ixvolordalneRen.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> Public Class comClass

    ''' <summary>
    ''' COM identities used by the ComClass attribute; changing any of them makes this a different
    ''' COM class to clients that registered the old values.
    ''' </summary>
    Public Const ClassId As String = "13b2fcea-495d-4802-a01d-0f074a1b1585"
    Public Const InterfaceId As String = "b21a53ee-8880-472d-9c46-c4333f10d6b8"
    Public Const EventsId As String = "05de68cb-cf0d-4517-acfc-c778c080842e"

    'Local copy of (plugins) variables
    Private lAuthor As String
    ''' <summary>
    ''' Plugin description values set once in the constructor and only read afterwards through Info,
    ''' Author, ModCount, ModName and ModCat.
    ''' </summary>
    Private lInfo As String
    Private lModCount As Int16
    ''' <summary>
    ''' Sized lModCount + 1 and filled from index 1, so index 0 stays unassigned.
    ''' </summary>
    Private lModName() As String
    ''' <summary>
    ''' Image lists keyed by command name, empty until Init fills them.
    ''' </summary>
    Private lIconsSmall As New System.Windows.Forms.ImageList
    Private lIconsLarge As New System.Windows.Forms.ImageList
    Private lCatIconsSmall As New System.Windows.Forms.ImageList
    Private lCatIconsLarge As New System.Windows.Forms.ImageList
    Private lModCat() As String
    ''' <summary>
    ''' PropertiesTrial resets this to False on each call and sets it to True when the dialog
    ''' returns anything other than OK.
    ''' </summary>
    Private lSetupCanceled As Boolean = False


    ''' <summary>
    ''' Does nothing unless Log2Database was set to True first, so the host should set Log2Database
    ''' and DBlogConfig before calling this.
    ''' </summary>
    Public Sub OpenLogDatabase()
        'open Logging database (if required)
        If gLog2Database Then
            modCommon.OpenLogDatabase()
        End If
    End Sub


    WriteOnly Property LogErrors() As Boolean
        Set(ByVal value As Boolean)
            modCommon.gLogErrors = value
        End Set
    End Property

    WriteOnly Property LogTable() As String
        Set(ByVal value As String)
            modCommon.gLogTable = value
        End Set
    End Property

    WriteOnly Property Log2Database() As Boolean
        Set(ByVal value As Boolean)
            modCommon.gLog2Database = value
        End Set
    End Property

    WriteOnly Property DBlogConfig() As String
        Set(ByVal value As String)
            ' Expects at least 14 fields in fixed order: connection timeout, database, driver,
            ' DSN, MDB, name, persist-security flag, password, query timeout, server, trusted
            ' flag, type, user id and logon-identity flag. Fewer fields throw an index error. The
            ' driver must be a DatabaseDriver member name, since Enum.Parse is called without
            ' ignoring case. The flags must be text CBool accepts, such as "True".
            Dim arrTemp() As String = Split(value, "]|[", , CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(arrTemp(0))
            gDBlog.dbDB = arrTemp(1)
            gDBlog.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), arrTemp(2)), DatabaseDriver)
            gDBlog.dbDSN = arrTemp(3)
            gDBlog.dbMDB = arrTemp(4)
            gDBlog.dbName = arrTemp(5)
            gDBlog.dbPersistSecurityInfo = CBool(arrTemp(6))
            gDBlog.dbPWD = arrTemp(7)
            gDBlog.dbQueryTimeout = CInt(arrTemp(8))
            gDBlog.dbServer = arrTemp(9)
            gDBlog.dbTrustedConnection = CBool(arrTemp(10))
            gDBlog.dbType = arrTemp(11)
            gDBlog.dbUID = arrTemp(12)
            gDBlog.dbUseLogonIdentity = CBool(arrTemp(13))
        End Set
    End Property

    WriteOnly Property Popup() As System.Windows.Forms.ContextMenuStrip
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = value
        End Set
    End Property

    WriteOnly Property ACR() As Boolean
        Set(ByVal value As Boolean)
            gACR = value
        End Set
    End Property

    ''' <summary>
    ''' Always replaces gACRlist, so an empty string clears it. Each non-empty item is
    ''' "trigger]~[description". For example, "A]~[first]|[B]~[second" yields two triggers. An item
    ''' with no "]~[" throws on strSplit(1).
    ''' </summary>
    Sub SetACRlist(ByVal strVarlist As String)
        gACRlist = New Collection
        If strVarlist <> "" Then
            Dim strSplit As String()
            Dim strItem As String
            Dim objACR As clsTrigger

            For Each strItem In Split(strVarlist, "]|[", , CompareMethod.Text)
                If strItem <> "" Then
                    strSplit = Split(strItem, "]~[", , CompareMethod.Text)
                    objACR = New clsTrigger
                    objACR.varTrigger = strSplit(0)
                    objACR.varDescription = strSplit(1)
                    gACRlist.Add(objACR)
                End If
            Next
        End If
    End Sub

    ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property

    WriteOnly Property CollectErrors() As Boolean
        Set(ByVal value As Boolean)
            gCollectErrors = value
        End Set
    End Property

    ReadOnly Property ErrorList() As String
        Get
            Dim Result As String = ""
            Dim val As clsErrorList
            For Each val In gErrorList
                ' Each entry becomes six fields joined by "]|[" and ends with "}|{", so a
                ' non-empty result always ends in "}|{". With no collected errors the result is
                ' empty.
                Result &= val.Command & "]|[" & val.ErrorID & "]|[" & val.ErrorMessage & "]|[" & val.Logfile & "]|[" & val.Timestamp & "]|[" & val.WorkflowName & "}|{"
            Next
            Return Result
        End Get
    End Property

    Property LastLogString() As String
        Get
            LastLogString = gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property

    Property LastLogtime() As Integer
        Get
            LastLogtime = gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property

    ReadOnly Property IconsSmall() As System.Windows.Forms.ImageList
        Get
            IconsSmall = lIconsSmall
        End Get
    End Property

    ReadOnly Property IconsLarge() As System.Windows.Forms.ImageList
        Get
            IconsLarge = lIconsLarge
        End Get
    End Property

    ReadOnly Property CatIconsSmall() As System.Windows.Forms.ImageList
        Get
            CatIconsSmall = lCatIconsSmall
        End Get
    End Property

    ReadOnly Property CatIconsLarge() As System.Windows.Forms.ImageList
        Get
            CatIconsLarge = lCatIconsLarge
        End Get
    End Property

    ReadOnly Property Version() As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = gErrorMessage
        End Get
    End Property

    WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
    End Property

    ReadOnly Property SetupCanceled() As Boolean
        Get
            SetupCanceled = lSetupCanceled
        End Get
    End Property

    ReadOnly Property SetupData() As String
        Get
            Dim Result As String = ""
            ' Joins every gData slot with "]|[" and then drops the trailing separator. For
            ' example, {"a","b"} becomes "a]|[b]|[" and then "a]|[b". PropertiesTrial pads gData
            ' to MAXDATA + 1 slots, so the result also carries the empty trailing fields.
            For Each entry As String In gData
                Result += entry & "]|["
            Next
            If Result <> "" Then
                Result = Result.Substring(0, Result.Length - 3)
            End If
            Return Result
        End Get
    End Property

    WriteOnly Property EnableLogging() As Boolean
        Set(ByVal Value As Boolean)
            gEnableLogging = Value
        End Set
    End Property

    WriteOnly Property LogDirectory() As String
        Set(ByVal Value As String)
            gLogDir = Value
        End Set
    End Property

    WriteOnly Property AutoLog() As Boolean
        Set(ByVal Value As Boolean)
            gAutoLog = Value
        End Set
    End Property

    WriteOnly Property WorkflowID() As String
        Set(ByVal Value As String)
            gWorkflowID = Value
        End Set
    End Property

    WriteOnly Property WorkflowName() As String
        Set(ByVal Value As String)
            gWorkflowName = Value
        End Set
    End Property

    WriteOnly Property Instance() As String
        Set(ByVal Value As String)
            gInstance = Value
        End Set
    End Property

    ReadOnly Property Info() As String
        Get
            Info = lInfo
        End Get
    End Property

    ReadOnly Property Author() As String
        Get
            Author = lAuthor
        End Get
    End Property

    ReadOnly Property Name() As String
        Get
            Name = gPluginName
        End Get
    End Property

    ReadOnly Property ModCount() As Int16
        Get
            ModCount = lModCount
        End Get
    End Property


    ''' <summary>
    ''' Valid indexes are 1 to ModCount. Index 0 returns Nothing and anything above ModCount throws.
    ''' </summary>
    ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ModName = lModName(Index)
        End Get
    End Property

    ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            ModCat = lModCat(Index)
        End Get
    End Property

    ReadOnly Property Registered() As Boolean
        Get
            Registered = gRegistered
        End Get
    End Property

    ReadOnly Property RunError() As Boolean
        Get
            RunError = gError
        End Get
    End Property

    ReadOnly Property UserVarName() As String()
        Get
            UserVarName = gUserVarName
        End Get
    End Property

    ReadOnly Property UserVarData() As String()
        Get
            UserVarData = gUserVarData
        End Get
    End Property

    ''' <summary>
    ''' Same item format as SetACRlist ("name]~[group"). It always replaces gVariables, so an empty
    ''' string leaves the collection empty.
    ''' </summary>
    Sub SetVariables(ByVal strVarList As String)
        ' This first instance is never added; each item gets a fresh clsVariable inside the loop.
        Dim objVar As New clsVariable

        gVariables = New Collection
        If strVarList <> "" Then
            Dim strSplit As String()
            Dim strItem As String

            For Each strItem In Split(strVarList, "]|[", , CompareMethod.Text)
                If strItem <> "" Then
                    strSplit = Split(strItem, "]~[", , CompareMethod.Text)
                    objVar = New clsVariable
                    objVar.varName = strSplit(0)
                    objVar.varGroup = strSplit(1)
                    gVariables.Add(objVar)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Identical parsing to SetVariables, but it fills gVariablesShared instead.
    ''' </summary>
    Sub SetVariablesShared(ByVal strVarList As String)
        Dim objVar As New clsVariable

        gVariablesShared = New Collection
        If strVarList <> "" Then
            Dim strSplit As String()
            Dim strItem As String

            For Each strItem In Split(strVarList, "]|[", , CompareMethod.Text)
                If strItem <> "" Then
                    strSplit = Split(strItem, "]~[", , CompareMethod.Text)
                    objVar = New clsVariable
                    objVar.varName = strSplit(0)
                    objVar.varGroup = strSplit(1)
                    gVariablesShared.Add(objVar)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only raises the shared gAbort flag; nothing here stops running work directly.
    ''' </summary>
    Sub Abort()
        gAbort = True
    End Sub

    ''' <summary>
    ''' Must run before the host reads the icon lists, because they are empty until this fills them.
    ''' </summary>
    Sub Init()
        'Icons
        Dim bmpImage As Drawing.Image = My.Resources.is_movefile
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        'Set Colordepth - Windows defaults to 8bit
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        lIconsSmall.Images.Add("MoveFile", My.Resources.is_movefile)
        lIconsLarge.Images.Add("MoveFile", My.Resources.il_movefile)
        lCatIconsSmall.Images.Add("MoveFile", bmpImage)
        lCatIconsLarge.Images.Add("MoveFile", bmpImage)

        lIconsSmall.Images.Add("PurgeFile", My.Resources.is_PurgeFile)
        lIconsLarge.Images.Add("PurgeFile", My.Resources.il_PurgeFile)
        lCatIconsSmall.Images.Add("PurgeFile", bmpImage)
        lCatIconsLarge.Images.Add("PurgeFile", bmpImage)

        lIconsSmall.Images.Add("CreateDirectory", My.Resources.is_createdirectory)
        lIconsLarge.Images.Add("CreateDirectory", My.Resources.il_createdirectory)
        lCatIconsSmall.Images.Add("CreateDirectory", bmpImage)
        lCatIconsLarge.Images.Add("CreateDirectory", bmpImage)

        lIconsSmall.Images.Add("RemoveDirectory", My.Resources.is_removedirectory)
        lIconsLarge.Images.Add("RemoveDirectory", My.Resources.il_removedirectory)
        lCatIconsSmall.Images.Add("RemoveDirectory", bmpImage)
        lCatIconsLarge.Images.Add("RemoveDirectory", bmpImage)
    End Sub

    ''' <summary>
    ''' Clears both variable collections and leaves each user-variable array with a single
    ''' unassigned slot.
    ''' </summary>
    Sub SetupInit()
        'initializes collections/arrays at start of setup
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub

    Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        ' Any error in this method is swallowed instead of reaching the host.
        On Error Resume Next
        ' This placeholder is disposed and replaced in each known case. For an unknown name no
        ' dialog opens, and lSetupCanceled stays False.
        Dim Result As KryptonForm = New KryptonForm()
        If CommandData <> "" Then
            ' The split is case-sensitive. ReDim Preserve then forces exactly MAXDATA + 1 slots,
            ' so the forms can index any slot up to MAXDATA. Extra fields are dropped.
            gData = Split(CommandData, "]|[", , CompareMethod.Binary)
            ReDim Preserve gData(MAXDATA)
        Else
            ReDim gData(MAXDATA)
        End If

        lSetupCanceled = False
        gCommandName = PluginName

        ' Name matching is case-insensitive because of ToUpper.
        Select Case PluginName.ToUpper
            Case "MOVEFILE"
                Result.Dispose()
                Result = New frmCommandMoveFile()
                If Result.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    lSetupCanceled = True
                End If
            Case "PURGEFILE"
                Result.Dispose()
                Result = New frmCommandPurgeFile()
                If Result.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    lSetupCanceled = True
                End If
            Case "CREATEDIRECTORY"
                Result.Dispose()
                Result = New frmCommandCreateDirectory()
                If Result.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    lSetupCanceled = True
                End If
            Case "REMOVEDIRECTORY"
                Result.Dispose()
                Result = New frmCommandRemoveDirectory()
                If Result.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    lSetupCanceled = True
                End If
        End Select
        Result.Dispose()
    End Sub

    ''' <summary>
    ''' The trial marker is logged at error level first. All per-run error state and user-variable
    ''' arrays are then reset, so ErrorCounter, ErrorList, RunError and UserVarName show only this
    ''' run.
    ''' </summary>
    Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        On Error GoTo ErrorHandler
        LogMessage("***TrialVersion*** (" & PluginName & ")", LogMessageEnum.eError, gAutoLog)
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
        gCommandName = PluginName
        gError = False
        gErrorMessage = ""
        gErrorCounter = 0
        gErrorList = New Collection
        Select Case PluginName.ToUpper
            Case "MOVEFILE"
                RunMoveFile(Data, DataOrg)
            Case "PURGEFILE"
                RunPurgeFile(Data, DataOrg)
            Case "CREATEDIRECTORY"
                RunCreateDirectory(Data, DataOrg)
            Case "REMOVEDIRECTORY"
                RunRemoveDirectory(Data, DataOrg)
            ' An unknown name only logs a warning, and gError stays False.
            Case Else
                LogMessage(">>> WARNING: " & PluginName & " is unknown!", LogMessageEnum.eError, gAutoLog)
        End Select
        Exit Sub
' The log call passes True rather than gAutoLog. This handler does not set gError.
ErrorHandler:
        LogMessage(">>> ERROR in Execute: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Sub New()
        'place any initialization here
        On Error Resume Next

        'Properties
        gInfo = New dalneRen.ProductInfo
        gInfo.ApplicationID = "File"

        PluginInit()

        Dim frmLicence As New DongleCode
        gRegistered = frmLicence.CheckLicense
        frmLicence = Nothing

        ' Adding a command means raising this count, naming it below, adding its icons in Init,
        ' and adding cases to PropertiesTrial and ExecuteTrial.
        lModCount = 4
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "File"
        lAuthor = "BranoNix Holding BV"
        lInfo = "File Plugin Pack:native"

        lModName(1) = "MoveFile"
        lModCat(1) = "File"

        lModName(2) = "PurgeFile"
        lModCat(2) = "File"

        lModName(3) = "CreateDirectory"
        lModCat(3) = "File"

        lModName(4) = "RemoveDirectory"
        lModCat(4) = "File"
    End Sub
End Class
