Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Windows Class Code"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProperties))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.optStandby = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optDisabled = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optEnabled = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblNote = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.navForm = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navFormCommon = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navCommon = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage12 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmbInterval = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkFSenabled = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navFixedScheduling = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkFS55 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmFixedScheduling = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmFixedSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmFixedUnselectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.chkFS50 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS45 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS30 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS40 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS35 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS20 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS25 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFS00 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navRunHours = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chk23 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmRunHours = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmRunHoursSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmRunHoursUnselectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.chk22 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk21 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk20 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk19 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk18 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk17 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk16 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk15 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk14 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk13 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk12 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk09 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk11 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk06 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk07 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk08 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk03 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk04 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk05 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk02 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk01 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chk00 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtAutoStop = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.navRunDays = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkSunday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmRunDays = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDaysSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.cmDaysUnselectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.chkThursday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkFriday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSaturday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkTuesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkWednesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMonday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkAutoLog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblInterval = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.navFormTrigger = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navMainScheduled = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.navMainHotfolder = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdREReject = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdREfilter = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonNavigator6 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage11 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.optSortBiggestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optSortZA = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optSortAZ = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optSortSmallesFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optSortNewestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optSortOldestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.grReject = New System.Windows.Forms.GroupBox
        Me.cmdBrowseRejectDir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtRejectDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picRejectMove = New System.Windows.Forms.PictureBox
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.optRejectMove = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optRejectDelete = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optRejectSkip = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.txtRejectFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFilterReject = New System.Windows.Forms.PictureBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFilter = New System.Windows.Forms.PictureBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.grArchive = New System.Windows.Forms.GroupBox
        Me.optArchiveOff = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optArchiveOn = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkAllowLockedFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkUseArchiveBit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSingleFileHandling = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkDirTrigger = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkIncludeHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdHotfolderRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdHotfolderAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.kbBrowseLogdir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtStabletimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPopupStabletimer = New System.Windows.Forms.PictureBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picPopupHotfolder = New System.Windows.Forms.PictureBox
        Me.cmbHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkShared = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.panelExternal = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblUnregged = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTriggerInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTriggerVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTriggerAuthor = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.PropertyGridTrigger = New System.Windows.Forms.PropertyGrid
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdSetupTrigger = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.cmStabletimer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuStabletimerDefault = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuStabletimerDisable = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.navForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navForm.SuspendLayout()
        CType(Me.navFormCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFormCommon.SuspendLayout()
        CType(Me.navCommon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCommon.SuspendLayout()
        CType(Me.KryptonPage12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage12.SuspendLayout()
        CType(Me.cmbInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.navFixedScheduling, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFixedScheduling.SuspendLayout()
        Me.cmFixedScheduling.SuspendLayout()
        CType(Me.navRunHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navRunHours.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        Me.cmRunHours.SuspendLayout()
        CType(Me.navRunDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navRunDays.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        Me.cmRunDays.SuspendLayout()
        CType(Me.navFormTrigger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFormTrigger.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navMainScheduled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMainScheduled.SuspendLayout()
        CType(Me.navMainHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMainHotfolder.SuspendLayout()
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator6.SuspendLayout()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage11.SuspendLayout()
        Me.grReject.SuspendLayout()
        CType(Me.picRejectMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilterReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grArchive.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelExternal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelExternal.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmStabletimer.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.optStandby)
        Me.KryptonPanel1.Controls.Add(Me.optDisabled)
        Me.KryptonPanel1.Controls.Add(Me.optEnabled)
        Me.KryptonPanel1.Controls.Add(Me.lblNote)
        Me.KryptonPanel1.Controls.Add(Me.navForm)
        Me.KryptonPanel1.Controls.Add(Me.chkShared)
        Me.KryptonPanel1.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel1.Controls.Add(Me.cmdOk)
        Me.KryptonPanel1.Controls.Add(Me.panelExternal)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(725, 342)
        Me.KryptonPanel1.TabIndex = 1
        '
        'optStandby
        '
        Me.optStandby.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.optStandby.Location = New System.Drawing.Point(173, 11)
        Me.optStandby.Name = "optStandby"
        Me.optStandby.Size = New System.Drawing.Size(72, 26)
        Me.optStandby.TabIndex = 47
        Me.optStandby.Values.Text = "Standby"
        '
        'optDisabled
        '
        Me.optDisabled.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.optDisabled.Location = New System.Drawing.Point(92, 12)
        Me.optDisabled.Name = "optDisabled"
        Me.optDisabled.Size = New System.Drawing.Size(75, 26)
        Me.optDisabled.TabIndex = 46
        Me.optDisabled.Values.Text = "Disabled"
        '
        'optEnabled
        '
        Me.optEnabled.Checked = True
        Me.optEnabled.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.optEnabled.Location = New System.Drawing.Point(15, 12)
        Me.optEnabled.Name = "optEnabled"
        Me.optEnabled.Size = New System.Drawing.Size(71, 26)
        Me.optEnabled.TabIndex = 45
        Me.optEnabled.Values.Text = "Enabled"
        '
        'lblNote
        '
        Me.lblNote.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblNote.Location = New System.Drawing.Point(363, 12)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(355, 26)
        Me.lblNote.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.lblNote.TabIndex = 44
        Me.lblNote.Values.Text = "NOTE : only the activated trigger is valid for this workflow!"
        Me.lblNote.Visible = False
        '
        'navForm
        '
        Me.navForm.AllowPageReorder = False
        Me.navForm.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navForm.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navForm.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navForm.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.navForm.Location = New System.Drawing.Point(8, 45)
        Me.navForm.Name = "navForm"
        Me.navForm.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navForm.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navFormCommon, Me.navFormTrigger})
        Me.navForm.SelectedIndex = 0
        Me.navForm.Size = New System.Drawing.Size(710, 250)
        Me.navForm.TabIndex = 43
        Me.navForm.Text = "KryptonNavigator7"
        '
        'navFormCommon
        '
        Me.navFormCommon.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFormCommon.Controls.Add(Me.navCommon)
        Me.navFormCommon.Flags = 65535
        Me.navFormCommon.ImageSmall = CType(resources.GetObject("navFormCommon.ImageSmall"), System.Drawing.Image)
        Me.navFormCommon.LastVisibleSet = True
        Me.navFormCommon.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFormCommon.Name = "navFormCommon"
        Me.navFormCommon.Size = New System.Drawing.Size(706, 219)
        Me.navFormCommon.Text = "Common Settings"
        Me.navFormCommon.ToolTipTitle = "Page ToolTip"
        Me.navFormCommon.UniqueName = "869C4F4D89B84CC7869C4F4D89B84CC7"
        '
        'navCommon
        '
        Me.navCommon.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navCommon.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navCommon.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navCommon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navCommon.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navCommon.Header.HeaderVisibleSecondary = False
        Me.navCommon.Location = New System.Drawing.Point(0, 0)
        Me.navCommon.Name = "navCommon"
        Me.navCommon.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.Panel
        Me.navCommon.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage12})
        Me.navCommon.SelectedIndex = 0
        Me.navCommon.Size = New System.Drawing.Size(706, 219)
        Me.navCommon.TabIndex = 41
        Me.navCommon.Text = "KryptonNavigator7"
        '
        'KryptonPage12
        '
        Me.KryptonPage12.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage12.Controls.Add(Me.cmbInterval)
        Me.KryptonPage12.Controls.Add(Me.txtDescription)
        Me.KryptonPage12.Controls.Add(Me.chkFSenabled)
        Me.KryptonPage12.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage12.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPage12.Controls.Add(Me.navRunHours)
        Me.KryptonPage12.Controls.Add(Me.txtAutoStop)
        Me.KryptonPage12.Controls.Add(Me.navRunDays)
        Me.KryptonPage12.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPage12.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage12.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage12.Controls.Add(Me.chkAutoLog)
        Me.KryptonPage12.Controls.Add(Me.lblInterval)
        Me.KryptonPage12.Flags = 65535
        Me.KryptonPage12.LastVisibleSet = True
        Me.KryptonPage12.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage12.Name = "KryptonPage12"
        Me.KryptonPage12.Size = New System.Drawing.Size(706, 219)
        Me.KryptonPage12.Text = "KryptonPage12"
        Me.KryptonPage12.TextTitle = "Common Settings"
        Me.KryptonPage12.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage12.UniqueName = "B1CAD57D0D504F95B1CAD57D0D504F95"
        '
        'cmbInterval
        '
        Me.cmbInterval.DropDownWidth = 121
        Me.cmbInterval.Items.AddRange(New Object() {"30", "dd-mm-yyyy", "hh:mm", "dd-mm-yyyy hh:mm", "*ON-STARTUP*", "*ON-SHUTDOWN*", "*FIXED*"})
        Me.cmbInterval.Location = New System.Drawing.Point(123, 34)
        Me.cmbInterval.Name = "cmbInterval"
        Me.cmbInterval.Size = New System.Drawing.Size(132, 21)
        Me.cmbInterval.TabIndex = 41
        Me.cmbInterval.Text = "30"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(123, 9)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(574, 20)
        Me.txtDescription.TabIndex = 25
        '
        'chkFSenabled
        '
        Me.chkFSenabled.Location = New System.Drawing.Point(525, 109)
        Me.chkFSenabled.Name = "chkFSenabled"
        Me.chkFSenabled.Size = New System.Drawing.Size(67, 20)
        Me.chkFSenabled.TabIndex = 30
        Me.chkFSenabled.Values.Text = "Enabled"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(161, 60)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(50, 20)
        Me.KryptonLabel20.TabIndex = 40
        Me.KryptonLabel20.Values.Text = "error(s)"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(523, 108)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navFixedScheduling})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(174, 107)
        Me.KryptonNavigator1.TabIndex = 29
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'navFixedScheduling
        '
        Me.navFixedScheduling.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFixedScheduling.Controls.Add(Me.chkFS55)
        Me.navFixedScheduling.Controls.Add(Me.chkFS50)
        Me.navFixedScheduling.Controls.Add(Me.chkFS45)
        Me.navFixedScheduling.Controls.Add(Me.chkFS30)
        Me.navFixedScheduling.Controls.Add(Me.chkFS40)
        Me.navFixedScheduling.Controls.Add(Me.chkFS35)
        Me.navFixedScheduling.Controls.Add(Me.chkFS15)
        Me.navFixedScheduling.Controls.Add(Me.chkFS20)
        Me.navFixedScheduling.Controls.Add(Me.chkFS25)
        Me.navFixedScheduling.Controls.Add(Me.chkFS10)
        Me.navFixedScheduling.Controls.Add(Me.chkFS05)
        Me.navFixedScheduling.Controls.Add(Me.chkFS00)
        Me.navFixedScheduling.Enabled = False
        Me.navFixedScheduling.Flags = 65535
        Me.navFixedScheduling.LastVisibleSet = True
        Me.navFixedScheduling.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFixedScheduling.Name = "navFixedScheduling"
        Me.navFixedScheduling.Size = New System.Drawing.Size(170, 83)
        Me.navFixedScheduling.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navFixedScheduling.Text = "KryptonPage3"
        Me.navFixedScheduling.TextTitle = "Fixed Scheduling"
        Me.navFixedScheduling.ToolTipTitle = "Page ToolTip"
        Me.navFixedScheduling.UniqueName = "032B67B74E584D1D032B67B74E584D1D"
        '
        'chkFS55
        '
        Me.chkFS55.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS55.Location = New System.Drawing.Point(133, 58)
        Me.chkFS55.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS55.Name = "chkFS55"
        Me.chkFS55.Size = New System.Drawing.Size(37, 20)
        Me.chkFS55.TabIndex = 14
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
        Me.chkFS50.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS50.Location = New System.Drawing.Point(133, 34)
        Me.chkFS50.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS50.Name = "chkFS50"
        Me.chkFS50.Size = New System.Drawing.Size(37, 20)
        Me.chkFS50.TabIndex = 13
        Me.chkFS50.Values.Text = "50"
        '
        'chkFS45
        '
        Me.chkFS45.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS45.Location = New System.Drawing.Point(133, 10)
        Me.chkFS45.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS45.Name = "chkFS45"
        Me.chkFS45.Size = New System.Drawing.Size(37, 20)
        Me.chkFS45.TabIndex = 12
        Me.chkFS45.Values.Text = "45"
        '
        'chkFS30
        '
        Me.chkFS30.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS30.Location = New System.Drawing.Point(92, 10)
        Me.chkFS30.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS30.Name = "chkFS30"
        Me.chkFS30.Size = New System.Drawing.Size(37, 20)
        Me.chkFS30.TabIndex = 11
        Me.chkFS30.Values.Text = "30"
        '
        'chkFS40
        '
        Me.chkFS40.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS40.Location = New System.Drawing.Point(92, 58)
        Me.chkFS40.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS40.Name = "chkFS40"
        Me.chkFS40.Size = New System.Drawing.Size(37, 20)
        Me.chkFS40.TabIndex = 10
        Me.chkFS40.Values.Text = "40"
        '
        'chkFS35
        '
        Me.chkFS35.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS35.Location = New System.Drawing.Point(92, 34)
        Me.chkFS35.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS35.Name = "chkFS35"
        Me.chkFS35.Size = New System.Drawing.Size(37, 20)
        Me.chkFS35.TabIndex = 9
        Me.chkFS35.Values.Text = "35"
        '
        'chkFS15
        '
        Me.chkFS15.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS15.Location = New System.Drawing.Point(51, 10)
        Me.chkFS15.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS15.Name = "chkFS15"
        Me.chkFS15.Size = New System.Drawing.Size(37, 20)
        Me.chkFS15.TabIndex = 8
        Me.chkFS15.Values.Text = "15"
        '
        'chkFS20
        '
        Me.chkFS20.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS20.Location = New System.Drawing.Point(51, 34)
        Me.chkFS20.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS20.Name = "chkFS20"
        Me.chkFS20.Size = New System.Drawing.Size(37, 20)
        Me.chkFS20.TabIndex = 7
        Me.chkFS20.Values.Text = "20"
        '
        'chkFS25
        '
        Me.chkFS25.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS25.Location = New System.Drawing.Point(51, 58)
        Me.chkFS25.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS25.Name = "chkFS25"
        Me.chkFS25.Size = New System.Drawing.Size(37, 20)
        Me.chkFS25.TabIndex = 6
        Me.chkFS25.Values.Text = "25"
        '
        'chkFS10
        '
        Me.chkFS10.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS10.Location = New System.Drawing.Point(10, 58)
        Me.chkFS10.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS10.Name = "chkFS10"
        Me.chkFS10.Size = New System.Drawing.Size(37, 20)
        Me.chkFS10.TabIndex = 5
        Me.chkFS10.Values.Text = "10"
        '
        'chkFS05
        '
        Me.chkFS05.ContextMenuStrip = Me.cmFixedScheduling
        Me.chkFS05.Location = New System.Drawing.Point(10, 34)
        Me.chkFS05.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFS05.Name = "chkFS05"
        Me.chkFS05.Size = New System.Drawing.Size(37, 20)
        Me.chkFS05.TabIndex = 4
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
        Me.chkFS00.TabIndex = 2
        Me.chkFS00.Values.Text = "00"
        '
        'navRunHours
        '
        Me.navRunHours.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navRunHours.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navRunHours.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navRunHours.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.navRunHours.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navRunHours.Header.HeaderVisibleSecondary = False
        Me.navRunHours.Location = New System.Drawing.Point(177, 108)
        Me.navRunHours.Name = "navRunHours"
        Me.navRunHours.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navRunHours.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navRunHours.SelectedIndex = 0
        Me.navRunHours.Size = New System.Drawing.Size(340, 107)
        Me.navRunHours.TabIndex = 28
        Me.navRunHours.Text = "KryptonNavigator1"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chk23)
        Me.KryptonPage2.Controls.Add(Me.chk22)
        Me.KryptonPage2.Controls.Add(Me.chk21)
        Me.KryptonPage2.Controls.Add(Me.chk20)
        Me.KryptonPage2.Controls.Add(Me.chk19)
        Me.KryptonPage2.Controls.Add(Me.chk18)
        Me.KryptonPage2.Controls.Add(Me.chk17)
        Me.KryptonPage2.Controls.Add(Me.chk16)
        Me.KryptonPage2.Controls.Add(Me.chk15)
        Me.KryptonPage2.Controls.Add(Me.chk14)
        Me.KryptonPage2.Controls.Add(Me.chk13)
        Me.KryptonPage2.Controls.Add(Me.chk12)
        Me.KryptonPage2.Controls.Add(Me.chk09)
        Me.KryptonPage2.Controls.Add(Me.chk10)
        Me.KryptonPage2.Controls.Add(Me.chk11)
        Me.KryptonPage2.Controls.Add(Me.chk06)
        Me.KryptonPage2.Controls.Add(Me.chk07)
        Me.KryptonPage2.Controls.Add(Me.chk08)
        Me.KryptonPage2.Controls.Add(Me.chk03)
        Me.KryptonPage2.Controls.Add(Me.chk04)
        Me.KryptonPage2.Controls.Add(Me.chk05)
        Me.KryptonPage2.Controls.Add(Me.chk02)
        Me.KryptonPage2.Controls.Add(Me.chk01)
        Me.KryptonPage2.Controls.Add(Me.chk00)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(336, 83)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Valid Run Hours"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "363AB6D553B047E9363AB6D553B047E9"
        '
        'chk23
        '
        Me.chk23.ContextMenuStrip = Me.cmRunHours
        Me.chk23.Location = New System.Drawing.Point(297, 58)
        Me.chk23.Margin = New System.Windows.Forms.Padding(2)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(37, 20)
        Me.chk23.TabIndex = 25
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
        Me.chk22.ContextMenuStrip = Me.cmRunHours
        Me.chk22.Location = New System.Drawing.Point(297, 34)
        Me.chk22.Margin = New System.Windows.Forms.Padding(2)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(37, 20)
        Me.chk22.TabIndex = 24
        Me.chk22.Values.Text = "22"
        '
        'chk21
        '
        Me.chk21.ContextMenuStrip = Me.cmRunHours
        Me.chk21.Location = New System.Drawing.Point(297, 10)
        Me.chk21.Margin = New System.Windows.Forms.Padding(2)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(37, 20)
        Me.chk21.TabIndex = 23
        Me.chk21.Values.Text = "21"
        '
        'chk20
        '
        Me.chk20.ContextMenuStrip = Me.cmRunHours
        Me.chk20.Location = New System.Drawing.Point(256, 58)
        Me.chk20.Margin = New System.Windows.Forms.Padding(2)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(37, 20)
        Me.chk20.TabIndex = 22
        Me.chk20.Values.Text = "20"
        '
        'chk19
        '
        Me.chk19.ContextMenuStrip = Me.cmRunHours
        Me.chk19.Location = New System.Drawing.Point(256, 34)
        Me.chk19.Margin = New System.Windows.Forms.Padding(2)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(37, 20)
        Me.chk19.TabIndex = 21
        Me.chk19.Values.Text = "19"
        '
        'chk18
        '
        Me.chk18.ContextMenuStrip = Me.cmRunHours
        Me.chk18.Location = New System.Drawing.Point(256, 10)
        Me.chk18.Margin = New System.Windows.Forms.Padding(2)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(37, 20)
        Me.chk18.TabIndex = 20
        Me.chk18.Values.Text = "18"
        '
        'chk17
        '
        Me.chk17.ContextMenuStrip = Me.cmRunHours
        Me.chk17.Location = New System.Drawing.Point(215, 58)
        Me.chk17.Margin = New System.Windows.Forms.Padding(2)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(37, 20)
        Me.chk17.TabIndex = 19
        Me.chk17.Values.Text = "17"
        '
        'chk16
        '
        Me.chk16.ContextMenuStrip = Me.cmRunHours
        Me.chk16.Location = New System.Drawing.Point(215, 34)
        Me.chk16.Margin = New System.Windows.Forms.Padding(2)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(37, 20)
        Me.chk16.TabIndex = 18
        Me.chk16.Values.Text = "16"
        '
        'chk15
        '
        Me.chk15.ContextMenuStrip = Me.cmRunHours
        Me.chk15.Location = New System.Drawing.Point(215, 10)
        Me.chk15.Margin = New System.Windows.Forms.Padding(2)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(37, 20)
        Me.chk15.TabIndex = 17
        Me.chk15.Values.Text = "15"
        '
        'chk14
        '
        Me.chk14.ContextMenuStrip = Me.cmRunHours
        Me.chk14.Location = New System.Drawing.Point(174, 58)
        Me.chk14.Margin = New System.Windows.Forms.Padding(2)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(37, 20)
        Me.chk14.TabIndex = 16
        Me.chk14.Values.Text = "14"
        '
        'chk13
        '
        Me.chk13.ContextMenuStrip = Me.cmRunHours
        Me.chk13.Location = New System.Drawing.Point(174, 34)
        Me.chk13.Margin = New System.Windows.Forms.Padding(2)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(37, 20)
        Me.chk13.TabIndex = 15
        Me.chk13.Values.Text = "13"
        '
        'chk12
        '
        Me.chk12.ContextMenuStrip = Me.cmRunHours
        Me.chk12.Location = New System.Drawing.Point(174, 10)
        Me.chk12.Margin = New System.Windows.Forms.Padding(2)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(37, 20)
        Me.chk12.TabIndex = 14
        Me.chk12.Values.Text = "12"
        '
        'chk09
        '
        Me.chk09.ContextMenuStrip = Me.cmRunHours
        Me.chk09.Location = New System.Drawing.Point(133, 10)
        Me.chk09.Margin = New System.Windows.Forms.Padding(2)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(37, 20)
        Me.chk09.TabIndex = 13
        Me.chk09.Values.Text = "09"
        '
        'chk10
        '
        Me.chk10.ContextMenuStrip = Me.cmRunHours
        Me.chk10.Location = New System.Drawing.Point(133, 34)
        Me.chk10.Margin = New System.Windows.Forms.Padding(2)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(37, 20)
        Me.chk10.TabIndex = 12
        Me.chk10.Values.Text = "10"
        '
        'chk11
        '
        Me.chk11.ContextMenuStrip = Me.cmRunHours
        Me.chk11.Location = New System.Drawing.Point(133, 58)
        Me.chk11.Margin = New System.Windows.Forms.Padding(2)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(37, 20)
        Me.chk11.TabIndex = 11
        Me.chk11.Values.Text = "11"
        '
        'chk06
        '
        Me.chk06.ContextMenuStrip = Me.cmRunHours
        Me.chk06.Location = New System.Drawing.Point(92, 10)
        Me.chk06.Margin = New System.Windows.Forms.Padding(2)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(37, 20)
        Me.chk06.TabIndex = 10
        Me.chk06.Values.Text = "06"
        '
        'chk07
        '
        Me.chk07.ContextMenuStrip = Me.cmRunHours
        Me.chk07.Location = New System.Drawing.Point(92, 34)
        Me.chk07.Margin = New System.Windows.Forms.Padding(2)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(37, 20)
        Me.chk07.TabIndex = 9
        Me.chk07.Values.Text = "07"
        '
        'chk08
        '
        Me.chk08.ContextMenuStrip = Me.cmRunHours
        Me.chk08.Location = New System.Drawing.Point(92, 58)
        Me.chk08.Margin = New System.Windows.Forms.Padding(2)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(37, 20)
        Me.chk08.TabIndex = 8
        Me.chk08.Values.Text = "08"
        '
        'chk03
        '
        Me.chk03.ContextMenuStrip = Me.cmRunHours
        Me.chk03.Location = New System.Drawing.Point(51, 10)
        Me.chk03.Margin = New System.Windows.Forms.Padding(2)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(37, 20)
        Me.chk03.TabIndex = 7
        Me.chk03.Values.Text = "03"
        '
        'chk04
        '
        Me.chk04.ContextMenuStrip = Me.cmRunHours
        Me.chk04.Location = New System.Drawing.Point(51, 34)
        Me.chk04.Margin = New System.Windows.Forms.Padding(2)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(37, 20)
        Me.chk04.TabIndex = 6
        Me.chk04.Values.Text = "04"
        '
        'chk05
        '
        Me.chk05.ContextMenuStrip = Me.cmRunHours
        Me.chk05.Location = New System.Drawing.Point(51, 58)
        Me.chk05.Margin = New System.Windows.Forms.Padding(2)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(37, 20)
        Me.chk05.TabIndex = 5
        Me.chk05.Values.Text = "05"
        '
        'chk02
        '
        Me.chk02.ContextMenuStrip = Me.cmRunHours
        Me.chk02.Location = New System.Drawing.Point(10, 58)
        Me.chk02.Margin = New System.Windows.Forms.Padding(2)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(37, 20)
        Me.chk02.TabIndex = 4
        Me.chk02.Values.Text = "02"
        '
        'chk01
        '
        Me.chk01.ContextMenuStrip = Me.cmRunHours
        Me.chk01.Location = New System.Drawing.Point(10, 34)
        Me.chk01.Margin = New System.Windows.Forms.Padding(2)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(37, 20)
        Me.chk01.TabIndex = 3
        Me.chk01.Values.Text = "01"
        '
        'chk00
        '
        Me.chk00.ContextMenuStrip = Me.cmRunHours
        Me.chk00.Location = New System.Drawing.Point(10, 10)
        Me.chk00.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chk00.Name = "chk00"
        Me.chk00.Size = New System.Drawing.Size(37, 20)
        Me.chk00.TabIndex = 1
        Me.chk00.Values.Text = "00"
        '
        'txtAutoStop
        '
        Me.txtAutoStop.Location = New System.Drawing.Point(123, 60)
        Me.txtAutoStop.Name = "txtAutoStop"
        Me.txtAutoStop.Size = New System.Drawing.Size(36, 20)
        Me.txtAutoStop.TabIndex = 39
        Me.txtAutoStop.Text = "0"
        Me.txtAutoStop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'navRunDays
        '
        Me.navRunDays.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navRunDays.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navRunDays.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navRunDays.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.navRunDays.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navRunDays.Header.HeaderVisibleSecondary = False
        Me.navRunDays.Location = New System.Drawing.Point(10, 108)
        Me.navRunDays.Name = "navRunDays"
        Me.navRunDays.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navRunDays.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navRunDays.SelectedIndex = 0
        Me.navRunDays.Size = New System.Drawing.Size(161, 107)
        Me.navRunDays.TabIndex = 27
        Me.navRunDays.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkSunday)
        Me.KryptonPage1.Controls.Add(Me.chkThursday)
        Me.KryptonPage1.Controls.Add(Me.chkFriday)
        Me.KryptonPage1.Controls.Add(Me.chkSaturday)
        Me.KryptonPage1.Controls.Add(Me.chkTuesday)
        Me.KryptonPage1.Controls.Add(Me.chkWednesday)
        Me.KryptonPage1.Controls.Add(Me.chkMonday)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(157, 83)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Valid Run Days"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "BB5377EC120B419CBB5377EC120B419C"
        '
        'chkSunday
        '
        Me.chkSunday.ContextMenuStrip = Me.cmRunDays
        Me.chkSunday.Location = New System.Drawing.Point(111, 10)
        Me.chkSunday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(44, 20)
        Me.chkSunday.TabIndex = 6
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
        Me.chkThursday.ContextMenuStrip = Me.cmRunDays
        Me.chkThursday.Location = New System.Drawing.Point(63, 10)
        Me.chkThursday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(44, 20)
        Me.chkThursday.TabIndex = 5
        Me.chkThursday.Values.Text = "Thu"
        '
        'chkFriday
        '
        Me.chkFriday.ContextMenuStrip = Me.cmRunDays
        Me.chkFriday.Location = New System.Drawing.Point(63, 34)
        Me.chkFriday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(37, 20)
        Me.chkFriday.TabIndex = 4
        Me.chkFriday.Values.Text = "Fri"
        '
        'chkSaturday
        '
        Me.chkSaturday.ContextMenuStrip = Me.cmRunDays
        Me.chkSaturday.Location = New System.Drawing.Point(63, 58)
        Me.chkSaturday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(41, 20)
        Me.chkSaturday.TabIndex = 3
        Me.chkSaturday.Values.Text = "Sat"
        '
        'chkTuesday
        '
        Me.chkTuesday.ContextMenuStrip = Me.cmRunDays
        Me.chkTuesday.Location = New System.Drawing.Point(10, 34)
        Me.chkTuesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(43, 20)
        Me.chkTuesday.TabIndex = 2
        Me.chkTuesday.Values.Text = "Tue"
        '
        'chkWednesday
        '
        Me.chkWednesday.ContextMenuStrip = Me.cmRunDays
        Me.chkWednesday.Location = New System.Drawing.Point(10, 58)
        Me.chkWednesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(49, 20)
        Me.chkWednesday.TabIndex = 1
        Me.chkWednesday.Values.Text = "Wed"
        '
        'chkMonday
        '
        Me.chkMonday.ContextMenuStrip = Me.cmRunDays
        Me.chkMonday.Location = New System.Drawing.Point(10, 10)
        Me.chkMonday.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(49, 20)
        Me.chkMonday.TabIndex = 0
        Me.chkMonday.Values.Text = "Mon"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(11, 60)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(111, 20)
        Me.KryptonLabel21.TabIndex = 38
        Me.KryptonLabel21.Values.Text = "AutoDisable after :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(42, 9)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel1.TabIndex = 18
        Me.KryptonLabel1.Values.Text = "Description :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(35, 35)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel2.TabIndex = 21
        Me.KryptonLabel2.Values.Text = "Scan Interval :"
        '
        'chkAutoLog
        '
        Me.chkAutoLog.Location = New System.Drawing.Point(313, 35)
        Me.chkAutoLog.Margin = New System.Windows.Forms.Padding(10, 2, 2, 2)
        Me.chkAutoLog.Name = "chkAutoLog"
        Me.chkAutoLog.Size = New System.Drawing.Size(193, 20)
        Me.chkAutoLog.TabIndex = 32
        Me.chkAutoLog.Values.Text = "Force logging for this workflow"
        '
        'lblInterval
        '
        Me.lblInterval.Location = New System.Drawing.Point(257, 35)
        Me.lblInterval.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(31, 20)
        Me.lblInterval.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblInterval.TabIndex = 31
        Me.lblInterval.Values.Text = "sec."
        '
        'navFormTrigger
        '
        Me.navFormTrigger.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFormTrigger.Controls.Add(Me.navMain)
        Me.navFormTrigger.Flags = 65535
        Me.navFormTrigger.ImageSmall = CType(resources.GetObject("navFormTrigger.ImageSmall"), System.Drawing.Image)
        Me.navFormTrigger.LastVisibleSet = True
        Me.navFormTrigger.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFormTrigger.Name = "navFormTrigger"
        Me.navFormTrigger.Size = New System.Drawing.Size(706, 219)
        Me.navFormTrigger.Text = "Trigger Properties"
        Me.navFormTrigger.ToolTipTitle = "Page ToolTip"
        Me.navFormTrigger.UniqueName = "11D1F37B50E243D911D1F37B50E243D9"
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.navMain.Header.HeaderStyleBar = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.navMain.Location = New System.Drawing.Point(0, 0)
        Me.navMain.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navMainScheduled, Me.navMainHotfolder})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(706, 219)
        Me.navMain.TabIndex = 8
        Me.navMain.Text = "KryptonNavigator1"
        '
        'navMainScheduled
        '
        Me.navMainScheduled.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navMainScheduled.Controls.Add(Me.KryptonLabel3)
        Me.navMainScheduled.Flags = 65535
        Me.navMainScheduled.ImageSmall = CType(resources.GetObject("navMainScheduled.ImageSmall"), System.Drawing.Image)
        Me.navMainScheduled.LastVisibleSet = True
        Me.navMainScheduled.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navMainScheduled.Name = "navMainScheduled"
        Me.navMainScheduled.Size = New System.Drawing.Size(702, 185)
        Me.navMainScheduled.Text = "Scheduled"
        Me.navMainScheduled.ToolTipTitle = "Page ToolTip"
        Me.navMainScheduled.UniqueName = "FF1A4AD48C0F46CFFF1A4AD48C0F46CF"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.AutoSize = False
        Me.KryptonLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(702, 185)
        Me.KryptonLabel3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel3.TabIndex = 0
        Me.KryptonLabel3.Values.Text = "No Extra Configuration Options"
        '
        'navMainHotfolder
        '
        Me.navMainHotfolder.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navMainHotfolder.Controls.Add(Me.cmdREReject)
        Me.navMainHotfolder.Controls.Add(Me.cmdREfilter)
        Me.navMainHotfolder.Controls.Add(Me.KryptonNavigator6)
        Me.navMainHotfolder.Controls.Add(Me.grReject)
        Me.navMainHotfolder.Controls.Add(Me.txtRejectFilter)
        Me.navMainHotfolder.Controls.Add(Me.picFilterReject)
        Me.navMainHotfolder.Controls.Add(Me.KryptonLabel8)
        Me.navMainHotfolder.Controls.Add(Me.txtFilter)
        Me.navMainHotfolder.Controls.Add(Me.picFilter)
        Me.navMainHotfolder.Controls.Add(Me.KryptonLabel7)
        Me.navMainHotfolder.Controls.Add(Me.grArchive)
        Me.navMainHotfolder.Controls.Add(Me.KryptonLabel6)
        Me.navMainHotfolder.Controls.Add(Me.chkAllowLockedFiles)
        Me.navMainHotfolder.Controls.Add(Me.KryptonGroup2)
        Me.navMainHotfolder.Controls.Add(Me.chkUseArchiveBit)
        Me.navMainHotfolder.Controls.Add(Me.chkSingleFileHandling)
        Me.navMainHotfolder.Controls.Add(Me.chkDirTrigger)
        Me.navMainHotfolder.Controls.Add(Me.chkIncludeHidden)
        Me.navMainHotfolder.Controls.Add(Me.chkIncludeSubdir)
        Me.navMainHotfolder.Controls.Add(Me.cmdHotfolderRemove)
        Me.navMainHotfolder.Controls.Add(Me.cmdHotfolderAdd)
        Me.navMainHotfolder.Controls.Add(Me.kbBrowseLogdir)
        Me.navMainHotfolder.Controls.Add(Me.txtStabletimer)
        Me.navMainHotfolder.Controls.Add(Me.picPopupStabletimer)
        Me.navMainHotfolder.Controls.Add(Me.KryptonLabel5)
        Me.navMainHotfolder.Controls.Add(Me.picPopupHotfolder)
        Me.navMainHotfolder.Controls.Add(Me.cmbHotfolder)
        Me.navMainHotfolder.Controls.Add(Me.KryptonLabel4)
        Me.navMainHotfolder.Flags = 65535
        Me.navMainHotfolder.ImageSmall = CType(resources.GetObject("navMainHotfolder.ImageSmall"), System.Drawing.Image)
        Me.navMainHotfolder.LastVisibleSet = True
        Me.navMainHotfolder.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navMainHotfolder.Name = "navMainHotfolder"
        Me.navMainHotfolder.Size = New System.Drawing.Size(702, 185)
        Me.navMainHotfolder.Text = "Hotfolder"
        Me.navMainHotfolder.ToolTipTitle = "Page ToolTip"
        Me.navMainHotfolder.UniqueName = "0F86B0412D7E400F0F86B0412D7E400F"
        '
        'cmdREReject
        '
        Me.cmdREReject.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LinkLabel
        Me.cmdREReject.Location = New System.Drawing.Point(474, 158)
        Me.cmdREReject.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdREReject.Name = "cmdREReject"
        Me.cmdREReject.Size = New System.Drawing.Size(23, 22)
        Me.cmdREReject.TabIndex = 55
        Me.cmdREReject.Values.Image = CType(resources.GetObject("cmdREReject.Values.Image"), System.Drawing.Image)
        Me.cmdREReject.Values.Text = ""
        '
        'cmdREfilter
        '
        Me.cmdREfilter.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LinkLabel
        Me.cmdREfilter.Location = New System.Drawing.Point(474, 107)
        Me.cmdREfilter.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdREfilter.Name = "cmdREfilter"
        Me.cmdREfilter.Size = New System.Drawing.Size(23, 22)
        Me.cmdREfilter.TabIndex = 54
        Me.cmdREfilter.Values.Image = CType(resources.GetObject("cmdREfilter.Values.Image"), System.Drawing.Image)
        Me.cmdREfilter.Values.Text = ""
        '
        'KryptonNavigator6
        '
        Me.KryptonNavigator6.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator6.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator6.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator6.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.KryptonNavigator6.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator6.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator6.Location = New System.Drawing.Point(8, 79)
        Me.KryptonNavigator6.Name = "KryptonNavigator6"
        Me.KryptonNavigator6.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator6.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage11})
        Me.KryptonNavigator6.SelectedIndex = 0
        Me.KryptonNavigator6.Size = New System.Drawing.Size(209, 101)
        Me.KryptonNavigator6.TabIndex = 49
        Me.KryptonNavigator6.Text = "KryptonNavigator6"
        '
        'KryptonPage11
        '
        Me.KryptonPage11.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage11.Controls.Add(Me.optSortBiggestFirst)
        Me.KryptonPage11.Controls.Add(Me.optSortZA)
        Me.KryptonPage11.Controls.Add(Me.optSortAZ)
        Me.KryptonPage11.Controls.Add(Me.optSortSmallesFirst)
        Me.KryptonPage11.Controls.Add(Me.optSortNewestFirst)
        Me.KryptonPage11.Controls.Add(Me.optSortOldestFirst)
        Me.KryptonPage11.Flags = 65535
        Me.KryptonPage11.LastVisibleSet = True
        Me.KryptonPage11.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage11.Name = "KryptonPage11"
        Me.KryptonPage11.Size = New System.Drawing.Size(205, 77)
        Me.KryptonPage11.Text = "KryptonPage11"
        Me.KryptonPage11.TextTitle = "File Sort Order"
        Me.KryptonPage11.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage11.UniqueName = "BB2666AC63D9441CBB2666AC63D9441C"
        '
        'optSortBiggestFirst
        '
        Me.optSortBiggestFirst.Location = New System.Drawing.Point(110, 30)
        Me.optSortBiggestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortBiggestFirst.Name = "optSortBiggestFirst"
        Me.optSortBiggestFirst.Size = New System.Drawing.Size(89, 20)
        Me.optSortBiggestFirst.TabIndex = 12
        Me.optSortBiggestFirst.Values.Text = "Biggest First"
        '
        'optSortZA
        '
        Me.optSortZA.Location = New System.Drawing.Point(110, 53)
        Me.optSortZA.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortZA.Name = "optSortZA"
        Me.optSortZA.Size = New System.Drawing.Size(95, 20)
        Me.optSortZA.TabIndex = 11
        Me.optSortZA.Values.Text = "Filename Z-A"
        '
        'optSortAZ
        '
        Me.optSortAZ.Location = New System.Drawing.Point(7, 53)
        Me.optSortAZ.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortAZ.Name = "optSortAZ"
        Me.optSortAZ.Size = New System.Drawing.Size(95, 20)
        Me.optSortAZ.TabIndex = 10
        Me.optSortAZ.Values.Text = "Filename A-Z"
        '
        'optSortSmallesFirst
        '
        Me.optSortSmallesFirst.Location = New System.Drawing.Point(7, 30)
        Me.optSortSmallesFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortSmallesFirst.Name = "optSortSmallesFirst"
        Me.optSortSmallesFirst.Size = New System.Drawing.Size(94, 20)
        Me.optSortSmallesFirst.TabIndex = 9
        Me.optSortSmallesFirst.Values.Text = "Smallest First"
        '
        'optSortNewestFirst
        '
        Me.optSortNewestFirst.Location = New System.Drawing.Point(110, 7)
        Me.optSortNewestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortNewestFirst.Name = "optSortNewestFirst"
        Me.optSortNewestFirst.Size = New System.Drawing.Size(89, 20)
        Me.optSortNewestFirst.TabIndex = 8
        Me.optSortNewestFirst.Values.Text = "Newest First"
        '
        'optSortOldestFirst
        '
        Me.optSortOldestFirst.Checked = True
        Me.optSortOldestFirst.Location = New System.Drawing.Point(7, 7)
        Me.optSortOldestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optSortOldestFirst.Name = "optSortOldestFirst"
        Me.optSortOldestFirst.Size = New System.Drawing.Size(84, 20)
        Me.optSortOldestFirst.TabIndex = 7
        Me.optSortOldestFirst.Values.Text = "Oldest First"
        '
        'grReject
        '
        Me.grReject.BackColor = System.Drawing.Color.Transparent
        Me.grReject.Controls.Add(Me.cmdBrowseRejectDir)
        Me.grReject.Controls.Add(Me.txtRejectDir)
        Me.grReject.Controls.Add(Me.picRejectMove)
        Me.grReject.Controls.Add(Me.KryptonLabel22)
        Me.grReject.Controls.Add(Me.optRejectMove)
        Me.grReject.Controls.Add(Me.optRejectDelete)
        Me.grReject.Controls.Add(Me.optRejectSkip)
        Me.grReject.Enabled = False
        Me.grReject.Location = New System.Drawing.Point(497, 122)
        Me.grReject.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.grReject.Name = "grReject"
        Me.grReject.Size = New System.Drawing.Size(200, 58)
        Me.grReject.TabIndex = 48
        Me.grReject.TabStop = False
        '
        'cmdBrowseRejectDir
        '
        Me.cmdBrowseRejectDir.AutoSize = True
        Me.cmdBrowseRejectDir.Location = New System.Drawing.Point(169, 26)
        Me.cmdBrowseRejectDir.Name = "cmdBrowseRejectDir"
        Me.cmdBrowseRejectDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseRejectDir.TabIndex = 24
        Me.cmdBrowseRejectDir.Values.Image = CType(resources.GetObject("cmdBrowseRejectDir.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseRejectDir.Values.Text = ""
        '
        'txtRejectDir
        '
        Me.txtRejectDir.Location = New System.Drawing.Point(63, 31)
        Me.txtRejectDir.Name = "txtRejectDir"
        Me.txtRejectDir.Size = New System.Drawing.Size(100, 20)
        Me.txtRejectDir.TabIndex = 13
        '
        'picRejectMove
        '
        Me.picRejectMove.BackColor = System.Drawing.Color.Transparent
        Me.picRejectMove.Image = CType(resources.GetObject("picRejectMove.Image"), System.Drawing.Image)
        Me.picRejectMove.Location = New System.Drawing.Point(41, 34)
        Me.picRejectMove.Name = "picRejectMove"
        Me.picRejectMove.Size = New System.Drawing.Size(16, 16)
        Me.picRejectMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRejectMove.TabIndex = 12
        Me.picRejectMove.TabStop = False
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(8, 31)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(33, 20)
        Me.KryptonLabel22.TabIndex = 11
        Me.KryptonLabel22.Values.Text = "Dir :"
        '
        'optRejectMove
        '
        Me.optRejectMove.Location = New System.Drawing.Point(127, 8)
        Me.optRejectMove.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optRejectMove.Name = "optRejectMove"
        Me.optRejectMove.Size = New System.Drawing.Size(53, 20)
        Me.optRejectMove.TabIndex = 3
        Me.optRejectMove.Values.Text = "Move"
        '
        'optRejectDelete
        '
        Me.optRejectDelete.Location = New System.Drawing.Point(61, 8)
        Me.optRejectDelete.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optRejectDelete.Name = "optRejectDelete"
        Me.optRejectDelete.Size = New System.Drawing.Size(58, 20)
        Me.optRejectDelete.TabIndex = 2
        Me.optRejectDelete.Values.Text = "Delete"
        '
        'optRejectSkip
        '
        Me.optRejectSkip.Checked = True
        Me.optRejectSkip.Location = New System.Drawing.Point(8, 8)
        Me.optRejectSkip.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optRejectSkip.Name = "optRejectSkip"
        Me.optRejectSkip.Size = New System.Drawing.Size(45, 20)
        Me.optRejectSkip.TabIndex = 1
        Me.optRejectSkip.Values.Text = "Skip"
        '
        'txtRejectFilter
        '
        Me.txtRejectFilter.Location = New System.Drawing.Point(249, 160)
        Me.txtRejectFilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtRejectFilter.Name = "txtRejectFilter"
        Me.txtRejectFilter.Size = New System.Drawing.Size(224, 18)
        Me.txtRejectFilter.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRejectFilter.TabIndex = 47
        '
        'picFilterReject
        '
        Me.picFilterReject.BackColor = System.Drawing.Color.Transparent
        Me.picFilterReject.Image = CType(resources.GetObject("picFilterReject.Image"), System.Drawing.Image)
        Me.picFilterReject.Location = New System.Drawing.Point(227, 161)
        Me.picFilterReject.Name = "picFilterReject"
        Me.picFilterReject.Size = New System.Drawing.Size(16, 16)
        Me.picFilterReject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilterReject.TabIndex = 46
        Me.picFilterReject.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(245, 139)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(0, 10, 3, 0)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(192, 20)
        Me.KryptonLabel8.TabIndex = 45
        Me.KryptonLabel8.Values.Text = "Reject Filter (regular-expression) :"
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(249, 109)
        Me.txtFilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(224, 18)
        Me.txtFilter.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilter.TabIndex = 44
        '
        'picFilter
        '
        Me.picFilter.BackColor = System.Drawing.Color.Transparent
        Me.picFilter.Image = CType(resources.GetObject("picFilter.Image"), System.Drawing.Image)
        Me.picFilter.Location = New System.Drawing.Point(227, 110)
        Me.picFilter.Name = "picFilter"
        Me.picFilter.Size = New System.Drawing.Size(16, 16)
        Me.picFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilter.TabIndex = 43
        Me.picFilter.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(245, 88)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(0, 10, 3, 0)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(156, 20)
        Me.KryptonLabel7.TabIndex = 42
        Me.KryptonLabel7.Values.Text = "Filter (regular-expression) :"
        '
        'grArchive
        '
        Me.grArchive.BackColor = System.Drawing.Color.Transparent
        Me.grArchive.Controls.Add(Me.optArchiveOff)
        Me.grArchive.Controls.Add(Me.optArchiveOn)
        Me.grArchive.Enabled = False
        Me.grArchive.Location = New System.Drawing.Point(647, 44)
        Me.grArchive.Name = "grArchive"
        Me.grArchive.Size = New System.Drawing.Size(50, 51)
        Me.grArchive.TabIndex = 38
        Me.grArchive.TabStop = False
        '
        'optArchiveOff
        '
        Me.optArchiveOff.Location = New System.Drawing.Point(7, 28)
        Me.optArchiveOff.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.optArchiveOff.Name = "optArchiveOff"
        Me.optArchiveOff.Size = New System.Drawing.Size(40, 20)
        Me.optArchiveOff.TabIndex = 1
        Me.optArchiveOff.Values.Text = "Off"
        '
        'optArchiveOn
        '
        Me.optArchiveOn.Checked = True
        Me.optArchiveOn.Location = New System.Drawing.Point(7, 9)
        Me.optArchiveOn.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
        Me.optArchiveOn.Name = "optArchiveOn"
        Me.optArchiveOn.Size = New System.Drawing.Size(39, 20)
        Me.optArchiveOn.TabIndex = 0
        Me.optArchiveOn.Values.Text = "On"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(182, 36)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel6.TabIndex = 37
        Me.KryptonLabel6.Values.Text = "sec."
        '
        'chkAllowLockedFiles
        '
        Me.chkAllowLockedFiles.Location = New System.Drawing.Point(373, 36)
        Me.chkAllowLockedFiles.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.chkAllowLockedFiles.Name = "chkAllowLockedFiles"
        Me.chkAllowLockedFiles.Size = New System.Drawing.Size(123, 20)
        Me.chkAllowLockedFiles.TabIndex = 36
        Me.chkAllowLockedFiles.Values.Text = "Allow Locked Files"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupBackSeparator
        Me.KryptonGroup2.Location = New System.Drawing.Point(620, 70)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.Size = New System.Drawing.Size(56, 2)
        Me.KryptonGroup2.TabIndex = 35
        '
        'chkUseArchiveBit
        '
        Me.chkUseArchiveBit.Location = New System.Drawing.Point(510, 60)
        Me.chkUseArchiveBit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.chkUseArchiveBit.Name = "chkUseArchiveBit"
        Me.chkUseArchiveBit.Size = New System.Drawing.Size(107, 20)
        Me.chkUseArchiveBit.TabIndex = 31
        Me.chkUseArchiveBit.Values.Text = "Use Archive-bit"
        '
        'chkSingleFileHandling
        '
        Me.chkSingleFileHandling.Location = New System.Drawing.Point(373, 60)
        Me.chkSingleFileHandling.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.chkSingleFileHandling.Name = "chkSingleFileHandling"
        Me.chkSingleFileHandling.Size = New System.Drawing.Size(132, 20)
        Me.chkSingleFileHandling.TabIndex = 30
        Me.chkSingleFileHandling.Values.Text = "Single File Handling"
        '
        'chkDirTrigger
        '
        Me.chkDirTrigger.Location = New System.Drawing.Point(510, 36)
        Me.chkDirTrigger.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.chkDirTrigger.Name = "chkDirTrigger"
        Me.chkDirTrigger.Size = New System.Drawing.Size(116, 20)
        Me.chkDirTrigger.TabIndex = 29
        Me.chkDirTrigger.Values.Text = "Directory Trigger"
        '
        'chkIncludeHidden
        '
        Me.chkIncludeHidden.Location = New System.Drawing.Point(225, 60)
        Me.chkIncludeHidden.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.chkIncludeHidden.Name = "chkIncludeHidden"
        Me.chkIncludeHidden.Size = New System.Drawing.Size(134, 20)
        Me.chkIncludeHidden.TabIndex = 28
        Me.chkIncludeHidden.Values.Text = "Include Hidden Files"
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(225, 36)
        Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 27
        Me.chkIncludeSubdir.Values.Text = "Include Subdirectories"
        '
        'cmdHotfolderRemove
        '
        Me.cmdHotfolderRemove.AutoSize = True
        Me.cmdHotfolderRemove.Location = New System.Drawing.Point(641, 6)
        Me.cmdHotfolderRemove.Name = "cmdHotfolderRemove"
        Me.cmdHotfolderRemove.Size = New System.Drawing.Size(25, 24)
        Me.cmdHotfolderRemove.TabIndex = 26
        Me.cmdHotfolderRemove.Values.Text = "-"
        '
        'cmdHotfolderAdd
        '
        Me.cmdHotfolderAdd.AutoSize = True
        Me.cmdHotfolderAdd.Location = New System.Drawing.Point(610, 6)
        Me.cmdHotfolderAdd.Name = "cmdHotfolderAdd"
        Me.cmdHotfolderAdd.Size = New System.Drawing.Size(25, 24)
        Me.cmdHotfolderAdd.TabIndex = 25
        Me.cmdHotfolderAdd.Values.Text = "+"
        '
        'kbBrowseLogdir
        '
        Me.kbBrowseLogdir.AutoSize = True
        Me.kbBrowseLogdir.Location = New System.Drawing.Point(672, 6)
        Me.kbBrowseLogdir.Name = "kbBrowseLogdir"
        Me.kbBrowseLogdir.Size = New System.Drawing.Size(25, 24)
        Me.kbBrowseLogdir.TabIndex = 23
        Me.kbBrowseLogdir.Values.Image = CType(resources.GetObject("kbBrowseLogdir.Values.Image"), System.Drawing.Image)
        Me.kbBrowseLogdir.Values.Text = ""
        '
        'txtStabletimer
        '
        Me.txtStabletimer.Location = New System.Drawing.Point(103, 36)
        Me.txtStabletimer.Name = "txtStabletimer"
        Me.txtStabletimer.Size = New System.Drawing.Size(79, 20)
        Me.txtStabletimer.TabIndex = 10
        Me.txtStabletimer.Text = "20"
        Me.txtStabletimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picPopupStabletimer
        '
        Me.picPopupStabletimer.BackColor = System.Drawing.Color.Transparent
        Me.picPopupStabletimer.Image = CType(resources.GetObject("picPopupStabletimer.Image"), System.Drawing.Image)
        Me.picPopupStabletimer.Location = New System.Drawing.Point(81, 39)
        Me.picPopupStabletimer.Name = "picPopupStabletimer"
        Me.picPopupStabletimer.Size = New System.Drawing.Size(16, 16)
        Me.picPopupStabletimer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPopupStabletimer.TabIndex = 9
        Me.picPopupStabletimer.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(5, 36)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel5.TabIndex = 8
        Me.KryptonLabel5.Values.Text = "Stabletimer :"
        '
        'picPopupHotfolder
        '
        Me.picPopupHotfolder.BackColor = System.Drawing.Color.Transparent
        Me.picPopupHotfolder.Image = CType(resources.GetObject("picPopupHotfolder.Image"), System.Drawing.Image)
        Me.picPopupHotfolder.Location = New System.Drawing.Point(81, 13)
        Me.picPopupHotfolder.Name = "picPopupHotfolder"
        Me.picPopupHotfolder.Size = New System.Drawing.Size(16, 16)
        Me.picPopupHotfolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPopupHotfolder.TabIndex = 7
        Me.picPopupHotfolder.TabStop = False
        '
        'cmbHotfolder
        '
        Me.cmbHotfolder.DropDownWidth = 352
        Me.cmbHotfolder.Location = New System.Drawing.Point(103, 9)
        Me.cmbHotfolder.Name = "cmbHotfolder"
        Me.cmbHotfolder.Size = New System.Drawing.Size(501, 21)
        Me.cmbHotfolder.TabIndex = 1
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(15, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Values.Text = "Hotfolder :"
        '
        'chkShared
        '
        Me.chkShared.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.chkShared.Location = New System.Drawing.Point(258, 12)
        Me.chkShared.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkShared.Name = "chkShared"
        Me.chkShared.Size = New System.Drawing.Size(66, 26)
        Me.chkShared.TabIndex = 20
        Me.chkShared.Values.Text = "Shared"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(568, 301)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(150, 34)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(7, 301)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(555, 34)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Values.Text = "&Ok"
        '
        'panelExternal
        '
        Me.panelExternal.Controls.Add(Me.lblUnregged)
        Me.panelExternal.Controls.Add(Me.lblTriggerInfo)
        Me.panelExternal.Controls.Add(Me.lblTriggerVersion)
        Me.panelExternal.Controls.Add(Me.lblTriggerAuthor)
        Me.panelExternal.Controls.Add(Me.KryptonLabel12)
        Me.panelExternal.Controls.Add(Me.KryptonLabel11)
        Me.panelExternal.Controls.Add(Me.KryptonLabel10)
        Me.panelExternal.Controls.Add(Me.KryptonLabel9)
        Me.panelExternal.Controls.Add(Me.KryptonNavigator2)
        Me.panelExternal.Controls.Add(Me.cmdSetupTrigger)
        Me.panelExternal.Location = New System.Drawing.Point(12, 107)
        Me.panelExternal.Name = "panelExternal"
        Me.panelExternal.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelExternal.Size = New System.Drawing.Size(702, 184)
        Me.panelExternal.TabIndex = 49
        Me.panelExternal.Visible = False
        '
        'lblUnregged
        '
        Me.lblUnregged.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblUnregged.Location = New System.Drawing.Point(33, 91)
        Me.lblUnregged.Name = "lblUnregged"
        Me.lblUnregged.Size = New System.Drawing.Size(139, 26)
        Me.lblUnregged.StateCommon.ShortText.Color1 = System.Drawing.Color.Maroon
        Me.lblUnregged.TabIndex = 58
        Me.lblUnregged.Values.Text = "(unregistered trigger)"
        '
        'lblTriggerInfo
        '
        Me.lblTriggerInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTriggerInfo.Location = New System.Drawing.Point(88, 30)
        Me.lblTriggerInfo.Name = "lblTriggerInfo"
        Me.lblTriggerInfo.Size = New System.Drawing.Size(30, 22)
        Me.lblTriggerInfo.TabIndex = 57
        Me.lblTriggerInfo.Values.Text = "info"
        '
        'lblTriggerVersion
        '
        Me.lblTriggerVersion.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTriggerVersion.Location = New System.Drawing.Point(88, 72)
        Me.lblTriggerVersion.Name = "lblTriggerVersion"
        Me.lblTriggerVersion.Size = New System.Drawing.Size(48, 22)
        Me.lblTriggerVersion.TabIndex = 56
        Me.lblTriggerVersion.Values.Text = "version"
        '
        'lblTriggerAuthor
        '
        Me.lblTriggerAuthor.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblTriggerAuthor.Location = New System.Drawing.Point(88, 51)
        Me.lblTriggerAuthor.Name = "lblTriggerAuthor"
        Me.lblTriggerAuthor.Size = New System.Drawing.Size(45, 22)
        Me.lblTriggerAuthor.TabIndex = 55
        Me.lblTriggerAuthor.Values.Text = "author"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel12.Location = New System.Drawing.Point(35, 72)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(55, 22)
        Me.KryptonLabel12.TabIndex = 54
        Me.KryptonLabel12.Values.Text = "Version :"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel11.Location = New System.Drawing.Point(14, 30)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(77, 22)
        Me.KryptonLabel11.TabIndex = 53
        Me.KryptonLabel11.Values.Text = "Description :"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel10.Location = New System.Drawing.Point(37, 51)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(52, 22)
        Me.KryptonLabel10.TabIndex = 52
        Me.KryptonLabel10.Values.Text = "Author :"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel9.Location = New System.Drawing.Point(10, 6)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(128, 26)
        Me.KryptonLabel9.TabIndex = 51
        Me.KryptonLabel9.Values.Text = "Trigger Information"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupCustom2
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(339, 6)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3, Me.KryptonPage4})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(356, 172)
        Me.KryptonNavigator2.TabIndex = 50
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.PropertyGridTrigger)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(352, 148)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.TextTitle = "Trigger Properties"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "487F522BC5214DB1487F522BC5214DB1"
        '
        'PropertyGridTrigger
        '
        Me.PropertyGridTrigger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGridTrigger.HelpVisible = False
        Me.PropertyGridTrigger.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridTrigger.Name = "PropertyGridTrigger"
        Me.PropertyGridTrigger.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGridTrigger.Size = New System.Drawing.Size(352, 148)
        Me.PropertyGridTrigger.TabIndex = 49
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Flags = 65535
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage4.Text = "KryptonPage4"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "65456AE76BBE4D3C65456AE76BBE4D3C"
        '
        'cmdSetupTrigger
        '
        Me.cmdSetupTrigger.Location = New System.Drawing.Point(10, 119)
        Me.cmdSetupTrigger.Margin = New System.Windows.Forms.Padding(10, 3, 3, 5)
        Me.cmdSetupTrigger.Name = "cmdSetupTrigger"
        Me.cmdSetupTrigger.Size = New System.Drawing.Size(248, 59)
        Me.cmdSetupTrigger.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdSetupTrigger.StateCommon.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.cmdSetupTrigger.TabIndex = 48
        Me.cmdSetupTrigger.Values.Image = CType(resources.GetObject("cmdSetupTrigger.Values.Image"), System.Drawing.Image)
        Me.cmdSetupTrigger.Values.Text = "Trigger Properties"
        '
        'cmStabletimer
        '
        Me.cmStabletimer.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmStabletimer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStabletimerDefault, Me.ToolStripSeparator3, Me.mnuStabletimerDisable})
        Me.cmStabletimer.Name = "cmStabletimer"
        Me.cmStabletimer.Size = New System.Drawing.Size(212, 54)
        '
        'mnuStabletimerDefault
        '
        Me.mnuStabletimerDefault.Name = "mnuStabletimerDefault"
        Me.mnuStabletimerDefault.Size = New System.Drawing.Size(211, 22)
        Me.mnuStabletimerDefault.Text = "Default"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(208, 6)
        '
        'mnuStabletimerDisable
        '
        Me.mnuStabletimerDisable.Name = "mnuStabletimerDisable"
        Me.mnuStabletimerDisable.Size = New System.Drawing.Size(211, 22)
        Me.mnuStabletimerDisable.Text = "Disable Timestamp Check"
        '
        'frmProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 342)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Workflow Properties"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.navForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navForm.ResumeLayout(False)
        CType(Me.navFormCommon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFormCommon.ResumeLayout(False)
        CType(Me.navCommon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCommon.ResumeLayout(False)
        CType(Me.KryptonPage12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage12.ResumeLayout(False)
        Me.KryptonPage12.PerformLayout()
        CType(Me.cmbInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.navFixedScheduling, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFixedScheduling.ResumeLayout(False)
        Me.navFixedScheduling.PerformLayout()
        Me.cmFixedScheduling.ResumeLayout(False)
        CType(Me.navRunHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRunHours.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        Me.cmRunHours.ResumeLayout(False)
        CType(Me.navRunDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRunDays.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        Me.cmRunDays.ResumeLayout(False)
        CType(Me.navFormTrigger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFormTrigger.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navMainScheduled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMainScheduled.ResumeLayout(False)
        CType(Me.navMainHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMainHotfolder.ResumeLayout(False)
        Me.navMainHotfolder.PerformLayout()
        CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator6.ResumeLayout(False)
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage11.ResumeLayout(False)
        Me.KryptonPage11.PerformLayout()
        Me.grReject.ResumeLayout(False)
        Me.grReject.PerformLayout()
        CType(Me.picRejectMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilterReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grArchive.ResumeLayout(False)
        Me.grArchive.PerformLayout()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelExternal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelExternal.ResumeLayout(False)
        Me.panelExternal.PerformLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmStabletimer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
