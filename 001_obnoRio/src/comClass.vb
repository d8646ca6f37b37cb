' Exposes a COM-visible plugin that offers eight commands: file copy and delete, log message,
' sleep, reboot, open URL, and clear or back up an event log. The host configures it mostly by
' writing properties that store into shared globals, and reads results back from others. Delimited
' strings carry structured data in and out of the plugin. Fields are separated by "]|[",
' sub-fields by "]~[", and error records end with "}|{". The host calls Init to fill the image
' lists and PropertiesTrial to show a command's setup dialog, then reads SetupData. ExecuteTrial
' runs a command by name and resets the shared error state first.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit

<System.Runtime.InteropServices.ProgId("ixvolorobnoRio.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

#Region "COMGuids"

    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "e9212230-d87c-450a-95b1-1111654b9652"
    Public Const InterfaceId As String = "e5fb6f82-72d0-49ca-a187-052a7032b30a"
    Public Const EventsId As String = "65aa529b-6e64-41de-b051-e5ec3f0e1b8b"

#End Region

#Region "IfstpnIAFunc"

    Dim lAuthor As String
    Dim lInfo As String
    Dim lModCount As Short
    ''' <summary>
    ''' lModName and lModCat are parallel arrays filled in New. Index 0 is never assigned, and
    ''' commands occupy 1 to lModCount.
    ''' </summary>
    Dim lModName() As String
    Dim lIconsSmall As New ImageList
    Dim lIconsLarge As New ImageList
    Dim lCatIconsSmall As New ImageList
    Dim lCatIconsLarge As New ImageList
    Dim lModCat() As String

    ''' <summary>
    ''' The database log opens only if Log2Database was set True before this call, so set that
    ''' property and DBlogConfig first.
    ''' </summary>
    Public Sub OpenLogDatabase()
        If gLog2Database = True Then modCommon.OpenLogDatabase()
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

    ''' <summary>
    ''' Expects at least 14 "]|["-separated fields in a fixed order, from connection timeout through
    ''' use-logon-identity. Fewer fields, or text that CInt, CBool or Enum.Parse rejects, throws
    ''' partway, and any fields already assigned stay changed.
    ''' </summary>
    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal Value As String)
            Dim arrTemp() As String
            arrTemp = Split(Value, "]|[", , CompareMethod.Text)
            gDBlog.dbConnectionTimeout = CInt(arrTemp(0))
            gDBlog.dbDB = arrTemp(1)
            ' Enum.Parse accepts a DatabaseDriver member name (case-sensitive) or its numeric
            ' value as text.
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

    Public WriteOnly Property Popup() As System.Windows.Forms.ContextMenuStrip
        Set(ByVal Value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property

    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property

    ''' <summary>
    ''' Each call replaces gACRlist with a new collection, so an empty string leaves it empty. Input
    ''' "A]~[first]|[]|[B]~[second" yields two triggers, A and B, because the blank middle entry is
    ''' skipped.
    ''' </summary>
    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim f As String
        Dim strTemp() As String
        Dim objVar As clsTrigger

        gACRlist = New Collection
        'Not empty?!
        If strVarlist <> "" Then
            'Fill array
            Dim s() As String = Split(strVarlist, "]|[", , CompareMethod.Text)
            'Fill objects
            'Fill collection
            For Each f In s
                'Not Empty?
                If f <> "" Then
                    'Fill Array
                    strTemp = Split(f, "]~[", , CompareMethod.Text)
                    objVar = New clsTrigger
                    objVar.varTrigger = strTemp(0)
                    objVar.varDescription = strTemp(1)
                    gACRlist.Add(objVar)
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
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property

    ''' <summary>
    ''' Each error becomes six fields joined by "]|[" and closed by "}|{", including the last
    ''' record. Two errors produce two "}|{" terminators, and an empty collection gives "".
    ''' </summary>
    Public ReadOnly Property ErrorList() As String
        Get
            Dim strTemp As String
            Dim objError As clsErrorList
            strTemp = ""
            For Each objError In gErrorList
                strTemp = strTemp & objError.Command & "]|[" & objError.ErrorID & "]|[" & objError.ErrorMessage & "]|[" & objError.Logfile & "]|[" & objError.Timestamp & "]|[" & objError.WorkflowName & "}|{"
            Next
            ErrorList = strTemp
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

    ''' <summary>
    ''' Holds gLogTime as a plain Integer. This class assigns no unit to it.
    ''' </summary>
    Public Property LastLogtime() As Integer
        Get
            LastLogtime = gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property

    ''' <summary>
    ''' These four lists stay empty until Init runs. Init adds one keyed image per command name.
    ''' </summary>
    Public ReadOnly Property IconsSmall() As System.Windows.Forms.ImageList
        Get
            IconsSmall = lIconsSmall
        End Get
    End Property

    Public ReadOnly Property IconsLarge() As System.Windows.Forms.ImageList
        Get
            IconsLarge = lIconsLarge
        End Get
    End Property

    Public ReadOnly Property CatIconsSmall() As System.Windows.Forms.ImageList
        Get
            CatIconsSmall = lCatIconsSmall
        End Get
    End Property

    Public ReadOnly Property CatIconsLarge() As System.Windows.Forms.ImageList
        Get
            CatIconsLarge = lCatIconsLarge
        End Get
    End Property

    Public ReadOnly Property Version() As String
        Get
            Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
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

    ''' <summary>
    ''' Set by PropertiesTrial and left False when the plugin name matches no command.
    ''' </summary>
    Private lSetupCanceled As Boolean = False
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            SetupCanceled = lSetupCanceled
        End Get
    End Property

    ''' <summary>
    ''' Joins every gData slot with "]|[" and then drops the trailing 3-character separator. For
    ''' example, {"a","b"} builds "a]|[b]|[" and returns "a]|[b". Empty slots still add separators,
    ''' so a padded gData keeps its full length in the output.
    ''' </summary>
    Public ReadOnly Property SetupData() As String
        Get
            Dim strTemp As String
            Dim f As String
            strTemp = ""
            For Each f In gData
                strTemp = strTemp & f & "]|["
            Next
            If strTemp <> "" Then strTemp = strTemp.Substring(0, strTemp.Length - 3)
            SetupData = strTemp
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
            Name = gPluginName
        End Get
    End Property

    Public ReadOnly Property ModCount() As Short
        Get
            ModCount = lModCount
        End Get
    End Property

    ''' <summary>
    ''' Valid indexes are 1 to ModCount. Index 0 returns Nothing, and anything past ModCount throws.
    ''' </summary>
    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            ModName = lModName(Index)
        End Get
    End Property

    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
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
            UserVarName = gUserVarName
        End Get
    End Property

    Public ReadOnly Property UserVarData() As String()
        Get
            UserVarData = gUserVarData
        End Get
    End Property

    ''' <summary>
    ''' Works the same way as SetACRlist but fills gVariables with clsVariable name/group pairs. The
    ''' clsVariable created before the loop is discarded, because each entry makes its own.
    ''' </summary>
    Public Sub SetVariables(ByVal strVarList As String)
        Dim objVar As clsVariable
        Dim f As String
        Dim strTemp() As String

        objVar = New clsVariable
        gVariables = New Collection
        'Not empty?!
        If strVarList <> "" Then
            'Fill array
            Dim s() As String = Split(strVarList, "]|[", , CompareMethod.Text)
            'Fill objects
            'Fill collection
            For Each f In s
                'Not Empty?
                If f <> "" Then
                    'Fill Array
                    strTemp = Split(f, "]~[", , CompareMethod.Text)
                    objVar = New clsVariable
                    objVar.varName = strTemp(0)
                    objVar.varGroup = strTemp(1)
                    gVariables.Add((objVar))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same parsing as SetVariables, except the results go into gVariablesShared, so the two lists
    ''' are set independently.
    ''' </summary>
    Public Sub SetVariablesShared(ByVal strVarList As String)
        Dim objVar As clsVariable
        Dim f As String
        Dim strTemp() As String

        objVar = New clsVariable
        gVariablesShared = New Collection
        'Not empty?!
        If strVarList <> "" Then
            'Fill array
            Dim s() As String = Split(strVarList, "]|[", , CompareMethod.Text)
            'Fill objects
            'Fill collection
            For Each f In s
                'Not Empty?
                If f <> "" Then
                    'Fill Array
                    strTemp = Split(f, "]~[", , CompareMethod.Text)
                    objVar = New clsVariable
                    objVar.varName = strTemp(0)
                    objVar.varGroup = strTemp(1)
                    gVariablesShared.Add((objVar))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only raises the shared gAbort flag. Nothing in this class clears it, and ExecuteTrial does
    ''' not reset it.
    ''' </summary>
    Public Sub Abort()
        gAbort = True
    End Sub

    Public Sub Init()

        ' One shared image serves as the category icon for every command in both category lists.
        Dim bmpTemp As Image

        bmpTemp = My.Resources.is_copyfile

        ' Icons are scaled to the ImageSize set here, and 32-bit depth keeps their alpha channel.
        ' Set both before adding images so they are stored at the intended size.
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)

        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        ' The keys match lModName in New, so a host can look up an icon by the command name it got
        ' from ModName.
        lIconsSmall.Images.Add("CopyFile", My.Resources.is_copyfile)
        lIconsLarge.Images.Add("CopyFile", My.Resources.il_copyfile)
        lCatIconsSmall.Images.Add("CopyFile", bmpTemp)
        lCatIconsLarge.Images.Add("CopyFile", bmpTemp)

        lIconsSmall.Images.Add("DeleteFile", My.Resources.is_DeleteFile)
        lIconsLarge.Images.Add("DeleteFile", My.Resources.il_DeleteFile)
        lCatIconsSmall.Images.Add("DeleteFile", bmpTemp)
        lCatIconsLarge.Images.Add("DeleteFile", bmpTemp)

        lIconsSmall.Images.Add("LogMessage", My.Resources.is_logmessage)
        lIconsLarge.Images.Add("LogMessage", My.Resources.il_logmessage)
        lCatIconsSmall.Images.Add("LogMessage", bmpTemp)
        lCatIconsLarge.Images.Add("LogMessage", bmpTemp)

        lIconsSmall.Images.Add("Sleep", My.Resources.is_sleep)
        lIconsLarge.Images.Add("Sleep", My.Resources.il_sleep)
        lCatIconsSmall.Images.Add("Sleep", bmpTemp)
        lCatIconsLarge.Images.Add("Sleep", bmpTemp)

        lIconsSmall.Images.Add("Reboot", My.Resources.is_Reboot)
        lIconsLarge.Images.Add("Reboot", My.Resources.il_Reboot)
        lCatIconsSmall.Images.Add("Reboot", bmpTemp)
        lCatIconsLarge.Images.Add("Reboot", bmpTemp)

        lIconsSmall.Images.Add("OpenURL", My.Resources.is_OpenURL)
        lIconsLarge.Images.Add("OpenURL", My.Resources.il_OpenURL)
        lCatIconsSmall.Images.Add("OpenURL", bmpTemp)
        lCatIconsLarge.Images.Add("OpenURL", bmpTemp)

        lIconsSmall.Images.Add("ClearEventLog", My.Resources.is_ClearEventlog)
        lIconsLarge.Images.Add("ClearEventLog", My.Resources.il_ClearEventlog)
        lCatIconsSmall.Images.Add("ClearEventLog", bmpTemp)
        lCatIconsLarge.Images.Add("ClearEventLog", bmpTemp)

        lIconsSmall.Images.Add("BackupEventLog", My.Resources.is_BackupEventLog)
        lIconsLarge.Images.Add("BackupEventLog", My.Resources.il_BackupEventLog)
        lCatIconsSmall.Images.Add("BackupEventLog", bmpTemp)
        lCatIconsLarge.Images.Add("BackupEventLog", bmpTemp)

    End Sub

    ''' <summary>
    ''' Clears both variable collections and shrinks the user-variable arrays to a single slot
    ''' (index 0) ahead of a setup session.
    ''' </summary>
    Public Sub SetupInit()
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub

    ''' <summary>
    ''' On Error Resume Next means any failure, such as a dialog that throws, is skipped silently.
    ''' Execution continues to the final Dispose.
    ''' </summary>
    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        On Error Resume Next

        Dim frmSetup As New KryptonForm

        'Initialize variables
        If CommandData <> "" Then
            ' Fields beyond index MAXDATA are cut off and missing ones are padded with Nothing.
            ' Either way gData ends with exactly MAXDATA + 1 slots, and SetupData later joins them
            ' back together.
            gData = Split(CommandData, "]|[", , CompareMethod.Binary)
            ReDim Preserve gData(MAXDATA)
        Else
            ReDim gData(MAXDATA)
        End If

        ' gCommandName and gData are both set before any dialog opens.
        lSetupCanceled = False
        gCommandName = PluginName

        'Choose command to execute
        Select Case PluginName.ToUpper()
            Case "COPYFILE"
                ' The placeholder form is disposed before being replaced, and the final Dispose
                ' releases whichever form is current. Only one form is alive at a time.
                frmSetup.Dispose()
                frmSetup = New frmCommandCopyFile
                ' Closing with any result other than OK, including Cancel or the window close box,
                ' counts as canceled.
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "DELETEFILE"
                frmSetup.Dispose()
                frmSetup = New frmCommandDeleteFile
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "LOGMESSAGE"
                frmSetup.Dispose()
                frmSetup = New frmCommandLogMessage
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "SLEEP"
                frmSetup.Dispose()
                frmSetup = New frmCommandSleep
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "REBOOT"
                frmSetup.Dispose()
                frmSetup = New frmCommandReboot
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "OPENURL"
                frmSetup.Dispose()
                frmSetup = New frmCommandOpenURL
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "CLEAREVENTLOG"
                frmSetup.Dispose()
                frmSetup = New frmCommandClearEventLog
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            Case "BACKUPEVENTLOG"
                frmSetup.Dispose()
                frmSetup = New frmCommandBackupEventLog
                If Not frmSetup.ShowDialog() = Windows.Forms.DialogResult.OK Then lSetupCanceled = True
        End Select

        frmSetup.Dispose()
    End Sub

    ''' <summary>
    ''' Data and DataOrg go unchanged to the matching Run routine.
    ''' </summary>
    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)

        On Error GoTo PROC_ERR

        'Initialize variables
        LogMessage("***TrialVersion*** (" & PluginName & ")", LogMessageEnum.eError, gAutoLog)
        ' Per-run state is reset before dispatch: user-variable arrays, error flag, message,
        ' counter and the error list. As a result, ErrorCounter, ErrorList and RunError describe
        ' only this run.
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
        gCommandName = PluginName
        gError = False
        gErrorMessage = ""
        gErrorCounter = 0
        gErrorList = New Collection

        Select Case PluginName.ToUpper()
            Case "COPYFILE"
                RunCopyFile(Data, DataOrg)
            Case "DELETEFILE"
                RunDeleteFile(Data, DataOrg)
            Case "LOGMESSAGE"
                RunLogMessage(Data, DataOrg)
            Case "SLEEP"
                RunSleep(Data, DataOrg)
            Case "REBOOT"
                RunReboot(Data, DataOrg)
            Case "OPENURL"
                RunOpenURL(Data, DataOrg)
            Case "CLEAREVENTLOG"
                RunClearEventLog(Data, DataOrg)
            Case "BACKUPEVENTLOG"
                RunBackupEventLog(Data, DataOrg)
            ' An unknown name is only logged, and gError is left False.
            Case Else
                LogMessage(">>> ERROR: " & PluginName & " is unknown!", LogMessageEnum.eError, gAutoLog)
        End Select
        ' Exit Sub stops a normal run from falling through into the error handler below.
        Exit Sub

