Partial Class frmCommandSetWorkflow
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandSetWorkflow))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picWorkflow = New System.Windows.Forms.PictureBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageEnabled = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optEnableStandby = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optEnableDisable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optEnableEnable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkEnabledEnabled = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageInterval = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picInterval = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtScanInterval = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblInterval = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnabledInterval = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageStabletimer = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStabletimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPopupStabletimer = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnabledStabletimer = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageRunDays = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkSunday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmRunDays = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDaysSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDaysUnselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkThursday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFriday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSaturday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTuesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkWednesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMonday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnabledRunDays = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageRunHours = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnabledRunHours = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk23 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmRunHours = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmRunHoursSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmRunHoursUnselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.chk22 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk21 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk20 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk19 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk18 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk17 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk16 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk14 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk13 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk12 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk09 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk11 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk07 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk08 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk02 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk01 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chk00 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageFixedScheduling = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkFS55 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmFixedScheduling = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmFixedSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmFixedUnselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkFS50 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS45 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS30 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS40 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS35 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS20 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS25 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFS00 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnabledFixed = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageHotfolder = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdHotfolderRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdHotfolderAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.kbBrowseLogdir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picPopupHotfolder = New System.Windows.Forms.PictureBox()
        Me.cmbHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnabledHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageHotfolderOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkAllowLockedFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSingleFileHandling = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnabledHotfolderOptions = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageFilter = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnabledFilter = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdREfilter = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFilter = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageSortOrder = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optSortBiggestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSortZA = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSortAZ = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSortSmallesFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSortNewestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSortOldestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkEnabledSortOrder = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageWorkflowValue = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picWorkflowValue = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWorkflowValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkEnabledValue = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optOther = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optCurrent = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmInterval = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuIntervalOnStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalOnShutdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalFixed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalInterval = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScheduledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalDate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntervalDateTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageEnabled.SuspendLayout()
        CType(Me.pageInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageInterval.SuspendLayout()
        CType(Me.picInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageStabletimer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageStabletimer.SuspendLayout()
        CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRunDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRunDays.SuspendLayout()
        Me.cmRunDays.SuspendLayout()
        CType(Me.pageRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRunHours.SuspendLayout()
        Me.cmRunHours.SuspendLayout()
        CType(Me.pageFixedScheduling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFixedScheduling.SuspendLayout()
        Me.cmFixedScheduling.SuspendLayout()
        CType(Me.pageHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageHotfolder.SuspendLayout()
        CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageHotfolderOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageHotfolderOptions.SuspendLayout()
        CType(Me.pageFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFilter.SuspendLayout()
        CType(Me.picFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSortOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSortOrder.SuspendLayout()
        CType(Me.pageWorkflowValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWorkflowValue.SuspendLayout()
        CType(Me.picWorkflowValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmInterval.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(481, 459)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picWorkflow)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbWorkflows)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optOther)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optCurrent)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(481, 459)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picWorkflow
        '
        Me.picWorkflow.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflow.Enabled = False
        Me.picWorkflow.Image = CType(resources.GetObject("picWorkflow.Image"), System.Drawing.Image)
        Me.picWorkflow.Location = New System.Drawing.Point(151, 44)
        Me.picWorkflow.Name = "picWorkflow"
        Me.picWorkflow.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflow.TabIndex = 84
        Me.picWorkflow.TabStop = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.navMain.Location = New System.Drawing.Point(10, 75)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageEnabled, Me.pageInterval, Me.pageStabletimer, Me.pageRunDays, Me.pageRunHours, Me.pageFixedScheduling, Me.pageHotfolder, Me.pageHotfolderOptions, Me.pageFilter, Me.pageSortOrder, Me.pageWorkflowValue})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(456, 332)
        Me.navMain.TabIndex = 83
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageEnabled
        '
        Me.pageEnabled.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageEnabled.Controls.Add(Me.optEnableStandby)
        Me.pageEnabled.Controls.Add(Me.optEnableDisable)
        Me.pageEnabled.Controls.Add(Me.optEnableEnable)
        Me.pageEnabled.Controls.Add(Me.chkEnabledEnabled)
        Me.pageEnabled.Flags = 65535
        Me.pageEnabled.LastVisibleSet = True
        Me.pageEnabled.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageEnabled.Name = "pageEnabled"
        Me.pageEnabled.Size = New System.Drawing.Size(452, 53)
        Me.pageEnabled.Text = "Enabled"
        Me.pageEnabled.ToolTipTitle = "Page ToolTip"
        Me.pageEnabled.UniqueName = "D6E6524E5E90415ED6E6524E5E90415E"
        '
        'optEnableStandby
        '
        Me.optEnableStandby.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optEnableStandby.Location = New System.Drawing.Point(166, 10)
        Me.optEnableStandby.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optEnableStandby.Name = "optEnableStandby"
        Me.optEnableStandby.Size = New System.Drawing.Size(73, 26)
        Me.optEnableStandby.TabIndex = 54
        Me.optEnableStandby.Values.Text = "Standby"
        '
        'optEnableDisable
        '
        Me.optEnableDisable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optEnableDisable.Location = New System.Drawing.Point(86, 10)
        Me.optEnableDisable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optEnableDisable.Name = "optEnableDisable"
        Me.optEnableDisable.Size = New System.Drawing.Size(68, 26)
        Me.optEnableDisable.TabIndex = 53
        Me.optEnableDisable.Values.Text = "Disable"
        '
        'optEnableEnable
        '
        Me.optEnableEnable.Checked = True
        Me.optEnableEnable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optEnableEnable.Location = New System.Drawing.Point(10, 10)
        Me.optEnableEnable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optEnableEnable.Name = "optEnableEnable"
        Me.optEnableEnable.Size = New System.Drawing.Size(64, 26)
        Me.optEnableEnable.TabIndex = 52
        Me.optEnableEnable.Values.Text = "Enable"
        '
        'chkEnabledEnabled
        '
        Me.chkEnabledEnabled.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledEnabled.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledEnabled.Name = "chkEnabledEnabled"
        Me.chkEnabledEnabled.Size = New System.Drawing.Size(67, 22)
        Me.chkEnabledEnabled.TabIndex = 51
        Me.chkEnabledEnabled.Values.Text = "Enabled"
        '
        'pageInterval
        '
        Me.pageInterval.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageInterval.Controls.Add(Me.picInterval)
        Me.pageInterval.Controls.Add(Me.KryptonLabel2)
        Me.pageInterval.Controls.Add(Me.txtScanInterval)
        Me.pageInterval.Controls.Add(Me.lblInterval)
        Me.pageInterval.Controls.Add(Me.chkEnabledInterval)
        Me.pageInterval.Flags = 65535
        Me.pageInterval.LastVisibleSet = True
        Me.pageInterval.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageInterval.Name = "pageInterval"
        Me.pageInterval.Size = New System.Drawing.Size(452, 53)
        Me.pageInterval.Text = "Interval"
        Me.pageInterval.ToolTipTitle = "Page ToolTip"
        Me.pageInterval.UniqueName = "7A2B7F8285CD4CCF7A2B7F8285CD4CCF"
        '
        'picInterval
        '
        Me.picInterval.BackColor = System.Drawing.Color.Transparent
        Me.picInterval.Image = CType(resources.GetObject("picInterval.Image"), System.Drawing.Image)
        Me.picInterval.Location = New System.Drawing.Point(96, 12)
        Me.picInterval.Name = "picInterval"
        Me.picInterval.Size = New System.Drawing.Size(16, 16)
        Me.picInterval.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInterval.TabIndex = 52
        Me.picInterval.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel2.TabIndex = 53
        Me.KryptonLabel2.Values.Text = "Scan Interval :"
        '
        'txtScanInterval
        '
        Me.txtScanInterval.Location = New System.Drawing.Point(119, 10)
        Me.txtScanInterval.Name = "txtScanInterval"
        Me.txtScanInterval.Size = New System.Drawing.Size(110, 20)
        Me.txtScanInterval.TabIndex = 54
        Me.txtScanInterval.Text = "20"
        Me.txtScanInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInterval
        '
        Me.lblInterval.Location = New System.Drawing.Point(235, 10)
        Me.lblInterval.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(31, 20)
        Me.lblInterval.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInterval.TabIndex = 55
        Me.lblInterval.Values.Text = "sec."
        '
        'chkEnabledInterval
        '
        Me.chkEnabledInterval.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledInterval.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledInterval.Name = "chkEnabledInterval"
        Me.chkEnabledInterval.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledInterval.TabIndex = 51
        Me.chkEnabledInterval.Values.Text = "Enabled"
        '
        'pageStabletimer
        '
        Me.pageStabletimer.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageStabletimer.Controls.Add(Me.KryptonLabel6)
        Me.pageStabletimer.Controls.Add(Me.txtStabletimer)
        Me.pageStabletimer.Controls.Add(Me.picPopupStabletimer)
        Me.pageStabletimer.Controls.Add(Me.KryptonLabel5)
        Me.pageStabletimer.Controls.Add(Me.chkEnabledStabletimer)
        Me.pageStabletimer.Flags = 65535
        Me.pageStabletimer.LastVisibleSet = True
        Me.pageStabletimer.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageStabletimer.Name = "pageStabletimer"
        Me.pageStabletimer.Size = New System.Drawing.Size(452, 53)
        Me.pageStabletimer.Text = "Stabletimer"
        Me.pageStabletimer.ToolTipTitle = "Page ToolTip"
        Me.pageStabletimer.UniqueName = "846A4042669F456F846A4042669F456F"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(196, 10)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel6.TabIndex = 55
        Me.KryptonLabel6.Values.Text = "sec."
        '
        'txtStabletimer
        '
        Me.txtStabletimer.Location = New System.Drawing.Point(111, 10)
        Me.txtStabletimer.Name = "txtStabletimer"
        Me.txtStabletimer.Size = New System.Drawing.Size(79, 20)
        Me.txtStabletimer.TabIndex = 54
        Me.txtStabletimer.Text = "20"
        Me.txtStabletimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picPopupStabletimer
        '
        Me.picPopupStabletimer.BackColor = System.Drawing.Color.Transparent
        Me.picPopupStabletimer.Image = CType(resources.GetObject("picPopupStabletimer.Image"), System.Drawing.Image)
        Me.picPopupStabletimer.Location = New System.Drawing.Point(89, 12)
        Me.picPopupStabletimer.Name = "picPopupStabletimer"
        Me.picPopupStabletimer.Size = New System.Drawing.Size(16, 16)
        Me.picPopupStabletimer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPopupStabletimer.TabIndex = 53
        Me.picPopupStabletimer.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel5.TabIndex = 52
        Me.KryptonLabel5.Values.Text = "Stabletimer :"
        '
        'chkEnabledStabletimer
        '
        Me.chkEnabledStabletimer.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledStabletimer.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledStabletimer.Name = "chkEnabledStabletimer"
        Me.chkEnabledStabletimer.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledStabletimer.TabIndex = 51
        Me.chkEnabledStabletimer.Values.Text = "Enabled"
        '
        'pageRunDays
        '
        Me.pageRunDays.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRunDays.Controls.Add(Me.chkSunday)
        Me.pageRunDays.Controls.Add(Me.chkThursday)
        Me.pageRunDays.Controls.Add(Me.chkFriday)
        Me.pageRunDays.Controls.Add(Me.chkSaturday)
        Me.pageRunDays.Controls.Add(Me.chkTuesday)
        Me.pageRunDays.Controls.Add(Me.chkWednesday)
        Me.pageRunDays.Controls.Add(Me.chkMonday)
        Me.pageRunDays.Controls.Add(Me.chkEnabledRunDays)
        Me.pageRunDays.Flags = 65535
        Me.pageRunDays.LastVisibleSet = True
        Me.pageRunDays.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRunDays.Name = "pageRunDays"
        Me.pageRunDays.Size = New System.Drawing.Size(452, 53)
        Me.pageRunDays.Text = "Valid Run Days"
        Me.pageRunDays.ToolTipTitle = "Page ToolTip"
        Me.pageRunDays.UniqueName = "B799D3B3D5EE49F3B799D3B3D5EE49F3"
        '
        'chkSunday
        '
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.ContextMenuStrip = Me.cmRunDays
        Me.chkSunday.Location = New System.Drawing.Point(157, 10)
        Me.chkSunday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(44, 20)
        Me.chkSunday.TabIndex = 58
        Me.chkSunday.Values.Text = "Sun"
        '
        'cmRunDays
        '
        Me.cmRunDays.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmRunDays.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDaysSelectAll, Me.cmDaysUnselectAll})
        Me.cmRunDays.Name = "cmRunHours"
        Me.cmRunDays.Size = New System.Drawing.Size(137, 48)
        '
        'cmDaysSelectAll
        '
        Me.cmDaysSelectAll.Name = "cmDaysSelectAll"
        Me.cmDaysSelectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmDaysSelectAll.Text = "Select All"
        '
        'cmDaysUnselectAll
        '
        Me.cmDaysUnselectAll.Name = "cmDaysUnselectAll"
        Me.cmDaysUnselectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmDaysUnselectAll.Text = "Unselect All"
        '
        'chkThursday
        '
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.ContextMenuStrip = Me.cmRunDays
        Me.chkThursday.Location = New System.Drawing.Point(63, 34)
        Me.chkThursday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(44, 20)
        Me.chkThursday.TabIndex = 57
        Me.chkThursday.Values.Text = "Thu"
        '
        'chkFriday
        '
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.ContextMenuStrip = Me.cmRunDays
        Me.chkFriday.Location = New System.Drawing.Point(116, 10)
        Me.chkFriday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(37, 20)
        Me.chkFriday.TabIndex = 56
        Me.chkFriday.Values.Text = "Fri"
        '
        'chkSaturday
        '
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.ContextMenuStrip = Me.cmRunDays
        Me.chkSaturday.Location = New System.Drawing.Point(116, 34)
        Me.chkSaturday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(41, 20)
        Me.chkSaturday.TabIndex = 55
        Me.chkSaturday.Values.Text = "Sat"
        '
        'chkTuesday
        '
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.ContextMenuStrip = Me.cmRunDays
        Me.chkTuesday.Location = New System.Drawing.Point(10, 34)
        Me.chkTuesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(43, 20)
        Me.chkTuesday.TabIndex = 54
        Me.chkTuesday.Values.Text = "Tue"
        '
        'chkWednesday
        '
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.ContextMenuStrip = Me.cmRunDays
        Me.chkWednesday.Location = New System.Drawing.Point(63, 10)
        Me.chkWednesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(49, 20)
        Me.chkWednesday.TabIndex = 53
        Me.chkWednesday.Values.Text = "Wed"
        '
        'chkMonday
        '
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.ContextMenuStrip = Me.cmRunDays
        Me.chkMonday.Location = New System.Drawing.Point(10, 10)
        Me.chkMonday.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(49, 20)
        Me.chkMonday.TabIndex = 52
        Me.chkMonday.Values.Text = "Mon"
        '
        'chkEnabledRunDays
        '
        Me.chkEnabledRunDays.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledRunDays.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledRunDays.Name = "chkEnabledRunDays"
        Me.chkEnabledRunDays.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledRunDays.TabIndex = 51
        Me.chkEnabledRunDays.Values.Text = "Enabled"
        '
        'pageRunHours
        '
        Me.pageRunHours.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRunHours.Controls.Add(Me.chkEnabledRunHours)
        Me.pageRunHours.Controls.Add(Me.chk23)
        Me.pageRunHours.Controls.Add(Me.chk22)
        Me.pageRunHours.Controls.Add(Me.chk21)
        Me.pageRunHours.Controls.Add(Me.chk20)
        Me.pageRunHours.Controls.Add(Me.chk19)
        Me.pageRunHours.Controls.Add(Me.chk18)
        Me.pageRunHours.Controls.Add(Me.chk17)
        Me.pageRunHours.Controls.Add(Me.chk16)
        Me.pageRunHours.Controls.Add(Me.chk15)
        Me.pageRunHours.Controls.Add(Me.chk14)
        Me.pageRunHours.Controls.Add(Me.chk13)
        Me.pageRunHours.Controls.Add(Me.chk12)
        Me.pageRunHours.Controls.Add(Me.chk09)
        Me.pageRunHours.Controls.Add(Me.chk10)
        Me.pageRunHours.Controls.Add(Me.chk11)
        Me.pageRunHours.Controls.Add(Me.chk06)
        Me.pageRunHours.Controls.Add(Me.chk07)
        Me.pageRunHours.Controls.Add(Me.chk08)
        Me.pageRunHours.Controls.Add(Me.chk03)
        Me.pageRunHours.Controls.Add(Me.chk04)
        Me.pageRunHours.Controls.Add(Me.chk05)
        Me.pageRunHours.Controls.Add(Me.chk02)
        Me.pageRunHours.Controls.Add(Me.chk01)
        Me.pageRunHours.Controls.Add(Me.chk00)
        Me.pageRunHours.Flags = 65535
        Me.pageRunHours.LastVisibleSet = True
        Me.pageRunHours.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRunHours.Name = "pageRunHours"
        Me.pageRunHours.Size = New System.Drawing.Size(452, 53)
        Me.pageRunHours.Text = "Valid Run Hours"
        Me.pageRunHours.ToolTipTitle = "Page ToolTip"
        Me.pageRunHours.UniqueName = "E048D78682314201E048D78682314201"
        '
        'chkEnabledRunHours
        '
        Me.chkEnabledRunHours.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledRunHours.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledRunHours.Name = "chkEnabledRunHours"
        Me.chkEnabledRunHours.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledRunHours.TabIndex = 50
        Me.chkEnabledRunHours.Values.Text = "Enabled"
        '
        'chk23
        '
        Me.chk23.Checked = True
        Me.chk23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk23.ContextMenuStrip = Me.cmRunHours
        Me.chk23.Location = New System.Drawing.Point(297, 58)
        Me.chk23.Margin = New System.Windows.Forms.Padding(2)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(37, 20)
        Me.chk23.TabIndex = 49
        Me.chk23.Values.Text = "23"
        '
        'cmRunHours
        '
        Me.cmRunHours.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmRunHours.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmRunHoursSelectAll, Me.cmRunHoursUnselectAll})
        Me.cmRunHours.Name = "cmRunHours"
        Me.cmRunHours.Size = New System.Drawing.Size(137, 48)
        '
        'cmRunHoursSelectAll
        '
        Me.cmRunHoursSelectAll.Name = "cmRunHoursSelectAll"
        Me.cmRunHoursSelectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmRunHoursSelectAll.Text = "Select All"
        '
        'cmRunHoursUnselectAll
        '
        Me.cmRunHoursUnselectAll.Name = "cmRunHoursUnselectAll"
        Me.cmRunHoursUnselectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmRunHoursUnselectAll.Text = "Unselect All"
        '
        'chk22
        '
        Me.chk22.Checked = True
        Me.chk22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk22.ContextMenuStrip = Me.cmRunHours
        Me.chk22.Location = New System.Drawing.Point(297, 34)
        Me.chk22.Margin = New System.Windows.Forms.Padding(2)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(37, 20)
        Me.chk22.TabIndex = 48
        Me.chk22.Values.Text = "22"
        '
        'chk21
        '
        Me.chk21.Checked = True
        Me.chk21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk21.ContextMenuStrip = Me.cmRunHours
        Me.chk21.Location = New System.Drawing.Point(297, 10)
        Me.chk21.Margin = New System.Windows.Forms.Padding(2)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(37, 20)
        Me.chk21.TabIndex = 47
        Me.chk21.Values.Text = "21"
        '
        'chk20
        '
        Me.chk20.Checked = True
        Me.chk20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk20.ContextMenuStrip = Me.cmRunHours
        Me.chk20.Location = New System.Drawing.Point(256, 58)
        Me.chk20.Margin = New System.Windows.Forms.Padding(2)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(37, 20)
        Me.chk20.TabIndex = 46
        Me.chk20.Values.Text = "20"
        '
        'chk19
        '
        Me.chk19.Checked = True
        Me.chk19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk19.ContextMenuStrip = Me.cmRunHours
        Me.chk19.Location = New System.Drawing.Point(256, 34)
        Me.chk19.Margin = New System.Windows.Forms.Padding(2)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(37, 20)
        Me.chk19.TabIndex = 45
        Me.chk19.Values.Text = "19"
        '
        'chk18
        '
        Me.chk18.Checked = True
        Me.chk18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk18.ContextMenuStrip = Me.cmRunHours
        Me.chk18.Location = New System.Drawing.Point(256, 10)
        Me.chk18.Margin = New System.Windows.Forms.Padding(2)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(37, 20)
        Me.chk18.TabIndex = 44
        Me.chk18.Values.Text = "18"
        '
        'chk17
        '
        Me.chk17.Checked = True
        Me.chk17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk17.ContextMenuStrip = Me.cmRunHours
        Me.chk17.Location = New System.Drawing.Point(215, 58)
        Me.chk17.Margin = New System.Windows.Forms.Padding(2)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(37, 20)
        Me.chk17.TabIndex = 43
        Me.chk17.Values.Text = "17"
        '
        'chk16
        '
        Me.chk16.Checked = True
        Me.chk16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk16.ContextMenuStrip = Me.cmRunHours
        Me.chk16.Location = New System.Drawing.Point(215, 34)
        Me.chk16.Margin = New System.Windows.Forms.Padding(2)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(37, 20)
        Me.chk16.TabIndex = 42
        Me.chk16.Values.Text = "16"
        '
        'chk15
        '
        Me.chk15.Checked = True
        Me.chk15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk15.ContextMenuStrip = Me.cmRunHours
        Me.chk15.Location = New System.Drawing.Point(215, 10)
        Me.chk15.Margin = New System.Windows.Forms.Padding(2)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(37, 20)
        Me.chk15.TabIndex = 41
        Me.chk15.Values.Text = "15"
        '
        'chk14
        '
        Me.chk14.Checked = True
        Me.chk14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk14.ContextMenuStrip = Me.cmRunHours
        Me.chk14.Location = New System.Drawing.Point(174, 58)
        Me.chk14.Margin = New System.Windows.Forms.Padding(2)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(37, 20)
        Me.chk14.TabIndex = 40
        Me.chk14.Values.Text = "14"
        '
        'chk13
        '
        Me.chk13.Checked = True
        Me.chk13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13.ContextMenuStrip = Me.cmRunHours
        Me.chk13.Location = New System.Drawing.Point(174, 34)
        Me.chk13.Margin = New System.Windows.Forms.Padding(2)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(37, 20)
        Me.chk13.TabIndex = 39
        Me.chk13.Values.Text = "13"
        '
        'chk12
        '
        Me.chk12.Checked = True
        Me.chk12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12.ContextMenuStrip = Me.cmRunHours
        Me.chk12.Location = New System.Drawing.Point(174, 10)
        Me.chk12.Margin = New System.Windows.Forms.Padding(2)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(37, 20)
        Me.chk12.TabIndex = 38
        Me.chk12.Values.Text = "12"
        '
        'chk09
        '
        Me.chk09.Checked = True
        Me.chk09.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk09.ContextMenuStrip = Me.cmRunHours
        Me.chk09.Location = New System.Drawing.Point(133, 10)
        Me.chk09.Margin = New System.Windows.Forms.Padding(2)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(37, 20)
        Me.chk09.TabIndex = 37
        Me.chk09.Values.Text = "09"
        '
        'chk10
        '
        Me.chk10.Checked = True
        Me.chk10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk10.ContextMenuStrip = Me.cmRunHours
        Me.chk10.Location = New System.Drawing.Point(133, 34)
        Me.chk10.Margin = New System.Windows.Forms.Padding(2)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(37, 20)
        Me.chk10.TabIndex = 36
        Me.chk10.Values.Text = "10"
        '
        'chk11
        '
        Me.chk11.Checked = True
        Me.chk11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk11.ContextMenuStrip = Me.cmRunHours
        Me.chk11.Location = New System.Drawing.Point(133, 58)
        Me.chk11.Margin = New System.Windows.Forms.Padding(2)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(37, 20)
        Me.chk11.TabIndex = 35
        Me.chk11.Values.Text = "11"
        '
        'chk06
        '
        Me.chk06.Checked = True
        Me.chk06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk06.ContextMenuStrip = Me.cmRunHours
        Me.chk06.Location = New System.Drawing.Point(92, 10)
        Me.chk06.Margin = New System.Windows.Forms.Padding(2)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(37, 20)
        Me.chk06.TabIndex = 34
        Me.chk06.Values.Text = "06"
        '
        'chk07
        '
        Me.chk07.Checked = True
        Me.chk07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk07.ContextMenuStrip = Me.cmRunHours
        Me.chk07.Location = New System.Drawing.Point(92, 34)
        Me.chk07.Margin = New System.Windows.Forms.Padding(2)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(37, 20)
        Me.chk07.TabIndex = 33
        Me.chk07.Values.Text = "07"
        '
        'chk08
        '
        Me.chk08.Checked = True
        Me.chk08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk08.ContextMenuStrip = Me.cmRunHours
        Me.chk08.Location = New System.Drawing.Point(92, 58)
        Me.chk08.Margin = New System.Windows.Forms.Padding(2)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(37, 20)
        Me.chk08.TabIndex = 32
        Me.chk08.Values.Text = "08"
        '
        'chk03
        '
        Me.chk03.Checked = True
        Me.chk03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk03.ContextMenuStrip = Me.cmRunHours
        Me.chk03.Location = New System.Drawing.Point(51, 10)
        Me.chk03.Margin = New System.Windows.Forms.Padding(2)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(37, 20)
        Me.chk03.TabIndex = 31
        Me.chk03.Values.Text = "03"
        '
        'chk04
        '
        Me.chk04.Checked = True
        Me.chk04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk04.ContextMenuStrip = Me.cmRunHours
        Me.chk04.Location = New System.Drawing.Point(51, 34)
        Me.chk04.Margin = New System.Windows.Forms.Padding(2)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(37, 20)
        Me.chk04.TabIndex = 30
        Me.chk04.Values.Text = "04"
        '
        'chk05
        '
        Me.chk05.Checked = True
        Me.chk05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk05.ContextMenuStrip = Me.cmRunHours
        Me.chk05.Location = New System.Drawing.Point(51, 58)
        Me.chk05.Margin = New System.Windows.Forms.Padding(2)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(37, 20)
        Me.chk05.TabIndex = 29
        Me.chk05.Values.Text = "05"
        '
        'chk02
        '
        Me.chk02.Checked = True
        Me.chk02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk02.ContextMenuStrip = Me.cmRunHours
        Me.chk02.Location = New System.Drawing.Point(10, 58)
        Me.chk02.Margin = New System.Windows.Forms.Padding(2)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(37, 20)
        Me.chk02.TabIndex = 28
        Me.chk02.Values.Text = "02"
        '
        'chk01
        '
        Me.chk01.Checked = True
        Me.chk01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk01.ContextMenuStrip = Me.cmRunHours
        Me.chk01.Location = New System.Drawing.Point(10, 34)
        Me.chk01.Margin = New System.Windows.Forms.Padding(2)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(37, 20)
        Me.chk01.TabIndex = 27
        Me.chk01.Values.Text = "01"
        '
        'chk00
        '
        Me.chk00.Checked = True
        Me.chk00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk00.ContextMenuStrip = Me.cmRunHours
        Me.chk00.Location = New System.Drawing.Point(10, 10)
        Me.chk00.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chk00.Name = "chk00"
        Me.chk00.Size = New System.Drawing.Size(37, 20)
        Me.chk00.TabIndex = 26
        Me.chk00.Values.Text = "00"
        '
        'pageFixedScheduling
        '
        Me.pageFixedScheduling.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS55)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS50)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS45)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS30)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS40)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS35)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS15)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS20)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS25)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS10)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS05)
        Me.pageFixedScheduling.Controls.Add(Me.chkFS00)
        Me.pageFixedScheduling.Controls.Add(Me.chkEnabledFixed)
        Me.pageFixedScheduling.Flags = 65535
        Me.pageFixedScheduling.LastVisibleSet = True
        Me.pageFixedScheduling.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFixedScheduling.Name = "pageFixedScheduling"
        Me.pageFixedScheduling.Size = New System.Drawing.Size(452, 75)
        Me.pageFixedScheduling.Text = "Fixed Scheduling"
        Me.pageFixedScheduling.ToolTipTitle = "Page ToolTip"
        Me.pageFixedScheduling.UniqueName = "F02F8AFE0B4E4D64F02F8AFE0B4E4D64"
        '
        'chkFS55
        '
        Me.chkFS55.Checked = True
        Me.chkFS55.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS55.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS55.Location = New System.Drawing.Point(133, 58)
        Me.chkFS55.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS55.Name = "chkFS55"
        Me.chkFS55.Size = New System.Drawing.Size(37, 20)
        Me.chkFS55.TabIndex = 63
        Me.chkFS55.Values.Text = "55"
        '
        'cmFixedScheduling
        '
        Me.cmFixedScheduling.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmFixedScheduling.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmFixedSelectAll, Me.cmFixedUnselectAll})
        Me.cmFixedScheduling.Name = "cmRunHours"
        Me.cmFixedScheduling.Size = New System.Drawing.Size(137, 48)
        '
        'cmFixedSelectAll
        '
        Me.cmFixedSelectAll.Name = "cmFixedSelectAll"
        Me.cmFixedSelectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmFixedSelectAll.Text = "Select All"
        '
        'cmFixedUnselectAll
        '
        Me.cmFixedUnselectAll.Name = "cmFixedUnselectAll"
        Me.cmFixedUnselectAll.Size = New System.Drawing.Size(136, 22)
        Me.cmFixedUnselectAll.Text = "Unselect All"
        '
        'chkFS50
        '
        Me.chkFS50.Checked = True
        Me.chkFS50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS50.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS50.Location = New System.Drawing.Point(133, 34)
        Me.chkFS50.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS50.Name = "chkFS50"
        Me.chkFS50.Size = New System.Drawing.Size(37, 20)
        Me.chkFS50.TabIndex = 62
        Me.chkFS50.Values.Text = "50"
        '
        'chkFS45
        '
        Me.chkFS45.Checked = True
        Me.chkFS45.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS45.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS45.Location = New System.Drawing.Point(133, 10)
        Me.chkFS45.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS45.Name = "chkFS45"
        Me.chkFS45.Size = New System.Drawing.Size(37, 20)
        Me.chkFS45.TabIndex = 61
        Me.chkFS45.Values.Text = "45"
        '
        'chkFS30
        '
        Me.chkFS30.Checked = True
        Me.chkFS30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS30.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS30.Location = New System.Drawing.Point(92, 10)
        Me.chkFS30.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS30.Name = "chkFS30"
        Me.chkFS30.Size = New System.Drawing.Size(37, 20)
        Me.chkFS30.TabIndex = 60
        Me.chkFS30.Values.Text = "30"
        '
        'chkFS40
        '
        Me.chkFS40.Checked = True
        Me.chkFS40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS40.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS40.Location = New System.Drawing.Point(92, 58)
        Me.chkFS40.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS40.Name = "chkFS40"
        Me.chkFS40.Size = New System.Drawing.Size(37, 20)
        Me.chkFS40.TabIndex = 59
        Me.chkFS40.Values.Text = "40"
        '
        'chkFS35
        '
        Me.chkFS35.Checked = True
        Me.chkFS35.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS35.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS35.Location = New System.Drawing.Point(92, 34)
        Me.chkFS35.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS35.Name = "chkFS35"
        Me.chkFS35.Size = New System.Drawing.Size(37, 20)
        Me.chkFS35.TabIndex = 58
        Me.chkFS35.Values.Text = "35"
        '
        'chkFS15
        '
        Me.chkFS15.Checked = True
        Me.chkFS15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS15.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS15.Location = New System.Drawing.Point(51, 10)
        Me.chkFS15.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS15.Name = "chkFS15"
        Me.chkFS15.Size = New System.Drawing.Size(37, 20)
        Me.chkFS15.TabIndex = 57
        Me.chkFS15.Values.Text = "15"
        '
        'chkFS20
        '
        Me.chkFS20.Checked = True
        Me.chkFS20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS20.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS20.Location = New System.Drawing.Point(51, 34)
        Me.chkFS20.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS20.Name = "chkFS20"
        Me.chkFS20.Size = New System.Drawing.Size(37, 20)
        Me.chkFS20.TabIndex = 56
        Me.chkFS20.Values.Text = "20"
        '
        'chkFS25
        '
        Me.chkFS25.Checked = True
        Me.chkFS25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS25.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS25.Location = New System.Drawing.Point(51, 58)
        Me.chkFS25.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS25.Name = "chkFS25"
        Me.chkFS25.Size = New System.Drawing.Size(37, 20)
        Me.chkFS25.TabIndex = 55
        Me.chkFS25.Values.Text = "25"
        '
        'chkFS10
        '
        Me.chkFS10.Checked = True
        Me.chkFS10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS10.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS10.Location = New System.Drawing.Point(10, 58)
        Me.chkFS10.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS10.Name = "chkFS10"
        Me.chkFS10.Size = New System.Drawing.Size(37, 20)
        Me.chkFS10.TabIndex = 54
        Me.chkFS10.Values.Text = "10"
        '
        'chkFS05
        '
        Me.chkFS05.Checked = True
        Me.chkFS05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS05.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS05.Location = New System.Drawing.Point(10, 34)
        Me.chkFS05.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS05.Name = "chkFS05"
        Me.chkFS05.Size = New System.Drawing.Size(37, 20)
        Me.chkFS05.TabIndex = 53
        Me.chkFS05.Values.Text = "05"
        '
        'chkFS00
        '
        Me.chkFS00.Checked = True
        Me.chkFS00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFS00.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS00.Location = New System.Drawing.Point(10, 10)
        Me.chkFS00.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chkFS00.Name = "chkFS00"
        Me.chkFS00.Size = New System.Drawing.Size(37, 20)
        Me.chkFS00.TabIndex = 52
        Me.chkFS00.Values.Text = "00"
        '
        'chkEnabledFixed
        '
        Me.chkEnabledFixed.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledFixed.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledFixed.Name = "chkEnabledFixed"
        Me.chkEnabledFixed.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledFixed.TabIndex = 51
        Me.chkEnabledFixed.Values.Text = "Enabled"
        '
        'pageHotfolder
        '
        Me.pageHotfolder.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageHotfolder.Controls.Add(Me.cmdHotfolderRemove)
        Me.pageHotfolder.Controls.Add(Me.cmdHotfolderAdd)
        Me.pageHotfolder.Controls.Add(Me.kbBrowseLogdir)
        Me.pageHotfolder.Controls.Add(Me.picPopupHotfolder)
        Me.pageHotfolder.Controls.Add(Me.cmbHotfolder)
        Me.pageHotfolder.Controls.Add(Me.KryptonLabel4)
        Me.pageHotfolder.Controls.Add(Me.chkEnabledHotfolder)
        Me.pageHotfolder.Flags = 65535
        Me.pageHotfolder.LastVisibleSet = True
        Me.pageHotfolder.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageHotfolder.Name = "pageHotfolder"
        Me.pageHotfolder.Size = New System.Drawing.Size(452, 53)
        Me.pageHotfolder.Text = "Hotfolder"
        Me.pageHotfolder.ToolTipTitle = "Page ToolTip"
        Me.pageHotfolder.UniqueName = "E99676FF08864E1BE99676FF08864E1B"
        '
        'cmdHotfolderRemove
        '
        Me.cmdHotfolderRemove.AutoSize = True
        Me.cmdHotfolderRemove.Location = New System.Drawing.Point(391, 6)
        Me.cmdHotfolderRemove.Name = "cmdHotfolderRemove"
        Me.cmdHotfolderRemove.Size = New System.Drawing.Size(25, 24)
        Me.cmdHotfolderRemove.TabIndex = 57
        Me.cmdHotfolderRemove.Values.Text = "-"
        '
        'cmdHotfolderAdd
        '
        Me.cmdHotfolderAdd.AutoSize = True
        Me.cmdHotfolderAdd.Location = New System.Drawing.Point(360, 6)
        Me.cmdHotfolderAdd.Name = "cmdHotfolderAdd"
        Me.cmdHotfolderAdd.Size = New System.Drawing.Size(25, 24)
        Me.cmdHotfolderAdd.TabIndex = 56
        Me.cmdHotfolderAdd.Values.Text = "+"
        '
        'kbBrowseLogdir
        '
        Me.kbBrowseLogdir.AutoSize = True
        Me.kbBrowseLogdir.Location = New System.Drawing.Point(422, 6)
        Me.kbBrowseLogdir.Name = "kbBrowseLogdir"
        Me.kbBrowseLogdir.Size = New System.Drawing.Size(25, 24)
        Me.kbBrowseLogdir.TabIndex = 55
        Me.kbBrowseLogdir.Values.Image = CType(resources.GetObject("kbBrowseLogdir.Values.Image"), System.Drawing.Image)
        Me.kbBrowseLogdir.Values.Text = ""
        '
        'picPopupHotfolder
        '
        Me.picPopupHotfolder.BackColor = System.Drawing.Color.Transparent
        Me.picPopupHotfolder.Image = CType(resources.GetObject("picPopupHotfolder.Image"), System.Drawing.Image)
        Me.picPopupHotfolder.Location = New System.Drawing.Point(73, 12)
        Me.picPopupHotfolder.Name = "picPopupHotfolder"
        Me.picPopupHotfolder.Size = New System.Drawing.Size(16, 16)
        Me.picPopupHotfolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPopupHotfolder.TabIndex = 54
        Me.picPopupHotfolder.TabStop = False
        '
        'cmbHotfolder
        '
        Me.cmbHotfolder.DropDownWidth = 352
        Me.cmbHotfolder.Location = New System.Drawing.Point(95, 9)
        Me.cmbHotfolder.Name = "cmbHotfolder"
        Me.cmbHotfolder.Size = New System.Drawing.Size(259, 21)
        Me.cmbHotfolder.TabIndex = 53
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(4, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel4.TabIndex = 52
        Me.KryptonLabel4.Values.Text = "Hotfolder :"
        '
        'chkEnabledHotfolder
        '
        Me.chkEnabledHotfolder.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledHotfolder.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledHotfolder.Name = "chkEnabledHotfolder"
        Me.chkEnabledHotfolder.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledHotfolder.TabIndex = 51
        Me.chkEnabledHotfolder.Values.Text = "Enabled"
        '
        'pageHotfolderOptions
        '
        Me.pageHotfolderOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageHotfolderOptions.Controls.Add(Me.chkAllowLockedFiles)
        Me.pageHotfolderOptions.Controls.Add(Me.chkSingleFileHandling)
        Me.pageHotfolderOptions.Controls.Add(Me.chkIncludeHidden)
        Me.pageHotfolderOptions.Controls.Add(Me.chkIncludeSubdir)
        Me.pageHotfolderOptions.Controls.Add(Me.chkEnabledHotfolderOptions)
        Me.pageHotfolderOptions.Flags = 65535
        Me.pageHotfolderOptions.LastVisibleSet = True
        Me.pageHotfolderOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageHotfolderOptions.Name = "pageHotfolderOptions"
        Me.pageHotfolderOptions.Size = New System.Drawing.Size(452, 53)
        Me.pageHotfolderOptions.Text = "Hotfolder Options"
        Me.pageHotfolderOptions.ToolTipTitle = "Page ToolTip"
        Me.pageHotfolderOptions.UniqueName = "970308E338874927970308E338874927"
        '
        'chkAllowLockedFiles
        '
        Me.chkAllowLockedFiles.Location = New System.Drawing.Point(10, 36)
        Me.chkAllowLockedFiles.Name = "chkAllowLockedFiles"
        Me.chkAllowLockedFiles.Size = New System.Drawing.Size(123, 20)
        Me.chkAllowLockedFiles.TabIndex = 65
        Me.chkAllowLockedFiles.Values.Text = "Allow Locked Files"
        '
        'chkSingleFileHandling
        '
        Me.chkSingleFileHandling.Location = New System.Drawing.Point(161, 36)
        Me.chkSingleFileHandling.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkSingleFileHandling.Name = "chkSingleFileHandling"
        Me.chkSingleFileHandling.Size = New System.Drawing.Size(132, 20)
        Me.chkSingleFileHandling.TabIndex = 64
        Me.chkSingleFileHandling.Values.Text = "Single File Handling"
        '
        'chkIncludeHidden
        '
        Me.chkIncludeHidden.Location = New System.Drawing.Point(161, 10)
        Me.chkIncludeHidden.Name = "chkIncludeHidden"
        Me.chkIncludeHidden.Size = New System.Drawing.Size(134, 20)
        Me.chkIncludeHidden.TabIndex = 63
        Me.chkIncludeHidden.Values.Text = "Include Hidden Files"
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(10, 10)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 62
        Me.chkIncludeSubdir.Values.Text = "Include Subdirectories"
        '
        'chkEnabledHotfolderOptions
        '
        Me.chkEnabledHotfolderOptions.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledHotfolderOptions.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledHotfolderOptions.Name = "chkEnabledHotfolderOptions"
        Me.chkEnabledHotfolderOptions.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledHotfolderOptions.TabIndex = 51
        Me.chkEnabledHotfolderOptions.Values.Text = "Enabled"
        '
        'pageFilter
        '
        Me.pageFilter.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageFilter.Controls.Add(Me.chkEnabledFilter)
        Me.pageFilter.Controls.Add(Me.cmdREfilter)
        Me.pageFilter.Controls.Add(Me.txtFilter)
        Me.pageFilter.Controls.Add(Me.picFilter)
        Me.pageFilter.Controls.Add(Me.KryptonLabel7)
        Me.pageFilter.Flags = 65535
        Me.pageFilter.LastVisibleSet = True
        Me.pageFilter.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFilter.Name = "pageFilter"
        Me.pageFilter.Size = New System.Drawing.Size(452, 75)
        Me.pageFilter.Text = "Filter"
        Me.pageFilter.ToolTipTitle = "Page ToolTip"
        Me.pageFilter.UniqueName = "3F78FC27B15A4CA83F78FC27B15A4CA8"
        '
        'chkEnabledFilter
        '
        Me.chkEnabledFilter.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledFilter.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledFilter.Name = "chkEnabledFilter"
        Me.chkEnabledFilter.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledFilter.TabIndex = 59
        Me.chkEnabledFilter.Values.Text = "Enabled"
        '
        'cmdREfilter
        '
        Me.cmdREfilter.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmdREfilter.Location = New System.Drawing.Point(419, 31)
        Me.cmdREfilter.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdREfilter.Name = "cmdREfilter"
        Me.cmdREfilter.Size = New System.Drawing.Size(23, 22)
        Me.cmdREfilter.TabIndex = 58
        Me.cmdREfilter.Values.Image = CType(resources.GetObject("cmdREfilter.Values.Image"), System.Drawing.Image)
        Me.cmdREfilter.Values.Text = ""
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(32, 33)
        Me.txtFilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(381, 18)
        Me.txtFilter.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilter.TabIndex = 57
        '
        'picFilter
        '
        Me.picFilter.BackColor = System.Drawing.Color.Transparent
        Me.picFilter.Image = CType(resources.GetObject("picFilter.Image"), System.Drawing.Image)
        Me.picFilter.Location = New System.Drawing.Point(10, 33)
        Me.picFilter.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picFilter.Name = "picFilter"
        Me.picFilter.Size = New System.Drawing.Size(16, 16)
        Me.picFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilter.TabIndex = 56
        Me.picFilter.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(27, 11)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 0)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(156, 20)
        Me.KryptonLabel7.TabIndex = 55
        Me.KryptonLabel7.Values.Text = "Filter (regular-expression) :"
        '
        'pageSortOrder
        '
        Me.pageSortOrder.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSortOrder.Controls.Add(Me.optSortBiggestFirst)
        Me.pageSortOrder.Controls.Add(Me.optSortZA)
        Me.pageSortOrder.Controls.Add(Me.optSortAZ)
        Me.pageSortOrder.Controls.Add(Me.optSortSmallesFirst)
        Me.pageSortOrder.Controls.Add(Me.optSortNewestFirst)
        Me.pageSortOrder.Controls.Add(Me.optSortOldestFirst)
        Me.pageSortOrder.Controls.Add(Me.chkEnabledSortOrder)
        Me.pageSortOrder.Flags = 65535
        Me.pageSortOrder.LastVisibleSet = True
        Me.pageSortOrder.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSortOrder.Name = "pageSortOrder"
        Me.pageSortOrder.Size = New System.Drawing.Size(452, 75)
        Me.pageSortOrder.Text = "File Sort Order"
        Me.pageSortOrder.ToolTipTitle = "Page ToolTip"
        Me.pageSortOrder.UniqueName = "F4A46EE5567A4B59F4A46EE5567A4B59"
        '
        'optSortBiggestFirst
        '
        Me.optSortBiggestFirst.Location = New System.Drawing.Point(113, 33)
        Me.optSortBiggestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortBiggestFirst.Name = "optSortBiggestFirst"
        Me.optSortBiggestFirst.Size = New System.Drawing.Size(89, 20)
        Me.optSortBiggestFirst.TabIndex = 57
        Me.optSortBiggestFirst.Values.Text = "Biggest First"
        '
        'optSortZA
        '
        Me.optSortZA.Location = New System.Drawing.Point(113, 56)
        Me.optSortZA.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortZA.Name = "optSortZA"
        Me.optSortZA.Size = New System.Drawing.Size(95, 20)
        Me.optSortZA.TabIndex = 56
        Me.optSortZA.Values.Text = "Filename Z-A"
        '
        'optSortAZ
        '
        Me.optSortAZ.Location = New System.Drawing.Point(10, 56)
        Me.optSortAZ.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortAZ.Name = "optSortAZ"
        Me.optSortAZ.Size = New System.Drawing.Size(95, 20)
        Me.optSortAZ.TabIndex = 55
        Me.optSortAZ.Values.Text = "Filename A-Z"
        '
        'optSortSmallesFirst
        '
        Me.optSortSmallesFirst.Location = New System.Drawing.Point(10, 33)
        Me.optSortSmallesFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortSmallesFirst.Name = "optSortSmallesFirst"
        Me.optSortSmallesFirst.Size = New System.Drawing.Size(94, 20)
        Me.optSortSmallesFirst.TabIndex = 54
        Me.optSortSmallesFirst.Values.Text = "Smallest First"
        '
        'optSortNewestFirst
        '
        Me.optSortNewestFirst.Location = New System.Drawing.Point(113, 10)
        Me.optSortNewestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortNewestFirst.Name = "optSortNewestFirst"
        Me.optSortNewestFirst.Size = New System.Drawing.Size(89, 20)
        Me.optSortNewestFirst.TabIndex = 53
        Me.optSortNewestFirst.Values.Text = "Newest First"
        '
        'optSortOldestFirst
        '
        Me.optSortOldestFirst.Checked = True
        Me.optSortOldestFirst.Location = New System.Drawing.Point(10, 10)
        Me.optSortOldestFirst.Margin = New System.Windows.Forms.Padding(10, 10, 3, 0)
        Me.optSortOldestFirst.Name = "optSortOldestFirst"
        Me.optSortOldestFirst.Size = New System.Drawing.Size(84, 20)
        Me.optSortOldestFirst.TabIndex = 52
        Me.optSortOldestFirst.Values.Text = "Oldest First"
        '
        'chkEnabledSortOrder
        '
        Me.chkEnabledSortOrder.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledSortOrder.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledSortOrder.Name = "chkEnabledSortOrder"
        Me.chkEnabledSortOrder.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledSortOrder.TabIndex = 51
        Me.chkEnabledSortOrder.Values.Text = "Enabled"
        '
        'pageWorkflowValue
        '
        Me.pageWorkflowValue.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWorkflowValue.Controls.Add(Me.picWorkflowValue)
        Me.pageWorkflowValue.Controls.Add(Me.KryptonLabel1)
        Me.pageWorkflowValue.Controls.Add(Me.txtWorkflowValue)
        Me.pageWorkflowValue.Controls.Add(Me.chkEnabledValue)
        Me.pageWorkflowValue.Flags = 65535
        Me.pageWorkflowValue.LastVisibleSet = True
        Me.pageWorkflowValue.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWorkflowValue.Name = "pageWorkflowValue"
        Me.pageWorkflowValue.Size = New System.Drawing.Size(452, 75)
        Me.pageWorkflowValue.Text = "Workflow Value"
        Me.pageWorkflowValue.ToolTipTitle = "Page ToolTip"
        Me.pageWorkflowValue.UniqueName = "8A7A072562484FBC8A7A072562484FBC"
        '
        'picWorkflowValue
        '
        Me.picWorkflowValue.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowValue.Image = CType(resources.GetObject("picWorkflowValue.Image"), System.Drawing.Image)
        Me.picWorkflowValue.Location = New System.Drawing.Point(113, 12)
        Me.picWorkflowValue.Name = "picWorkflowValue"
        Me.picWorkflowValue.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflowValue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowValue.TabIndex = 55
        Me.picWorkflowValue.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(103, 20)
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel1.TabIndex = 56
        Me.KryptonLabel1.Values.Text = "Workflow Value :"
        '
        'txtWorkflowValue
        '
        Me.txtWorkflowValue.Location = New System.Drawing.Point(135, 10)
        Me.txtWorkflowValue.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtWorkflowValue.Name = "txtWorkflowValue"
        Me.txtWorkflowValue.Size = New System.Drawing.Size(307, 20)
        Me.txtWorkflowValue.TabIndex = 57
        '
        'chkEnabledValue
        '
        Me.chkEnabledValue.Location = New System.Drawing.Point(380, 61)
        Me.chkEnabledValue.Margin = New System.Windows.Forms.Padding(5)
        Me.chkEnabledValue.Name = "chkEnabledValue"
        Me.chkEnabledValue.Size = New System.Drawing.Size(67, 20)
        Me.chkEnabledValue.TabIndex = 51
        Me.chkEnabledValue.Values.Text = "Enabled"
        '
        'cmbWorkflows
        '
        Me.cmbWorkflows.DropDownWidth = 207
        Me.cmbWorkflows.Enabled = False
        Me.cmbWorkflows.Location = New System.Drawing.Point(173, 41)
        Me.cmbWorkflows.Name = "cmbWorkflows"
        Me.cmbWorkflows.Size = New System.Drawing.Size(293, 21)
        Me.cmbWorkflows.TabIndex = 82
        '
        'optOther
        '
        Me.optOther.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optOther.Location = New System.Drawing.Point(134, 14)
        Me.optOther.Name = "optOther"
        Me.optOther.Size = New System.Drawing.Size(120, 26)
        Me.optOther.TabIndex = 81
        Me.optOther.Values.Text = "Other Workflow"
        '
        'optCurrent
        '
        Me.optCurrent.Checked = True
        Me.optCurrent.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optCurrent.Location = New System.Drawing.Point(19, 14)
        Me.optCurrent.Name = "optCurrent"
        Me.optCurrent.Size = New System.Drawing.Size(110, 26)
        Me.optCurrent.TabIndex = 80
        Me.optCurrent.Values.Text = "This Workflow"
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 413)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 79
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(355, 420)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 78
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(48, 420)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(301, 25)
        Me.cmdOk.TabIndex = 77
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 413)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 76
        Me.picIcon.TabStop = False
        '
        'cmInterval
        '
        Me.cmInterval.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmInterval.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIntervalOnStartup, Me.mnuIntervalOnShutdown, Me.mnuIntervalFixed, Me.mnuIntervalInterval, Me.ToolStripSeparator2, Me.ScheduledToolStripMenuItem})
        Me.cmInterval.Name = "cmInterval"
        Me.cmInterval.Size = New System.Drawing.Size(148, 120)
        '
        'mnuIntervalOnStartup
        '
        Me.mnuIntervalOnStartup.Name = "mnuIntervalOnStartup"
        Me.mnuIntervalOnStartup.Size = New System.Drawing.Size(147, 22)
        Me.mnuIntervalOnStartup.Text = "On Startup"
        '
        'mnuIntervalOnShutdown
        '
        Me.mnuIntervalOnShutdown.Name = "mnuIntervalOnShutdown"
        Me.mnuIntervalOnShutdown.Size = New System.Drawing.Size(147, 22)
        Me.mnuIntervalOnShutdown.Text = "On Shutdown"
        '
        'mnuIntervalFixed
        '
        Me.mnuIntervalFixed.Name = "mnuIntervalFixed"
        Me.mnuIntervalFixed.Size = New System.Drawing.Size(147, 22)
        Me.mnuIntervalFixed.Text = "Fixed"
        '
        'mnuIntervalInterval
        '
        Me.mnuIntervalInterval.Name = "mnuIntervalInterval"
        Me.mnuIntervalInterval.Size = New System.Drawing.Size(147, 22)
        Me.mnuIntervalInterval.Text = "Interval"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(144, 6)
        '
        'ScheduledToolStripMenuItem
        '
        Me.ScheduledToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIntervalDate, Me.mnuIntervalTime, Me.mnuIntervalDateTime})
        Me.ScheduledToolStripMenuItem.Name = "ScheduledToolStripMenuItem"
        Me.ScheduledToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ScheduledToolStripMenuItem.Text = "Scheduled"
        '
        'mnuIntervalDate
        '
        Me.mnuIntervalDate.Name = "mnuIntervalDate"
        Me.mnuIntervalDate.Size = New System.Drawing.Size(141, 22)
        Me.mnuIntervalDate.Text = "Date"
        '
        'mnuIntervalTime
        '
        Me.mnuIntervalTime.Name = "mnuIntervalTime"
        Me.mnuIntervalTime.Size = New System.Drawing.Size(141, 22)
        Me.mnuIntervalTime.Text = "Time"
        '
        'mnuIntervalDateTime
        '
        Me.mnuIntervalDateTime.Name = "mnuIntervalDateTime"
        Me.mnuIntervalDateTime.Size = New System.Drawing.Size(141, 22)
        Me.mnuIntervalDateTime.Text = "Date && Time"
        '
        'frmCommandSetWorkflow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 459)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSetWorkflow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SetWorkflow Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageEnabled.ResumeLayout(False)
        Me.pageEnabled.PerformLayout()
        CType(Me.pageInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageInterval.ResumeLayout(False)
        Me.pageInterval.PerformLayout()
        CType(Me.picInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageStabletimer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageStabletimer.ResumeLayout(False)
        Me.pageStabletimer.PerformLayout()
        CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRunDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRunDays.ResumeLayout(False)
        Me.pageRunDays.PerformLayout()
        Me.cmRunDays.ResumeLayout(False)
        CType(Me.pageRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRunHours.ResumeLayout(False)
        Me.pageRunHours.PerformLayout()
        Me.cmRunHours.ResumeLayout(False)
        CType(Me.pageFixedScheduling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFixedScheduling.ResumeLayout(False)
        Me.pageFixedScheduling.PerformLayout()
        Me.cmFixedScheduling.ResumeLayout(False)
        CType(Me.pageHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageHotfolder.ResumeLayout(False)
        Me.pageHotfolder.PerformLayout()
        CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageHotfolderOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageHotfolderOptions.ResumeLayout(False)
        Me.pageHotfolderOptions.PerformLayout()
        CType(Me.pageFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFilter.ResumeLayout(False)
        Me.pageFilter.PerformLayout()
        CType(Me.picFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSortOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSortOrder.ResumeLayout(False)
        Me.pageSortOrder.PerformLayout()
        CType(Me.pageWorkflowValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWorkflowValue.ResumeLayout(False)
        Me.pageWorkflowValue.PerformLayout()
        CType(Me.picWorkflowValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmInterval.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
