' Acts as the COM-visible plugin object for a mail-on-server trigger. The host pushes
' configuration in through write-only properties and methods, and reads status back through
' read-only properties. All of this state lives in module-level globals shared with
' modMailOnServer and the setup form. SetupInit creates the preset and error collections and loads
' the icons, Properties runs the interactive setup dialog over gData, and Execute resets per-run
' error state before delegating to TriggerMailOnServer. Execute always closes the log database
' when it finishes, whether it succeeds or not.
Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The three GUID constants give COM clients a fixed identity for the class, its interface and its
''' events, so existing registrations depend on them staying the same.
''' </summary>
<ComClass(comClass.ClassId, comClass.InterfaceId, comClass.EventsId)> _
Public Class comClass

#Region "COM GUIDs"
    Public Const ClassId As String = "92f06505-e715-4e6e-b142-e66c3ccde265"
    Public Const InterfaceId As String = "81fe88fa-9a13-4dae-83e2-a451a6bbdc25"
    Public Const EventsId As String = "9c5b0f5d-d6ca-4b77-92aa-be4b0625d580"
#End Region

    ''' <summary>
    ''' Both image lists start empty; SetupInit adds one icon to each under the key gTriggerName,
    ''' which the image properties later look up.
    ''' </summary>
    Private lImageSmall As System.Windows.Forms.ImageList
    Private lImageLarge As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The globals set here are module-level, so creating another instance replaces gInfo and
    ''' re-runs the license check for every instance in the process.
    ''' </summary>
    Public Sub New()
        gInfo = New ProductInfo
        modBranoNix.PluginInit()
        gTriggerName = "MailOnServer"
        Dim objDongle As New DongleCode
        ' The license result is read once here and cached; Registered returns this cached value
        ' and never checks again.
        gRegistered = objDongle.CheckLicense
        lAuthor = "Example Vendor Ltd"
        lInfo = "Mail on server Trigger:native"
        lImageSmall = New System.Windows.Forms.ImageList
        lImageLarge = New System.Windows.Forms.ImageList
    End Sub

