Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' These three GUIDs identify the class to COM clients. Changing them breaks hosts that registered
''' the earlier values.
''' </summary>
<System.Runtime.InteropServices.ProgId("ixvolorquanoVan.comClass")> _
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

    '--- COM-class related declarations
    Public Const ClassId As String = "4ec73512-0ee1-408c-8af0-4215189b7d6b"
    Public Const InterfaceId As String = "c8e58f1f-0e35-4d65-92eb-99bca14908d4"
    Public Const EventsId As String = "80e1da79-76e8-48b3-b461-fdf4577d0e61"

    'Local copies
    Private lAuthor As String
    Private lInfo As String
    Private lModCount As Short
    Private lModName() As String
    Private lIconsSmall As ImageList
    Private lIconsLarge As ImageList
    Private lCatIconsSmall As ImageList
    Private lCatIconsLarge As ImageList
    Private lModCat() As String
    Private lSetupCanceled As Boolean

    ''' <summary>
    ''' Opens the connection only when database logging or monitoring is on. Log2Database,
    ''' MonitorWarning, MonitorError and DBlogConfig must be set before this call.
    ''' </summary>
    Public Sub OpenLogDatabase()

        If gLog2Database Or gMonitorWarning Or gMonitorError Then
            ' Open database connection
            Call modCommon.OpenLogDatabase()
        End If

    End Sub

    Public WriteOnly Property Title As String
        Set(value As String)
            gTitle = value
        End Set
    End Property

    Public WriteOnly Property MonitorWarning As Boolean
        Set(value As Boolean)
            gMonitorWarning = value
        End Set
    End Property

    Public WriteOnly Property MonitorError As Boolean
        Set(value As Boolean)
            gMonitorError = value
        End Set
    End Property

    Public WriteOnly Property LogErrors As Boolean
        Set(value As Boolean)
            gLogErrors = value
        End Set
    End Property

    Public WriteOnly Property LogTable As String
        Set(value As String)
            gLogTable = value
        End Set
    End Property

    Public WriteOnly Property Log2Database As Boolean
        Set(value As Boolean)
            gLog2Database = value
        End Set
    End Property

    ''' <summary>
    ''' Value is one comma-separated line of exactly 14 fields in fixed order, indices 0 to 13.
    ''' Fewer fields raises an index error. A comma inside any field, the password included, shifts
    ''' every later field. Fields 0 and 8 must convert with CInt and 6, 10 and 13 with CBool, or the
    ''' setter throws. Field 2 must name a DatabaseDriver member, because Enum.Parse is
    ''' case-sensitive here.
    ''' </summary>
    Public WriteOnly Property DBlogConfig As String
        Set(value As String)
            Dim dbConf() As String

            ' Split database configuration data (comma seperated)
            dbConf = Split(value, ",", -1, CompareMethod.Text)

            ' Assign Dabase properties to global record
            gDBlog.dbConnectionTimeout = CInt(dbConf(0))
            gDBlog.dbDB = dbConf(1)
            gDBlog.dbDriver = DirectCast([Enum].Parse(GetType(DatabaseDriver), dbConf(2)), DatabaseDriver)
            gDBlog.dbDSN = dbConf(3)
            gDBlog.dbMDB = dbConf(4)
            gDBlog.dbName = dbConf(5)
            gDBlog.dbPersistSecurityInfo = CBool(dbConf(6))
            gDBlog.dbPWD = dbConf(7)
            gDBlog.dbQueryTimeout = CInt(dbConf(8))
            gDBlog.dbServer = dbConf(9)
            gDBlog.dbTrustedConnection = CBool(dbConf(10))
            gDBlog.dbType = dbConf(11)
            gDBlog.dbUID = dbConf(12)
            gDBlog.dbUseLogonIdentity = CBool(dbConf(13))
        End Set
    End Property

    Public WriteOnly Property Popup As System.Windows.Forms.ContextMenuStrip
        Set(value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = value
        End Set
    End Property

    Public WriteOnly Property ACR As Boolean
        Set(value As Boolean)
            gACR = value
        End Set
    End Property

    ''' <summary>
    ''' Records are separated by "]|[" and fields by "]~[". Every non-empty record needs at least two
    ''' fields, or arrVarDef(1) raises an index error. The previous list is always replaced, and
    ''' empty input leaves it empty.
    ''' </summary>
    Public Sub SetACRlist(strVarlist As String)

        Dim ix As Integer
        Dim arrVariables() As String

        ' Create new ACR trigger collection
        gACRlist = New Collection

        If strVarlist <> "" Then

            ' Split triggers at the daemon's entry separator
            arrVariables = Split(strVarlist, "]|[", -1, CompareMethod.Text)

            For ix = 0 To arrVariables.Length - 1

                Select Case arrVariables(ix)

                    Case ""
                        ' Ignore empty variable

                    Case Else
                        ' Trigger and description are joined by "]~["
                        Dim arrVarDef() As String
                        arrVarDef = Split(arrVariables(ix), "]~[", -1, CompareMethod.Text)

                        ' Add new variable definition to collection
                        Dim objTrigger As New clsTrigger
                        With objTrigger
                            .varTrigger = arrVarDef(0)
                            .varDescription = arrVarDef(1)
                        End With

                        ' Add new trigger to collection
                        gACRlist.Add(objTrigger)

                End Select
            Next

        End If

    End Sub

    Public ReadOnly Property ErrorCounter As Integer
        Get
            Return gErrorCounter
        End Get
    End Property

    Public WriteOnly Property CollectErrors As Boolean
        Set(value As Boolean)
            gCollectErrors = value
        End Set
    End Property

    ''' <summary>
    ''' Entries are appended in collection order, each as the command text followed by a, m, g, d
    ''' and w elements. For example, Command "Run" and ErrorID 5 give
    ''' "Run&lt;a&gt;5&lt;/a&gt;&lt;m&gt;...". An empty collection returns "".
    ''' </summary>
    Public ReadOnly Property ErrorList As String
        Get
            '
            ' Get list with errors
            '
            Dim objError As clsErrorList
            Dim strErrorListString As String
            Dim strErrorData() As String

            ' Start with empty error list
            strErrorListString = ""

            ' Process collection
            For Each objError In gErrorList

                ' Format XML string with Error data
                strErrorData = {strErrorListString,
                                objError.Command,
                                "<a>",
                                objError.ErrorID,
                                "</a><m>",
                                objError.ErrorMessage,
                                "</m><g>",
                                objError.Logfile,
                                "</g><d>",
                                objError.Timestamp,
                                "</d><w>",
                                objError.WorkflowName,
                                "</w>"}

                ' Add error data to overall error list string
                strErrorListString = String.Concat(strErrorData)

            Next

            ' Return Error list
            Return strErrorListString

        End Get
    End Property

    Public Property LastLogString As String
        Get
            Return gLastLogString
        End Get
        Set(value As String)
            gLastLogString = value
        End Set
    End Property

    Public Property LastLogtime As Integer
        Get
            Return gLogTime
        End Get
        Set(value As Integer)
            gLogTime = value
        End Set
    End Property

    Public ReadOnly Property IconsSmall As System.Windows.Forms.ImageList
        Get
            Return lIconsSmall
        End Get
    End Property

    Public ReadOnly Property IconsLarge As System.Windows.Forms.ImageList
        Get
            Return lIconsLarge
        End Get
    End Property

    Public ReadOnly Property CatIconsSmall As System.Windows.Forms.ImageList
        Get
            Return lCatIconsSmall
        End Get
    End Property

    Public ReadOnly Property CatIconsLarge As System.Windows.Forms.ImageList
        Get
            Return lCatIconsLarge
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property

    Public ReadOnly Property ErrorMessage As String
        Get
            Return gErrorMessage
        End Get
    End Property

    Public WriteOnly Property LogAll As Boolean
        Set(value As Boolean)
            gLogAll = value
        End Set
    End Property

    Public ReadOnly Property SetupCanceled As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property

    ''' <summary>
    ''' Entries are joined with "]|[", the separator PropertiesTrial splits saved command data on.
    ''' gData holds MAXDATA + 1 entries, so unused ones add empty entries.
    ''' </summary>
    Public ReadOnly Property SetupData As String
        Get
            Dim strSetupData As String = ""

            ' Add command data from setup process to string
            For Each strData As String In gData

                strSetupData &= strData & "]|["

            Next

            ' Remove trailing separator if available
            If strSetupData <> "" Then
                strSetupData = strSetupData.Substring(0, strSetupData.Length - 3)
            End If

            Return strSetupData
        End Get
    End Property

    Public WriteOnly Property EnableLogging As Boolean
        Set(value As Boolean)
            gEnableLogging = value
        End Set
    End Property

    Public WriteOnly Property LogDirectory As String
        Set(value As String)
            gLogDir = value
        End Set
    End Property

    Public WriteOnly Property AutoLog As Boolean
        Set(value As Boolean)
            gAutoLog = value
        End Set
    End Property

    Public WriteOnly Property WorkflowID As String
        Set(value As String)
            gWorkflowID = value
        End Set
    End Property

    Public WriteOnly Property WorkflowName As String
        Set(value As String)
            gWorkflowName = value
        End Set
    End Property

    Public WriteOnly Property Instance As String
        Set(value As String)
            gInstance = value
        End Set
    End Property

    Public ReadOnly Property Info As String
        Get
            Return lInfo
        End Get
    End Property

    Public ReadOnly Property Author As String
        Get
            Return lAuthor
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Return gPluginName
        End Get
    End Property

    Public ReadOnly Property ModCount As Short
        Get
            Return lModCount
        End Get
    End Property

    ''' <summary>
    ''' Index must lie within the bounds of lModName, or an index error is raised.
    ''' </summary>
    Public ReadOnly Property ModName(Index As Integer) As String
        Get
            Return lModName(Index)
        End Get
    End Property

    ''' <summary>
    ''' Index must lie within the bounds of lModCat, or an index error is raised.
    ''' </summary>
    Public ReadOnly Property ModCat(Index As Integer) As String
        Get
            Return lModCat(Index)
        End Get
    End Property

    Public ReadOnly Property Registered As Boolean
        Get
            Return gRegistered
        End Get
    End Property

    Public ReadOnly Property [RunError] As Boolean
        Get
            Return gError
        End Get
    End Property

    ''' <summary>
    ''' Returns the global array itself, not a copy. A caller's changes to elements are seen by the
    ''' plugin.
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
    ''' Same record format as SetACRlist, with name in field 0 and group in field 1. The collection
    ''' is rebuilt on every call, so earlier variables are discarded.
    ''' </summary>
    Public Sub SetVariables(strVarList As String)

        Dim ix As Integer
        Dim arrVariables() As String
        Dim objVariableNew As New clsVariable

        ' Create new global variables collection
        gVariables = New Collection

        If strVarList <> "" Then

            ' Split variables at the hosts' entry separator
            arrVariables = Split(strVarList, "]|[", -1, CompareMethod.Text)

            ' Process all sent variables
            For ix = 0 To arrVariables.Length - 1

                Select Case arrVariables(ix)

                    Case ""
                        ' Ignore empty variable

                    Case Else
                        ' Add variable to list
                        Dim arrVarDef() As String
                        arrVarDef = Split(arrVariables(ix), "]~[", -1, CompareMethod.Text)

                        'Add new variable definition to collection
                        objVariableNew = New clsVariable
                        With objVariableNew
                            .varName = arrVarDef(0)
                            .varGroup = arrVarDef(1)
                        End With

                        ' Add new Variable to collection
                        gVariables.Add(objVariableNew)

                End Select
            Next

        End If

    End Sub

    ''' <summary>
    ''' Same format and replace-on-call rule as SetVariables, filling the shared collection instead.
    ''' </summary>
    Public Sub SetVariablesShared(strVarList As String)

        Dim ix As Integer
        Dim arrVariables() As String
        Dim objVariableShared As New clsVariable

        ' Create new global shared variables collection
        gVariablesShared = New Collection

        If strVarList <> "" Then

            ' Split variables at the hosts' entry separator
            arrVariables = Split(strVarList, "]|[", -1, CompareMethod.Text)

            For ix = 0 To arrVariables.Length - 1

                Select Case arrVariables(ix)

                    Case ""
                        ' Ignore empty variable

                    Case Else
                        ' Add variable to list
                        Dim arrVarDef() As String
                        arrVarDef = Split(arrVariables(ix), "]~[", -1, CompareMethod.Text)

                        ' Add new variable definition to collection
                        objVariableShared = New clsVariable
                        With objVariableShared
                            .varName = arrVarDef(0)
                            .varGroup = arrVarDef(1)
                        End With

                        ' Add new variable to shared collection
                        gVariablesShared.Add(objVariableShared)

                End Select
            Next

        End If

    End Sub

    ''' <summary>
    ''' Only sets the shared flag. Stopping depends on code that checks gAbort.
    ''' </summary>
    Public Sub Abort()

        ' Abort process
        gAbort = True

    End Sub

    ''' <summary>
    ''' Every command adds exactly one icon and one category icon. That keeps index n the same
    ''' command across all four lists, so insertion order must match between the lists.
    ''' </summary>
    Public Sub Init()

        Dim catIcon As Image

        ' Category icon
        catIcon = My.Resources.is_FTPdownload

        ' Set ImageList properties
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        ' Add images to Classes icon
        lIconsSmall.Images.Add("SecureFTPdownload", My.Resources.is_SecureFTPdownload)
        lIconsLarge.Images.Add("SecureFTPdownload", My.Resources.il_SecureFTPdownload)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("SecureFTPdownload", catIcon)
        lCatIconsLarge.Images.Add("SecureFTPdownload", catIcon)

        ' Add images to Classes icon
        lIconsSmall.Images.Add("SecureFTPupload", My.Resources.is_SecureFTPupload)
        lIconsLarge.Images.Add("SecureFTPupload", My.Resources.il_SecureFTPupload)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("SecureFTPupload", catIcon)
        lCatIconsLarge.Images.Add("SecureFTPupload", catIcon)

        ' Add images to Classes icon
        lIconsSmall.Images.Add("FTPSrename", My.Resources.is_FTPSrename)
        lIconsLarge.Images.Add("FTPSrename", My.Resources.il_FTPSrename)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("FTPSrename", catIcon)
        lCatIconsLarge.Images.Add("FTPSrename", catIcon)

        ' Add images to Classes icon
        lIconsSmall.Images.Add("FTPSupload", My.Resources.is_SecureFTPdownload)
        lIconsLarge.Images.Add("FTPSupload", My.Resources.il_SecureFTPdownload)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("FTPSupload", catIcon)
        lCatIconsLarge.Images.Add("FTPSupload", catIcon)

        ' Add images to Classes icon
        lIconsSmall.Images.Add("FTPSdownload", My.Resources.is_SecureFTPupload)
        lIconsLarge.Images.Add("FTPSdownload", My.Resources.il_SecureFTPupload)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("FTPSdownload", catIcon)
        lCatIconsLarge.Images.Add("FTPSdownload", catIcon)

        ' Add images to Classes icon
        lIconsSmall.Images.Add("FTPSSdownload", My.Resources.is_FTPSrename)
        lIconsLarge.Images.Add("FTPSSdownload", My.Resources.il_FTPSrename)

        ' Add Class catagory icons
        lCatIconsSmall.Images.Add("FTPSSdownload", catIcon)
        lCatIconsLarge.Images.Add("FTPSSdownload", catIcon)

    End Sub

    ''' <summary>
    ''' ReDim (0) creates one-element arrays, not empty ones. UserVarName and UserVarData then
    ''' return length 1 with a Nothing element.
    ''' </summary>
    Public Sub SetupInit()

        ' Set initial collections/parameters if no (saved) command data is found,
        ' is the setup process is started for a new command

        ' Create new global variables collection
        gVariables = New Collection

        ' Create new global shared variables collection
        gVariablesShared = New Collection

        ' Create new storage for Command call User variable Definitions
        ReDim gUserVarName(0)

        ' Create new storage for Command call User variable Data
        ReDim gUserVarData(0)

    End Sub

    ''' <summary>
    ''' Shows the setup form for one command. gData and gCommandName are filled before the form
    ''' opens. Any dialog result other than OK, closing the window included, sets SetupCanceled. An
    ''' unknown PluginName shows no form and leaves SetupCanceled False.
    ''' </summary>
    Public Sub PropertiesTrial(PluginName As String, CommandData As String)

        '------------------------------------------------------------------------------------------------
        '--- Show the setup form to define the command properties
        '------------------------------------------------------------------------------------------------
        Dim objForm As KryptonForm

        Try

            ' This placeholder keeps objForm from being Nothing at the Dispose below when no Case
            ' matches.
            objForm = New KryptonForm

            ' Check for empty command data
            If CommandData <> "" Then

                ' Insert command data into Command setup parameters
                gData = Split(CommandData, "]|[")

                ' Re-dimension data arrays with MAXdata Elements
                ReDim Preserve gData(MAXDATA)

            Else

                ' Set Command setup data as blanc
                ReDim gData(MAXDATA)

            End If

            ' Unsure Setup is not canceled
            lSetupCanceled = False

            ' Set global Command Name
            gCommandName = PluginName

            ' Names are matched case-insensitively, so "SecureFTPdownload" selects the first Case.
            Select Case PluginName.ToUpper

                Case "SECUREFTPDOWNLOAD"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandFTP
                    objForm.Text = "SECUREFTPDOWNLOAD"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

                Case "SECUREFTPUPLOAD"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandFTP
                    objForm.Text = "SECUREFTPUPLOAD"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

                Case "FTPSRENAME"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandFTP
                    objForm.Text = "FTPSRENAME"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

                Case "FTPSUPLOAD"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandsFTP
                    objForm.Text = "FTPSUPLOAD"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

                Case "FTPSDOWNLOAD"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandsFTP
                    objForm.Text = "FTPSDOWNLOAD"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

                Case "FTPSSDOWNLOAD"

                    ' Initiate SETUP FORM
                    objForm.Dispose()
                    objForm = New frmCommandsFTP
                    objForm.Text = "FTPSSDOWNLOAD"

                    ' Show MODAL SETUP FORM to define PROPERTIES on client workstation
                    If objForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then

                        ' Setup has been CANCELED
                        lSetupCanceled = True

                    End If

            End Select

            ' Free-up resources
            objForm.Dispose()

        Catch e As Exception
            If objForm IsNot Nothing Then objForm.Dispose()

            ' Show error message
            MessageBox.Show(e.Message, "quanoVan Client Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' All error and log state is cleared before dispatch, so ErrorCounter, ErrorList, RunError and
    ''' ErrorMessage afterwards describe only this call.
    ''' </summary>
    Public Sub ExecuteTrial(PluginName As String, Data() As String, DataOrg() As String)

        '------------------------------------------------------------------------------------------------
        '--- Execute the command
        '------------------------------------------------------------------------------------------------
        Try

            ' Log start of command
            LogMessage("Customization Diagram called " & PluginName & ", ready to start Data-Migration data-mapping...", LogMessageEnum.eError, gAutoLog, False)

            ' Reset user variable storage
            ReDim gUserVarName(0)
            ReDim gUserVarData(0)

            ' Set plugin name
            gCommandName = PluginName

            ' Reset module variables
            gError = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            gErrorList = New Collection

            ' A matched command returns straight after its handler. Only an unknown name reaches
            ' Case Else, which logs but leaves gError False.
            Select Case PluginName.ToUpper

                Case "SECUREFTPDOWNLOAD"

                    RetryFTPdownload(Data, DataOrg)
                    Exit Sub

                Case "SECUREFTPUPLOAD"

                    RetryFTPupload(Data, DataOrg)
                    Exit Sub

                Case "FTPSRENAME"

                    RetryFTPrename(Data, DataOrg)
                    Exit Sub

                Case "FTPSUPLOAD"

                    RetrySFTPupload(Data, DataOrg)
                    Exit Sub

                Case "FTPSDOWNLOAD"

                    RetrySFTPdownload(Data, DataOrg)
                    Exit Sub

                Case "FTPSSDOWNLOAD"

                    RetrySFTPrename(Data, DataOrg)
                    Exit Sub

                Case Else

                    ' Unknown command
                    LogMessage("Client-side Command " & PluginName & " is not defined in SERVER.", LogMessageEnum.eError, gAutoLog, False)

            End Select

        Catch e As Exception

            'Log error to file
            LogMessage("LogRuleFS Client Error: " & e.Message, LogMessageEnum.eError, True, False)

        End Try

    End Sub

    Public Sub New()
        ' Sets what the hosts read when they list the plug-in (ModCount, ModName, ModCat, Info,
        ' Author), creates the image lists Init fills and runs the licence check.
        Dim objDongle As DongleCode
        On Error Resume Next

        gInfo = New ProductInfo
        gInfo.ApplicationID = "SecureFTP"

        objDongle = New DongleCode
        gRegistered = objDongle.CheckLicense
        objDongle = Nothing

        lIconsSmall = New ImageList
        lIconsLarge = New ImageList
        lCatIconsSmall = New ImageList
        lCatIconsLarge = New ImageList

        ' The names are those PropertiesTrial and ExecuteTrial test in upper case, in Init's order.
        ' The arrays are 1-based; slot 0 stays Nothing.
        lModCount = 6
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "SecureFTP"
        lAuthor = "Example Software"
        lInfo = "Secure FTP Plugin Pack:native"

        lModName(1) = "SecureFTPdownload"
        lModCat(1) = "FTP"
        lModName(2) = "SecureFTPupload"
        lModCat(2) = "FTP"
        lModName(3) = "FTPSrename"
        lModCat(3) = "FTP"
        lModName(4) = "FTPSupload"
        lModCat(4) = "SFTP"
        lModName(5) = "FTPSdownload"
        lModCat(5) = "SFTP"
        lModName(6) = "FTPSSdownload"
        lModCat(6) = "SFTP"
    End Sub

End Class
