' Exposes the RSS feed trigger to a COM host as a plugin object whose members mostly copy host
' settings into module-level globals or read status back from them. The constructor sets the
' trigger name and license state. SetupInit prepares the preset and error collections and the
' images keyed by that name. Properties opens the setup form over gData, and SetupData joins gData
' back into a string. Execute clears the per-run error state, hands the command data to
' modRSSfeed.TriggerRSSfeed and always closes the log database. Settings the host assigns before a
' run, such as logging flags, DBlogConfig, presets and the ACR list, live in globals that later
' code reads.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System.Environment
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports ExportDLL


''' <summary>
''' The ComClass attribute publishes the public members below to COM under the three GUIDs declared
''' in the region.
''' </summary>
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass
#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "15255e8e-a9de-44e2-9eed-3d444d48f13b"
    Public Const InterfaceId As String = "b2a71582-ff7d-4850-9f08-6be678cf5c72"
    Public Const EventsId As String = "3cd13d52-9eb1-4198-b4c8-30d6e5275aad"
#End Region

    Private lAuthor As String
    Private lInfo As String
    Private lImageSmall As ImageList
    Private lImageLarge As ImageList
    ''' <summary>
    ''' Set by Properties when the setup dialog is not confirmed; the host reads it through
    ''' SetupCanceled.
    ''' </summary>
    Private lSetupCanceled As Boolean

    ''' <summary>
    ''' gTriggerName is assigned here before anything uses it as an image key or message box
    ''' caption. The license check runs once per instance and its result is returned by Registered.
    ''' Both image lists start empty and are filled only by SetupInit.
    ''' </summary>
    Public Sub New()
        gInfo = New ProductInfo
        modBranoNix.PluginInit()
        gTriggerName = "RSSfeed"
        Dim objDongle As New DongleCode
        gRegistered = objDongle.CheckLicense
        lAuthor = "Example Vendor Ltd"
        lInfo = "RSS feed Trigger:native"
        lImageSmall = New ImageList
        lImageLarge = New ImageList
    End Sub

    ''' <summary>
    ''' Opens the log database only when at least one of Log2Database, MonitorWarning or
    ''' MonitorError is true, so those setters must be assigned before this call.
    ''' </summary>
    Public Sub OpenLogDatabase()
        'open DB logger if enabled
        If (gLog2Database Or gMonitorWarning Or gMonitorError) Then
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
        'format is: ConnectionTimeout,DB,DBdriver,DSN,MDB,DBname,DBpersistSecurityInfo,PWD,QueryTimeout,Server,TrustedConnection,Type,UID,UseLogonIdentity

        Set(ByVal Value As String)
            Dim DBlogItems As String()

            ' Expects at least 14 comma-separated fields in the order given above. Fewer fields
            ' raise an index error, and no value may contain a comma because it would shift every
            ' later field. Nothing here catches errors, so they reach the caller.
            DBlogItems = Split(Value, ",", , CompareMethod.Text)

            gDBlog.dbConnectionTimeout = CInt(DBlogItems(0))
            gDBlog.dbDB = DBlogItems(1)
            ' Enum.Parse needs the exact name of a DatabaseDriver member, for example
            ' "dbSQLserver", or it throws.
            gDBlog.dbDriver = System.Enum.Parse(GetType(DatabaseDriver), DBlogItems(2))
            gDBlog.dbDSN = DBlogItems(3)
            gDBlog.dbMDB = DBlogItems(4)
            gDBlog.dbName = DBlogItems(5)
            gDBlog.dbPersistSecurityInfo = CBool(DBlogItems(6))
            gDBlog.dbPWD = DBlogItems(7)
            gDBlog.dbQueryTimeout = CInt(DBlogItems(8))
            gDBlog.dbServer = DBlogItems(9)
            gDBlog.dbTrustedConnection = CBool(DBlogItems(10))
            gDBlog.dbType = DBlogItems(11)
            gDBlog.dbUID = DBlogItems(12)
            gDBlog.dbUseLogonIdentity = CBool(DBlogItems(13))

        End Set
    End Property

    Public Sub SetPresetDatabases(ByVal lDBpreset As String)
        Dim preset As String()
        Dim newDB As clsDBpreset
        Try

            ' Each call parses one preset and appends it to gDatabasePresets, so SetupInit must
            ' have created that collection first. Calling SetupInit afterwards replaces the
            ' collection and drops the presets already added.
            preset = Split(lDBpreset, vDB_DELIMITER, , CompareMethod.Text)

            'expecting: Name,Description,Driver,ConnectionTimeout,QueryTimeout,Server,DSN,UID,PWD,DB,MDB,UseLogonIdentity,PersistSecurityInfo
            newDB = New clsDBpreset   'must re-instantiate new object as collection is by reference
            newDB.dbName = preset(0)
            newDB.dbDescription = preset(1)
            ' Only these five driver names are recognised, matched as exact text; any other name
            ' leaves dbDriver unassigned by this method.
            Select Case preset(2)
                Case DatabaseDriver.dbOdbc.ToString
                    newDB.dbDriver = DatabaseDriver.dbOdbc
                Case DatabaseDriver.dbSQLserver.ToString
                    newDB.dbDriver = DatabaseDriver.dbSQLserver
                Case DatabaseDriver.dbOracle.ToString
                    newDB.dbDriver = DatabaseDriver.dbOracle
                Case DatabaseDriver.dbmsOracle.ToString
                    newDB.dbDriver = DatabaseDriver.dbmsOracle
                Case DatabaseDriver.dbAccess.ToString
                    newDB.dbDriver = DatabaseDriver.dbAccess
            End Select

            newDB.dbConnectionTimeout = CInt(preset(3))
            newDB.dbQueryTimeout = CInt(preset(4))
            newDB.dbServer = preset(5)
            newDB.dbDSN = preset(6)
            newDB.dbUID = preset(7)
            newDB.dbPWD = preset(8)
            newDB.dbDB = preset(9)
            newDB.dbMDB = preset(10)
            newDB.dbUseLogonIdentity = CBool(preset(11))
            newDB.dbPersistSecurityInfo = CBool(preset(12))
            ' Add is the last step, so a preset whose fields fail to convert is logged and never
            ' added.
            gDatabasePresets.Add(newDB)

        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Error in SetPresetDatabases: " + ex.Message, LogMessageEnum.eError, True)
            End If
        Finally

        End Try
    End Sub
    Public ReadOnly Property Registered() As Boolean
        Get
            Return gRegistered
        End Get
    End Property
    Public ReadOnly Property TriggerImageSmall() As Image
        Get
            ' Finds an image only after SetupInit has added one under the trigger name.
            Return lImageSmall.Images.Item(gTriggerName)
        End Get
    End Property
    Public ReadOnly Property TriggerImageLarge() As Image
        Get
            Return lImageLarge.Images.Item(gTriggerName)
        End Get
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
            Return gTriggerName
        End Get
    End Property
    Public WriteOnly Property Popup() As System.Windows.Forms.ContextMenuStrip
        Set(ByVal Value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = Value
        End Set
    End Property
    Public ReadOnly Property Version() As String
        Get
            ' Reports the version of the running assembly, which is this plugin.
            Return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return gErrorMessage
        End Get
    End Property
    Public ReadOnly Property ErrorCounter() As Integer
        Get
            Return gErrorCounter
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
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal Value As Boolean)
            gLogAll = Value
        End Set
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
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            SetupCanceled = lSetupCanceled
        End Get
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
    Public WriteOnly Property ACR() As Boolean
        Set(ByVal Value As Boolean)
            gACR = Value
        End Set
    End Property
    ''' <summary>
    ''' Rebuilds gACRlist from scratch on every call. Records are separated by vN_DELIMITER, and
    ''' each record is split by vP_DELIMITER into a trigger and a description. A record without
    ''' vP_DELIMITER fails at varItem(1); the error is logged, and records added before it remain in
    ''' the list.
    ''' </summary>
    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim varList As String()
        Dim lTrigger As clsTrigger
        Dim ndx As Integer
        Dim varItem As String()

        Try
            gACRlist = New Collection

            If strVarlist <> "" Then
                varList = Split(strVarlist, vN_DELIMITER, , CompareMethod.Text)

                For ndx = 0 To varList.Length - 1
                    Select Case varList(ndx)
                        ' Empty entries, such as one left by a trailing delimiter, are skipped.
                        Case ""
                            'do nothing
                        Case Else
                            varItem = Split(varList(ndx), vP_DELIMITER, , CompareMethod.Text)
                            lTrigger = New clsTrigger
                            lTrigger.varTrigger = varItem(0)
                            lTrigger.varDescription = varItem(1)
                            gACRlist.Add(lTrigger)
                    End Select
                Next

            End If


        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Error in SetACRlist: " + ex.Message, LogMessageEnum.eError, True)
            End If
        Finally

        End Try

    End Sub
    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal Value As Boolean)
            gCollectErrors = Value
        End Set
    End Property

    Public ReadOnly Property ErrorList() As String
        Get
            Dim lError As clsErrorList
            Dim errData As String = ""

            Try

                For Each lError In gErrorList

                    ' Each error becomes six fields joined by vN_DELIMITER, and every record ends
                    ' with vR_DELIMITER. The trailing delimiter is kept here, unlike in SetupData.
                    ' A field that contains either delimiter will break parsing on the host side.
                    errData = errData + lError.Command + vN_DELIMITER + lError.ErrorID + vN_DELIMITER + lError.ErrorMessage + vN_DELIMITER + lError.Logfile + vN_DELIMITER + lError.Timestamp + vN_DELIMITER + lError.WorkflowName + vR_DELIMITER

                Next
                ErrorList = errData


            Catch ex As Exception
                If Not ex.Message.Trim = "" Then
                    LogMessage("Error in ErrorList: " & ex.Message, LogMessageEnum.eError, True)
                End If
                ' Any failure, including gErrorList being Nothing, yields an empty string instead
                ' of an exception.
                ErrorList = ""
            Finally

            End Try
        End Get

    End Property

    ''' <summary>
    ''' Joins every gData entry, empty ones included, so the padding that Properties adds comes back
    ''' as trailing empty fields.
    ''' </summary>
    Public ReadOnly Property SetupData() As String
        Get
            Dim strData As String = ""
            Dim sData As String

            Try
                For Each sData In gData
                    strData = strData + sData + vN_DELIMITER
                Next

                If strData <> "" Then
                    ' Trimming three characters removes the final delimiter only because
                    ' vN_DELIMITER is three characters long. For entries "a" and "b" the loop
                    ' builds "a" & d & "b" & d, and this leaves "a" & d & "b".
                    strData = strData.Substring(0, strData.Length - 3)
                End If
                SetupData = strData

            Catch ex As Exception
                If ex.Message.Trim <> "" Then
                    LogMessage("Error in SetupData: " + ex.Message, LogMessageEnum.eError, True)
                End If
                SetupData = ""
            Finally

            End Try
        End Get
    End Property
    ''' <summary>
    ''' Resets the preset and error collections and loads both image sizes under the trigger name,
    ''' which TriggerImageSmall and TriggerImageLarge look up.
    ''' </summary>
    Public Sub SetupInit()

        Try
            gDatabasePresets = New Collection()
            gErrorList = New Collection

            lImageSmall.ImageSize = New Size(16, 16)
            lImageSmall.ColorDepth = ColorDepth.Depth32Bit
            lImageSmall.Images.Add(gTriggerName, My.Resources.trigger_rssfeed_16)

            lImageLarge.ImageSize = New Size(48, 48)
            lImageLarge.ColorDepth = ColorDepth.Depth32Bit
            lImageLarge.Images.Add(gTriggerName, My.Resources.trigger_rssfeed_48)


        Catch ex As Exception
            If ex.Message.Trim <> "" Then
                LogMessage("Error in SetupInit: " + ex.Message, LogMessageEnum.eError, True)
            End If
        Finally

        End Try
    End Sub
    Public Sub Properties(ByVal CommandData As String)
        Dim setupForm As KryptonForm = Nothing

        Try
            If CommandData <> "" Then
                ' Binary comparison makes the delimiter match case-sensitive, unlike the Text
                ' comparison used by the other setters.
                gData = Split(CommandData, vN_DELIMITER, , CompareMethod.Binary)
                ' Resizing to MAXDATA keeps indexes 0 through MAXDATA valid for the setup form.
                ' Shorter input is padded with Nothing and longer input is cut off. Three fields,
                ' for example, leave entries 3 through MAXDATA as Nothing.
                ReDim Preserve gData(MAXDATA)
            Else
                ' With no command data, every entry from 0 to MAXDATA starts as Nothing.
                ReDim gData(MAXDATA)
            End If

            'ensure setup is not cancelled
            lSetupCanceled = False

            'Interactive mode
            bInteractive = True

            setupForm = New frmTriggerSetup
            ' Any result other than OK, including closing the window, marks the setup as canceled
            ' for the host.
            If setupForm.ShowDialog <> DialogResult.OK Then
                lSetupCanceled = True
            End If
        Catch ex As Exception
            ' In interactive setup, errors are shown to the user in a message box and not written
            ' to the log.
            MessageBox.Show(ex.Message, gTriggerName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The form is disposed whether the dialog completed or threw.
            If setupForm IsNot Nothing Then setupForm.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Clearing these globals first makes ErrorMessage, ErrorCounter, LastLogString, LastLogtime
    ''' and ErrorList describe only this run. bInteractive is set to False so the run is marked as
    ''' not interactive.
    ''' </summary>
    Public Function Execute(ByVal CommandData As String()) As Boolean

        Try
            'initializations
            gErrorList = New Collection
            bInteractive = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0

            ' The result of TriggerRSSfeed becomes the result of Execute; an exception is logged
            ' and turns it into False.
            Execute = modRSSfeed.TriggerRSSfeed(CommandData)

        Catch ex As Exception
            LogMessage("Error in Execute: " + ex.Message, LogMessageEnum.eError, True)
            Execute = False
        Finally
            'close database LOG 
            CloseLogDatabase()
        End Try

    End Function

End Class
