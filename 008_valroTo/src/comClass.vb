' Implements a COM-visible database plugin that lets a host configure logging, pass variable and
' trigger lists as delimited strings, and then show a setup dialog for, or run, one of five
' commands: bulk import, table export, XML export, database compaction and script object. Nearly
' every property setter writes straight into module-level g-prefixed globals, so this object
' shares its state with the forms and Run routines it calls. A host constructs the object, calls
' Init to fill the icon lists, and sets properties and lists. It then calls PropertiesTrial for
' setup or ExecuteTrial to run. Results come back through SetupData, ErrorList, ErrorCounter,
' RunError and the UserVar arrays.
Imports System.Data.OleDb
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports MySql.Data.MySqlClient

''' <summary>
''' COM clients create and bind this class through the ProgId and the three GUID constants below, so
''' changing any of them breaks existing registrations.
''' </summary>
<System.Runtime.InteropServices.ProgId("ixvolorvalroTo.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

    Public Const ClassId As String = "35c0e9be-7d58-4cd5-b012-750ab149ee8d"
    Public Const InterfaceId As String = "b17f21bd-0e0f-4611-93d7-afb8ef4ab50b"
    Public Const EventsId As String = "723c8d8a-fbeb-4241-840b-619ee8438347"

    'local variable(s) to hold property value(s)
    Private lAuthor As String 'local copy
    Private lInfo As String 'local copy
    Private lModCount As Short 'local copy
    ''' <summary>
    ''' The name and category tables are filled in New and indexed from 1 to lModCount, which leaves
    ''' slot 0 as Nothing.
    ''' </summary>
    Private lModName() As String 'local copy
    ''' <summary>
    ''' The four image lists stay empty until Init runs, and every image in them is keyed by the
    ''' lower-case command name.
    ''' </summary>
    Private lIconsSmall As New ImageList
    Private lIconsLarge As New ImageList
    Private lCatIconsSmall As New ImageList
    Private lCatIconsLarge As New ImageList
    Private lModCat() As String 'local copy
    ''' <summary>
    ''' PropertiesTrial sets this flag when the user leaves a setup dialog without OK.
    ''' </summary>
    Private lSetupCanceled As Boolean 'local copy
    'local variable(s) to hold property value(s)

    Public Sub OpenLogDatabase()
        ' The log database is opened only when database logging, warning monitoring or error
        ' monitoring is on, so set those properties before calling this.
        If gLog2Database Or gMonitorWarning Or gMonitorError Then modCommon.OpenLogDatabase()
    End Sub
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

    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal value As String)
            Dim lst() As String

            ' Text comparison makes the separator match case-insensitively, and the fields that
            ' follow are read by fixed position.
            lst = Split(value, ListSep, , CompareMethod.Text)
            gDBlog.dbConnectionTimeout = lst(0)
            gDBlog.dbDB = lst(1)
            ' The third field must name a DatabaseDriver member, or Enum.Parse throws; a value
            ' with fewer than fourteen fields throws IndexOutOfRangeException before every field
            ' is assigned.
            gDBlog.dbDriver = [Enum].Parse(GetType(DatabaseDriver), lst(2))
            gDBlog.dbDSN = lst(3)
            gDBlog.dbMDB = lst(4)
            gDBlog.dbName = lst(5)
            gDBlog.dbPersistSecurityInfo = lst(6)
            gDBlog.dbPWD = lst(7)
            gDBlog.dbQueryTimeout = lst(8)
            gDBlog.dbServer = lst(9)
            gDBlog.dbTrustedConnection = lst(10)
            gDBlog.dbType = lst(11)
            gDBlog.dbUID = lst(12)
            gDBlog.dbUseLogonIdentity = lst(13)
        End Set
    End Property
    Public WriteOnly Property Popup() As ContextMenuStrip
        Set(ByVal value As ContextMenuStrip)
            gCMmain = value
        End Set
    End Property

    Public WriteOnly Property ACR() As Boolean
        Set(ByVal value As Boolean)
            gACR = value
        End Set
    End Property
    Public Sub SetACRlist(ByVal strVarlist As String)
        ' Each call replaces the trigger list, so an empty string leaves an empty collection
        ' rather than the previous triggers.
        gACRlist = New Collection
        If strVarlist = "" Then
        Else
            Dim lst() As String = Split(strVarlist, ListSep, , CompareMethod.Text)
            For j = 0 To lst.Length - 1
                Dim acrItem As String = lst(j)
                ' Empty items, such as those between two adjacent ListSep separators, are skipped
                ' and produce no trigger.
                If acrItem = "" Then
                Else
                    ' The first StrFld field is the trigger and the second is its description, so
                    ' an item without StrFld throws when trig(1) is read.
                    Dim trig() As String = Split(acrItem, StrFld, , CompareMethod.Text)
                    Dim o As New clsTrigger
                    o.varTrigger = trig(0)
                    o.varDescription = trig(1)
                    gACRlist.Add(o)
                End If
            Next
        End If
    End Sub


    Public ReadOnly Property ErrorCounter() As Integer
        Get
            ErrorCounter = gErrorCounter
        End Get
    End Property

    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal value As Boolean)
            gCollectErrors = value
        End Set
    End Property
    Public ReadOnly Property ErrorList() As String
        Get
            Dim errstr As String = ""
            ' gErrorList is replaced with a new collection at the start of each ExecuteTrial, so
            ' this lists only the errors from the latest run.
            For Each o As clsErrorList In gErrorList
                ' Each error is one row of Command, ID, message, log file, timestamp and workflow
                ' name joined by ListSep, and every row ends with "}|{", as the daemon reads it.
                errstr = errstr & o.Command & ListSep & o.ErrorID & ListSep & o.ErrorMessage & ListSep & o.Logfile & ListSep & o.Timestamp & ListSep & o.WorkflowName & "}|{"
            Next
            Return errstr
        End Get
    End Property


    ''' <summary>
    ''' ExecuteTrial clears this to an empty string before each run.
    ''' </summary>
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal value As String)
            gLastLogString = value
        End Set
    End Property


    ''' <summary>
    ''' ExecuteTrial resets this to 0 before each run.
    ''' </summary>
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal value As Integer)
            gLogTime = value
        End Set
    End Property

    ''' <summary>
    ''' These getters return the list instances themselves, so a caller that adds or removes images
    ''' changes what the plugin holds.
    ''' </summary>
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

    Public ReadOnly Property Version() As String
        Get
            ' The version comes from this plugin assembly's metadata, not from the host.
            Version = Assembly.GetExecutingAssembly.GetName.Version.ToString()
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = gErrorMessage
        End Get
    End Property

    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal value As Boolean)
            gLogAll = value
        End Set
    End Property
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            SetupCanceled = lSetupCanceled
        End Get
    End Property
    Public ReadOnly Property SetupData() As String
        Get
            Dim data As String = ""
            Dim dt() As String
            ' PropertiesTrial sizes gData to MAXDATA+1 elements, so the joined result normally has
            ' that many fields, including empty ones.
            dt = gData
            For i = 0 To dt.Length - 1
                Dim d As String = dt(i)
                ' A separator is appended after every element, including the last.
                data = String.Concat(data, d, ListSep)
            Next
            If data = "" Then
            Else
                ' Three characters are cut to drop the trailing separator; with gData {"a","b"},
                ' the string "a" ListSep "b" ListSep becomes "a" ListSep "b" when ListSep is three
                ' characters long.
                data = data.Substring(0, data.Length - 3)
            End If
            Return data
        End Get
    End Property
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

    Public WriteOnly Property WorkflowID() As String
        Set(ByVal value As String)
            gWorkflowID = value
        End Set
    End Property

    Public WriteOnly Property WorkflowName() As String
        Set(ByVal value As String)
            gWorkflowName = value
        End Set
    End Property

    Public WriteOnly Property Instance() As String
        Set(ByVal value As String)
            gInstance = value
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
            Name = gPluginName
        End Get
    End Property
    Public ReadOnly Property ModCount() As Short
        Get
            ModCount = lModCount
        End Get
    End Property
    ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ' The valid indexes run from 1 to ModCount; index 0 returns Nothing and anything above
            ' ModCount throws.
            ModName = lModName(Index)
        End Get
    End Property

    ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            ModCat = lModCat(Index)
        End Get
    End Property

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
            ' SetupInit and ExecuteTrial reset this to a one-element array; the array returned is
            ' the global instance itself.
            UserVarName = gUserVarName
        End Get
    End Property
    Public ReadOnly Property UserVarData() As String()
        Get
            UserVarData = gUserVarData
        End Get
    End Property
    ''' <summary>
    ''' Uses the same format as SetACRlist: ListSep between entries and StrFld between name and
    ''' group, with empty entries skipped.
    ''' </summary>
    Public Sub SetVariables(ByVal strVarList As String)
        Dim z As New clsVariable
        ' The previous variable list is discarded on every call, even when strVarList is empty.
        gVariables = New Collection
        If strVarList = "" Then
        Else
            Dim lst() As String = Split(strVarList, ListSep, , CompareMethod.Text)
            For j = 0 To lst.Length - 1
                Dim sa As String = lst(j)
                If sa = "" Then
                Else
                    Dim s() As String = Split(sa, StrFld, , CompareMethod.Text)
                    z = New clsVariable
                    z.varName = s(0)
                    z.varGroup = s(1)
                    gVariables.Add(z)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like SetVariables but fills the shared-variable collection, which is kept separate
    ''' from gVariables.
    ''' </summary>
    Public Sub SetVariablesShared(ByVal strVarList As String)
        Dim z As New clsVariable

        gVariablesShared = New Collection
        If strVarList = "" Then
        Else
            Dim lst() As String = Split(strVarList, ListSep, , CompareMethod.Text)
            For j = 0 To lst.Length - 1
                Dim sa As String = lst(j)
                If sa = "" Then
                Else
                    Dim s() As String = Split(sa, StrFld, , CompareMethod.Text)
                    z = New clsVariable
                    z.varName = s(0)
                    z.varGroup = s(1)
                    gVariablesShared.Add(z)
                End If
            Next
        End If
    End Sub
    Public Sub Abort()
        ' Only the flag is set here, so stopping depends on the running command checking gAbort.
        gAbort = True
    End Sub
    Public Sub Init()
        Dim img As Image
        ' This small bulk-import image is reused as the category icon for every command, because
        ' all commands share the single category "Database".
        img = My.Resources.is_BulkImport
        With lIconsSmall
            .ImageSize = New Size(16, 16)
        End With
        With lIconsLarge
            .ImageSize = New Size(32, 32)
        End With
        With lCatIconsSmall
            .ImageSize = New Size(16, 16)
        End With
        With lCatIconsLarge
            .ImageSize = New Size(32, 32)
        End With
        ' Size and colour depth are set before any image is added, because changing either on an
        ' ImageList that already holds images clears its images.
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        ' Each command key goes into all four lists, and the keys match the lower-cased lModName
        ' entries so a host can look an icon up by command name.
        lIconsSmall.Images.Add("bulkimport", My.Resources.is_BulkImport)
        lIconsLarge.Images.Add("bulkimport", My.Resources.il_BulkImport)
        lCatIconsSmall.Images.Add("bulkimport", img)
        lCatIconsLarge.Images.Add("bulkimport", img)
        lIconsSmall.Images.Add("exporttable", My.Resources.is_ExportTable)
        lIconsLarge.Images.Add("exporttable", My.Resources.il_ExportTable)
        lCatIconsSmall.Images.Add("exporttable", img)
        lCatIconsLarge.Images.Add("exporttable", img)
        lIconsSmall.Images.Add("xmlexport", My.Resources.is_XMLexport)
        lIconsLarge.Images.Add("xmlexport", My.Resources.il_XMLexport)
        lCatIconsSmall.Images.Add("xmlexport", img)
        lCatIconsLarge.Images.Add("xmlexport", img)
        lIconsSmall.Images.Add("compactdatabase", My.Resources.is_DBcompact)
        lIconsLarge.Images.Add("compactdatabase", My.Resources.il_DBcompact)
        lCatIconsSmall.Images.Add("compactdatabase", img)
        lCatIconsLarge.Images.Add("compactdatabase", img)
        lIconsSmall.Images.Add("scriptobject", My.Resources.is_ScriptObject)
        lIconsLarge.Images.Add("scriptobject", My.Resources.il_ScriptObject)
        lCatIconsSmall.Images.Add("scriptobject", img)
        lCatIconsLarge.Images.Add("scriptobject", img)
    End Sub

    Public Sub SetupInit()
        ' Clears both variable collections and resets the user-variable arrays to one element
        ' before a setup dialog is shown.
        gVariables = New Collection
        gVariablesShared = New Collection
        gUserVarName = New String(0) {}
        gUserVarData = New String(0) {}
    End Sub
    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        Dim frm As KryptonForm
        Try
            frm = New KryptonForm
            ' An empty CommandData gives MAXDATA+1 Nothing slots for the dialog to fill.
            If CommandData = "" Then
                'Leeren!!!
                gData = New String(MAXDATA) {}
            Else
                ' Binary comparison is used here, unlike the Text comparison in the other splits.
                gData = Split(CommandData, ListSep, , CompareMethod.Binary)
                ' ReDim Preserve pads with Nothing or truncates to exactly MAXDATA+1 elements, so
                ' forms can index any slot up to MAXDATA without a bounds check.
                ReDim Preserve gData(MAXDATA)
            End If

            lSetupCanceled = False
            gCommandName = PluginName
            ' The match is case-insensitive, and an unknown name shows no dialog and leaves
            ' lSetupCanceled False.
            Select Case PluginName.ToUpper
                Case "BULKIMPORT"
                    ' The placeholder KryptonForm exists only so that frm is never Nothing at the
                    ' final Dispose, and each case disposes it before replacing it with the real
                    ' form.
                    frm.Dispose()
                    frm = New frmCommandBulkImport
                    If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    Else
                    End If
                Case "EXPORTTABLE"
                    frm.Dispose()
                    frm = New frmCommandExportTable
                    If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    Else
                    End If
                Case "XMLEXPORT"
                    ' This flag is set False for setup here, while ExecuteTrial sets it True
                    ' before running the XML export.
                    xmlIsRunning = False
                    frm.Dispose()
                    frm = New frmCommandXMLexport
                    If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    Else

                    End If
                Case "COMPACTDATABASE"
                    frm.Dispose()
                    frm = New frmCommandDBcompact
                    If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    Else
                    End If
                Case "SCRIPTOBJECT"
                    frm.Dispose()
                    frm = New frmCommandScriptObject
                    If frm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                        lSetupCanceled = True
                    Else
                    End If
            End Select
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here
            ' explicitly.
            frm.Dispose()
        Catch ex As Exception
            ' frm can still be Nothing if the KryptonForm constructor threw, hence the check.
            If frm IsNot Nothing Then frm.Dispose()
            ' Setup failures are only shown to the user, and lSetupCanceled keeps whatever value
            ' it had at that point.
            MessageBox.Show(ex.Message, "Properties", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)

        ' Any exception escaping a Run routine is logged here rather than passed back to the COM
        ' caller.
        Try

            LogMessage("Start executing Plugin '" & PluginName & "' ...", LogMessageEnum.eError, gAutoLog, False)
            ' All per-run results are reset before dispatch, so the values a host reads afterwards
            ' reflect only this run.
            gUserVarName = New String(0) {}
            gUserVarData = New String(0) {}
            gCommandName = PluginName
            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            gErrorList = New Collection
            Dim s As String = PluginName.ToUpper
            ' Each matched case exits right after its Run call, so reaching the line after Select
            ' means the name matched no command.
            Select Case s
                Case "BULKIMPORT"
                    ' BulkImport and CompactDatabase receive only Data, while the other three
                    ' commands also receive DataOrg.
                    Call RunBulkImport(Data)
                    Exit Sub
                Case "EXPORTTABLE"
                    Call RunExportTable(Data, DataOrg)
                    Exit Sub
                Case "XMLEXPORT"
                    xmlIsRunning = True
                    Call RunXMLexport(Data, DataOrg)
                    Exit Sub
                Case "COMPACTDATABASE"
                    Call RunDBcompact(Data)
                    Exit Sub
                Case "SCRIPTOBJECT"
                    Call RunScriptObject(Data, DataOrg)
                    Exit Sub
            End Select
            LogMessage("Plugin '" & PluginName & "' not found", LogMessageEnum.eError, gAutoLog, False)
        Catch ex As Exception

            ' The third argument here is True, where the other LogMessage calls pass gAutoLog.
            LogMessage("Execution aborted: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try

    End Sub

    Public Sub New()
        gInfo = New ProductInfo
        ' Adding a command means updating lModCount, the two tables below, Init's icon keys and
        ' both Select blocks, because the names here must match those cases case-insensitively.
        gInfo.ApplicationID = "Database"
        ' The arrays are 1-based: ModName and ModCat are read for 1 to ModCount.
        lModCount = 5
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "Database"
        lAuthor = "Example Vendor Ltd"
        lInfo = "Database Plugin Pack:native"

        lModName(1) = "BulkImport"
        lModCat(1) = "Database"
        lModName(2) = "ExportTable"
        lModCat(2) = "Database"
        lModName(3) = "XMLexport"
        lModCat(3) = "Database"
        lModName(4) = "CompactDatabase"
        lModCat(4) = "Database"
        lModName(5) = "ScriptObject"
        lModCat(5) = "Database"
    End Sub

End Class
