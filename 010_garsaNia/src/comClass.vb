' Exposes five FTP commands (download, upload, rename, delete and a raw command) to a COM host
' through one class. Most write-only properties just store host settings in module-level
' g-prefixed globals, which modCommon and the FTP modules share, and the read-only properties hand
' results back from those same globals. PropertiesTrial fills gData through a setup form, and
' SetupData can only be read once gData exists, as after PropertiesTrial. ExecuteTrial resets the
' run state and dispatches to the FTP routines, after which ErrorCounter, ErrorList, RunError and
' ErrorMessage describe that run. Lists cross the COM boundary as single strings joined with "]|["
' between records and "]~[" between fields.
Imports ComponentFactory.Krypton.Toolkit
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc

''' <summary>
''' The ProgId is the name COM clients use to create this class late-bound. The three ComClass GUIDs
''' are repeated in the constants below, so a change must be made in both places.
''' </summary>
<System.Runtime.InteropServices.ProgId("ixvolorgarsaNia.comClass")> _
<ComClass("ce96dd6b-9d8a-4189-884b-e22c9e240456", "627380be-31e1-45e9-9b4b-84315dd4ec35", "d238ad65-32de-4b82-b40d-f263fda6fc1b")> Public Class comClass

    ''' <summary>
    ''' These values are identical to the ComClass arguments, which are the class, interface and
    ''' event identifiers that registered clients bind to.
    ''' </summary>
    Public Const ClassId As String = "ce96dd6b-9d8a-4189-884b-e22c9e240456"
    Public Const InterfaceId As String = "627380be-31e1-45e9-9b4b-84315dd4ec35"
    Public Const EventsId As String = "d238ad65-32de-4b82-b40d-f263fda6fc1b"

    ''' <summary>
    ''' The database is opened only when database logging or warning or error monitoring is on, so
    ''' those flags must be set before this is called.
    ''' </summary>
    Public Sub OpenLogDatabase()
        If gLog2Database Or gMonitorWarning Or gMonitorError Then
            Call modCommon.OpenLogDatabase()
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

    ''' <summary>
    ''' Value is split on line feeds into at least 14 fields in the fixed order below. Fewer fields
    ''' throw IndexOutOfRangeException, and extra fields are ignored. Fields are assigned one by
    ''' one, so a failure partway leaves the earlier gDBlog members already changed.
    ''' </summary>
    Public WriteOnly Property DBlogConfig() As String
        Set(ByVal Value As String)
            Dim strDBdata() As String
            'set database log configuration
            strDBdata = Split(Value, Chr(10), -1, CompareMethod.Text)
            gDBlog.dbConnectionTimeout = strDBdata(0)
            gDBlog.dbDB = strDBdata(1)
            ' Enum.Parse throws unless field 2 is a DatabaseDriver member name or a number.
            gDBlog.dbDriver = [Enum].Parse(GetType(modDatabaseObjectsPlugins.DatabaseDriver), strDBdata(2))
            gDBlog.dbDSN = strDBdata(3)
            gDBlog.dbMDB = strDBdata(4)
            gDBlog.dbName = strDBdata(5)
            ' CBool accepts "True", "False" or a number, where 0 is False, and throws on other
            ' text. The same holds for fields 10 and 13.
            gDBlog.dbPersistSecurityInfo = CBool(strDBdata(6))
            gDBlog.dbPWD = strDBdata(7)
            gDBlog.dbQueryTimeout = strDBdata(8)
            gDBlog.dbServer = strDBdata(9)
            gDBlog.dbTrustedConnection = CBool(strDBdata(10))
            gDBlog.dbType = strDBdata(11)
            gDBlog.dbUID = strDBdata(12)
            gDBlog.dbUseLogonIdentity = CBool(strDBdata(13))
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
    ''' gACRlist is replaced by a new Collection before parsing, so an empty string leaves it empty
    ''' and a parse error leaves it partly filled. For example, "A]~[first]|[B]~[second" gives two
    ''' triggers, A and B.
    ''' </summary>
    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim objTrigger As clsTrigger
        Dim strTemp As String, strDETAILS() As String
        Dim myVars() As String
        Dim i As Integer

        'create copy list
        gACRlist = New Collection
        If strVarlist <> "" Then
            ' Entries are separated by "]|[" and fields by "]~[", as the daemon sends them.
            myVars = Split(strVarlist, "]|[", -1, CompareMethod.Text)
            For i = 0 To myVars.Length - 1
                strTemp = myVars(i)
                If strTemp = "" Then Continue For
                ' A non-empty entry without a "]~[" has only one field, so reading strDETAILS(1)
                ' throws.
                strDETAILS = Split(strTemp, "]~[", -1, CompareMethod.Text)
                'create new object
                objTrigger = New clsTrigger
                ' Any fields after the second one in an entry are ignored.
                objTrigger.varTrigger = strDETAILS(0)
                objTrigger.varDescription = strDETAILS(1)
                'add to list
                gACRlist.Add(objTrigger)
            Next
        End If
    End Sub

    ''' <summary>
    ''' ExecuteTrial sets this to 0 at the start of each run.
    ''' </summary>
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
            ' Unlike SetupData, the trailing "}|{" after the last record is kept. Two errors give
            ' "c1]|[…]|[w1}|{c2]|[…]|[w2}|{".
            Dim strERROR As String = ""
            Dim objError As clsErrorList
            For Each objError In gErrorList
                ' Each error is six fields joined by "]|[" and ends with "}|{", as the daemon splits
                ' them. No errors give "".
                strERROR = strERROR & objError.Command & "]|[" & objError.ErrorID & "]|[" & objError.ErrorMessage & "]|[" & objError.Logfile & "]|[" & objError.Timestamp & "]|[" & objError.WorkflowName & "}|{"
            Next objError
            Return strERROR
        End Get
    End Property

    ''' <summary>
    ''' ExecuteTrial clears this to "" at the start of a run, and the host can also write it
    ''' directly.
    ''' </summary>
    Public Property LastLogString() As String
        Get
            Return gLastLogString
        End Get
        Set(ByVal Value As String)
            gLastLogString = Value
        End Set
    End Property

    ''' <summary>
    ''' ExecuteTrial sets this to 0 at the start of a run.
    ''' </summary>
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal Value As Integer)
            gLogTime = Value
        End Set
    End Property

    ''' <summary>
    ''' The four image lists are empty until Init fills them. Their keys are the same command names
    ''' as lModName, so a host can look an icon up by the module name.
    ''' </summary>
    Private lIconsSmall As New ImageList
    Public ReadOnly Property IconsSmall() As System.Windows.Forms.ImageList
        Get
            Return lIconsSmall
        End Get
    End Property

    Private lIconsLarge As New ImageList
    Public ReadOnly Property IconsLarge() As System.Windows.Forms.ImageList
        Get
            Return lIconsLarge
        End Get
    End Property

    Private lCatIconsSmall As New ImageList
    Public ReadOnly Property CatIconsSmall() As System.Windows.Forms.ImageList
        Get
            Return lCatIconsSmall
        End Get
    End Property

    Private lCatIconsLarge As New ImageList
    Public ReadOnly Property CatIconsLarge() As System.Windows.Forms.ImageList
        Get
            Return lCatIconsLarge
        End Get
    End Property

    ''' <summary>
    ''' Reports the version of the executing assembly, which is this plugin's DLL.
    ''' </summary>
    Public ReadOnly Property Version() As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property

    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal value As Boolean)
            gLogAll = value
        End Set
    End Property

    Private lSetupCanceled As Boolean
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property

    ''' <summary>
    ''' gData must already be set, for example by PropertiesTrial. If it is Nothing, myData.Length
    ''' throws. After PropertiesTrial the array has MAXDATA+1 slots, so the result has that many
    ''' fields.
    ''' </summary>
    Public ReadOnly Property SetupData() As String
        Get
            'return data
            Dim strTemp As String
            Dim intIndex As Integer
            Dim myData() As String
            'create temp string
            strTemp = ""
            myData = gData
            ' Every element of gData is followed by "]|[". A Nothing element adds an empty
            ' field.
            For intIndex = 0 To myData.Length - 1
                Dim strData As String = myData(intIndex)
                strTemp = strTemp & strData & "]|["
            Next
            'remove last separator
            If Not strTemp = "" Then strTemp = strTemp.Substring(0, strTemp.Length - 3)
            Return strTemp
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

    Private lInfo As String
    Public ReadOnly Property Info() As String
        Get
            Return lInfo
        End Get
    End Property

    Private lAuthor As String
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

    Private lModCount As Short
    Public ReadOnly Property ModCount() As Short
        Get
            Return lModCount
        End Get
    End Property

    Private lModName() As String
    ''' <summary>
    ''' Index is used directly. Valid indexes are 1 to ModCount, index 0 returns Nothing, and
    ''' anything above ModCount throws.
    ''' </summary>
    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            Return lModName(Index)
        End Get
    End Property

    Private lModCat() As String
    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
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

    ''' <summary>
    ''' The array itself is returned, so a caller that changes its elements changes gUserVarName.
    ''' The same applies to UserVarData.
    ''' </summary>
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

    ''' <summary>
    ''' Each call replaces gVariables with a new collection, so an empty string clears the list.
    ''' </summary>
    Public Sub SetVariables(ByVal strVarList As String)
        Dim strVars As String
        Dim varVar As New clsVariable
        Dim arrVar() As String
        Dim i As Integer

        'create copy list
        gVariables = New Collection
        If strVarList <> "" Then
            ' Records are separated by "]|[", and name and group by "]~[", as the manager sends
            ' them. Empty records are skipped. A record without "]~[" throws on strVAR(1).
            arrVar = Split(strVarList, "]|[", -1, CompareMethod.Text)
            For i = 0 To arrVar.Length - 1
                strVars = arrVar(i)
                If strVars <> "" Then
                    Dim strVAR() As String = Split(strVars, "]~[", -1, CompareMethod.Text)
                    varVar = New clsVariable
                    varVar.varName = strVAR(0)
                    varVar.varGroup = strVAR(1)
                    gVariables.Add(varVar)
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Parses the same "name]~[group" records as SetVariables but fills gVariablesShared.
    ''' "V1]~[g]|[V2]~[g" adds two variables.
    ''' </summary>
    Public Sub SetVariablesShared(ByVal strVarList As String)
        Dim strVars As String
        Dim varVar As New clsVariable
        Dim arrVar() As String
        Dim i As Integer

        'create copy list
        gVariablesShared = New Collection
        If strVarList <> "" Then
            arrVar = Split(strVarList, "]|[", -1, CompareMethod.Text)
            For i = 0 To arrVar.Length - 1
                strVars = arrVar(i)
                If strVars <> "" Then
                    Dim strVAR() As String = Split(strVars, "]~[", -1, CompareMethod.Text)
                    varVar = New clsVariable
                    varVar.varName = strVAR(0)
                    varVar.varGroup = strVAR(1)
                    gVariablesShared.Add(varVar)
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Abort only raises the shared gAbort flag, and other code that reads the flag decides when to
    ''' stop.
    ''' </summary>
    Public Sub Abort()
        gAbort = True
    End Sub

    ''' <summary>
    ''' Sizes and colour depth are set before any image is added, because changing ImageSize or
    ''' ColorDepth on a WinForms ImageList clears the images it already holds.
    ''' </summary>
    Public Sub Init()
        Dim imgCategory As Image
        imgCategory = My.Resources.is_FTPdownload
        'set large and small icon size
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        'set small icon for category
        lCatIconsSmall.ImageSize = New Size(16, 16)
        'large icon for category
        lCatIconsLarge.ImageSize = New Size(32, 32)
        'use transparent icons
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        'add icons
        'download
        lIconsSmall.Images.Add("FTP Download", My.Resources.is_FTPdownload)
        lIconsLarge.Images.Add("FTP Download", My.Resources.il_FTPdownload)
        ' Every category entry uses the small download image. The 32x32 category list scales that
        ' image up to its own ImageSize.
        lCatIconsSmall.Images.Add("FTP Download", imgCategory)
        lCatIconsLarge.Images.Add("FTP Download", imgCategory)
        'upload
        lIconsSmall.Images.Add("FTP Upload", My.Resources.is_FTPupload)
        lIconsLarge.Images.Add("FTP Upload", My.Resources.il_FTPupload)
        lCatIconsSmall.Images.Add("FTP Upload", imgCategory)
        lCatIconsLarge.Images.Add("FTP Upload", imgCategory)
        'delete
        lIconsSmall.Images.Add("FTP Delete", My.Resources.is_FTPdelete)
        lIconsLarge.Images.Add("FTP Delete", My.Resources.il_FTPdelete)
        lCatIconsSmall.Images.Add("FTP Delete", imgCategory)
        lCatIconsLarge.Images.Add("FTP Delete", imgCategory)
        'rename
        lIconsSmall.Images.Add("FTP Rename", My.Resources.is_ftprename)
        lIconsLarge.Images.Add("FTP Rename", My.Resources.il_ftprename)
        lCatIconsSmall.Images.Add("FTP Rename", imgCategory)
        lCatIconsLarge.Images.Add("FTP Rename", imgCategory)
        'command
        lIconsSmall.Images.Add("FTP Command", My.Resources.is_FTPcommand)
        lIconsLarge.Images.Add("FTP Command", My.Resources.il_FTPcommand)
        lCatIconsSmall.Images.Add("FTP Command", imgCategory)
        lCatIconsLarge.Images.Add("FTP Command", imgCategory)

    End Sub

    ''' <summary>
    ''' Resets both variable collections and leaves each user-variable array with a single Nothing
    ''' element at index 0.
    ''' </summary>
    Public Sub SetupInit()
        'initialize arrays
        gVariables = New Collection
        gVariablesShared = New Collection
        ReDim gUserVarName(0)
        ReDim gUserVarData(0)
    End Sub

    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        'PURPOSE: Should show a Form used to define values for the command
        'PARAMETERS:
        '    PluginName - return or set the plugin name
        '    CommandData - command name and plugin(s) data passed as one long string
        'RETURNS: nothing

        Dim frmTemp As KryptonForm

        ' The temporary KryptonForm exists so that the Catch block and the final Dispose always
        ' have a form to release, even when no case matches.
        Try
            'create new temporary form
            frmTemp = New KryptonForm
            'load values
            If CommandData <> "" Then
                'set data
                modCommon.gData = Split(CommandData, "]|[")
                ReDim Preserve gData(MAXDATA)
            Else
                'set data
                ReDim gData(MAXDATA)
            End If

            'set values
            lSetupCanceled = False
            ' gCommandName is set before any dialog opens.
            gCommandName = PluginName
            ' ToUpper makes the match case-insensitive. Each case disposes the placeholder, shows
            ' a real form and treats any result other than OK as a cancel. An unknown name shows
            ' nothing and leaves SetupCanceled False.
            Select Case PluginName.ToUpper
                Case "FTP DOWNLOAD"
                    frmTemp.Dispose()
                    frmTemp = New frmCommandFTP
                    frmTemp.Text = "Command FTP Download"
                    'load command form
                    If frmTemp.ShowDialog <> Windows.Forms.DialogResult.OK Then lSetupCanceled = True
                Case "FTP UPLOAD"
                    frmTemp.Dispose()
                    frmTemp = New frmCommandFTP
                    frmTemp.Text = "Command FTP Upload"
                    'load command form
                    If frmTemp.ShowDialog <> Windows.Forms.DialogResult.OK Then lSetupCanceled = True
                Case "FTP RENAME"
                    frmTemp.Dispose()
                    frmTemp = New frmCommandFTP
                    frmTemp.Text = "Command FTP Rename"
                    'load command form
                    If frmTemp.ShowDialog <> Windows.Forms.DialogResult.OK Then lSetupCanceled = True
                ' Delete uses its own form and, unlike the other cases, sets no window title.
                Case "FTP DELETE"
                    frmTemp.Dispose()
                    frmTemp = New frmCommandFTPdelete
                    'load command form
                    If frmTemp.ShowDialog <> Windows.Forms.DialogResult.OK Then lSetupCanceled = True
                Case "FTP COMMAND"
                    frmTemp.Dispose()
                    frmTemp = New frmCommandFTP
                    frmTemp.Text = "Command FTP Command"
                    'load command form
                    If frmTemp.ShowDialog <> Windows.Forms.DialogResult.OK Then lSetupCanceled = True
            End Select
            'release form
            frmTemp.Dispose()
        Catch exc As Exception
            ' Errors are only shown to the user and are not rethrown, so the host sees a normal
            ' return and SetupCanceled keeps whatever value it had.
            If frmTemp IsNot Nothing Then frmTemp.Dispose()
            MessageBox.Show(exc.Message, "Fatal error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

    End Sub

    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        'PURPOSE: Execute the logic of the command and returns the data
        'PARAMETERS:
        '    PluginName - return or set the plugin name
        '    Data() - command name and plugin(s) data passed as more strings
        'RETURNS: nothing

        Try
            'generate event to say we are starting
            Call LogMessage("TRIAL MODE: Invoking plugin '" & PluginName & "'...", LogMessageEnum.eError, gAutoLog, False)

            'reset values
            ReDim gUserVarName(0)
            ' The per-run outputs are reset here so that the values read after this call reflect
            ' only this run.
            ReDim gUserVarData(0)
            gCommandName = PluginName
            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            gErrorList = New Collection

            ' Download, upload, rename and command each go through a Retry routine that receives
            ' both Data and DataOrg. Delete calls RunFTPdelete with Data only.
            Select Case PluginName.ToUpper
                Case "FTP DOWNLOAD"
                    Call modFTPcommon.RetryFTPdownload(Data, DataOrg)

                Case "FTP UPLOAD"
                    Call modFTPcommon.RetryFTPupload(Data, DataOrg)

                Case "FTP RENAME"
                    Call modFTPcommon.RetryFTPrename(Data, DataOrg)

                Case "FTP DELETE"
                    Call modFTPdelete.RunFTPdelete(Data)

                Case "FTP COMMAND"
                    Call modFTPcommon.RetryFTPcommand(Data, DataOrg)

                ' An unknown plugin name is logged and the method returns without touching any FTP
                ' routine.
                Case Else
                    Call LogMessage("TRIAL MODE: Plugin '" & PluginName & "' shall implement handler '_execute'", LogMessageEnum.eError, gAutoLog, False)
                    Exit Sub

            End Select

        Catch exc As Exception
            ' This call passes True where the other LogMessage calls pass gAutoLog. The exception
            ' is not rethrown, so the caller returns normally.
            Call LogMessage("TRIAL MODE: ERROR while executing plugin: " & exc.Message, LogMessageEnum.eError, True, False)

        End Try

    End Sub

    ''' <summary>
    ''' Building an instance overwrites the shared gInfo and gPluginName globals.
    ''' </summary>
    Public Sub New()
        gInfo = New ProductInfo
        gInfo.ApplicationID = "FTP"
        ' The arrays are 1-based: ModName and ModCat are read for 1 to ModCount. Each name, upper-
        ' cased, is a Case of ExecuteTrial and PropertiesTrial.
        lModCount = 5
        ' ReDim with 5 creates indexes 0 to 5, and slot 0 is never assigned.
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "FTP"
        lAuthor = "Example Vendor Ltd"
        lInfo = "FTP Plugin Pack:native"

        ' These names are also the image keys that Init adds, so the three places must match.
        lModName(1) = "FTP Download"
        lModCat(1) = "FTP"
        lModName(2) = "FTP Upload"
        lModCat(2) = "FTP"
        lModName(3) = "FTP Rename"
        lModCat(3) = "FTP"
        lModName(4) = "FTP Delete"
        lModCat(4) = "FTP"
        lModName(5) = "FTP Command"
        lModCat(5) = "FTP"
    End Sub

End Class
