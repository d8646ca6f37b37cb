Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileReload = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileMakeBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileManageBackups = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEditCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowsNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowsRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowsDuplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWorkflowsDeleteAllWorkflows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTemplates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTemplatesSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTemplatesManage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsService = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsManageServices = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsManageDatabases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsQueryDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsConfigurePairing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsSepDB = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptionsTestExpressions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.StyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStyle11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewWorkflowInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewCommandData = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewNavigator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpWebUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpWebUpdateCheckNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpWebUpdateAutocheck = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpBuyOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpLicenseManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAboutPlugins = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.statusMain = New System.Windows.Forms.StatusStrip()
        Me.tsMainLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMainScriptVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsMainRW = New System.Windows.Forms.ToolStripStatusLabel()
        Me.navDaemons = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.cmInstance = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmInstanceOpenini = New System.Windows.Forms.ToolStripMenuItem()
        Me.pageOther = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.kSplitMain = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonNavigator8 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage9 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lbWorkflows = New LidorSystems.IntegralUI.Lists.ListBox()
        Me.cmWorkflows = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmWorkflowsProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP0 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowsEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsDisable = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowsNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsDuplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowsCopyTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsMoveTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowsOpenLogfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorklflowsNewSeparator = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmWorkflowsSP5 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowsTemplates = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsWorkflows = New System.Windows.Forms.ToolStrip()
        Me.tsMainSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMainWizard = New System.Windows.Forms.ToolStripButton()
        Me.tsMainNewWorklfow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMainOpen = New System.Windows.Forms.ToolStripButton()
        Me.tsMainReload = New System.Windows.Forms.ToolStripButton()
        Me.tsMainSepPrint = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMainPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMainService = New System.Windows.Forms.ToolStripButton()
        Me.tsMainServices = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMainFileQueues = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navWorkflowScript = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.kSplitWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.kSplitCommandList = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.navPluginLibrary = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pagePluginLibrary = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tvCommandList = New System.Windows.Forms.TreeView()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.diaOverview = New MindFusion.Diagramming.WinForms.Overview()
        Me.dvWorkflow = New MindFusion.Diagramming.WinForms.DiagramView()
        Me.cmDiagram = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuWorkflowProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowSP1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWorkflowEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowDisable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowSP2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWorkflowEditComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowArrangeFromHere = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowArrangeTB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowArrangeBT = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowArrangeLR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowArrangeRL = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColorBlue = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColorGray = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColorGreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColorRed = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramColorYellow = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDiagramAlignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignHorizontal = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignHorLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignHorRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignHorCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignVertical = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignVerTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignVerBottom = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmAlignVerCenter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowSP3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmWorkflowDrawCommentbox = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWorkflowSP4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWorkflowClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.diaWorkflow = New MindFusion.Diagramming.Diagram()
        Me.ksDiagram = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.ksWorkflowInfo = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonNavigator4 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.rtWorkflowInfo = New ActiproSoftware.SyntaxEditor.SyntaxEditor()
        Me.KryptonNavigator5 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageProperties = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PropertyGridCommand = New System.Windows.Forms.PropertyGrid()
        Me.tsWorkflow = New System.Windows.Forms.ToolStrip()
        Me.tsWorkflowArrange = New System.Windows.Forms.ToolStripButton()
        Me.tsWorkflowArrangeLR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsWorkflowPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsWorkflowClearScript = New System.Windows.Forms.ToolStripButton()
        Me.tsWorkflowRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsWorkflowPresetDatabases = New System.Windows.Forms.ToolStripButton()
        Me.tsWorkflowQueryDatabase = New System.Windows.Forms.ToolStripButton()
        Me.tsWorkflowSepDatabase = New System.Windows.Forms.ToolStripSeparator()
        Me.navDaemonVariables = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator6 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage8 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.gridVariables = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroup = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dataVariables = New System.Data.DataSet()
        Me.dtVariables = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.dtSharedVariables = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.dtACR = New System.Data.DataTable()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.dtVarGroups = New System.Data.DataTable()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.colReadOnly = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.navPrefs = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navPrefsMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navPrefsGeneral = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator9 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage10 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdClearRevision = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtRevision = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMinor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMajor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBackupDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDaemonDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAutoBackup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbAutoBackup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.kbBrowseBackupDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.navPrefsLogging = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkLog2Database = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navLog2Database = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtQueryLogTablename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblQueryLog = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picQueryLogTablename = New System.Windows.Forms.PictureBox()
        Me.chkLogOnlineQueries = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkOnlyLogErrors = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtLog2DatabaseTablename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLog2DatabaseTablename = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panelLog = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.kbBrowseLogdir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtLogDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLogDirectory = New System.Windows.Forms.PictureBox()
        Me.chkVerboseLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutologInternal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkLog2Disk = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navPrefsAdvanced = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdConfigurePairing = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkEnablePairing = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkValidate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkHideUnregistered = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFilterCS = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkDisableAllLog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkShowIdent = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkShowNotStable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkACR = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkProcesReadOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSharedVariables = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator11 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage11 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.gridSharedVariables = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.colSharedName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSharedValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSharedGroup = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colSharedReadOnly = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSharedDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.navPrefsLists = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navPrefsListsSub = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navListGroups = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navVariableGroups = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage7 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.gridVariableGroups = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.colGroupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroupDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.navListACR = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navACRlist = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.gridACR = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.colACRtrigger = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colACRdescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.navLogViewer = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navMainLogviewer = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageLogViewer = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.rtLogViewer = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.tsLogviewer = New System.Windows.Forms.ToolStrip()
        Me.tsLogSystem = New System.Windows.Forms.ToolStripButton()
        Me.tsLogAll = New System.Windows.Forms.ToolStripButton()
        Me.tsLogOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLogFind = New System.Windows.Forms.ToolStripComboBox()
        Me.tsLogFindNext = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.tsLogViewSize = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsAutoTail = New System.Windows.Forms.ToolStripButton()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ilSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.ilLarge = New System.Windows.Forms.ImageList(Me.components)
        Me.fWatchLogfile = New System.IO.FileSystemWatcher()
        Me.tmrQueueInfo = New System.Windows.Forms.Timer(Me.components)
        Me.KryptonManagerMain = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.tmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.tmrRefreshStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDiagram = New System.Windows.Forms.Timer(Me.components)
        Me.Diagram1 = New MindFusion.Diagramming.Diagram()
        Me.Diagram2 = New MindFusion.Diagramming.Diagram()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMain.SuspendLayout()
        Me.statusMain.SuspendLayout()
        CType(Me.navDaemons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDaemons.SuspendLayout()
        Me.cmInstance.SuspendLayout()
        CType(Me.pageOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kSplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kSplitMain.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitMain.Panel1.SuspendLayout()
        CType(Me.kSplitMain.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitMain.Panel2.SuspendLayout()
        Me.kSplitMain.SuspendLayout()
        CType(Me.KryptonNavigator8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator8.SuspendLayout()
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage9.SuspendLayout()
        CType(Me.lbWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmWorkflows.SuspendLayout()
        Me.tsWorkflows.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navWorkflowScript, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navWorkflowScript.SuspendLayout()
        CType(Me.kSplitWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kSplitWorkflow.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitWorkflow.Panel1.SuspendLayout()
        CType(Me.kSplitWorkflow.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitWorkflow.Panel2.SuspendLayout()
        Me.kSplitWorkflow.SuspendLayout()
        CType(Me.kSplitCommandList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.kSplitCommandList.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitCommandList.Panel1.SuspendLayout()
        CType(Me.kSplitCommandList.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.kSplitCommandList.Panel2.SuspendLayout()
        Me.kSplitCommandList.SuspendLayout()
        CType(Me.navPluginLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPluginLibrary.SuspendLayout()
        CType(Me.pagePluginLibrary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagePluginLibrary.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        Me.cmDiagram.SuspendLayout()
        CType(Me.ksDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ksDiagram.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksDiagram.Panel1.SuspendLayout()
        CType(Me.ksDiagram.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksDiagram.Panel2.SuspendLayout()
        Me.ksDiagram.SuspendLayout()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.ksWorkflowInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ksWorkflowInfo.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksWorkflowInfo.Panel1.SuspendLayout()
        CType(Me.ksWorkflowInfo.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksWorkflowInfo.Panel2.SuspendLayout()
        Me.ksWorkflowInfo.SuspendLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator4.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.KryptonNavigator5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator5.SuspendLayout()
        CType(Me.pageProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageProperties.SuspendLayout()
        Me.tsWorkflow.SuspendLayout()
        CType(Me.navDaemonVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDaemonVariables.SuspendLayout()
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator6.SuspendLayout()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage8.SuspendLayout()
        CType(Me.gridVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtSharedVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtACR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtVarGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPrefs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefs.SuspendLayout()
        CType(Me.navPrefsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsMain.SuspendLayout()
        CType(Me.navPrefsGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsGeneral.SuspendLayout()
        CType(Me.KryptonNavigator9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator9.SuspendLayout()
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage10.SuspendLayout()
        CType(Me.cmbAutoBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPrefsLogging, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsLogging.SuspendLayout()
        CType(Me.navLog2Database, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navLog2Database.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picQueryLogTablename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLog2DatabaseTablename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLog.SuspendLayout()
        CType(Me.picLogDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPrefsAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsAdvanced.SuspendLayout()
        CType(Me.navSharedVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSharedVariables.SuspendLayout()
        CType(Me.KryptonNavigator11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator11.SuspendLayout()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage11.SuspendLayout()
        CType(Me.gridSharedVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPrefsLists, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsLists.SuspendLayout()
        CType(Me.navPrefsListsSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPrefsListsSub.SuspendLayout()
        CType(Me.navListGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navListGroups.SuspendLayout()
        CType(Me.navVariableGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navVariableGroups.SuspendLayout()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage7.SuspendLayout()
        CType(Me.gridVariableGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navListACR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navListACR.SuspendLayout()
        CType(Me.navACRlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navACRlist.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.gridACR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navLogViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navLogViewer.SuspendLayout()
        CType(Me.navMainLogviewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMainLogviewer.SuspendLayout()
        CType(Me.pageLogViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageLogViewer.SuspendLayout()
        Me.tsLogviewer.SuspendLayout()
        CType(Me.fWatchLogfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(948, 512)
        Me.KryptonPanel.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuWorkflows, Me.mnuTemplates, Me.mnuOptions, Me.mnuView, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(948, 24)
        Me.mnuMain.TabIndex = 4
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileReload, Me.ToolStripSeparator11, Me.mnuFileImport, Me.ToolStripSeparator1, Me.mnuFileSave, Me.mnuFileSaveAs, Me.ToolStripSeparator2, Me.mnuFileMakeBackup, Me.mnuFileManageBackups, Me.mnuFileSepPrint, Me.mnuFilePrint, Me.ToolStripSeparator4, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileOpen.Text = "&Open"
        '
        'mnuFileReload
        '
        Me.mnuFileReload.Image = CType(resources.GetObject("mnuFileReload.Image"), System.Drawing.Image)
        Me.mnuFileReload.Name = "mnuFileReload"
        Me.mnuFileReload.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuFileReload.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileReload.Text = "&Reload"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(183, 6)
        '
        'mnuFileImport
        '
        Me.mnuFileImport.Image = CType(resources.GetObject("mnuFileImport.Image"), System.Drawing.Image)
        Me.mnuFileImport.Name = "mnuFileImport"
        Me.mnuFileImport.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileImport.Text = "Import"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Image = CType(resources.GetObject("mnuFileSaveAs.Image"), System.Drawing.Image)
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileSaveAs.Text = "Save &As"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(183, 6)
        '
        'mnuFileMakeBackup
        '
        Me.mnuFileMakeBackup.Image = CType(resources.GetObject("mnuFileMakeBackup.Image"), System.Drawing.Image)
        Me.mnuFileMakeBackup.Name = "mnuFileMakeBackup"
        Me.mnuFileMakeBackup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuFileMakeBackup.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileMakeBackup.Text = "&Make Backup"
        '
        'mnuFileManageBackups
        '
        Me.mnuFileManageBackups.Image = CType(resources.GetObject("mnuFileManageBackups.Image"), System.Drawing.Image)
        Me.mnuFileManageBackups.Name = "mnuFileManageBackups"
        Me.mnuFileManageBackups.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileManageBackups.Text = "Manage &Backups"
        '
        'mnuFileSepPrint
        '
        Me.mnuFileSepPrint.Name = "mnuFileSepPrint"
        Me.mnuFileSepPrint.Size = New System.Drawing.Size(183, 6)
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Image = CType(resources.GetObject("mnuFilePrint.Image"), System.Drawing.Image)
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuFilePrint.Size = New System.Drawing.Size(186, 22)
        Me.mnuFilePrint.Text = "&Print"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(183, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Image = CType(resources.GetObject("mnuFileExit.Image"), System.Drawing.Image)
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(186, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditUndo, Me.mnuEditRedo, Me.ToolStripSeparator19, Me.mnuEditCut, Me.mnuEditCopy, Me.mnuEditPaste})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEditUndo
        '
        Me.mnuEditUndo.Image = CType(resources.GetObject("mnuEditUndo.Image"), System.Drawing.Image)
        Me.mnuEditUndo.Name = "mnuEditUndo"
        Me.mnuEditUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuEditUndo.Size = New System.Drawing.Size(148, 22)
        Me.mnuEditUndo.Text = "Undo"
        '
        'mnuEditRedo
        '
        Me.mnuEditRedo.Image = CType(resources.GetObject("mnuEditRedo.Image"), System.Drawing.Image)
        Me.mnuEditRedo.Name = "mnuEditRedo"
        Me.mnuEditRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuEditRedo.Size = New System.Drawing.Size(148, 22)
        Me.mnuEditRedo.Text = "Redo"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(145, 6)
        '
        'mnuEditCut
        '
        Me.mnuEditCut.Enabled = False
        Me.mnuEditCut.Image = CType(resources.GetObject("mnuEditCut.Image"), System.Drawing.Image)
        Me.mnuEditCut.Name = "mnuEditCut"
        Me.mnuEditCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuEditCut.Size = New System.Drawing.Size(148, 22)
        Me.mnuEditCut.Text = "Cut"
        '
        'mnuEditCopy
        '
        Me.mnuEditCopy.Enabled = False
        Me.mnuEditCopy.Image = CType(resources.GetObject("mnuEditCopy.Image"), System.Drawing.Image)
        Me.mnuEditCopy.Name = "mnuEditCopy"
        Me.mnuEditCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuEditCopy.Size = New System.Drawing.Size(148, 22)
        Me.mnuEditCopy.Text = "Copy"
        '
        'mnuEditPaste
        '
        Me.mnuEditPaste.Enabled = False
        Me.mnuEditPaste.Image = CType(resources.GetObject("mnuEditPaste.Image"), System.Drawing.Image)
        Me.mnuEditPaste.Name = "mnuEditPaste"
        Me.mnuEditPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuEditPaste.Size = New System.Drawing.Size(148, 22)
        Me.mnuEditPaste.Text = "Paste"
        '
        'mnuWorkflows
        '
        Me.mnuWorkflows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWorkflowsNew, Me.mnuWorkflowsDelete, Me.mnuWorkflowsRename, Me.mnuWorkflowsDuplicate, Me.ToolStripSeparator5, Me.mnuWorkflowsDeleteAllWorkflows})
        Me.mnuWorkflows.Name = "mnuWorkflows"
        Me.mnuWorkflows.Size = New System.Drawing.Size(75, 20)
        Me.mnuWorkflows.Text = "&Workflows"
        '
        'mnuWorkflowsNew
        '
        Me.mnuWorkflowsNew.Image = CType(resources.GetObject("mnuWorkflowsNew.Image"), System.Drawing.Image)
        Me.mnuWorkflowsNew.Name = "mnuWorkflowsNew"
        Me.mnuWorkflowsNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuWorkflowsNew.Size = New System.Drawing.Size(223, 22)
        Me.mnuWorkflowsNew.Text = "&New"
        '
        'mnuWorkflowsDelete
        '
        Me.mnuWorkflowsDelete.Image = CType(resources.GetObject("mnuWorkflowsDelete.Image"), System.Drawing.Image)
        Me.mnuWorkflowsDelete.Name = "mnuWorkflowsDelete"
        Me.mnuWorkflowsDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuWorkflowsDelete.Size = New System.Drawing.Size(223, 22)
        Me.mnuWorkflowsDelete.Text = "&Delete"
        '
        'mnuWorkflowsRename
        '
        Me.mnuWorkflowsRename.Image = CType(resources.GetObject("mnuWorkflowsRename.Image"), System.Drawing.Image)
        Me.mnuWorkflowsRename.Name = "mnuWorkflowsRename"
        Me.mnuWorkflowsRename.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuWorkflowsRename.Size = New System.Drawing.Size(223, 22)
        Me.mnuWorkflowsRename.Text = "&Rename"
        '
        'mnuWorkflowsDuplicate
        '
        Me.mnuWorkflowsDuplicate.Image = CType(resources.GetObject("mnuWorkflowsDuplicate.Image"), System.Drawing.Image)
        Me.mnuWorkflowsDuplicate.Name = "mnuWorkflowsDuplicate"
        Me.mnuWorkflowsDuplicate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuWorkflowsDuplicate.Size = New System.Drawing.Size(223, 22)
        Me.mnuWorkflowsDuplicate.Text = "D&uplicate"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(220, 6)
        '
        'mnuWorkflowsDeleteAllWorkflows
        '
        Me.mnuWorkflowsDeleteAllWorkflows.Image = CType(resources.GetObject("mnuWorkflowsDeleteAllWorkflows.Image"), System.Drawing.Image)
        Me.mnuWorkflowsDeleteAllWorkflows.Name = "mnuWorkflowsDeleteAllWorkflows"
        Me.mnuWorkflowsDeleteAllWorkflows.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuWorkflowsDeleteAllWorkflows.Size = New System.Drawing.Size(223, 22)
        Me.mnuWorkflowsDeleteAllWorkflows.Text = "Delete All Workflows"
        '
        'mnuTemplates
        '
        Me.mnuTemplates.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTemplatesSave, Me.ToolStripSeparator6, Me.mnuTemplatesManage})
        Me.mnuTemplates.Name = "mnuTemplates"
        Me.mnuTemplates.Size = New System.Drawing.Size(74, 20)
        Me.mnuTemplates.Text = "&Templates"
        '
        'mnuTemplatesSave
        '
        Me.mnuTemplatesSave.Name = "mnuTemplatesSave"
        Me.mnuTemplatesSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuTemplatesSave.Size = New System.Drawing.Size(260, 22)
        Me.mnuTemplatesSave.Text = "&Save Workflow to Template"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(257, 6)
        '
        'mnuTemplatesManage
        '
        Me.mnuTemplatesManage.Name = "mnuTemplatesManage"
        Me.mnuTemplatesManage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTemplatesManage.Size = New System.Drawing.Size(260, 22)
        Me.mnuTemplatesManage.Text = "&Manage Templates"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionsService, Me.ToolStripSeparator9, Me.mnuOptionsManageServices, Me.ToolStripSeparator7, Me.mnuOptionsManageDatabases, Me.mnuOptionsQueryDatabase, Me.mnuOptionsConfigurePairing, Me.mnuOptionsSepDB, Me.mnuOptionsSearch, Me.ToolStripSeparator10, Me.mnuOptionsTestExpressions})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptionsService
        '
        Me.mnuOptionsService.Image = CType(resources.GetObject("mnuOptionsService.Image"), System.Drawing.Image)
        Me.mnuOptionsService.Name = "mnuOptionsService"
        Me.mnuOptionsService.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsService.Text = "St&art Service"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(244, 6)
        '
        'mnuOptionsManageServices
        '
        Me.mnuOptionsManageServices.Image = CType(resources.GetObject("mnuOptionsManageServices.Image"), System.Drawing.Image)
        Me.mnuOptionsManageServices.Name = "mnuOptionsManageServices"
        Me.mnuOptionsManageServices.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuOptionsManageServices.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsManageServices.Text = "Manage &Services"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(244, 6)
        '
        'mnuOptionsManageDatabases
        '
        Me.mnuOptionsManageDatabases.Image = CType(resources.GetObject("mnuOptionsManageDatabases.Image"), System.Drawing.Image)
        Me.mnuOptionsManageDatabases.Name = "mnuOptionsManageDatabases"
        Me.mnuOptionsManageDatabases.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsManageDatabases.Text = "Manage &Databases"
        '
        'mnuOptionsQueryDatabase
        '
        Me.mnuOptionsQueryDatabase.Image = CType(resources.GetObject("mnuOptionsQueryDatabase.Image"), System.Drawing.Image)
        Me.mnuOptionsQueryDatabase.Name = "mnuOptionsQueryDatabase"
        Me.mnuOptionsQueryDatabase.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsQueryDatabase.Text = "&Query Database"
        '
        'mnuOptionsConfigurePairing
        '
        Me.mnuOptionsConfigurePairing.Image = CType(resources.GetObject("mnuOptionsConfigurePairing.Image"), System.Drawing.Image)
        Me.mnuOptionsConfigurePairing.Name = "mnuOptionsConfigurePairing"
        Me.mnuOptionsConfigurePairing.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsConfigurePairing.Text = "Configure Pairing"
        '
        'mnuOptionsSepDB
        '
        Me.mnuOptionsSepDB.Name = "mnuOptionsSepDB"
        Me.mnuOptionsSepDB.Size = New System.Drawing.Size(244, 6)
        '
        'mnuOptionsSearch
        '
        Me.mnuOptionsSearch.Image = CType(resources.GetObject("mnuOptionsSearch.Image"), System.Drawing.Image)
        Me.mnuOptionsSearch.Name = "mnuOptionsSearch"
        Me.mnuOptionsSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuOptionsSearch.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsSearch.Text = "Search Workflows"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(244, 6)
        '
        'mnuOptionsTestExpressions
        '
        Me.mnuOptionsTestExpressions.Image = CType(resources.GetObject("mnuOptionsTestExpressions.Image"), System.Drawing.Image)
        Me.mnuOptionsTestExpressions.Name = "mnuOptionsTestExpressions"
        Me.mnuOptionsTestExpressions.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuOptionsTestExpressions.Size = New System.Drawing.Size(247, 22)
        Me.mnuOptionsTestExpressions.Text = "&Test Regular-Expressions"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StyleToolStripMenuItem, Me.ToolStripSeparator8, Me.mnuViewWorkflowInfo, Me.mnuViewCommandData, Me.mnuViewNavigator})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'StyleToolStripMenuItem
        '
        Me.StyleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStyle1, Me.mnuStyle2, Me.mnuStyle3, Me.mnuStyle4, Me.mnuStyle5, Me.mnuStyle6, Me.mnuStyle7, Me.mnuStyle8, Me.mnuStyle9, Me.mnuStyle10, Me.mnuStyle11})
        Me.StyleToolStripMenuItem.Name = "StyleToolStripMenuItem"
        Me.StyleToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.StyleToolStripMenuItem.Text = "Style"
        '
        'mnuStyle1
        '
        Me.mnuStyle1.Name = "mnuStyle1"
        Me.mnuStyle1.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle1.Text = "Professional - System"
        '
        'mnuStyle2
        '
        Me.mnuStyle2.Name = "mnuStyle2"
        Me.mnuStyle2.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle2.Text = "Professional - Office 2003"
        '
        'mnuStyle3
        '
        Me.mnuStyle3.Checked = True
        Me.mnuStyle3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuStyle3.Name = "mnuStyle3"
        Me.mnuStyle3.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle3.Text = "Office 2007 - Blue"
        '
        'mnuStyle4
        '
        Me.mnuStyle4.Name = "mnuStyle4"
        Me.mnuStyle4.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle4.Text = "Office 2007 - Silver"
        '
        'mnuStyle5
        '
        Me.mnuStyle5.Name = "mnuStyle5"
        Me.mnuStyle5.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle5.Text = "Office 2007 - Black"
        '
        'mnuStyle6
        '
        Me.mnuStyle6.Name = "mnuStyle6"
        Me.mnuStyle6.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle6.Text = "Office 2010 - Blue"
        '
        'mnuStyle7
        '
        Me.mnuStyle7.Name = "mnuStyle7"
        Me.mnuStyle7.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle7.Text = "Office 2010 - Silver"
        '
        'mnuStyle8
        '
        Me.mnuStyle8.Name = "mnuStyle8"
        Me.mnuStyle8.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle8.Text = "Office 2010 - Black"
        '
        'mnuStyle9
        '
        Me.mnuStyle9.Name = "mnuStyle9"
        Me.mnuStyle9.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle9.Text = "Sparkle - Blue"
        '
        'mnuStyle10
        '
        Me.mnuStyle10.Name = "mnuStyle10"
        Me.mnuStyle10.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle10.Text = "Sparkle - Orange"
        '
        'mnuStyle11
        '
        Me.mnuStyle11.Name = "mnuStyle11"
        Me.mnuStyle11.Size = New System.Drawing.Size(208, 22)
        Me.mnuStyle11.Text = "Sparkle - Purple"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(206, 6)
        '
        'mnuViewWorkflowInfo
        '
        Me.mnuViewWorkflowInfo.Checked = True
        Me.mnuViewWorkflowInfo.CheckOnClick = True
        Me.mnuViewWorkflowInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewWorkflowInfo.Name = "mnuViewWorkflowInfo"
        Me.mnuViewWorkflowInfo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuViewWorkflowInfo.Size = New System.Drawing.Size(209, 22)
        Me.mnuViewWorkflowInfo.Text = "Workflow Info"
        '
        'mnuViewCommandData
        '
        Me.mnuViewCommandData.Checked = True
        Me.mnuViewCommandData.CheckOnClick = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
