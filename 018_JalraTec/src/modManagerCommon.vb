' Holds the manager's shared state (current workflow, document, category and plugin collections,
' log settings, status colors) and runs its startup and reload sequence. Initialize hides
' edition-specific controls and fills the list of built-in variable placeholders. It then builds
' the lexer file from that list, sets the caption and adds one navigator page per daemon. Reload
' asks about unsaved changes, clears the diagram and workflow list, and loads the shared
' configuration and then the current ini file, followed by plugins, triggers, form fields,
' variables and workflows in a fixed order. OpenLogDatabase and OpenDatabaseC open a preset
' through the handle collection gDatabase, first closing any handle with the same name, and most
' routines here report errors in a message box instead of raising them.
Option Explicit On

Imports System.Data
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports MindFusion.Diagramming.WinForms

Imports MindFusion.Diagramming
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Reflection

Imports System.IO
Imports LidorSystems.IntegralUI.Lists
Imports System.Xml
Imports System.Text

Partial Module modManagerCommon

    ''' <summary>
    ''' Reload sets this to Nothing before it clears the diagram and the workflow list.
    ''' </summary>
    Friend gSelectedWorkflow As clsWorkflow

#Region " String Constants "

    Public Const MAINKEY As String = "YOUR_MAIN_KEY"
    Public Const boxAlpha As Integer = 200
    Public Const MAINNAME As String = "Manager"

#End Region

#Region " Regex Validator "

    Friend gData As String
    Friend garrData() As String

#End Region
#Region " Declarations "
    ''' <summary>
    ''' Reload checks isChanged to offer saving, and calls Reset after loading so that filling the
    ''' controls does not count as an unsaved change.
    ''' </summary>
    Public gDocument As New myDocument

    ''' <summary>
    ''' Initialize clears this only on its success path, and Reload skips selecting the first
    ''' workflow while it is still True.
    ''' </summary>
    Friend gBootup As Boolean = True            'True whem manager is starting up
    ''' <summary>
    ''' Reload sets this to False for the whole load and back to True only after the document flag
    ''' has been reset.
    ''' </summary>
    Friend gStartup As Boolean = False          'True when configuration was loaded!

#End Region

#Region " String Constants "

    Private myAssembly As Assembly = System.Reflection.Assembly.GetExecutingAssembly

    Public gConnectMessage As String = "Destination icon already has incoming links!" & vbCrLf & vbCrLf & "Are you sure you want to connect?"

    Private Declare Function LockWindowUpdate Lib "user32" (ByVal hWnd As Integer) As Integer

#End Region

#Region " Collections / Arrays / Changed Flag "

    Friend gCategories As New Collection
    Friend gPlugins As New Collection           'collection of ocxplugins() defined in modManagerCommon
    Friend gShowIdent As Boolean = False

    ''' <summary>
    ''' The upper bound is 8, so the array holds nine strings, indices 0 through 8.
    ''' </summary>
    Friend SetVarOptions(8) As String
    Friend SetVarOptionsTHEN As String
    Friend SetVarOptionsELSE As String

#End Region

#Region " Globals "

    Friend roMode As Boolean
    Friend gAutoBackup As Boolean
    Friend gLogfile As String
    Friend gReadLogsize As Long
    ''' <summary>
    ''' Filled by Initialize, which must run before CreateWorkflowinfoLexer because that routine
    ''' writes every entry into the lexer file.
    ''' </summary>
    Friend GlobalVarList() As String
    Friend lTest As Object

    ''' <summary>
    ''' Each state (enabled, disabled, standby, shared) has a light base color and a stronger
    ''' highlight variant.
    ''' </summary>
    Friend colorEnabled As Color = ColorTranslator.FromHtml("#DDFFDD")
    Friend colorEnabledHL As Color = ColorTranslator.FromHtml("#99FF99")
    Friend colorDisabled As Color = ColorTranslator.FromHtml("#FFDDDD")
    Friend colorDisabledHL As Color = ColorTranslator.FromHtml("#FF9999")
    Friend colorStandby As Color = Color.Khaki
    Friend colorStandbyHL As Color = Color.DarkKhaki
    Friend colorShared As Color = ColorTranslator.FromHtml("#DDDDFF")
    Friend colorSharedHL As Color = ColorTranslator.FromHtml("#9999FF")

    Friend gMAXLOG As Long = 1024000
    Friend gUserInput As String = ""
    Private gFindLastStart As Integer = 0
    Friend bLogUpdate As Boolean = False
    Friend gAutoLog As Boolean = False
    Friend gLogQueries As Boolean = False

#End Region

#Region " Setup "

    ''' <summary>
    ''' Only Visible is changed, so the controls still exist and LoadFormConfig still sets their
    ''' values, for example chkEnablePairing.Checked from the configuration.
    ''' </summary>
    Friend Sub SetVersion()
        'remove stuff from the ui to create the free version!
        '------------------------------------------------------------------------------------------------
        frmMain.mnuTemplates.Visible = False
        frmMain.mnuOptionsManageDatabases.Visible = False
        frmMain.mnuOptionsQueryDatabase.Visible = False
        frmMain.mnuOptionsConfigurePairing.Visible = False
        frmMain.mnuOptionsSepDB.Visible = False

        frmMain.tsMainPrint.Visible = False
        frmMain.tsMainSepPrint.Visible = False

        frmMain.mnuFileSepPrint.Visible = False
        frmMain.mnuFilePrint.Visible = False

        frmMain.tsWorkflowPresetDatabases.Visible = False
        frmMain.tsWorkflowQueryDatabase.Visible = False
        frmMain.tsWorkflowSepDatabase.Visible = False

        frmMain.chkEnablePairing.Visible = False
        frmMain.cmdConfigurePairing.Visible = False

        frmMain.navLog2Database.Visible = False
        frmMain.chkLog2Database.Visible = False
        '------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' SetVersion runs first so the hidden controls are gone before any page is built; any runtime
    ''' error jumps to ERR_PROC, which only shows a message box.
    ''' </summary>
    Friend Sub Initialize()
        On Error GoTo ERR_PROC
        SetVersion()

        Dim iDaemon As Integer
        Dim lDaemonPage As KryptonPage

        GlobalVarList = New String() _
            {"<ScanPathFileName>", _
                "<Filename>", _
                "<FilenameExt>", _
                "<FilenameNoExt>", _
                "<ScanDir>", _
                "<ScanPath>", _
                "<SubDir>", _
                "<FileSize>", _
                "<FileTimeStamp>", _
                "<FileCreationDate>", _
                "<FileLastAccessed>", _
                "<TotalFileNumber>", _
                 "<CurrentFileNumber>", _
                "<ddmmyyyy>", _
                "<dd-mmm-yyyy>", _
                "<dd>", _
                "<mmm>", _
                "<yyyymmdd>", _
                "<yyyy-mm-dd>", _
                "<date_mm>", _
                "<yyyy>", _
                "<yy>", _
                "<weeknum>", _
                "<dayofweek>", _
                "<hh:mm:ss>", _
                "<hhmmss>", _
                "<hh>", _
                "<mm>", _
                "<ss>", _
                "<ms>", _
                 "<WorkflowName>", _
                 "<WorkflowDescription>", _
                 "<WorkflowLog>", _
                 "<ParentWorkflow>", _
                 "<RootWorkflow>", _
                 "<ErrorCounter>", _
                "<ComputerName>", _
                "<DaemonInstance>", _
                "<ForNextValue>", _
                "<ForEachValue>", _
                "<WorkflowErrorCounter>", _
                "<WorkflowHotfolder>", _
                "<WorkflowValue>", _
                   "<ProcessedFilesWorkflow>", _
                 "<CrLf>", _
                 "<TAB>", _
                 "<ErrorMessage>", _
                 "<ProcessedFilesCounter>", _
                 "<ErrorCommandID>"}

        ' Writes Lexer.Internal.xml; the next statement loads it only if it exists, so without the
        ' template parts the rich text box gets no language definition.
        CreateWorkflowinfoLexer()

        If File.Exists(String.Concat(Application.StartupPath, "\Lexer.Internal.xml")) Then _
        frmMain.rtWorkflowInfo.Document.LoadLanguageFromXml(String.Concat(Application.StartupPath, "\Lexer.Internal.xml"), 0)

        isDaemon = False

        ' Directory of the executing assembly; Reload builds the path of the shared configuration
        ' file from it.
        gInfo.StartupDir = Path.GetDirectoryName(myAssembly.Location.ToString)

        ' Read from HKLM under the company and short product name; a missing key or value gives an
        ' empty string.
        gConfiguration.LogDirectory = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\" & _
                                     gInfo.Company & "\" & gInfo.ProductNameShort & "\Common", "LogDirectory", ""))

        'caption
        frmMain.Text = gInfo.Company & " • " & gInfo.ProductNameShort & " v" & Application.ProductVersion & " • Configuration Manager"
        ' Suffixes are appended in order, so a beta trial build ends with "Configuration Manager
        ' [BETA] [TRIAL]".
        If gInfo.isBeta Then frmMain.Text &= " [BETA]"
        If gInfo.isTrial Then frmMain.Text &= " [TRIAL]"

        'aboutdialog
        frmMain.mnuHelpAbout.Text = "&About " & gInfo.ProductName

        frmMain.pageOther.ToolTipStyle = LabelStyle.SuperTip
        frmMain.pageOther.ToolTipTitle = "Other Configuration"
        frmMain.pageOther.ToolTipBody = ""

        'add the page for config the service properties
        For iDaemon = 1 To gInfo.NumDaemons
            lDaemonPage = New KryptonPage

            ' The number is zero-padded to two digits, so daemon 3 shows "#03" and daemon 12 shows
            ' "#12".
            lDaemonPage.Text = "#" & iDaemon.ToString().PadLeft(2, CChar("0"))

            lDaemonPage.ToolTipStyle = LabelStyle.SuperTip
            lDaemonPage.ToolTipTitle = "Daemon#" & iDaemon.ToString().PadLeft(2, CChar("0"))
            ' The service key uses the unpadded number (daemon 3 reads ServiceName & "3"), while
            ' the fallback text used when no Description exists uses the padded one.
            lDaemonPage.ToolTipBody = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & _
                                           gInfo.ServiceName & iDaemon.ToString, "Description", "FST-Pro Daemon #" & _
                                           iDaemon.ToString().PadLeft(2, CChar("0"))))

            frmMain.navDaemons.Pages.Add(lDaemonPage)

            StartupBusyIndicator()
        Next iDaemon

        ManagerContextPopupMenuWorkflows()
        ' If selecting this page or daemon raises an error, ERR_PROC shows it and gBootup stays
        ' True.
        frmMain.navDaemons.SelectedIndex = 1

        SelectDaemonPage(1)
        gBootup = False
        Return