PROC_ERR:
        ' Unlike the other log calls here, this one forces the last argument to True instead of
        ' passing gAutoLog.
        LogMessage(">>> ERROR in Execute: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

#End Region

    ''' <summary>
    ''' With On Error Resume Next, a failure in any assignment is skipped and construction goes on.
    ''' </summary>
    Public Sub New()
        On Error Resume Next

        gInfo = New ProductInfo
        gInfo.ApplicationID = "Core"
        gRegistered = True
        lModCount = 8

        ' ReDim with 8 gives indexes 0 to 8, which leaves slot 0 unused so that commands can be
        ' numbered 1 to 8.
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "Core"
        lAuthor = "Example Vendor Ltd"
        lInfo = "File Plugin Pack:native"

        ' These entries must stay in step with the Select Case lists and the icon keys in Init. A
        ' command added in one place and missing from another will not show, set up or run.
        lModName(1) = "CopyFile"
        lModCat(1) = "File"

        lModName(2) = "DeleteFile"
        lModCat(2) = "File"

        lModName(3) = "LogMessage"
        lModCat(3) = "Tools"

        lModName(4) = "Sleep"
        lModCat(4) = "Tools"

        lModName(5) = "Reboot"
        lModCat(5) = "Windows"

        lModName(6) = "OpenURL"
        lModCat(6) = "Windows"

        lModName(7) = "ClearEventLog"
        lModCat(7) = "Windows"

        lModName(8) = "BackupEventLog"
        lModCat(8) = "Windows"

    End Sub

End Class