#Region "Interface DbObjectCom"
    Public Sub OpenLogDatabase()
        ' The database is opened only if database logging or either monitor flag is set, so those
        ' setters must run before this call. Execute closes it again in its Finally block.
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
            ' The string must hold 14 fields separated by Chr(8), in the exact order assigned
            ' below. There is no Try, so too few fields, a non-numeric timeout or a bad boolean
            ' throws to the caller, and any fields already assigned keep their new values.
            Dim seperator() As String = Split(value, Chr(8), -1, CompareMethod.Text)  'Separator
            gDBlog.dbConnectionTimeout = CInt(seperator(0))
            gDBlog.dbDB = seperator(1)
            ' Enum.Parse needs the text of a DatabaseDriver member name; any other text throws.
            gDBlog.dbDriver = System.Enum.Parse(GetType(DatabaseDriver), seperator(2))
            gDBlog.dbDSN = seperator(3)
            gDBlog.dbMDB = seperator(4)
            gDBlog.dbName = seperator(5)
            gDBlog.dbPersistSecurityInfo = CBool(seperator(6))
            gDBlog.dbPWD = seperator(7)
            gDBlog.dbQueryTimeout = CInt(seperator(8))
            gDBlog.dbServer = seperator(9)
            gDBlog.dbTrustedConnection = CBool(seperator(10))
            gDBlog.dbType = seperator(11)
            gDBlog.dbUID = seperator(12)
            gDBlog.dbUseLogonIdentity = CBool(seperator(13))
        End Set
    End Property

    ''' <summary>
    ''' Each call appends one preset to gDatabasePresets, so the host calls it once per preset. The
    ''' field order differs from DBlogConfig: name, description, driver, timeouts, server, DSN, UID,
    ''' PWD, DB, MDB, then the two flags.
    ''' </summary>
    Public Sub SetPresetDatabases(ByVal lDBpreset As String)
        Dim sDBpreset() As String
        Dim oDBpreset As clsDBpreset
        Try
            ' Expects 13 fields separated by vN_DELIMITER. Any parse failure skips Add, so the preset is lost
            ' and only logged.
            sDBpreset = Split(lDBpreset, vN_DELIMITER, -1, CompareMethod.Text)  'Separator
            oDBpreset = New clsDBpreset
            oDBpreset.dbName = sDBpreset(0)
            oDBpreset.dbDescription = sDBpreset(1)
            ' A driver name that matches no case leaves dbDriver unassigned by this method, and
            ' the preset is still added.
            Select Case sDBpreset(2)
                Case DatabaseDriver.dbOdbc.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbOdbc
                Case DatabaseDriver.dbSQLserver.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbSQLserver
                Case DatabaseDriver.dbOracle.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbOracle
                Case DatabaseDriver.dbOracleODP.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbOracleODP
                Case DatabaseDriver.dbmsOracle.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbmsOracle
                Case DatabaseDriver.dbAccess.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbAccess
                Case DatabaseDriver.dbMYSQL.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbMYSQL
                Case DatabaseDriver.dbOLEDB.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbOLEDB
                Case DatabaseDriver.dbXML.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbXML
                Case DatabaseDriver.dbText.ToString
                    oDBpreset.dbDriver = DatabaseDriver.dbText
            End Select
            oDBpreset.dbConnectionTimeout = CInt(sDBpreset(3))
            oDBpreset.dbQueryTimeout = CInt(sDBpreset(4))
            oDBpreset.dbServer = sDBpreset(5)
            oDBpreset.dbDSN = sDBpreset(6)
            oDBpreset.dbUID = sDBpreset(7)
            oDBpreset.dbPWD = sDBpreset(8)
            oDBpreset.dbDB = sDBpreset(9)
            oDBpreset.dbMDB = sDBpreset(10)
            oDBpreset.dbUseLogonIdentity = CBool(sDBpreset(11))
            oDBpreset.dbPersistSecurityInfo = CBool(sDBpreset(12))
            gDatabasePresets.Add(oDBpreset)
        Catch ex As Exception
            ' An exception whose message is blank is swallowed without logging.
            If ex.Message.Trim <> "" Then LogMessage(c_DBlog & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub
#End Region

    Public ReadOnly Property Registered() As Boolean
        Get
            Return gRegistered
        End Get
    End Property

    Public ReadOnly Property TriggerImageSmall() As System.Drawing.Image
        Get
            ' The ImageList key lookup gives Nothing when no image has that key, so this returns
            ' Nothing until SetupInit has run.
            Return lImageSmall.Images(gTriggerName)
        End Get
    End Property
    Public ReadOnly Property TriggerImageLarge() As System.Drawing.Image
        Get
            Return lImageLarge.Images(gTriggerName)
        End Get
    End Property
    Private lInfo As String
    Private lAuthor As String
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
        Set(ByVal value As System.Windows.Forms.ContextMenuStrip)
            gCMmain = value
        End Set
    End Property
    Public ReadOnly Property Version() As String
        Get
            ' Reports the version of the assembly this class is compiled into, not the host's
            ' version.
            Return System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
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
        Set(ByVal value As String)
            gLastLogString = value
        End Set
    End Property
    ''' <summary>
    ''' Execute resets this to 0 at the start of each run; the host may also write it.
    ''' </summary>
    Public Property LastLogtime() As Integer
        Get
            Return gLogTime
        End Get
        Set(ByVal value As Integer)
            gLogTime = value
        End Set
    End Property
    Public WriteOnly Property LogAll() As Boolean
        Set(ByVal value As Boolean)
            gLogAll = value
        End Set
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
    Private lSetupCanceled As Boolean
    Public ReadOnly Property SetupCanceled() As Boolean
        Get
            Return lSetupCanceled
        End Get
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

    Public WriteOnly Property ACR() As Boolean
        Set(ByVal value As Boolean)
            gACR = value
        End Set
    End Property

    Public Sub SetACRlist(ByVal strVarlist As String)
        Dim sEntryParts() As String
        Dim oTrigger As clsTrigger
        Try
            ' The list is replaced before parsing. An entry without vP_DELIMITER throws and ends
            ' the loop, keeping only the entries added before it.
            gACRlist = New Collection
            ' For an empty string, the fresh collection stays empty, which clears any list set by
            ' an earlier call.
            If strVarlist <> "" Then
                Dim i As Integer
                Dim SplitVarAcr() As String
                ' Entries are separated by vN_DELIMITER, and each entry holds trigger and
                ' description separated by vP_DELIMITER. Empty entries, such as from a trailing
                ' separator, are skipped.
                SplitVarAcr = Split(strVarlist, vN_DELIMITER, -1, CompareMethod.Text)  'Separator
                For i = 0 To SplitVarAcr.Length - 1
                    Dim Varl As String
                    Varl = SplitVarAcr(i)
                    If Varl <> "" Then
                        sEntryParts = Split(Varl, vP_DELIMITER, -1, CompareMethod.Text)  'separator
                        oTrigger = New clsTrigger
                        ' An entry with more than one vP_DELIMITER keeps only its first two parts;
                        ' the rest are ignored.
                        oTrigger.varTrigger = sEntryParts(0)
                        oTrigger.varDescription = sEntryParts(1)
                        gACRlist.Add(oTrigger)
                    End If
                Next
            End If
        Catch ex As Exception
            If ex.Message.Trim <> "" Then LogMessage(c_ACR & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub


    Public WriteOnly Property CollectErrors() As Boolean
        Set(ByVal value As Boolean)
            gCollectErrors = value
        End Set
    End Property

    ''' <summary>
    ''' If concatenation fails, the error is logged and "" is returned, which looks the same as an
    ''' empty list.
    ''' </summary>
    Public ReadOnly Property ErrorList() As String
        Get
            Try
                Dim rs As String = ""
                For Each oError As clsErrorList In gErrorList
                    ' Each record holds six fields separated by vN_DELIMITER and ends with
                    ' vR_DELIMITER, the last record included. An empty list gives "".
                    rs = String.Concat(New String() {rs, oError.Command, vN_DELIMITER, oError.ErrorID, vN_DELIMITER, oError.ErrorMessage, vN_DELIMITER, oError.Logfile, vN_DELIMITER, oError.Timestamp, vN_DELIMITER, oError.WorkflowName, vR_DELIMITER})
                Next
                Return rs
            Catch ex As Exception
                If ex.Message.Trim <> "" Then LogMessage(c_ErrList & ex.Message, LogMessageEnum.eError, True)
                Return ""
            End Try
        End Get
    End Property

    Public ReadOnly Property SetupData() As String
        Get
            Try
                Dim rs As String = ""
                ' Slots of gData that are Nothing add nothing but still add a separator, so slot
                ' positions are kept in the output.
                For Each s As String In gData
                    rs = rs & s & vN_DELIMITER
                Next
                ' This strips the trailing separator and assumes vN_DELIMITER is three characters
                ' long. For example, entries a and b give a, separator, b with no separator at the
                ' end.
                If rs <> "" Then rs = rs.Substring(0, rs.Length - 3)
                Return rs
            Catch ex As Exception
                If ex.Message.Trim <> "" Then LogMessage(c_SetupData & ex.Message, LogMessageEnum.eError, True)
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Replacing both collections discards presets added by earlier SetPresetDatabases calls and
    ''' any errors collected so far, so presets must be added after this call.
    ''' </summary>
    Public Sub SetupInit()
        Try
            gDatabasePresets = New Collection
            gErrorList = New Collection
            lImageSmall.ImageSize = New Size(16, 16)
            lImageSmall.ColorDepth = ColorDepth.Depth32Bit
            lImageSmall.Images.Add(gTriggerName, My.Resources.trigger_mailonserver_16)
            lImageLarge.ImageSize = New Size(48, 48)
            lImageLarge.ColorDepth = ColorDepth.Depth32Bit
            lImageLarge.Images.Add(gTriggerName, My.Resources.trigger_mailonserver_48)
        Catch ex As Exception
            If ex.Message.Trim <> "" Then LogMessage(c_SetupInit & ex.Message, LogMessageEnum.eError, True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills gData from CommandData for the setup form. SetupCanceled is True when the dialog
    ''' returns anything but OK; SetupData then returns gData.
    ''' </summary>
    Public Sub Properties(ByVal CommandData As String)
        Dim myForm As KryptonForm = Nothing
        Try
            If CommandData = "" Then
                ' An empty CommandData gives MAXDATA + 1 slots, all Nothing.
                ReDim gData(MAXDATA)
            Else
                ' Fields are separated by vN_DELIMITER. ReDim Preserve then forces exactly MAXDATA +
                ' 1 slots: extra fields are dropped and missing ones stay Nothing. For example,
                ' "a]|[b" with MAXDATA = 5 gives six slots, with slots 2 to 5 set to Nothing.
                gData = Split(CommandData, vN_DELIMITER)  'Separator
                ReDim Preserve gData(MAXDATA)
            End If
            lSetupCanceled = False
            ' Marks the run as interactive; Execute sets it back to False, so code shared between
            ' the two paths can tell which one it is in.
            bInteractive = True
            myForm = New frmTriggerSetup
            If myForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                lSetupCanceled = True
            End If
        Catch ex As Exception
            ' Errors are shown in a message box rather than logged, because this path runs
            ' interactively; SetupCanceled keeps the False set above.
            MessageBox.Show(ex.Message, c_PropertiesMsg, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' disposed here on every path.
            If myForm IsNot Nothing Then myForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The reset steps below make ErrorList, ErrorMessage, ErrorCounter, LastLogString and
    ''' LastLogtime describe only this run. The result is whatever TriggerMailOnServer returns, or
    ''' False if it throws.
    ''' </summary>
    Public Function Execute(ByVal CommandData() As String) As Boolean
        Try
            ' A new collection is used rather than clearing the old one, so a collection the host
            ' obtained earlier is left untouched.
            gErrorList = New Collection
            bInteractive = False
            gErrorMessage = ""
            gLastLogString = ""
            gLogTime = 0
            gErrorCounter = 0
            Return modMailOnServer.TriggerMailOnServer(CommandData)
        Catch ex As Exception
            LogMessage("Execute: " & ex.Message, LogMessageEnum.eError, True)
            Return False
        Finally
            ' Runs on success, failure and early return alike, pairing with OpenLogDatabase so the
            ' log connection is released after each run.
            CloseLogDatabase()
        End Try
    End Function

End Class