ERR_PROC:
        MessageBox.Show(Err.Description, "Initialize", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


#End Region

#Region "Read/write to LnkLog.mdb"

    ''' <summary>
    ''' Returns True only when the LOGGING preset is valid, its connection is open, and the query
    ''' log table either exists or was just created; every failure shows a message and returns
    ''' False.
    ''' </summary>
    Friend Function OpenLogDatabase() As Boolean
        Dim lLogError As String
        Dim lDatabase As clsDBpreset
        Dim eTABL As Integer
        On Error GoTo ERR_PROC

        lLogError = ""
        ' Default text for the invalid-preset case, which skips the If block and falls through to
        ' EXIT_PROC.
        lLogError = "LOGGING is not a valid Preset Database!"
        If isValidDBpreset("LOGGING") Then

            OpenDatabaseC(CType(gDatabasePresets.Item("LOGGING"), clsDBpreset))

            If gDatabase("LOGGING").dbCON.isOpen Then

                ' Appends the instance suffix once and uppercases the result, so "log" with
                ' dInstance "01" becomes "LOG01"; a later call sees the suffix and leaves the name
                ' unchanged.
                If Right(gConfiguration.LogTable, dInstance.Length) <> dInstance Then
                    gConfiguration.LogTable = String.Concat(gConfiguration.LogTable, dInstance).ToUpper
                End If


                'CHECK IF QUERY TABLE ALREADY EXISTS!
                Dim dtTables As DataTable = gDatabase("LOGGING").dbCON.SchemaTables
                Dim bQueryExists As Boolean = False

                For eTABL = 0 To dtTables.Rows.Count - 1
                    If dtTables.Rows(eTABL)("TABLE_TYPE").ToString = "TABLE" Then
                        If dtTables.Rows(eTABL)("TABLE_NAME").ToString.ToUpper = gConfiguration.LogQueryTable Then
                            bQueryExists = True
                            Exit For
                        End If
                    End If
                Next

                If bQueryExists = False Then


                    ' Both layouts share LogEntry and a 25-character timestamp; Access stores the
                    ' query text as Memo, other drivers as varchar(4096).
                    Select Case gDatabasePresets.Item("LOGGING").dbDriver

                        Case Is = DatabaseDriver.dbAccess
                            If Not gDatabase("LOGGING").dbCON.Query("CREATE TABLE " & gConfiguration.LogQueryTable & _
                                                                    " (LogEntry Int, fldTimeStamp Char(25), fldQuery Memo)") Then

                                lLogError = gDatabase("LOGGING").dbCON.ErrorMessage
                                GoTo EXIT_PROC
                            End If

                        Case Else

                            If Not gDatabase("LOGGING").dbCON.Query("CREATE TABLE " & gConfiguration.LogQueryTable & _
                                                                  " (LogEntry Int, fldTimeStamp Char(25), fldQuery varchar(4096))") Then
                                lLogError = gDatabase("LOGGING").dbCON.ErrorMessage
                                GoTo EXIT_PROC
                            End If

                    End Select

                End If

                Return True

            Else
                'db closed
                lLogError = gDatabase("LOGGING").dbCON.ErrorMessage
                If lLogError = "" Then lLogError = "database is not open"
                GoTo EXIT_PROC
            End If
        End If

        GoTo EXIT_PROC
' ERR_PROC falls through into EXIT_PROC, so runtime errors and explicit failures share one message
' box and the False return.
ERR_PROC:
        lLogError = Err.Description
EXIT_PROC:
        MessageBox.Show("ERROR in OpenLogDatabase: " & lLogError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function


#End Region

#Region "Internal Database Operations"

    ''' <summary>
    ''' Uses the collection lookup as an existence test: a missing key raises an error, which jumps
    ''' to HandleUnUsed and returns False.
    ''' </summary>
    Private Function HandleUsed(ByVal strHandle As String) As Boolean
        Dim lCheck As String

        On Error GoTo HandleUnUsed
        lCheck = CStr(gDatabase(strHandle).strHandle)

        Return True
HandleUnUsed:
        Return False
    End Function

    ''' <summary>
    ''' Does nothing when no handle with this name is registered.
    ''' </summary>
    Friend Sub dbCloseHandle(ByVal strHandle As String)
        On Error GoTo EXIT_PROC

        If Not HandleUsed(strHandle) Then Exit Sub

        ' Once the handle is known to exist, later errors are ignored so the entry is still
        ' removed from gDatabase.
        On Error Resume Next
        Dim lCheck As String

        lCheck = CStr(gDatabase(strHandle).strDescription)

        ' Connection fields are cleared only when the connection is open; a closed entry is simply
        ' removed.
        If gDatabase(strHandle).dbCON.isOpen() Then
            gDatabase(strHandle).dbCON.Close()
            gDatabase(strHandle).dbCON = Nothing
            gDatabase(strHandle).rsTable1 = Nothing
            gDatabase(strHandle).rsTable2 = Nothing
        End If

        gDatabase.Remove(strHandle)
        Exit Sub
EXIT_PROC:
        MessageBox.Show("ERROR in dbCloseHandle: Could not close database [" & strHandle & _
                        "] [" & Err.Description & "]", "Error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Closing any same-named handle first keeps the Add below from failing on a duplicate key; the
    ''' new entry is registered before PresetOpenDatabase is given it.
    ''' </summary>
    Private Sub OpenDatabaseC(ByVal lDatabase As clsDBpreset)
        On Error GoTo EXIT_PROC

        'CLOSE HANDLE IF ALREADY OPEN!
        dbCloseHandle(lDatabase.dbName)

        Dim ldb As New clsDatabase
        ldb.dbCON = Nothing
        ldb.dbDriver = lDatabase.dbDriver
        ldb.strHandle = lDatabase.dbName
        ldb.strDescription = lDatabase.dbDescription

        ldb.intConnectionTimeout = lDatabase.dbConnectionTimeout
        ldb.intQueryTimeout = lDatabase.dbQueryTimeout

        gDatabase.Add(ldb, lDatabase.dbName)
        ' Cleared so that a message from an earlier failure is not shown for this attempt.
        gDatabaseError = ""

        Dim lError As String = ""

        Select Case lDatabase.dbDriver
            Case Is = DatabaseDriver.dbOdbc
                lError = "ODBC"

            Case Is = DatabaseDriver.dbSQLserver
                lError = "SQLSERVER"

            Case Is = DatabaseDriver.dbOracle
                lError = "ORACLE"

            Case Is = DatabaseDriver.dbmsOracle
                lError = "MSORACLE"

            Case Is = DatabaseDriver.dbAccess
                lError = "MSACCESS"
        End Select

        ' On failure the message is shown and the handle is removed again, so gDatabase keeps no
        ' entry for a connection that did not open.
        If Not PresetOpenDatabase(lDatabase, gDatabase.Item(lDatabase.dbName)) Then

            GoTo SHOW_ERROR

        End If

        Exit Sub
' EXIT_PROC records the runtime error text and then falls through into SHOW_ERROR.
EXIT_PROC:
        gDatabaseError = Err.Description
SHOW_ERROR:
        MessageBox.Show("ERROR in OpenDatabaseCsystem: " & gDatabaseError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        dbCloseHandle(lDatabase.dbName)
    End Sub

#End Region

#Region "Lexer"

    ''' <summary>
    ''' Builds Lexer.Internal.xml from part 1, a line of escaped placeholder names separated by
    ''' spaces, and part 2; if part 1 is absent, the output file is left as it is.
    ''' </summary>
    Private Sub CreateWorkflowinfoLexer()
        Dim lReader As StreamReader
        Dim lTempText As String
        Dim lWriter As StreamWriter
        Dim lSplit() As String

        On Error GoTo PROC_ERR

        If File.Exists(String.Concat(Application.StartupPath, "\Lexer.Internal.1.xml")) Then

            lReader = New StreamReader(String.Concat(Application.StartupPath, "\Lexer.Internal.1.xml"), Encoding.Default)

            lTempText = lReader.ReadToEnd
            lReader.Close()
            lTempText &= ControlChars.CrLf
            For Each lVar As String In GlobalVarList
                ' Escapes the angle brackets so the names are valid XML text, e.g. "<Filename>"
                ' becomes "&lt;Filename&gt; ".
                lTempText &= Replace(Replace(lVar, "<", "&lt;"), ">", "&gt;") & " "
                StartupBusyIndicator()
            Next
            lTempText &= ControlChars.CrLf

            lReader = New StreamReader(String.Concat(Application.StartupPath, "\Lexer.Internal.2.xml"), Encoding.Default)
            lTempText &= lReader.ReadToEnd()
            lReader.Close()

            lWriter = New StreamWriter(String.Concat(Application.StartupPath, "\Lexer.Internal.xml"), False, Encoding.Default)
            ' Splits on CrLf and writes each piece with WriteLine, so every line ends with the
            ' writer's own terminator.
            lSplit = Split(lTempText, ControlChars.CrLf, -1, CompareMethod.Text)
            For Each lVar As String In lSplit
                lWriter.WriteLine(lVar)
                StartupBusyIndicator()
            Next
            lWriter.Close()

        End If

        Exit Sub
PROC_ERR:
        MessageBox.Show(Err.Description, "CreateWorkflowinfoLexer", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
#End Region
#Region " FormLoad "

#End Region

#Region " ProgressBar "

    ''' <summary>
    ''' Repaints the splash screen's busy image; it is called inside startup loops to keep it drawn
    ''' during long work.
    ''' </summary>
    Friend Sub StartupBusyIndicator()
        frmSplash.picBusy.Refresh()
    End Sub

#End Region

    Friend Sub Reload()
        On Error GoTo EXIT_PROC

        If gDocument.isChanged Then
            ' Yes saves first, No discards through Reset, and Cancel returns to the ini page and
            ' aborts before anything is cleared.
            Select Case MessageBox.Show("There are unsaved changes! Save now?", "Attention", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.No
                    gDocument.Reset()
                Case DialogResult.Yes
                    ConfigurationSave(False)
                Case DialogResult.Cancel
                    SelectPageInifile()
                    Exit Sub
            End Select
        End If

        gStartup = False
        gSelectedWorkflow = Nothing

        frmMain.diaWorkflow.ClearAll()
        frmMain.lbWorkflows.Items.Clear()

        gLogfile = ""
        LogInit()

        ' Replaced so presets from the previous configuration do not persist into the new load.
        gDatabasePresets = New Collection

        ' The shared configuration is loaded first, then the file named by gInifile, which the
        ' status label shows before it is loaded.
        ConfigurationLoad(String.Concat(gInfo.StartupDir, "\Config\", gInfo.SharedIni), True)

        frmMain.tsMainLabel.Text = gInifile

        ConfigurationLoad(gInifile, False)
        ' Keeps only the first two workflows, removing from the end down to index 3 so earlier
        ' indices do not shift; a count of 5 removes items 5, 4 and 3.
        If gWorkflows.Count > 2 Then
            For dic As Integer = gWorkflows.Count To 3 Step -1
                gWorkflows.Remove(dic)
            Next
        End If

        ' Runs after both configuration files are loaded, in a fixed order.
        LoadPlugins()
        LoadTriggers()
        LoadFormConfig()
        LoadVariableGroups()
        LoadWorkflows("")
        LoadUserVariables()
        LoadACRtriggers()
        InitCommandlist()

        ' During bootup no workflow is selected; otherwise prevSelItem is cleared and the first
        ' list item is selected.
        If Not gBootup Then
            If gWorkflows.Count > 0 Then
                frmMain.prevSelItem = Nothing
                frmMain.lbWorkflows.SelectedItem = frmMain.lbWorkflows.Items(0)
            End If
        End If

        'non of the controls validated on load, so recheck everything
        SetButtonState()
        ' Reset comes after SetButtonState so that changes made while loading are not reported as
        ' unsaved.
        gDocument.Reset()
        gStartup = True

        Exit Sub
EXIT_PROC:
        MessageBox.Show(Err.Description, "Reload", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#Region " Form Initialize Configuration "

    ''' <summary>
    ''' Copies gConfiguration into the frmMain controls. It also sets gShowIdent and enables the
    ''' database-log page only when database logging is on, and converts the number of backup
    ''' generations to text for the combo box.
    ''' </summary>
    Friend Sub LoadFormConfig()
        On Error GoTo EXIT_PROC
        With frmMain
            .txtDaemonDescription.Text = gConfiguration.Title
            .txtBackupDirectory.Text = gConfiguration.BackupDirectory
            .chkAutoBackup.Checked = gConfiguration.AutoBackup
            .cmbAutoBackup.Text = gConfiguration.BackupGenerations.ToString
            .txtMajor.Text = gConfiguration.MajorVersion
            .txtMinor.Text = gConfiguration.MinorVersion
            .txtRevision.Text = gConfiguration.RevisionVersion
            .txtLogDirectory.Text = gConfiguration.LogDirectory
            .chkLog2Disk.Checked = gConfiguration.EnableLogging
            .chkAutologInternal.Checked = gConfiguration.AutoLogInternal
            .chkVerboseLogging.Checked = gConfiguration.VerboseLogging
            .chkLog2Database.Checked = gConfiguration.Log2Database
            .chkOnlyLogErrors.Checked = gConfiguration.LogErrors
            .txtLog2DatabaseTablename.Text = gConfiguration.LogTable
            .chkLogOnlineQueries.Checked = gConfiguration.LogQueries
            .txtQueryLogTablename.Text = gConfiguration.LogQueryTable
            .navLog2Database.Enabled = gConfiguration.Log2Database
            .chkProcesReadOnly.Checked = gConfiguration.ProcesReadOnly
            .chkACR.Checked = gConfiguration.AutomaticCrashRecovery
            .chkShowNotStable.Checked = gConfiguration.ShowUnstableMessages
            .chkShowIdent.Checked = gConfiguration.ShowCommandIdentifier
            gShowIdent = gConfiguration.ShowCommandIdentifier
            .chkDisableAllLog.Checked = gConfiguration.DisableAllLog
            .chkFilterCS.Checked = gConfiguration.FiltersCaseSensitive
            .chkHideUnregistered.Checked = gConfiguration.HideUnregisteredPlugins
            .chkValidate.Checked = gConfiguration.Validation
            .chkEnablePairing.Checked = gConfiguration.Pairing
        End With

        Exit Sub
EXIT_PROC:
        MessageBox.Show(Err.Description, "LoadFormConfig", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend Sub SetUserVar(ByVal dummy1 As String, ByVal dummy2 As String)

    End Sub

#End Region


End Module
