Imports System.IO
Imports System.IO.Path
Imports System.ServiceProcess
Imports System.Threading.Thread
Imports JalraTec.ExtensionMethods
Imports MindFusion.Diagramming
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Item = JalraTec.TreeViewExtension.Item
Imports JalraTec.KrypCore
Imports System.Reflection.MethodBase
Imports System.Reflection.MethodInfo
Imports System.ComponentModel
Imports JalraTec.ScriptHelper
Imports System.Runtime.InteropServices
Imports JalraTec.ScriptPropertiesGrid
Imports MindFusion.Common
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits Global.ComponentFactory.Krypton.Toolkit.KryptonForm
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim ControlFormatStyle1 As LidorSystems.IntegralUI.Style.ControlFormatStyle = New LidorSystems.IntegralUI.Style.ControlFormatStyle()
        Dim BorderCornerShape1 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape()
        Dim WatermarkImage1 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage()
        '
        'mnuViewCommandData
        '
        Me.mnuViewCommandData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewCommandData.Name = "mnuViewCommandData"
        Me.mnuViewCommandData.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuViewCommandData.Size = New System.Drawing.Size(209, 22)
        Me.mnuViewCommandData.Text = "Plugin Properties"
        '
        'mnuViewNavigator
        '
        Me.mnuViewNavigator.Checked = True
        Me.mnuViewNavigator.CheckOnClick = True
        Me.mnuViewNavigator.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewNavigator.Name = "mnuViewNavigator"
        Me.mnuViewNavigator.Size = New System.Drawing.Size(209, 22)
        Me.mnuViewNavigator.Text = "Diagram Navigator"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpWebUpdate, Me.mnuHelpHelp, Me.mnuHelpBuyOnline, Me.mnuHelpSep1, Me.mnuHelpLicenseManager, Me.ToolStripSeparator12, Me.mnuHelpAboutPlugins, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpWebUpdate
        '
        Me.mnuHelpWebUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpWebUpdateCheckNow, Me.mnuHelpWebUpdateAutocheck})
        Me.mnuHelpWebUpdate.Image = CType(resources.GetObject("mnuHelpWebUpdate.Image"), System.Drawing.Image)
        Me.mnuHelpWebUpdate.Name = "mnuHelpWebUpdate"
        Me.mnuHelpWebUpdate.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpWebUpdate.Text = "Web Update"
        '
        'mnuHelpWebUpdateCheckNow
        '
        Me.mnuHelpWebUpdateCheckNow.Image = CType(resources.GetObject("mnuHelpWebUpdateCheckNow.Image"), System.Drawing.Image)
        Me.mnuHelpWebUpdateCheckNow.Name = "mnuHelpWebUpdateCheckNow"
        Me.mnuHelpWebUpdateCheckNow.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpWebUpdateCheckNow.Text = "&Check For Updates Now"
        '
        'mnuHelpWebUpdateAutocheck
        '
        Me.mnuHelpWebUpdateAutocheck.Checked = True
        Me.mnuHelpWebUpdateAutocheck.CheckOnClick = True
        Me.mnuHelpWebUpdateAutocheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuHelpWebUpdateAutocheck.Name = "mnuHelpWebUpdateAutocheck"
        Me.mnuHelpWebUpdateAutocheck.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpWebUpdateAutocheck.Text = "Autocheck"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Image = CType(resources.GetObject("mnuHelpHelp.Image"), System.Drawing.Image)
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpHelp.Text = "&Help"
        '
        'mnuHelpBuyOnline
        '
        Me.mnuHelpBuyOnline.Image = CType(resources.GetObject("mnuHelpBuyOnline.Image"), System.Drawing.Image)
        Me.mnuHelpBuyOnline.Name = "mnuHelpBuyOnline"
        Me.mnuHelpBuyOnline.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpBuyOnline.Text = "Buy Now Online"
        Me.mnuHelpBuyOnline.Visible = False
        '
        'mnuHelpSep1
        '
        Me.mnuHelpSep1.Name = "mnuHelpSep1"
        Me.mnuHelpSep1.Size = New System.Drawing.Size(198, 6)
        '
        'mnuHelpLicenseManager
        '
        Me.mnuHelpLicenseManager.Image = CType(resources.GetObject("mnuHelpLicenseManager.Image"), System.Drawing.Image)
        Me.mnuHelpLicenseManager.Name = "mnuHelpLicenseManager"
        Me.mnuHelpLicenseManager.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpLicenseManager.Text = "&License Manager"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(198, 6)
        '
        'mnuHelpAboutPlugins
        '
        Me.mnuHelpAboutPlugins.Image = CType(resources.GetObject("mnuHelpAboutPlugins.Image"), System.Drawing.Image)
        Me.mnuHelpAboutPlugins.Name = "mnuHelpAboutPlugins"
        Me.mnuHelpAboutPlugins.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpAboutPlugins.Text = "About &Plugins"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Image = CType(resources.GetObject("mnuHelpAbout.Image"), System.Drawing.Image)
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(201, 22)
        Me.mnuHelpAbout.Text = "&About FileScan Tool Pro"
        '
        'statusMain
        '
        Me.statusMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.statusMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMainLabel, Me.tsMainScriptVersion, Me.tsMainRW})
        Me.statusMain.Location = New System.Drawing.Point(0, 488)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.statusMain.Size = New System.Drawing.Size(948, 24)
        Me.statusMain.TabIndex = 5
        Me.statusMain.Text = "StatusStrip1"
        '
        'tsMainLabel
        '
        Me.tsMainLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsMainLabel.Name = "tsMainLabel"
        Me.tsMainLabel.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.tsMainLabel.Size = New System.Drawing.Size(863, 19)
        Me.tsMainLabel.Spring = True
        Me.tsMainLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsMainScriptVersion
        '
        Me.tsMainScriptVersion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.tsMainScriptVersion.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsMainScriptVersion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsMainScriptVersion.Name = "tsMainScriptVersion"
        Me.tsMainScriptVersion.Size = New System.Drawing.Size(41, 19)
        Me.tsMainScriptVersion.Text = "v0.0.0"
        '
        'tsMainRW
        '
        Me.tsMainRW.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsMainRW.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsMainRW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsMainRW.Name = "tsMainRW"
        Me.tsMainRW.Size = New System.Drawing.Size(29, 19)
        Me.tsMainRW.Text = "RW"
        '
        'navDaemons
        '
        Me.navDaemons.Bar.BarOrientation = VisualOrientation.Bottom
        Me.navDaemons.Bar.TabBorderStyle = TabBorderStyle.RoundedEqualMedium
        Me.navDaemons.Button.CloseButtonAction = CloseButtonAction.None
        Me.navDaemons.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.navDaemons.ContextMenuStrip = Me.cmInstance
        Me.navDaemons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navDaemons.Header.HeaderPositionBar = VisualOrientation.Bottom
        Me.navDaemons.Location = New System.Drawing.Point(0, 24)
        Me.navDaemons.Name = "navDaemons"
        Me.navDaemons.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageOther})
        Me.navDaemons.SelectedIndex = 0
        Me.navDaemons.Size = New System.Drawing.Size(948, 464)
        Me.navDaemons.TabIndex = 6
        Me.navDaemons.Text = "KryptonNavigator1"
        Me.navDaemons.ToolTips.AllowButtonSpecToolTips = True
        Me.navDaemons.ToolTips.AllowPageToolTips = True
        Me.navDaemons.ToolTips.MapImage = MapKryptonPageImage.MediumSmall
        '
        'cmInstance
        '
        Me.cmInstance.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmInstance.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmInstanceOpenini})
        Me.cmInstance.Name = "cmInstance"
        Me.cmInstance.Size = New System.Drawing.Size(136, 26)
        '
        'cmInstanceOpenini
        '
        Me.cmInstanceOpenini.Name = "cmInstanceOpenini"
        Me.cmInstanceOpenini.Size = New System.Drawing.Size(135, 22)
        Me.cmInstanceOpenini.Text = "Open Inifile"
        '
        'pageOther
        '
        Me.pageOther.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOther.ContextMenuStrip = Me.cmInstance
        Me.pageOther.Flags = 65535
        Me.pageOther.LastVisibleSet = True
        Me.pageOther.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageOther.Name = "pageOther"
        Me.pageOther.Size = New System.Drawing.Size(946, 438)
        Me.pageOther.Text = "Other"
        Me.pageOther.TextTitle = "Configuration"
        Me.pageOther.ToolTipTitle = "Page ToolTip"
        Me.pageOther.UniqueName = "F67138DBEFEB442FF67138DBEFEB442F"
        '
        'kSplitMain
        '
        Me.kSplitMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.kSplitMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.kSplitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.kSplitMain.Location = New System.Drawing.Point(-1, 24)
        Me.kSplitMain.Name = "kSplitMain"
        '
        'kSplitMain.Panel1
        '
        Me.kSplitMain.Panel1.Controls.Add(Me.KryptonNavigator8)
        Me.kSplitMain.Panel1.Controls.Add(Me.tsWorkflows)
        '
        'kSplitMain.Panel2
        '
        Me.kSplitMain.Panel2.Controls.Add(Me.navMain)
        Me.kSplitMain.SeparatorStyle = SeparatorStyle.HighProfile
        Me.kSplitMain.Size = New System.Drawing.Size(950, 440)
        Me.kSplitMain.SplitterDistance = 280
        Me.kSplitMain.TabIndex = 7
        '
        'KryptonNavigator8
        '
        Me.KryptonNavigator8.Button.ButtonDisplayLogic = ButtonDisplayLogic.None
        Me.KryptonNavigator8.Button.CloseButtonAction = CloseButtonAction.None
        Me.KryptonNavigator8.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.KryptonNavigator8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator8.Header.HeaderStylePrimary = HeaderStyle.Secondary
        Me.KryptonNavigator8.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator8.Location = New System.Drawing.Point(0, 25)
        Me.KryptonNavigator8.Name = "KryptonNavigator8"
        Me.KryptonNavigator8.NavigatorMode = NavigatorMode.HeaderGroup
        Me.KryptonNavigator8.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage9})
        Me.KryptonNavigator8.SelectedIndex = 0
        Me.KryptonNavigator8.Size = New System.Drawing.Size(280, 415)
        Me.KryptonNavigator8.TabIndex = 2
        Me.KryptonNavigator8.Text = "KryptonNavigator8"
        '
        'KryptonPage9
        '
        Me.KryptonPage9.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage9.Controls.Add(Me.lbWorkflows)
        Me.KryptonPage9.Flags = 65535
        Me.KryptonPage9.LastVisibleSet = True
        Me.KryptonPage9.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage9.Name = "KryptonPage9"
        Me.KryptonPage9.Size = New System.Drawing.Size(278, 390)
        Me.KryptonPage9.Text = ""
        Me.KryptonPage9.TextDescription = ""
        Me.KryptonPage9.TextTitle = "Workflows"
        Me.KryptonPage9.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage9.UniqueName = "52BF219B6B1A479752BF219B6B1A4797"
        '
        'lbWorkflows
        '
        Me.lbWorkflows.AllowDrag = True
        Me.lbWorkflows.AllowDrop = True
        Me.lbWorkflows.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.lbWorkflows.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.lbWorkflows.ContentPanel.Name = ""
        Me.lbWorkflows.ContentPanel.Size = New System.Drawing.Size(274, 386)
        Me.lbWorkflows.ContentPanel.TabIndex = 3
        Me.lbWorkflows.ContentPanel.TabStop = False
        Me.lbWorkflows.ContextMenuStrip = Me.cmWorkflows
        Me.lbWorkflows.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbWorkflows.Dock = System.Windows.Forms.DockStyle.Fill
        BorderCornerShape1.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Cut
        BorderCornerShape1.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Cut
        BorderCornerShape1.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Cut
        BorderCornerShape1.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Cut
        ControlFormatStyle1.BorderCornerShape = BorderCornerShape1
        ControlFormatStyle1.BorderLineStyle = LidorSystems.IntegralUI.Style.LineStyle.None
        ControlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbWorkflows.FormatStyle = ControlFormatStyle1
        Me.lbWorkflows.Location = New System.Drawing.Point(0, 0)
        Me.lbWorkflows.Name = "lbWorkflows"
        Me.lbWorkflows.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbWorkflows.Size = New System.Drawing.Size(278, 390)
        Me.lbWorkflows.TabIndex = 1
        Me.lbWorkflows.Text = "ListBox1"
        Me.lbWorkflows.WatermarkImage = WatermarkImage1
        '
        'cmWorkflows
        '
        Me.cmWorkflows.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmWorkflows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmWorkflowsProperties, Me.cmWorkflowsSP0, Me.cmWorkflowsEnable, Me.cmWorkflowsDisable, Me.cmWorkflowsSP1, Me.cmWorkflowsNew, Me.cmWorkflowsDelete, Me.cmWorkflowsRename, Me.cmWorkflowsDuplicate, Me.cmWorkflowsSP2, Me.cmWorkflowsCopyTo, Me.cmWorkflowsMoveTo, Me.cmWorkflowsSP3, Me.cmWorkflowsOpenLogfile, Me.cmWorkflowsSP4, Me.cmWorklflowsNewSeparator, Me.cmWorkflowsSP5, Me.cmWorkflowsTemplates})
        Me.cmWorkflows.Name = "cmWorkflows"
        Me.cmWorkflows.Size = New System.Drawing.Size(152, 304)
        '
        'cmWorkflowsProperties
        '
        Me.cmWorkflowsProperties.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmWorkflowsProperties.Name = "cmWorkflowsProperties"
        Me.cmWorkflowsProperties.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsProperties.Text = "Properties"
        '
        'cmWorkflowsSP0
        '
        Me.cmWorkflowsSP0.Name = "cmWorkflowsSP0"
        Me.cmWorkflowsSP0.Size = New System.Drawing.Size(148, 6)
        '
        'cmWorkflowsEnable
        '
        Me.cmWorkflowsEnable.Name = "cmWorkflowsEnable"
        Me.cmWorkflowsEnable.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsEnable.Text = "Enable"
        '
        'cmWorkflowsDisable
        '
        Me.cmWorkflowsDisable.Name = "cmWorkflowsDisable"
        Me.cmWorkflowsDisable.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsDisable.Text = "Disable"
        '
        'cmWorkflowsSP1
        '
        Me.cmWorkflowsSP1.Name = "cmWorkflowsSP1"
        Me.cmWorkflowsSP1.Size = New System.Drawing.Size(148, 6)
        '
        'cmWorkflowsNew
        '
        Me.cmWorkflowsNew.Name = "cmWorkflowsNew"
        Me.cmWorkflowsNew.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsNew.Text = "New"
        '
        'cmWorkflowsDelete
        '
        Me.cmWorkflowsDelete.Name = "cmWorkflowsDelete"
        Me.cmWorkflowsDelete.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsDelete.Text = "Delete"
        '
        'cmWorkflowsRename
        '
        Me.cmWorkflowsRename.Name = "cmWorkflowsRename"
        Me.cmWorkflowsRename.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsRename.Text = "Rename"
        '
        'cmWorkflowsDuplicate
        '
        Me.cmWorkflowsDuplicate.Name = "cmWorkflowsDuplicate"
        Me.cmWorkflowsDuplicate.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsDuplicate.Text = "Duplicate"
        '
        'cmWorkflowsSP2
        '
        Me.cmWorkflowsSP2.Name = "cmWorkflowsSP2"
        Me.cmWorkflowsSP2.Size = New System.Drawing.Size(148, 6)
        '
        'cmWorkflowsCopyTo
        '
        Me.cmWorkflowsCopyTo.Name = "cmWorkflowsCopyTo"
        Me.cmWorkflowsCopyTo.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsCopyTo.Text = "Copy To"
        '
        'cmWorkflowsMoveTo
        '
        Me.cmWorkflowsMoveTo.Name = "cmWorkflowsMoveTo"
        Me.cmWorkflowsMoveTo.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsMoveTo.Text = "Assign To"
        '
        'cmWorkflowsSP3
        '
        Me.cmWorkflowsSP3.Name = "cmWorkflowsSP3"
        Me.cmWorkflowsSP3.Size = New System.Drawing.Size(148, 6)
        '
        'cmWorkflowsOpenLogfile
        '
        Me.cmWorkflowsOpenLogfile.Name = "cmWorkflowsOpenLogfile"
        Me.cmWorkflowsOpenLogfile.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsOpenLogfile.Text = "Open Logfile"
        '
        'cmWorkflowsSP4
        '
        Me.cmWorkflowsSP4.Name = "cmWorkflowsSP4"
        Me.cmWorkflowsSP4.Size = New System.Drawing.Size(148, 6)
        '
        'cmWorklflowsNewSeparator
        '
        Me.cmWorklflowsNewSeparator.Name = "cmWorklflowsNewSeparator"
        Me.cmWorklflowsNewSeparator.Size = New System.Drawing.Size(151, 22)
        Me.cmWorklflowsNewSeparator.Text = "New Separator"
        '
        'cmWorkflowsSP5
        '
        Me.cmWorkflowsSP5.Name = "cmWorkflowsSP5"
        Me.cmWorkflowsSP5.Size = New System.Drawing.Size(148, 6)
        Me.cmWorkflowsSP5.Visible = False
        '
        'cmWorkflowsTemplates
        '
        Me.cmWorkflowsTemplates.Name = "cmWorkflowsTemplates"
        Me.cmWorkflowsTemplates.Size = New System.Drawing.Size(151, 22)
        Me.cmWorkflowsTemplates.Text = "Templates"
        Me.cmWorkflowsTemplates.Visible = False
        '
        'tsWorkflows
        '
        Me.tsWorkflows.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.tsWorkflows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMainSave, Me.ToolStripSeparator13, Me.tsMainWizard, Me.tsMainNewWorklfow, Me.ToolStripSeparator14, Me.tsMainOpen, Me.tsMainReload, Me.tsMainSepPrint, Me.tsMainPrint, Me.ToolStripSeparator16, Me.tsMainService, Me.tsMainServices, Me.ToolStripSeparator17, Me.tsMainFileQueues, Me.ToolStripSeparator18})
        Me.tsWorkflows.Location = New System.Drawing.Point(0, 0)
        Me.tsWorkflows.Name = "tsWorkflows"
        Me.tsWorkflows.Size = New System.Drawing.Size(280, 25)
        Me.tsWorkflows.TabIndex = 0
        Me.tsWorkflows.Text = "ToolStrip1"
        '
        'tsMainSave
        '
        Me.tsMainSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainSave.Image = CType(resources.GetObject("tsMainSave.Image"), System.Drawing.Image)
        Me.tsMainSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainSave.Name = "tsMainSave"
        Me.tsMainSave.Size = New System.Drawing.Size(23, 22)
        Me.tsMainSave.ToolTipText = "Save"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'tsMainWizard
        '
        Me.tsMainWizard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainWizard.Image = CType(resources.GetObject("tsMainWizard.Image"), System.Drawing.Image)
        Me.tsMainWizard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainWizard.Name = "tsMainWizard"
        Me.tsMainWizard.Size = New System.Drawing.Size(23, 22)
        Me.tsMainWizard.ToolTipText = "New Workflow Wizard"
        '
        'tsMainNewWorklfow
        '
        Me.tsMainNewWorklfow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainNewWorklfow.Image = CType(resources.GetObject("tsMainNewWorklfow.Image"), System.Drawing.Image)
        Me.tsMainNewWorklfow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainNewWorklfow.Name = "tsMainNewWorklfow"
        Me.tsMainNewWorklfow.Size = New System.Drawing.Size(23, 22)
        Me.tsMainNewWorklfow.ToolTipText = "New Workflow"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'tsMainOpen
        '
        Me.tsMainOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainOpen.Image = CType(resources.GetObject("tsMainOpen.Image"), System.Drawing.Image)
        Me.tsMainOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainOpen.Name = "tsMainOpen"
        Me.tsMainOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsMainOpen.ToolTipText = "Open"
        '
        'tsMainReload
        '
        Me.tsMainReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainReload.Image = CType(resources.GetObject("tsMainReload.Image"), System.Drawing.Image)
        Me.tsMainReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainReload.Name = "tsMainReload"
        Me.tsMainReload.Size = New System.Drawing.Size(23, 22)
        Me.tsMainReload.ToolTipText = "Reload"
        '
        'tsMainSepPrint
        '
        Me.tsMainSepPrint.Name = "tsMainSepPrint"
        Me.tsMainSepPrint.Size = New System.Drawing.Size(6, 25)
        '
        'tsMainPrint
        '
        Me.tsMainPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainPrint.Image = CType(resources.GetObject("tsMainPrint.Image"), System.Drawing.Image)
        Me.tsMainPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainPrint.Name = "tsMainPrint"
        Me.tsMainPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsMainPrint.ToolTipText = "Print"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'tsMainService
        '
        Me.tsMainService.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainService.Image = CType(resources.GetObject("tsMainService.Image"), System.Drawing.Image)
        Me.tsMainService.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainService.Name = "tsMainService"
        Me.tsMainService.Size = New System.Drawing.Size(23, 22)
        Me.tsMainService.ToolTipText = "Start Service"
        '
        'tsMainServices
        '
        Me.tsMainServices.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainServices.Image = CType(resources.GetObject("tsMainServices.Image"), System.Drawing.Image)
        Me.tsMainServices.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainServices.Name = "tsMainServices"
        Me.tsMainServices.Size = New System.Drawing.Size(23, 22)
        Me.tsMainServices.ToolTipText = "Manage Services"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'tsMainFileQueues
        '
        Me.tsMainFileQueues.CheckOnClick = True
        Me.tsMainFileQueues.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsMainFileQueues.Image = CType(resources.GetObject("tsMainFileQueues.Image"), System.Drawing.Image)
        Me.tsMainFileQueues.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsMainFileQueues.Name = "tsMainFileQueues"
        Me.tsMainFileQueues.Size = New System.Drawing.Size(23, 22)
        Me.tsMainFileQueues.ToolTipText = "Show File Queues"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.CloseButtonAction = CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.navMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navMain.Location = New System.Drawing.Point(0, 0)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navWorkflowScript, Me.navDaemonVariables, Me.navPrefs, Me.navLogViewer})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(665, 440)
        Me.navMain.StateCommon.RibbonTab.Content.DrawFocus = InheritBool.[False]
        Me.navMain.TabIndex = 0
        Me.navMain.Text = "KryptonNavigator2"
        '
        'navWorkflowScript
        '
        Me.navWorkflowScript.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navWorkflowScript.Controls.Add(Me.kSplitWorkflow)
        Me.navWorkflowScript.Controls.Add(Me.tsWorkflow)
        Me.navWorkflowScript.Flags = 65535
        Me.navWorkflowScript.ImageSmall = CType(resources.GetObject("navWorkflowScript.ImageSmall"), System.Drawing.Image)
        Me.navWorkflowScript.LastVisibleSet = True
        Me.navWorkflowScript.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navWorkflowScript.Name = "navWorkflowScript"
        Me.navWorkflowScript.Size = New System.Drawing.Size(663, 409)
        Me.navWorkflowScript.Text = "Workflow"
        Me.navWorkflowScript.ToolTipTitle = "Page ToolTip"
        Me.navWorkflowScript.UniqueName = "692844149CA84FBF692844149CA84FBF"
        '
        'kSplitWorkflow
        '
        Me.kSplitWorkflow.Cursor = System.Windows.Forms.Cursors.Default
        Me.kSplitWorkflow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kSplitWorkflow.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.kSplitWorkflow.Location = New System.Drawing.Point(0, 25)
        Me.kSplitWorkflow.Name = "kSplitWorkflow"
        '
        'kSplitWorkflow.Panel1
        '
        Me.kSplitWorkflow.Panel1.Controls.Add(Me.kSplitCommandList)
        '
        'kSplitWorkflow.Panel2
        '
        Me.kSplitWorkflow.Panel2.Controls.Add(Me.ksDiagram)
        Me.kSplitWorkflow.SeparatorStyle = SeparatorStyle.HighProfile
        Me.kSplitWorkflow.Size = New System.Drawing.Size(663, 384)
        Me.kSplitWorkflow.SplitterDistance = 276
        Me.kSplitWorkflow.TabIndex = 3
        '
        'kSplitCommandList
        '
        Me.kSplitCommandList.Cursor = System.Windows.Forms.Cursors.Default
        Me.kSplitCommandList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kSplitCommandList.Location = New System.Drawing.Point(0, 0)
        Me.kSplitCommandList.Name = "kSplitCommandList"
        Me.kSplitCommandList.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'kSplitCommandList.Panel1
        '
        Me.kSplitCommandList.Panel1.Controls.Add(Me.navPluginLibrary)
        '
        'kSplitCommandList.Panel2
        '
        Me.kSplitCommandList.Panel2.Controls.Add(Me.KryptonNavigator2)
        Me.kSplitCommandList.SeparatorStyle = SeparatorStyle.HighProfile
        Me.kSplitCommandList.Size = New System.Drawing.Size(276, 384)
        Me.kSplitCommandList.SplitterDistance = 255
        Me.kSplitCommandList.TabIndex = 0
        '
        'navPluginLibrary
        '
        Me.navPluginLibrary.Button.ButtonDisplayLogic = ButtonDisplayLogic.None
        Me.navPluginLibrary.Button.CloseButtonAction = CloseButtonAction.None
        Me.navPluginLibrary.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.navPluginLibrary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPluginLibrary.Header.HeaderStylePrimary = HeaderStyle.Secondary
        Me.navPluginLibrary.Header.HeaderVisibleSecondary = False
        Me.navPluginLibrary.Location = New System.Drawing.Point(0, 0)
        Me.navPluginLibrary.Name = "navPluginLibrary"
        Me.navPluginLibrary.NavigatorMode = NavigatorMode.HeaderGroup
        Me.navPluginLibrary.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pagePluginLibrary})
        Me.navPluginLibrary.SelectedIndex = 0
        Me.navPluginLibrary.Size = New System.Drawing.Size(276, 255)
        Me.navPluginLibrary.TabIndex = 4
        Me.navPluginLibrary.Text = "KryptonNavigator1"
        '
        'pagePluginLibrary
        '
        Me.pagePluginLibrary.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pagePluginLibrary.Controls.Add(Me.tvCommandList)
        Me.pagePluginLibrary.Flags = 65535
        Me.pagePluginLibrary.LastVisibleSet = True
        Me.pagePluginLibrary.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pagePluginLibrary.Name = "pagePluginLibrary"
        Me.pagePluginLibrary.Size = New System.Drawing.Size(274, 230)
        Me.pagePluginLibrary.Text = ""
        Me.pagePluginLibrary.TextDescription = "Plugin Library"
        Me.pagePluginLibrary.TextTitle = "Plugin Library"
        Me.pagePluginLibrary.ToolTipTitle = "Page ToolTip"
        Me.pagePluginLibrary.UniqueName = "35E541412F0D405435E541412F0D4054"
        '
        'tvCommandList
        '
        Me.tvCommandList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvCommandList.Cursor = System.Windows.Forms.Cursors.Default
        Me.tvCommandList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvCommandList.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvCommandList.HotTracking = True
        Me.tvCommandList.ItemHeight = 20
        Me.tvCommandList.Location = New System.Drawing.Point(0, 0)
        Me.tvCommandList.Name = "tvCommandList"
        Me.tvCommandList.ShowRootLines = False
        Me.tvCommandList.Size = New System.Drawing.Size(274, 230)
        Me.tvCommandList.TabIndex = 1
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.KryptonNavigator2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator2.Header.HeaderStylePrimary = HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(276, 124)
        Me.KryptonNavigator2.TabIndex = 0
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.diaOverview)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(274, 99)
        Me.KryptonPage3.Text = ""
        Me.KryptonPage3.TextDescription = ""
        Me.KryptonPage3.TextTitle = "Diagram Navigator"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "AD2D4D81793E4D31AD2D4D81793E4D31"
        '
        'diaOverview
        '
        Me.diaOverview.BackColor = System.Drawing.SystemColors.ControlDark
        Me.diaOverview.DiagramView = Me.dvWorkflow
        Me.diaOverview.DisplayShadows = False
        Me.diaOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.diaOverview.FitAll = True
        Me.diaOverview.Location = New System.Drawing.Point(0, 0)
        Me.diaOverview.Name = "diaOverview"
        Me.diaOverview.ScaleFactor = 8.734403!
        Me.diaOverview.Size = New System.Drawing.Size(274, 99)
        Me.diaOverview.TabIndex = 1
        Me.diaOverview.Text = "Diagram Navigator"
        '
        'dvWorkflow
        '
        Me.dvWorkflow.AllowDrop = True
        Me.dvWorkflow.AutoScroll = False
        Me.dvWorkflow.BackColor = System.Drawing.SystemColors.Control
        Me.dvWorkflow.Behavior = MindFusion.Diagramming.Behavior.Modify
        Me.dvWorkflow.ContextMenuStrip = Me.cmDiagram
        Me.dvWorkflow.ControlHandlesStyle = MindFusion.Diagramming.HandlesStyle.Flat2D
        Me.dvWorkflow.ControlMouseAction = MindFusion.Diagramming.ControlMouseAction.Default
        Me.dvWorkflow.DelKeyAction = MindFusion.Diagramming.DelKeyAction.DeleteLinkPoints
        Me.dvWorkflow.Diagram = Me.diaWorkflow
        Me.dvWorkflow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvWorkflow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dvWorkflow.Location = New System.Drawing.Point(0, 0)
        Me.dvWorkflow.MiddleButtonActions = MindFusion.Diagramming.MouseButtonActions.None
        Me.dvWorkflow.ModificationStart = MindFusion.Diagramming.ModificationStart.SelectedOnly
        Me.dvWorkflow.Name = "dvWorkflow"
        Me.dvWorkflow.PreviewOptions.DisplayPrintDialog = True
        Me.dvWorkflow.RightButtonActions = MindFusion.Diagramming.MouseButtonActions.Scroll
        Me.dvWorkflow.Size = New System.Drawing.Size(290, 359)
        Me.dvWorkflow.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.dvWorkflow.TabIndex = 1
        Me.dvWorkflow.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        '
        'cmDiagram
        '
        Me.cmDiagram.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmDiagram.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWorkflowProperties, Me.mnuWorkflowSP1, Me.mnuWorkflowEnable, Me.mnuWorkflowDisable, Me.mnuWorkflowSP2, Me.mnuWorkflowEditComment, Me.mnuWorkflowArrangeFromHere, Me.cmDiagramColor, Me.cmDiagramAlignment, Me.mnuWorkflowSP3, Me.cmWorkflowDrawCommentbox, Me.mnuWorkflowSP4, Me.mnuWorkflowClear})
        Me.cmDiagram.Name = "cmWorkflowItem"
        Me.cmDiagram.Size = New System.Drawing.Size(189, 226)
        '
        'mnuWorkflowProperties
        '
        Me.mnuWorkflowProperties.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.mnuWorkflowProperties.Name = "mnuWorkflowProperties"
        Me.mnuWorkflowProperties.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowProperties.Text = "Properties"
        '
        'mnuWorkflowSP1
        '
        Me.mnuWorkflowSP1.Name = "mnuWorkflowSP1"
        Me.mnuWorkflowSP1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuWorkflowEnable
        '
        Me.mnuWorkflowEnable.Name = "mnuWorkflowEnable"
        Me.mnuWorkflowEnable.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowEnable.Text = "Enable"
        '
        'mnuWorkflowDisable
        '
        Me.mnuWorkflowDisable.Name = "mnuWorkflowDisable"
        Me.mnuWorkflowDisable.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowDisable.Text = "Disable"
        '
        'mnuWorkflowSP2
        '
        Me.mnuWorkflowSP2.Name = "mnuWorkflowSP2"
        Me.mnuWorkflowSP2.Size = New System.Drawing.Size(185, 6)
        '
        'mnuWorkflowEditComment
        '
        Me.mnuWorkflowEditComment.Name = "mnuWorkflowEditComment"
        Me.mnuWorkflowEditComment.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowEditComment.Text = "Edit Tooltip"
        '
        'mnuWorkflowArrangeFromHere
        '
        Me.mnuWorkflowArrangeFromHere.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWorkflowArrangeTB, Me.mnuWorkflowArrangeBT, Me.mnuWorkflowArrangeLR, Me.mnuWorkflowArrangeRL})
        Me.mnuWorkflowArrangeFromHere.Name = "mnuWorkflowArrangeFromHere"
        Me.mnuWorkflowArrangeFromHere.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowArrangeFromHere.Text = "Arrange From Here"
        '
        'mnuWorkflowArrangeTB
        '
        Me.mnuWorkflowArrangeTB.Name = "mnuWorkflowArrangeTB"
        Me.mnuWorkflowArrangeTB.Size = New System.Drawing.Size(152, 22)
        Me.mnuWorkflowArrangeTB.Text = "Top to Bottom"
        '
        'mnuWorkflowArrangeBT
        '
        Me.mnuWorkflowArrangeBT.Name = "mnuWorkflowArrangeBT"
        Me.mnuWorkflowArrangeBT.Size = New System.Drawing.Size(152, 22)
        Me.mnuWorkflowArrangeBT.Text = "Bottom to Top"
        '
        'mnuWorkflowArrangeLR
        '
        Me.mnuWorkflowArrangeLR.Name = "mnuWorkflowArrangeLR"
        Me.mnuWorkflowArrangeLR.Size = New System.Drawing.Size(152, 22)
        Me.mnuWorkflowArrangeLR.Text = "Left to Right"
        '
        'mnuWorkflowArrangeRL
        '
        Me.mnuWorkflowArrangeRL.Name = "mnuWorkflowArrangeRL"
        Me.mnuWorkflowArrangeRL.Size = New System.Drawing.Size(152, 22)
        Me.mnuWorkflowArrangeRL.Text = "Right to Left"
        '
        'cmDiagramColor
        '
        Me.cmDiagramColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmDiagramColorBlue, Me.cmDiagramColorGray, Me.cmDiagramColorGreen, Me.cmDiagramColorRed, Me.cmDiagramColorYellow})
        Me.cmDiagramColor.Name = "cmDiagramColor"
        Me.cmDiagramColor.Size = New System.Drawing.Size(188, 22)
        Me.cmDiagramColor.Text = "Set Color"
        '
        'cmDiagramColorBlue
        '
        Me.cmDiagramColorBlue.Name = "cmDiagramColorBlue"
        Me.cmDiagramColorBlue.Size = New System.Drawing.Size(109, 22)
        Me.cmDiagramColorBlue.Text = "Blue"
        '
        'cmDiagramColorGray
        '
        Me.cmDiagramColorGray.Name = "cmDiagramColorGray"
        Me.cmDiagramColorGray.Size = New System.Drawing.Size(109, 22)
        Me.cmDiagramColorGray.Text = "Gray"
        '
        'cmDiagramColorGreen
        '
        Me.cmDiagramColorGreen.Name = "cmDiagramColorGreen"
        Me.cmDiagramColorGreen.Size = New System.Drawing.Size(109, 22)
        Me.cmDiagramColorGreen.Text = "Green"
        '
        'cmDiagramColorRed
        '
        Me.cmDiagramColorRed.Name = "cmDiagramColorRed"
        Me.cmDiagramColorRed.Size = New System.Drawing.Size(109, 22)
        Me.cmDiagramColorRed.Text = "Red"
        '
        'cmDiagramColorYellow
        '
        Me.cmDiagramColorYellow.Name = "cmDiagramColorYellow"
        Me.cmDiagramColorYellow.Size = New System.Drawing.Size(109, 22)
        Me.cmDiagramColorYellow.Text = "Yellow"
        '
        'cmDiagramAlignment
        '
        Me.cmDiagramAlignment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmAlignHorizontal, Me.cmAlignVertical})
        Me.cmDiagramAlignment.Name = "cmDiagramAlignment"
        Me.cmDiagramAlignment.Size = New System.Drawing.Size(188, 22)
        Me.cmDiagramAlignment.Text = "Text Alignment"
        '
        'cmAlignHorizontal
        '
        Me.cmAlignHorizontal.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmAlignHorLeft, Me.cmAlignHorRight, Me.cmAlignHorCenter})
        Me.cmAlignHorizontal.Name = "cmAlignHorizontal"
        Me.cmAlignHorizontal.Size = New System.Drawing.Size(132, 22)
        Me.cmAlignHorizontal.Text = " Horizontal"
        '
        'cmAlignHorLeft
        '
        Me.cmAlignHorLeft.Name = "cmAlignHorLeft"
        Me.cmAlignHorLeft.Size = New System.Drawing.Size(109, 22)
        Me.cmAlignHorLeft.Text = "Left"
        '
        'cmAlignHorRight
        '
        Me.cmAlignHorRight.Name = "cmAlignHorRight"
        Me.cmAlignHorRight.Size = New System.Drawing.Size(109, 22)
        Me.cmAlignHorRight.Text = "Right"
        '
        'cmAlignHorCenter
        '
        Me.cmAlignHorCenter.Name = "cmAlignHorCenter"
        Me.cmAlignHorCenter.Size = New System.Drawing.Size(109, 22)
        Me.cmAlignHorCenter.Text = "Center"
        '
        'cmAlignVertical
        '
        Me.cmAlignVertical.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmAlignVerTop, Me.cmAlignVerBottom, Me.cmAlignVerCenter})
        Me.cmAlignVertical.Name = "cmAlignVertical"
        Me.cmAlignVertical.Size = New System.Drawing.Size(132, 22)
        Me.cmAlignVertical.Text = " Vertical"
        '
        'cmAlignVerTop
        '
        Me.cmAlignVerTop.Name = "cmAlignVerTop"
        Me.cmAlignVerTop.Size = New System.Drawing.Size(114, 22)
        Me.cmAlignVerTop.Text = "Top"
        '
        'cmAlignVerBottom
        '
        Me.cmAlignVerBottom.Name = "cmAlignVerBottom"
        Me.cmAlignVerBottom.Size = New System.Drawing.Size(114, 22)
        Me.cmAlignVerBottom.Text = "Bottom"
        '
        'cmAlignVerCenter
        '
        Me.cmAlignVerCenter.Name = "cmAlignVerCenter"
        Me.cmAlignVerCenter.Size = New System.Drawing.Size(114, 22)
        Me.cmAlignVerCenter.Text = "Center"
        '
        'mnuWorkflowSP3
        '
        Me.mnuWorkflowSP3.Name = "mnuWorkflowSP3"
        Me.mnuWorkflowSP3.Size = New System.Drawing.Size(185, 6)
        '
        'cmWorkflowDrawCommentbox
        '
        Me.cmWorkflowDrawCommentbox.CheckOnClick = True
        Me.cmWorkflowDrawCommentbox.Name = "cmWorkflowDrawCommentbox"
        Me.cmWorkflowDrawCommentbox.Size = New System.Drawing.Size(188, 22)
        Me.cmWorkflowDrawCommentbox.Text = "Draw CommentBoxes"
        '
        'mnuWorkflowSP4
        '
        Me.mnuWorkflowSP4.Name = "mnuWorkflowSP4"
        Me.mnuWorkflowSP4.Size = New System.Drawing.Size(185, 6)
        '
        'mnuWorkflowClear
        '
        Me.mnuWorkflowClear.Name = "mnuWorkflowClear"
        Me.mnuWorkflowClear.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkflowClear.Text = "Clear Workflow"
        '
        'diaWorkflow
        '
        Me.diaWorkflow.AllowLinksRepeat = False
        Me.diaWorkflow.AllowSelfLoops = False
        Me.diaWorkflow.BackBrush = New MindFusion.Drawing.SolidBrush("#FFFFFFFF")
        Me.diaWorkflow.DefaultShape = MindFusion.Diagramming.Shape.FromId("Rectangle")
        Me.diaWorkflow.EnableEmbossEffects = True
        Me.diaWorkflow.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diaWorkflow.HitTestPriority = MindFusion.Diagramming.HitTestPriority.ItemsFirst
        Me.diaWorkflow.LinkBaseShapeSize = 4.0!
        Me.diaWorkflow.LinkBrush = New MindFusion.Drawing.SolidBrush("#FF0000FF")
        Me.diaWorkflow.LinkHeadShape = MindFusion.Diagramming.ArrowHead.None
        Me.diaWorkflow.LinkHeadShapeSize = 4.0!
        Me.diaWorkflow.LinkIntermediateShapeSize = 4.0!
        Me.diaWorkflow.LinkPen = New MindFusion.Drawing.Pen("0/#FF000080/0.35/0/0//0/0/10/")
        Me.diaWorkflow.ShadowOffsetX = 0.0!
        Me.diaWorkflow.ShadowOffsetY = 0.0!
        Me.diaWorkflow.ShadowsStyle = MindFusion.Diagramming.ShadowsStyle.None
        '
        'ksDiagram
        '
        Me.ksDiagram.Cursor = System.Windows.Forms.Cursors.Default
        Me.ksDiagram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ksDiagram.Location = New System.Drawing.Point(0, 0)
        Me.ksDiagram.Name = "ksDiagram"
        '
        'ksDiagram.Panel1
        '
        Me.ksDiagram.Panel1.Controls.Add(Me.KryptonNavigator3)
        '
        'ksDiagram.Panel2
        '
        Me.ksDiagram.Panel2.Controls.Add(Me.ksWorkflowInfo)
        Me.ksDiagram.SeparatorStyle = SeparatorStyle.HighProfile
        Me.ksDiagram.Size = New System.Drawing.Size(382, 384)
        Me.ksDiagram.SplitterDistance = 292
        Me.ksDiagram.TabIndex = 1
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ButtonDisplay.Hide
        Me.KryptonNavigator3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator3.Header.HeaderStylePrimary = HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator3.Name = "KryptonNavigator3"
        Me.KryptonNavigator3.NavigatorMode = NavigatorMode.HeaderGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(292, 384)
        Me.KryptonNavigator3.TabIndex = 0
        Me.KryptonNavigator3.Text = "KryptonNavigator3"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.dvWorkflow)
        Me.KryptonPage4.Flags = 65535
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
    End Sub
End Class
