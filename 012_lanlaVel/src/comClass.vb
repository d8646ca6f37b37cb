Imports Microsoft.VisualBasic
Imports System
Imports System.Reflection
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' ComClass exposes the public members of this class to COM under the three GUIDs below.
''' </summary>
<System.Runtime.InteropServices.ProgId("ixvolorlanlaVel.comClass")>
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)>
Public Class comClass

    ''' <summary>
    ''' These GUIDs identify the class, its interface and its events to COM clients; changing any of
    ''' them means existing registrations no longer match.
    ''' </summary>
    Public Const ClassId As String = "775c4977-9024-4ec3-bc96-2c0933fd4ade"
    Public Const InterfaceId As String = "26b0005f-9ed7-44c4-8d94-140eaa66dd67"
    Public Const EventsId As String = "28245d8b-7b7a-49a1-b7aa-9caee322e2dc"

#Region "New functions in V7"

    Public Sub OpenLogDatabase()
        ' Opens only when one of these three flags is already true, so Log2Database,
        ' MonitorWarning and MonitorError must be set before this is called.
        If gLog2Database = True Or gMonitorWarning = True Or gMonitorError = True Then
            modCommon.OpenLogDatabase()
        End If
    End Sub

#End Region

#Region "Initialization functions"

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

    '##################################################################################################################################################
    Public WriteOnly Property DBlogConfig() As String
        '##################################################################################################################################################
        Set(ByVal value As String)
            ' Expects at least 14 fields split on "#:#", in this fixed order. Fewer fields throw
            ' IndexOutOfRangeException, and CInt, CBool or Enum.Parse throw when a field does not
            ' convert. Enum.Parse here is case-sensitive on the driver name.
            Dim DBcfgArray() As String = Split(value, "#:#", , vbTextCompare)

            gDBlog.dbConnectionTimeout = CInt(DBcfgArray(0))
            gDBlog.dbDB = DBcfgArray(1)
            gDBlog.dbDriver = CType(System.Enum.Parse(GetType(DatabaseDriver), DBcfgArray(2)), DatabaseDriver)
            gDBlog.dbDSN = DBcfgArray(3)
            gDBlog.dbMDB = DBcfgArray(4)
            gDBlog.dbName = DBcfgArray(5)
            gDBlog.dbPersistSecurityInfo = CBool(DBcfgArray(6))
            gDBlog.dbPWD = DBcfgArray(7)
            gDBlog.dbQueryTimeout = CInt(DBcfgArray(8))
            gDBlog.dbServer = DBcfgArray(9)
            gDBlog.dbTrustedConnection = CBool(DBcfgArray(10))
            gDBlog.dbType = DBcfgArray(11)
            gDBlog.dbUID = DBcfgArray(12)
            gDBlog.dbUseLogonIdentity = CBool(DBcfgArray(13))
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
        'DESCRIPTION: This property sets the variables and the corresponding descriptions of the variables thatg should be available for defining
        'ACR's and Triggers for dynamic routing.
        'PARAMETER: strVarlist consist of variable pairs that seperate names and corresponding descriptions of variable.
        'This funktion is typically used in the structure for storing used variables. It creates a Collection that shall be used by other functionalities as
        'Dead Letter Handling and Event Manager to list available variables.
        Dim varData() As String
        Dim varACR As clsTrigger

        ' The list is replaced before the empty check, so an empty string clears any earlier
        ' triggers.
        gACRlist = New Collection
        If strVarlist = "" Then Exit Sub
        ' The daemon joins the entries with "]|[" and each trigger to its description with "]~[".
        For Each Varsplit As String In Split(strVarlist, "]|[", , CompareMethod.Text)
            If Not Varsplit = "" Then
                ' Each non-empty entry must hold "]~[", otherwise varData(1) throws
                ' IndexOutOfRangeException. For example "A]~[first]|[B]~[second]|[" gives two
                ' triggers, and empty pieces such as the trailing one are skipped.
                varData = Split(Varsplit, "]~[", , CompareMethod.Text)
                varACR = New clsTrigger
                varACR.varTrigger = varData(0)
                varACR.varDescription = varData(1)
                gACRlist.Add(varACR)
            End If
        Next
    End Sub

#End Region

#Region "Common Information functions"

    'DEADLETTER HANDLING
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
        End Get
    End Property

    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal value As Boolean)
            gCollectErrors = value
        End Set
    End Property

    Public ReadOnly Property ErrorList() As String
        Get
            Dim results As String = ""
            For Each objError As clsErrorList In gErrorList
                ' Each entry ends in "}|{" and its six fields are joined with "]|[", as the daemon
                ' splits them; with no errors the result is an empty string.
                results = results & objError.Command & "]|[" & objError.ErrorID & "]|[" & objError.ErrorMessage & "]|[" & objError.Logfile & "]|[" & objError.Timestamp & "]|[" & objError.WorkflowName & "}|{"
            Next
            Return results
        End Get
    End Property

    'LOG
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

#End Region

#Region "RTE"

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
            Return Assembly.GetExecutingAssembly().GetName().Version().ToString()
        End Get

    End Property

    'when returning error messages on Execute funktions we use this funktion. 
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

    'SETUP
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
    End Property

    'This Funktion returns the set up data to the RTE
    Public ReadOnly Property SetupData() As String
        Get
            Dim SetupString As String
            Dim i As Integer

            SetupString = ""
            ' Once PropertiesTrial has run, gData holds MAXDATA+1 entries, so the string carries
            ' that many fields, with Nothing entries becoming empty text.
            For i = 0 To gData.Length - 1
                SetupString = SetupString & gData(i) & "]|["
            Next

            If SetupString <> "" Then SetupString = SetupString.Substring(0, SetupString.Length - 3)
            'SetupData has now all data in gData in a string with "]|[" as parameter sepereators

            Return SetupString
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

    'Information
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

    Private lAuthor As String                               'holds Autor if Function
    Private lInfo As String                                 'holds short description of function

    'functions
    Private lModCount As Short                              'holds number of commands
    Private lModName() As String                            'holds Name of Command
    Public ReadOnly Property ModCount() As Short
        Get
            Return lModCount
        End Get
    End Property

    Public ReadOnly Property ModName(ByVal Index As Integer) As String
        Get
            Return lModName(Index)
        End Get
    End Property

    'Icons for list
    Private lIconsSmall As ImageList                                    '16*16
    Private lIconsLarge As ImageList                                    '32*32
    Private lCatIconsSmall As ImageList                                 '16*16
    Private lCatIconsLarge As ImageList                                 '32*32

    Private lModCat() As String                                     'holds Name of Category
    Public ReadOnly Property ModCat(ByVal Index As Integer) As String
        Get
            Return lModCat(Index)
        End Get
    End Property

    Private lSetupCanceled As Boolean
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

    'new funkion in V6.0
    Public Sub SetVariables(ByVal strVarList As String)
        'DESCRIPTION: This property sets the variables that should be available 
        'PARAMETER: strVarlist consist of variable pairs that seperate variable and variablegroup.
        'This funktion is typically used in the structure for storing used variables. It creates a Collection that shall be used by other functionalities to list available variables.
        Dim varData() As String
        Dim varItem As New clsVariable
        Dim varArray() As String
        Dim i As Integer

        gVariables = New Collection
        If strVarList = "" Then Exit Sub
        varArray = Split(strVarList, "]|[", , CompareMethod.Text)
        For i = 0 To varArray.Length - 1
            Dim strEntry = varArray(i)
            If strEntry = "" Then Continue For
            ' Format is "name]~[group]|[name]~[group", as the manager sends it. Each non-empty
            ' entry must contain "]~[" or varData(1) throws.
            varData = Split(strEntry, "]~[", , CompareMethod.Text)
            varItem = New clsVariable
            varItem.varName = varData(0)
            varItem.varGroup = varData(1)
            gVariables.Add(varItem)
        Next
    End Sub

    Public Sub SetVariablesShared(ByVal strVarList As String)
        'DESCRIPTION: This funktion is typically used in the structure for storing used shared variables. It creates a Collection that shall be used by other functionalities to list available shared variables.
        'PARAMETER: strVarlist consist of separated variable names
        Dim varData() As String
        Dim varshared As New clsVariable
        Dim varArray() As String
        Dim i As Integer


        gVariablesShared = New Collection
        If strVarList = "" Then Exit Sub
        varArray = Split(strVarList, "]|[", , CompareMethod.Text)
        For i = 0 To varArray.Length - 1
            Dim strEntry = varArray(i)
            If strEntry = "" Then Continue For
            ' As in SetVariables, each entry still needs a "]~[" part followed by a group, not a
            ' bare variable name.
            varData = Split(strEntry, "]~[", , CompareMethod.Text)
            varshared = New clsVariable
            varshared.varName = varData(0)
            varshared.varGroup = varData(1)
            gVariablesShared.Add(varshared)
        Next
    End Sub

    'this funkion can be used outside the workflow in Case the games goes wrong
    '- exit program as free as possible
    Public Sub Abort()
        ' Only sets gAbort; nothing is stopped by this call itself.
        gAbort = True
    End Sub

#End Region

#Region "Init Functions"

    'part of the RTE
    Public Sub Init()
        'DESCRIPTION: This function is called every time the DLL is loaded
        'Variables should be initialized here
        Dim img As Image

        ' The small rcp icon serves as every category image; the 32x32 category list stretches it
        ' to size.
        img = My.Resources.is_rcp

        ' Size and depth are set before any Images.Add, because ImageList scales each image to
        ' ImageSize and stores it at ColorDepth when it is added.
        lIconsSmall.ImageSize = New Size(16, 16)
        lIconsLarge.ImageSize = New Size(32, 32)
        lCatIconsSmall.ImageSize = New Size(16, 16)
        lCatIconsLarge.ImageSize = New Size(32, 32)
        lIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lIconsLarge.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsSmall.ColorDepth = ColorDepth.Depth32Bit
        lCatIconsLarge.ColorDepth = ColorDepth.Depth32Bit

        '32*32 - Plugin
        lIconsSmall.Images.Add("rcp", My.Resources.is_rcp)             '16*16
        lIconsLarge.Images.Add("rcp", My.Resources.il_rcp)             '32*32


        lCatIconsSmall.Images.Add("rtei_PluginCat", img)                    '16*16
        lCatIconsLarge.Images.Add("rtei_PluginCat", img)                    '32*32
        lIconsSmall.Images.Add("REXEC", My.Resources.is_REXEC)         '16*16
        lIconsLarge.Images.Add("REXEC", Global.lanlaVel.My.Resources.il_REXEC)         '32*32
        lCatIconsSmall.Images.Add("PluginCat", img)                    '16*16
        lCatIconsLarge.Images.Add("PluginCat", img)                    '32*32

        lIconsSmall.Images.Add("RSH", My.Resources.is_RSH)
        lIconsLarge.Images.Add("RSH", My.Resources.il_RSH)
        lCatIconsSmall.Images.Add("RSH", img)
        lCatIconsLarge.Images.Add("RSH", img)

        lIconsSmall.Images.Add("IMAPreceiveMail", My.Resources.is_ImapReceiveMail)
        lIconsLarge.Images.Add("IMAPreceiveMail", My.Resources.il_ImapReceiveMail)
        lCatIconsSmall.Images.Add("IMAPreceiveMail", img)
        lCatIconsLarge.Images.Add("IMAPreceiveMail", img)

        lIconsSmall.Images.Add("TFTPdownload", My.Resources.is_TFTPdownload)
        lIconsLarge.Images.Add("TFTPdownload", My.Resources.il_TFTPdownload)

        lCatIconsSmall.Images.Add("TFTPclient", img)
        lCatIconsLarge.Images.Add("TFTPclient", img)


        lIconsSmall.Images.Add("TFTPupload", My.Resources.is_TFTPupload)
        lIconsLarge.Images.Add("TFTPupload", My.Resources.il_TFTPupload)
        lCatIconsSmall.Images.Add("TFTPclient", img)
        ' ImageList keeps both images added under a repeated key, and a lookup by key returns the
        ' first one. Keys also compare without case.
        lCatIconsLarge.Images.Add("TFTPclient", img)

        'adding command IcoPop mailbox
        lIconsSmall.Images.Add("POPreceiveMail", My.Resources.is_ImapReceiveMail) '16*16
        lIconsLarge.Images.Add("POPreceiveMail", My.Resources.il_ImapReceiveMail) '32*32
        lCatIconsSmall.Images.Add("NetworkClients", img)                '16*16
        lCatIconsLarge.Images.Add("NetworkClients", img)                '32*32

        'adding Getted
        lIconsSmall.Images.Add("GetURL", My.Resources.is_GetURL)                    '16*16
        lIconsLarge.Images.Add("GetURL", My.Resources.il_GetURL)                    '32*32
        lCatIconsSmall.Images.Add("GetURLs", img)
        lCatIconsLarge.Images.Add("GetURLs", img)
    End Sub

    'part of the RTE
    Public Sub SetupInit()
        'DESCRIPTION: This function is called when the user chooses to configure the plug-in. 
        'This function is where you put in the Setup window.
        'The initialization of Variables should be initialised here if necessary.
        gVariables = New Collection
        ' Clears both variable lists, so SetVariables and SetVariablesShared must run after
        ' SetupInit or what they built is lost.
        gVariablesShared = New Collection

        ' New String(0) {} makes a one-element array whose only entry is Nothing, not an empty
        ' array, so callers reading UserVarName or UserVarData see a length of 1.
        gUserVarName = New String(0) {}                'Array that holds user defined variable names (Name)
        gUserVarData = New String(0) {}                'Array that holds user defined variable data (Value)
    End Sub

#End Region

#Region "TRIAL ONLY"

    Public Sub PropertiesTrial(ByVal PluginName As String, ByVal CommandData As String)
        'DESCRIPTION: Sets the Data in ed and Form environment for RTE
        ' Starts as a plain form so Dispose below has an object when no name matches. In that
        ' case no dialog is shown and SetupCanceled stays False.
        Dim frm As New KryptonForm
        Try

            If CommandData <> "" Then
                gData = Split(CommandData, "]|[", , CompareMethod.Binary)
                ' Pads gData with Nothing up to MAXDATA+1 entries, or drops any fields past that
                ' count. For example "a]|[b" gives "a", "b" and then Nothing entries.
                ReDim Preserve gData(MAXDATA)
            Else
                ReDim gData(MAXDATA)
            End If

            lSetupCanceled = False
            ' Matching ignores case, so every name tested below must be written in upper case.
            Dim strCommand = PluginName.ToUpper
            If strCommand = "RCP" Then
                frm.Dispose()
                frm = New frmCommandRCP
                ' Any result other than OK, including closing the window, counts as canceled.
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If
            ElseIf strCommand = "REXEC" Then
                frm.Dispose()
                frm = New frmCommandREXEC
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If
            ElseIf strCommand = "RSH" Then
                frm.Dispose()
                frm = New frmCommandRSH
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If
            ElseIf strCommand = "IMAPRECEIVEMAIL" Then
                frm.Dispose()
                frm = New frmCommandIMAPreceiveMail
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If
            ElseIf strCommand = "TFTPDOWNLOAD" Then
                frm.Dispose()
                frm = New frmCommandTFTPdownload
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If

            ElseIf strCommand = "TFTPUPLOAD" Then
                frm.Dispose()
                frm = New frmCommandTFTPupload
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If

            ElseIf strCommand = "POPRECEIVEMAIL" Then
                frm.Dispose()
                frm = New frmCommandPOPreceiveMail
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If

            ElseIf strCommand = "GETURL" Then
                frm.Dispose()
                frm = New frmCommandGetURL
                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Else
                    lSetupCanceled = True
                End If

            End If
            frm.Dispose()

        Catch ex As Exception
            If frm IsNot Nothing Then frm.Dispose()
            MessageBox.Show(ex.Message, "Module Plug-In Properties", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub ExecuteTrial(ByVal PluginName As String, ByVal Data() As String, ByVal DataOrg() As String)
        'DESCRIPTION: executed the desired funkion in the module
        Try
            LogMessage("Plugin " & PluginName & " Execute", LogMessageEnum.eError, gAutoLog, False)

            ' Resets all per-run state before dispatch, so ErrorCounter, ErrorList, RunError and
            ' ErrorMessage describe only this call.
            gUserVarName = New String(0) {}                                 'Array that holds user defined variable names (Name)
            gUserVarData = New String(0) {}                                 'Array that holds user defined variable data (Value)
            gCommandName = PluginName                                       'set current workflow command
            gError = False                                                  'no error happened
            gErrorMessage = ""                                              'reset error message
            gLastLogString = ""                                             'reset value of last logstring
            gLogTime = 0                                                    'reset log time value
            gErrorCounter = 0                                               'Number of Errors
            gErrorList = New Collection                                     'remove old List of Errors

            Dim strCommand = PluginName.ToUpper
            If strCommand = "RCP" Then
                RunRCP(Data, DataOrg)
            ElseIf strCommand = "REXEC" Then
                RunREXEC(Data, DataOrg)
            ElseIf strCommand = "RSH" Then
                RunRSH(Data, DataOrg)
            ElseIf strCommand = "IMAPRECEIVEMAIL" Then
                RunIMAPreceiveMail(Data, DataOrg)
            ElseIf strCommand = "TFTPDOWNLOAD" Then
                RunTFTPdownload(Data, DataOrg)
            ElseIf strCommand = "TFTPUPLOAD" Then
                RunTFTPupload(Data, DataOrg)
            ElseIf strCommand = "POPRECEIVEMAIL" Then
                RunPOPreceiveMail(Data, DataOrg)

            ElseIf strCommand = "GETURL" Then
                RunGetURL(Data, DataOrg)

            Else
                ' An unknown name is only logged; gError stays False, so RunError does not report
                ' it.
                LogMessage("Plugin " & PluginName & " is not programmed", LogMessageEnum.eError, gAutoLog, False)
            End If

        Catch excp As Exception
            ' Exceptions stop here and are not rethrown. This handler logs the message but does
            ' not set gError itself.
            LogMessage("Plugin functions Error: " & excp.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

#End Region

    Public Sub New()
        ' Sets what the hosts read when they list the plug-in (ModCount, ModName, ModCat, Info,
        ' Author) and creates the image lists Init fills.
        On Error Resume Next

        gInfo = New ProductInfo
        modBranoNix.PluginInit()

        lIconsSmall = New ImageList
        lIconsLarge = New ImageList
        lCatIconsSmall = New ImageList
        lCatIconsLarge = New ImageList

        ' The names are those ExecuteTrial and PropertiesTrial test (in upper case) and Init keys
        ' the icons by. The arrays are 1-based; slot 0 stays Nothing.
        lModCount = 8
        ReDim lModName(lModCount)
        ReDim lModCat(lModCount)

        gPluginName = "NetworkClients"
        lAuthor = "Example Software"
        lInfo = "Network Clients Plugin Pack:native"

        lModName(1) = "RCP"
        lModName(2) = "REXEC"
        lModName(3) = "RSH"
        lModName(4) = "IMAPreceiveMail"
        lModName(5) = "TFTPdownload"
        lModName(6) = "TFTPupload"
        lModName(7) = "POPreceiveMail"
        lModName(8) = "GetURL"
        For i As Integer = 1 To lModCount
            lModCat(i) = "NetworkClients"
        Next
    End Sub

End Class
