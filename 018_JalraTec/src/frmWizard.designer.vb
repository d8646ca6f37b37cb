Imports System.Reflection
Imports ComponentFactory.Krypton.Toolkit
Imports LidorSystems.IntegralUI
Imports LidorSystems.IntegralUI.Lists

Partial Class frmWizard
    Inherits KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizard))
        Dim ControlFormatStyle1 As LidorSystems.IntegralUI.Style.ControlFormatStyle = New LidorSystems.IntegralUI.Style.ControlFormatStyle()
        Dim BorderCornerShape4 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape()
        Dim WatermarkImage2 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panelWizard = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navWelcome = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonButton17 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton16 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.navWhen = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel35 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdContinue1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtIntervalAt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtInterval = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optIntervalShutdown = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optIntervalStartup = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optIntervalDaily = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optInterval = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navDays = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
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
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdContinue2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkSunday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmRunDays = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmDaysSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmDaysUnselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkFriday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkThursday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSaturday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkWednesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTuesday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMonday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navHotfolder = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picHotfolder = New System.Windows.Forms.PictureBox()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdContinue3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panelHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdRE = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStabletime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optFilterUser = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFilterImage = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFilterText = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFilterAll = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optHotfolderYes = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optHotfolderNo = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navFTP = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.navQuery = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.navActions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optActionPurge = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.listCommands = New LidorSystems.IntegralUI.Lists.ListBox()
        Me.cmdActionFinalize = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblCommands = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optActionLater = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optActionMove = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optActionCopy = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.navCopy = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonButton18 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCopyFileProps = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton12 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton13 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picDestination = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonRadioButton2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSourcefile = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navMove = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonButton19 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkMoveNewer = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdMoveFileProps = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton14 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton15 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkMoveOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMoveAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.picMoveDest = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseMoveDest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtMoveDest = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonRadioButton3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picMoveSource = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseMoveSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtMoveSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navPurge = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.optPurgeTree = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPurgeFile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel33 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPurgeDays = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDays = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkPurgeEmpty = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkPurgeIncludeHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkPurgeIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton22 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton23 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton24 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton21 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonRadioButton5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel30 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picSourcePurge = New System.Windows.Forms.PictureBox()
        Me.cmdBrowsePurge = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSourcePurge = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navFinalize = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblCommandsInfo = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.chkAddErrorAction = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonButton10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton11 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.panelWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navWelcome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navWelcome.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navWhen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navWhen.SuspendLayout()
        CType(Me.navDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDays.SuspendLayout()
        Me.cmRunHours.SuspendLayout()
        Me.cmRunDays.SuspendLayout()
        CType(Me.navHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navHotfolder.SuspendLayout()
        CType(Me.picHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHotfolder.SuspendLayout()
        CType(Me.navFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFTP.SuspendLayout()
        CType(Me.navQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navQuery.SuspendLayout()
        CType(Me.navActions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navActions.SuspendLayout()
        CType(Me.listCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCopy.SuspendLayout()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourcefile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMove.SuspendLayout()
        CType(Me.picMoveDest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoveSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPurge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPurge.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourcePurge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navFinalize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFinalize.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.panelWizard)
        Me.KryptonPanel.Controls.Add(Me.navMain)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(648, 411)
        Me.KryptonPanel.TabIndex = 0
        '
        'panelWizard
        '
        Me.panelWizard.AutoSize = True
        Me.panelWizard.Location = New System.Drawing.Point(13, 348)
        Me.panelWizard.Name = "panelWizard"
        Me.panelWizard.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelWizard.Size = New System.Drawing.Size(54, 51)
        Me.panelWizard.StateCommon.Image = CType(resources.GetObject("panelWizard.StateCommon.Image"), System.Drawing.Image)
        Me.panelWizard.StateCommon.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.StretchProportional
        Me.panelWizard.TabIndex = 66
        Me.panelWizard.Visible = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderGroup
        Me.navMain.Location = New System.Drawing.Point(3, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderOnly
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navWelcome, Me.navWhen, Me.navDays, Me.navHotfolder, Me.navFTP, Me.navQuery, Me.navActions, Me.navCopy, Me.navMove, Me.navPurge, Me.navFinalize})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(642, 405)
        Me.navMain.TabIndex = 0
        Me.navMain.Text = "KryptonNavigator1"
        '
        'navWelcome
        '
        Me.navWelcome.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navWelcome.Controls.Add(Me.KryptonButton17)
        Me.navWelcome.Controls.Add(Me.KryptonButton16)
        Me.navWelcome.Controls.Add(Me.KryptonLabel26)
        Me.navWelcome.Controls.Add(Me.KryptonLabel25)
        Me.navWelcome.Controls.Add(Me.KryptonPanel2)
        Me.navWelcome.Flags = 65535
        Me.navWelcome.LastVisibleSet = True
        Me.navWelcome.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navWelcome.Name = "navWelcome"
        Me.navWelcome.Size = New System.Drawing.Size(638, 374)
        Me.navWelcome.Text = "Welcome"
        Me.navWelcome.ToolTipTitle = "Page ToolTip"
        Me.navWelcome.UniqueName = "FA887210326B4C9FFA887210326B4C9F"
        '
        'KryptonButton17
        '
        Me.KryptonButton17.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton17.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton17.Name = "KryptonButton17"
        Me.KryptonButton17.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton17.TabIndex = 66
        Me.KryptonButton17.Values.Text = "Cancel"
        '
        'KryptonButton16
        '
        Me.KryptonButton16.Location = New System.Drawing.Point(261, 134)
        Me.KryptonButton16.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton16.Name = "KryptonButton16"
        Me.KryptonButton16.Size = New System.Drawing.Size(110, 38)
        Me.KryptonButton16.TabIndex = 62
        Me.KryptonButton16.Values.Text = "Begin >>"
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel26.Location = New System.Drawing.Point(193, 91)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(261, 26)
        Me.KryptonLabel26.TabIndex = 2
        Me.KryptonLabel26.Values.Text = "Click [Begin] to start creating a workflow..."
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel25.Location = New System.Drawing.Point(146, 37)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(360, 29)
        Me.KryptonLabel25.TabIndex = 1
        Me.KryptonLabel25.Values.Text = "Welcome to the New Workflow Wizard!"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Location = New System.Drawing.Point(9, 201)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel2.Size = New System.Drawing.Size(202, 169)
        Me.KryptonPanel2.StateCommon.Image = CType(resources.GetObject("KryptonPanel2.StateCommon.Image"), System.Drawing.Image)
        Me.KryptonPanel2.StateCommon.ImageStyle = ComponentFactory.Krypton.Toolkit.PaletteImageStyle.StretchProportional
        Me.KryptonPanel2.TabIndex = 0
        '
        'navWhen
        '
        Me.navWhen.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navWhen.Controls.Add(Me.KryptonLabel35)
        Me.navWhen.Controls.Add(Me.KryptonLabel27)
        Me.navWhen.Controls.Add(Me.KryptonButton1)
        Me.navWhen.Controls.Add(Me.cmdContinue1)
        Me.navWhen.Controls.Add(Me.txtIntervalAt)
        Me.navWhen.Controls.Add(Me.txtInterval)
        Me.navWhen.Controls.Add(Me.KryptonLabel2)
        Me.navWhen.Controls.Add(Me.optIntervalShutdown)
        Me.navWhen.Controls.Add(Me.optIntervalStartup)
        Me.navWhen.Controls.Add(Me.optIntervalDaily)
        Me.navWhen.Controls.Add(Me.optInterval)
        Me.navWhen.Controls.Add(Me.KryptonLabel1)
        Me.navWhen.Flags = 65535
        Me.navWhen.LastVisibleSet = True
        Me.navWhen.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navWhen.Name = "navWhen"
        Me.navWhen.Size = New System.Drawing.Size(638, 374)
        Me.navWhen.Text = "Start"
        Me.navWhen.ToolTipTitle = "Page ToolTip"
        Me.navWhen.UniqueName = "8607946F127C44C98607946F127C44C9"
        Me.navWhen.Visible = False
        '
        'KryptonLabel35
        '
        Me.KryptonLabel35.Location = New System.Drawing.Point(173, 78)
        Me.KryptonLabel35.Name = "KryptonLabel35"
        Me.KryptonLabel35.Size = New System.Drawing.Size(48, 20)
        Me.KryptonLabel35.TabIndex = 67
        Me.KryptonLabel35.Values.Text = "hh:mm"
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel27.Location = New System.Drawing.Point(25, 196)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Size = New System.Drawing.Size(562, 58)
        Me.KryptonLabel27.TabIndex = 66
        Me.KryptonLabel27.Values.Text = "Note that other settings of the workflow will also determine if it starts or not!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For inst" & _
            "ance: if the workflow is setup as a hotfolder-workflow it will only start if a f" & _
            "ile is found."
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton1.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton1.TabIndex = 65
        Me.KryptonButton1.Values.Text = "Cancel"
        '
        'cmdContinue1
        '
        Me.cmdContinue1.Location = New System.Drawing.Point(442, 336)
        Me.cmdContinue1.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdContinue1.Name = "cmdContinue1"
        Me.cmdContinue1.Size = New System.Drawing.Size(103, 25)
        Me.cmdContinue1.TabIndex = 61
        Me.cmdContinue1.Values.Text = "Continue >>"
        '
        'txtIntervalAt
        '
        Me.txtIntervalAt.Enabled = False
        Me.txtIntervalAt.Location = New System.Drawing.Point(115, 78)
        Me.txtIntervalAt.Name = "txtIntervalAt"
        Me.txtIntervalAt.Size = New System.Drawing.Size(56, 20)
        Me.txtIntervalAt.TabIndex = 60
        Me.txtIntervalAt.Text = "04:00"
        Me.txtIntervalAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtInterval
        '
        Me.txtInterval.Location = New System.Drawing.Point(78, 45)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(56, 20)
        Me.txtInterval.TabIndex = 59
        Me.txtInterval.Text = "30"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(136, 45)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel2.TabIndex = 58
        Me.KryptonLabel2.Values.Text = "seconds"
        '
        'optIntervalShutdown
        '
        Me.optIntervalShutdown.Location = New System.Drawing.Point(25, 144)
        Me.optIntervalShutdown.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optIntervalShutdown.Name = "optIntervalShutdown"
        Me.optIntervalShutdown.Size = New System.Drawing.Size(231, 20)
        Me.optIntervalShutdown.TabIndex = 57
        Me.optIntervalShutdown.Values.Text = "Only during Shutdown of the Daemon"
        '
        'optIntervalStartup
        '
        Me.optIntervalStartup.Location = New System.Drawing.Point(25, 111)
        Me.optIntervalStartup.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optIntervalStartup.Name = "optIntervalStartup"
        Me.optIntervalStartup.Size = New System.Drawing.Size(215, 20)
        Me.optIntervalStartup.TabIndex = 56
        Me.optIntervalStartup.Values.Text = "Only during Startup of the Daemon"
        '
        'optIntervalDaily
        '
        Me.optIntervalDaily.Location = New System.Drawing.Point(25, 78)
        Me.optIntervalDaily.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optIntervalDaily.Name = "optIntervalDaily"
        Me.optIntervalDaily.Size = New System.Drawing.Size(88, 20)
        Me.optIntervalDaily.TabIndex = 5
        Me.optIntervalDaily.Values.Text = "Every day at"
        '
        'optInterval
        '
        Me.optInterval.Checked = True
        Me.optInterval.Location = New System.Drawing.Point(25, 45)
        Me.optInterval.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optInterval.Name = "optInterval"
        Me.optInterval.Size = New System.Drawing.Size(51, 20)
        Me.optInterval.TabIndex = 2
        Me.optInterval.Values.Text = "Every "
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(406, 29)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Values.Text = "How often do you want to run the workflow?"
        '
        'navDays
        '
        Me.navDays.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navDays.Controls.Add(Me.KryptonLabel28)
        Me.navDays.Controls.Add(Me.chk23)
        Me.navDays.Controls.Add(Me.chk22)
        Me.navDays.Controls.Add(Me.chk21)
        Me.navDays.Controls.Add(Me.chk20)
        Me.navDays.Controls.Add(Me.chk19)
        Me.navDays.Controls.Add(Me.chk18)
        Me.navDays.Controls.Add(Me.chk17)
        Me.navDays.Controls.Add(Me.chk16)
        Me.navDays.Controls.Add(Me.chk15)
        Me.navDays.Controls.Add(Me.chk14)
        Me.navDays.Controls.Add(Me.chk13)
        Me.navDays.Controls.Add(Me.chk12)
        Me.navDays.Controls.Add(Me.chk09)
        Me.navDays.Controls.Add(Me.chk10)
        Me.navDays.Controls.Add(Me.chk11)
        Me.navDays.Controls.Add(Me.chk06)
        Me.navDays.Controls.Add(Me.chk07)
        Me.navDays.Controls.Add(Me.chk08)
        Me.navDays.Controls.Add(Me.chk03)
        Me.navDays.Controls.Add(Me.chk04)
        Me.navDays.Controls.Add(Me.chk05)
        Me.navDays.Controls.Add(Me.chk02)
        Me.navDays.Controls.Add(Me.chk01)
        Me.navDays.Controls.Add(Me.chk00)
        Me.navDays.Controls.Add(Me.KryptonButton2)
        Me.navDays.Controls.Add(Me.cmdContinue2)
        Me.navDays.Controls.Add(Me.chkSunday)
        Me.navDays.Controls.Add(Me.chkFriday)
        Me.navDays.Controls.Add(Me.chkThursday)
        Me.navDays.Controls.Add(Me.chkSaturday)
        Me.navDays.Controls.Add(Me.chkWednesday)
        Me.navDays.Controls.Add(Me.chkTuesday)
        Me.navDays.Controls.Add(Me.chkMonday)
        Me.navDays.Controls.Add(Me.KryptonLabel3)
        Me.navDays.Flags = 65535
        Me.navDays.LastVisibleSet = True
        Me.navDays.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navDays.Name = "navDays"
        Me.navDays.Size = New System.Drawing.Size(638, 374)
        Me.navDays.Text = "What Time"
        Me.navDays.ToolTipTitle = "Page ToolTip"
        Me.navDays.UniqueName = "5187FA6E832546565187FA6E83254656"
        Me.navDays.Visible = False
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel28.Location = New System.Drawing.Point(8, 135)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(428, 29)
        Me.KryptonLabel28.TabIndex = 91
        Me.KryptonLabel28.Values.Text = "On which hours is the workflow allowed to run?"
        '
        'chk23
        '
        Me.chk23.Checked = True
        Me.chk23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk23.ContextMenuStrip = Me.cmRunHours
        Me.chk23.Location = New System.Drawing.Point(340, 225)
        Me.chk23.Margin = New System.Windows.Forms.Padding(2)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(37, 20)
        Me.chk23.TabIndex = 90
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
        Me.chk22.Location = New System.Drawing.Point(340, 201)
        Me.chk22.Margin = New System.Windows.Forms.Padding(2)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(37, 20)
        Me.chk22.TabIndex = 89
        Me.chk22.Values.Text = "22"
        '
        'chk21
        '
        Me.chk21.Checked = True
        Me.chk21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk21.ContextMenuStrip = Me.cmRunHours
        Me.chk21.Location = New System.Drawing.Point(340, 177)
        Me.chk21.Margin = New System.Windows.Forms.Padding(2)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(37, 20)
        Me.chk21.TabIndex = 88
        Me.chk21.Values.Text = "21"
        '
        'chk20
        '
        Me.chk20.Checked = True
        Me.chk20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk20.ContextMenuStrip = Me.cmRunHours
        Me.chk20.Location = New System.Drawing.Point(295, 225)
        Me.chk20.Margin = New System.Windows.Forms.Padding(2)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(37, 20)
        Me.chk20.TabIndex = 87
        Me.chk20.Values.Text = "20"
        '
        'chk19
        '
        Me.chk19.Checked = True
        Me.chk19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk19.ContextMenuStrip = Me.cmRunHours
        Me.chk19.Location = New System.Drawing.Point(295, 201)
        Me.chk19.Margin = New System.Windows.Forms.Padding(2)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(37, 20)
        Me.chk19.TabIndex = 86
        Me.chk19.Values.Text = "19"
        '
        'chk18
        '
        Me.chk18.Checked = True
        Me.chk18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk18.ContextMenuStrip = Me.cmRunHours
        Me.chk18.Location = New System.Drawing.Point(295, 177)
        Me.chk18.Margin = New System.Windows.Forms.Padding(2)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(37, 20)
        Me.chk18.TabIndex = 85
        Me.chk18.Values.Text = "18"
        '
        'chk17
        '
        Me.chk17.Checked = True
        Me.chk17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk17.ContextMenuStrip = Me.cmRunHours
        Me.chk17.Location = New System.Drawing.Point(250, 225)
        Me.chk17.Margin = New System.Windows.Forms.Padding(2)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(37, 20)
        Me.chk17.TabIndex = 84
        Me.chk17.Values.Text = "17"
        '
        'chk16
        '
        Me.chk16.Checked = True
        Me.chk16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk16.ContextMenuStrip = Me.cmRunHours
        Me.chk16.Location = New System.Drawing.Point(250, 201)
        Me.chk16.Margin = New System.Windows.Forms.Padding(2)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(37, 20)
        Me.chk16.TabIndex = 83
        Me.chk16.Values.Text = "16"
        '
        'chk15
        '
        Me.chk15.Checked = True
        Me.chk15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk15.ContextMenuStrip = Me.cmRunHours
        Me.chk15.Location = New System.Drawing.Point(250, 177)
        Me.chk15.Margin = New System.Windows.Forms.Padding(2)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(37, 20)
        Me.chk15.TabIndex = 82
        Me.chk15.Values.Text = "15"
        '
        'chk14
        '
        Me.chk14.Checked = True
        Me.chk14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk14.ContextMenuStrip = Me.cmRunHours
        Me.chk14.Location = New System.Drawing.Point(205, 225)
        Me.chk14.Margin = New System.Windows.Forms.Padding(2)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(37, 20)
        Me.chk14.TabIndex = 81
        Me.chk14.Values.Text = "14"
        '
        'chk13
        '
        Me.chk13.Checked = True
        Me.chk13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13.ContextMenuStrip = Me.cmRunHours
        Me.chk13.Location = New System.Drawing.Point(205, 201)
        Me.chk13.Margin = New System.Windows.Forms.Padding(2)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(37, 20)
        Me.chk13.TabIndex = 80
        Me.chk13.Values.Text = "13"
        '
        'chk12
        '
        Me.chk12.Checked = True
        Me.chk12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12.ContextMenuStrip = Me.cmRunHours
        Me.chk12.Location = New System.Drawing.Point(205, 177)
        Me.chk12.Margin = New System.Windows.Forms.Padding(2)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(37, 20)
        Me.chk12.TabIndex = 79
        Me.chk12.Values.Text = "12"
        '
        'chk09
        '
        Me.chk09.Checked = True
        Me.chk09.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk09.ContextMenuStrip = Me.cmRunHours
        Me.chk09.Location = New System.Drawing.Point(160, 177)
        Me.chk09.Margin = New System.Windows.Forms.Padding(2)
        Me.chk09.Name = "chk09"
        Me.chk09.Size = New System.Drawing.Size(37, 20)
        Me.chk09.TabIndex = 78
        Me.chk09.Values.Text = "09"
        '
        'chk10
        '
        Me.chk10.Checked = True
        Me.chk10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk10.ContextMenuStrip = Me.cmRunHours
        Me.chk10.Location = New System.Drawing.Point(160, 201)
        Me.chk10.Margin = New System.Windows.Forms.Padding(2)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(37, 20)
        Me.chk10.TabIndex = 77
        Me.chk10.Values.Text = "10"
        '
        'chk11
        '
        Me.chk11.Checked = True
        Me.chk11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk11.ContextMenuStrip = Me.cmRunHours
        Me.chk11.Location = New System.Drawing.Point(160, 225)
        Me.chk11.Margin = New System.Windows.Forms.Padding(2)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(37, 20)
        Me.chk11.TabIndex = 76
        Me.chk11.Values.Text = "11"
        '
        'chk06
        '
        Me.chk06.Checked = True
        Me.chk06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk06.ContextMenuStrip = Me.cmRunHours
        Me.chk06.Location = New System.Drawing.Point(115, 177)
        Me.chk06.Margin = New System.Windows.Forms.Padding(2)
        Me.chk06.Name = "chk06"
        Me.chk06.Size = New System.Drawing.Size(37, 20)
        Me.chk06.TabIndex = 75
        Me.chk06.Values.Text = "06"
        '
        'chk07
        '
        Me.chk07.Checked = True
        Me.chk07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk07.ContextMenuStrip = Me.cmRunHours
        Me.chk07.Location = New System.Drawing.Point(115, 201)
        Me.chk07.Margin = New System.Windows.Forms.Padding(2)
        Me.chk07.Name = "chk07"
        Me.chk07.Size = New System.Drawing.Size(37, 20)
        Me.chk07.TabIndex = 74
        Me.chk07.Values.Text = "07"
        '
        'chk08
        '
        Me.chk08.Checked = True
        Me.chk08.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk08.ContextMenuStrip = Me.cmRunHours
        Me.chk08.Location = New System.Drawing.Point(115, 225)
        Me.chk08.Margin = New System.Windows.Forms.Padding(2)
        Me.chk08.Name = "chk08"
        Me.chk08.Size = New System.Drawing.Size(37, 20)
        Me.chk08.TabIndex = 73
        Me.chk08.Values.Text = "08"
        '
        'chk03
        '
        Me.chk03.Checked = True
        Me.chk03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk03.ContextMenuStrip = Me.cmRunHours
        Me.chk03.Location = New System.Drawing.Point(70, 177)
        Me.chk03.Margin = New System.Windows.Forms.Padding(2)
        Me.chk03.Name = "chk03"
        Me.chk03.Size = New System.Drawing.Size(37, 20)
        Me.chk03.TabIndex = 72
        Me.chk03.Values.Text = "03"
        '
        'chk04
        '
        Me.chk04.Checked = True
        Me.chk04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk04.ContextMenuStrip = Me.cmRunHours
        Me.chk04.Location = New System.Drawing.Point(70, 201)
        Me.chk04.Margin = New System.Windows.Forms.Padding(2)
        Me.chk04.Name = "chk04"
        Me.chk04.Size = New System.Drawing.Size(37, 20)
        Me.chk04.TabIndex = 71
        Me.chk04.Values.Text = "04"
        '
        'chk05
        '
        Me.chk05.Checked = True
        Me.chk05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk05.ContextMenuStrip = Me.cmRunHours
        Me.chk05.Location = New System.Drawing.Point(70, 225)
        Me.chk05.Margin = New System.Windows.Forms.Padding(2)
        Me.chk05.Name = "chk05"
        Me.chk05.Size = New System.Drawing.Size(37, 20)
        Me.chk05.TabIndex = 70
        Me.chk05.Values.Text = "05"
        '
        'chk02
        '
        Me.chk02.Checked = True
        Me.chk02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk02.ContextMenuStrip = Me.cmRunHours
        Me.chk02.Location = New System.Drawing.Point(25, 225)
        Me.chk02.Margin = New System.Windows.Forms.Padding(2)
        Me.chk02.Name = "chk02"
        Me.chk02.Size = New System.Drawing.Size(37, 20)
        Me.chk02.TabIndex = 69
        Me.chk02.Values.Text = "02"
        '
        'chk01
        '
        Me.chk01.Checked = True
        Me.chk01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk01.ContextMenuStrip = Me.cmRunHours
        Me.chk01.Location = New System.Drawing.Point(25, 201)
        Me.chk01.Margin = New System.Windows.Forms.Padding(2)
        Me.chk01.Name = "chk01"
        Me.chk01.Size = New System.Drawing.Size(37, 20)
        Me.chk01.TabIndex = 68
        Me.chk01.Values.Text = "01"
        '
        'chk00
        '
        Me.chk00.Checked = True
        Me.chk00.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk00.ContextMenuStrip = Me.cmRunHours
        Me.chk00.Location = New System.Drawing.Point(25, 177)
        Me.chk00.Margin = New System.Windows.Forms.Padding(10, 10, 2, 2)
        Me.chk00.Name = "chk00"
        Me.chk00.Size = New System.Drawing.Size(37, 20)
        Me.chk00.TabIndex = 67
        Me.chk00.Values.Text = "00"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton2.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton2.TabIndex = 66
        Me.KryptonButton2.Values.Text = "Cancel"
        '
        'cmdContinue2
        '
        Me.cmdContinue2.Location = New System.Drawing.Point(442, 336)
        Me.cmdContinue2.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdContinue2.Name = "cmdContinue2"
        Me.cmdContinue2.Size = New System.Drawing.Size(103, 25)
        Me.cmdContinue2.TabIndex = 56
        Me.cmdContinue2.Values.Text = "Continue >>"
        '
        'chkSunday
        '
        Me.chkSunday.Checked = True
        Me.chkSunday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSunday.ContextMenuStrip = Me.cmRunDays
        Me.chkSunday.Location = New System.Drawing.Point(209, 45)
        Me.chkSunday.Margin = New System.Windows.Forms.Padding(10, 2, 2, 2)
        Me.chkSunday.Name = "chkSunday"
        Me.chkSunday.Size = New System.Drawing.Size(64, 20)
        Me.chkSunday.TabIndex = 22
        Me.chkSunday.Values.Text = "Sunday"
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
        'chkFriday
        '
        Me.chkFriday.Checked = True
        Me.chkFriday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFriday.ContextMenuStrip = Me.cmRunDays
        Me.chkFriday.Location = New System.Drawing.Point(124, 69)
        Me.chkFriday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkFriday.Name = "chkFriday"
        Me.chkFriday.Size = New System.Drawing.Size(56, 20)
        Me.chkFriday.TabIndex = 21
        Me.chkFriday.Values.Text = "Friday"
        '
        'chkThursday
        '
        Me.chkThursday.Checked = True
        Me.chkThursday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThursday.ContextMenuStrip = Me.cmRunDays
        Me.chkThursday.Location = New System.Drawing.Point(124, 45)
        Me.chkThursday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkThursday.Name = "chkThursday"
        Me.chkThursday.Size = New System.Drawing.Size(73, 20)
        Me.chkThursday.TabIndex = 20
        Me.chkThursday.Values.Text = "Thursday"
        '
        'chkSaturday
        '
        Me.chkSaturday.Checked = True
        Me.chkSaturday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaturday.ContextMenuStrip = Me.cmRunDays
        Me.chkSaturday.Location = New System.Drawing.Point(124, 93)
        Me.chkSaturday.Margin = New System.Windows.Forms.Padding(10, 2, 2, 2)
        Me.chkSaturday.Name = "chkSaturday"
        Me.chkSaturday.Size = New System.Drawing.Size(71, 20)
        Me.chkSaturday.TabIndex = 19
        Me.chkSaturday.Values.Text = "Saturday"
        '
        'chkWednesday
        '
        Me.chkWednesday.Checked = True
        Me.chkWednesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWednesday.ContextMenuStrip = Me.cmRunDays
        Me.chkWednesday.Location = New System.Drawing.Point(25, 93)
        Me.chkWednesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkWednesday.Name = "chkWednesday"
        Me.chkWednesday.Size = New System.Drawing.Size(87, 20)
        Me.chkWednesday.TabIndex = 18
        Me.chkWednesday.Values.Text = "Wednesday"
        '
        'chkTuesday
        '
        Me.chkTuesday.Checked = True
        Me.chkTuesday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTuesday.ContextMenuStrip = Me.cmRunDays
        Me.chkTuesday.Location = New System.Drawing.Point(25, 69)
        Me.chkTuesday.Margin = New System.Windows.Forms.Padding(2)
        Me.chkTuesday.Name = "chkTuesday"
        Me.chkTuesday.Size = New System.Drawing.Size(68, 20)
        Me.chkTuesday.TabIndex = 17
        Me.chkTuesday.Values.Text = "Tuesday"
        '
        'chkMonday
        '
        Me.chkMonday.Checked = True
        Me.chkMonday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMonday.ContextMenuStrip = Me.cmRunDays
        Me.chkMonday.Location = New System.Drawing.Point(25, 45)
        Me.chkMonday.Margin = New System.Windows.Forms.Padding(20, 10, 2, 2)
        Me.chkMonday.Name = "chkMonday"
        Me.chkMonday.Size = New System.Drawing.Size(68, 20)
        Me.chkMonday.TabIndex = 15
        Me.chkMonday.Values.Text = "Monday"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(418, 29)
        Me.KryptonLabel3.TabIndex = 8
        Me.KryptonLabel3.Values.Text = "On which days is the workflow allowed to run?"
        '
        'navHotfolder
        '
        Me.navHotfolder.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navHotfolder.Controls.Add(Me.lblInfo)
        Me.navHotfolder.Controls.Add(Me.picHotfolder)
        Me.navHotfolder.Controls.Add(Me.KryptonButton3)
        Me.navHotfolder.Controls.Add(Me.cmdContinue3)
        Me.navHotfolder.Controls.Add(Me.panelHotfolder)
        Me.navHotfolder.Controls.Add(Me.chkIncludeSubdir)
        Me.navHotfolder.Controls.Add(Me.cmdBrowseHotfolder)
        Me.navHotfolder.Controls.Add(Me.txtHotfolder)
        Me.navHotfolder.Controls.Add(Me.optHotfolderYes)
        Me.navHotfolder.Controls.Add(Me.optHotfolderNo)
        Me.navHotfolder.Controls.Add(Me.KryptonLabel5)
        Me.navHotfolder.Flags = 65535
        Me.navHotfolder.LastVisibleSet = True
        Me.navHotfolder.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navHotfolder.Name = "navHotfolder"
        Me.navHotfolder.Size = New System.Drawing.Size(638, 374)
        Me.navHotfolder.Text = "Hotfolder"
        Me.navHotfolder.ToolTipTitle = "Page ToolTip"
        Me.navHotfolder.UniqueName = "F25AD495F2784EDBF25AD495F2784EDB"
        Me.navHotfolder.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblInfo.Location = New System.Drawing.Point(350, 100)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(257, 26)
        Me.lblInfo.TabIndex = 84
        Me.lblInfo.Values.Text = "Click the blue pin to display contextmenu."
        '
        'picHotfolder
        '
        Me.picHotfolder.BackColor = System.Drawing.Color.Transparent
        Me.picHotfolder.Enabled = False
        Me.picHotfolder.Image = CType(resources.GetObject("picHotfolder.Image"), System.Drawing.Image)
        Me.picHotfolder.Location = New System.Drawing.Point(153, 82)
        Me.picHotfolder.Margin = New System.Windows.Forms.Padding(30, 20, 3, 3)
        Me.picHotfolder.Name = "picHotfolder"
        Me.picHotfolder.Size = New System.Drawing.Size(16, 16)
        Me.picHotfolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHotfolder.TabIndex = 76
        Me.picHotfolder.TabStop = False
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton3.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton3.TabIndex = 66
        Me.KryptonButton3.Values.Text = "Cancel"
        '
        'cmdContinue3
        '
        Me.cmdContinue3.Location = New System.Drawing.Point(442, 336)
        Me.cmdContinue3.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdContinue3.Name = "cmdContinue3"
        Me.cmdContinue3.Size = New System.Drawing.Size(103, 25)
        Me.cmdContinue3.TabIndex = 64
        Me.cmdContinue3.Values.Text = "Continue >>"
        '
        'panelHotfolder
        '
        Me.panelHotfolder.Controls.Add(Me.cmdRE)
        Me.panelHotfolder.Controls.Add(Me.KryptonLabel8)
        Me.panelHotfolder.Controls.Add(Me.txtStabletime)
        Me.panelHotfolder.Controls.Add(Me.KryptonLabel7)
        Me.panelHotfolder.Controls.Add(Me.KryptonLabel6)
        Me.panelHotfolder.Controls.Add(Me.txtFilter)
        Me.panelHotfolder.Controls.Add(Me.optFilterUser)
        Me.panelHotfolder.Controls.Add(Me.optFilterImage)
        Me.panelHotfolder.Controls.Add(Me.optFilterText)
        Me.panelHotfolder.Controls.Add(Me.optFilterAll)
        Me.panelHotfolder.Controls.Add(Me.KryptonLabel4)
        Me.panelHotfolder.Location = New System.Drawing.Point(157, 130)
        Me.panelHotfolder.Name = "panelHotfolder"
        Me.panelHotfolder.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelHotfolder.Size = New System.Drawing.Size(471, 198)
        Me.panelHotfolder.TabIndex = 63
        Me.panelHotfolder.Visible = False
        '
        'cmdRE
        '
        Me.cmdRE.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ButtonSpec
        Me.cmdRE.Enabled = False
        Me.cmdRE.Location = New System.Drawing.Point(440, 106)
        Me.cmdRE.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdRE.Name = "cmdRE"
        Me.cmdRE.Size = New System.Drawing.Size(23, 22)
        Me.cmdRE.TabIndex = 53
        Me.cmdRE.Values.Image = CType(resources.GetObject("cmdRE.Values.Image"), System.Drawing.Image)
        Me.cmdRE.Values.Text = ""
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(153, 172)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel8.TabIndex = 9
        Me.KryptonLabel8.Values.Text = "seconds"
        '
        'txtStabletime
        '
        Me.txtStabletime.Location = New System.Drawing.Point(114, 172)
        Me.txtStabletime.Name = "txtStabletime"
        Me.txtStabletime.Size = New System.Drawing.Size(37, 20)
        Me.txtStabletime.TabIndex = 8
        Me.txtStabletime.Text = "20"
        Me.txtStabletime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(3, 172)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel7.TabIndex = 7
        Me.KryptonLabel7.Values.Text = "Stabletime must be"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(3, 140)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(287, 26)
        Me.KryptonLabel6.TabIndex = 6
        Me.KryptonLabel6.Values.Text = "How long must the files have been unchanged?"
        '
        'txtFilter
        '
        Me.txtFilter.Enabled = False
        Me.txtFilter.Location = New System.Drawing.Point(114, 107)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(324, 20)
        Me.txtFilter.TabIndex = 5
        '
        'optFilterUser
        '
        Me.optFilterUser.Location = New System.Drawing.Point(20, 107)
        Me.optFilterUser.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.optFilterUser.Name = "optFilterUser"
        Me.optFilterUser.Size = New System.Drawing.Size(92, 20)
        Me.optFilterUser.TabIndex = 4
        Me.optFilterUser.Values.Text = "Specify Filter"
        '
        'optFilterImage
        '
        Me.optFilterImage.Location = New System.Drawing.Point(20, 81)
        Me.optFilterImage.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.optFilterImage.Name = "optFilterImage"
        Me.optFilterImage.Size = New System.Drawing.Size(232, 20)
        Me.optFilterImage.TabIndex = 3
        Me.optFilterImage.Values.Text = "Image Files ((?i:\.jpg|\.jpeg|\.bmp|\.gif))"
        '
        'optFilterText
        '
        Me.optFilterText.Location = New System.Drawing.Point(20, 55)
        Me.optFilterText.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.optFilterText.Name = "optFilterText"
        Me.optFilterText.Size = New System.Drawing.Size(123, 20)
        Me.optFilterText.TabIndex = 2
        Me.optFilterText.Values.Text = "Text Files ((?i:\.txt))"
        '
        'optFilterAll
        '
        Me.optFilterAll.Checked = True
        Me.optFilterAll.Location = New System.Drawing.Point(20, 29)
        Me.optFilterAll.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.optFilterAll.Name = "optFilterAll"
        Me.optFilterAll.Size = New System.Drawing.Size(77, 20)
        Me.optFilterAll.TabIndex = 1
        Me.optFilterAll.Values.Text = "All Files (.)"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel4.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(243, 26)
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Values.Text = "What type of files should be processed?"
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(175, 104)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 62
        Me.chkIncludeSubdir.Values.Text = "Include Subdirectories"
        '
        'cmdBrowseHotfolder
        '
        Me.cmdBrowseHotfolder.AutoSize = True
        Me.cmdBrowseHotfolder.Location = New System.Drawing.Point(596, 74)
        Me.cmdBrowseHotfolder.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmdBrowseHotfolder.Name = "cmdBrowseHotfolder"
        Me.cmdBrowseHotfolder.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseHotfolder.TabIndex = 61
        Me.cmdBrowseHotfolder.Values.Image = CType(resources.GetObject("cmdBrowseHotfolder.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseHotfolder.Values.Text = ""
        '
        'txtHotfolder
        '
        Me.txtHotfolder.Location = New System.Drawing.Point(175, 78)
        Me.txtHotfolder.Name = "txtHotfolder"
        Me.txtHotfolder.Size = New System.Drawing.Size(415, 20)
        Me.txtHotfolder.TabIndex = 60
        '
        'optHotfolderYes
        '
        Me.optHotfolderYes.Location = New System.Drawing.Point(25, 78)
        Me.optHotfolderYes.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optHotfolderYes.Name = "optHotfolderYes"
        Me.optHotfolderYes.Size = New System.Drawing.Size(126, 20)
        Me.optHotfolderYes.TabIndex = 59
        Me.optHotfolderYes.Values.Text = "Yes, monitor folder"
        '
        'optHotfolderNo
        '
        Me.optHotfolderNo.Checked = True
        Me.optHotfolderNo.Location = New System.Drawing.Point(25, 45)
        Me.optHotfolderNo.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optHotfolderNo.Name = "optHotfolderNo"
        Me.optHotfolderNo.Size = New System.Drawing.Size(39, 20)
        Me.optHotfolderNo.TabIndex = 58
        Me.optHotfolderNo.Values.Text = "No"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel5.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(453, 29)
        Me.KryptonLabel5.TabIndex = 57
        Me.KryptonLabel5.Values.Text = "Do you want to start when files appear in a folder?"
        '
        'navFTP
        '
        Me.navFTP.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFTP.Controls.Add(Me.KryptonLabel9)
        Me.navFTP.Controls.Add(Me.KryptonButton4)
        Me.navFTP.Controls.Add(Me.KryptonButton5)
        Me.navFTP.Flags = 65535
        Me.navFTP.LastVisibleSet = True
        Me.navFTP.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFTP.Name = "navFTP"
        Me.navFTP.Size = New System.Drawing.Size(638, 374)
        Me.navFTP.Text = "FTP"
        Me.navFTP.ToolTipTitle = "Page ToolTip"
        Me.navFTP.UniqueName = "23C22D8996234B5F23C22D8996234B5F"
        Me.navFTP.Visible = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel9.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(405, 29)
        Me.KryptonLabel9.TabIndex = 68
        Me.KryptonLabel9.Values.Text = "Do you want to check an FTP-server for files?"
        '
        'KryptonButton4
        '
        Me.KryptonButton4.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton4.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton4.Name = "KryptonButton4"
        Me.KryptonButton4.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton4.TabIndex = 66
        Me.KryptonButton4.Values.Text = "Cancel"
        '
        'KryptonButton5
        '
        Me.KryptonButton5.Location = New System.Drawing.Point(442, 336)
        Me.KryptonButton5.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton5.Name = "KryptonButton5"
        Me.KryptonButton5.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton5.TabIndex = 65
        Me.KryptonButton5.Values.Text = "Continue >>"
        '
        'navQuery
        '
        Me.navQuery.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navQuery.Controls.Add(Me.KryptonLabel10)
        Me.navQuery.Controls.Add(Me.KryptonButton6)
        Me.navQuery.Controls.Add(Me.KryptonButton7)
        Me.navQuery.Flags = 65535
        Me.navQuery.LastVisibleSet = True
        Me.navQuery.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navQuery.Name = "navQuery"
        Me.navQuery.Size = New System.Drawing.Size(638, 374)
        Me.navQuery.Text = "Query"
        Me.navQuery.ToolTipTitle = "Page ToolTip"
        Me.navQuery.UniqueName = "CCEC733C29DC4F7ACCEC733C29DC4F7A"
        Me.navQuery.Visible = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel10.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(326, 29)
        Me.KryptonLabel10.TabIndex = 69
        Me.KryptonLabel10.Values.Text = "Do you want a query-based trigger?"
        '
        'KryptonButton6
        '
        Me.KryptonButton6.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton6.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton6.Name = "KryptonButton6"
        Me.KryptonButton6.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton6.TabIndex = 68
        Me.KryptonButton6.Values.Text = "Cancel"
        '
        'KryptonButton7
        '
        Me.KryptonButton7.Location = New System.Drawing.Point(442, 336)
        Me.KryptonButton7.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton7.Name = "KryptonButton7"
        Me.KryptonButton7.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton7.TabIndex = 67
        Me.KryptonButton7.Values.Text = "Continue >>"
        '
        'navActions
        '
        Me.navActions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navActions.Controls.Add(Me.optActionPurge)
        Me.navActions.Controls.Add(Me.listCommands)
        Me.navActions.Controls.Add(Me.cmdActionFinalize)
        Me.navActions.Controls.Add(Me.lblCommands)
        Me.navActions.Controls.Add(Me.optActionLater)
        Me.navActions.Controls.Add(Me.optActionMove)
        Me.navActions.Controls.Add(Me.optActionCopy)
        Me.navActions.Controls.Add(Me.KryptonLabel11)
        Me.navActions.Controls.Add(Me.KryptonButton8)
        Me.navActions.Controls.Add(Me.KryptonButton9)
        Me.navActions.Flags = 65535
        Me.navActions.LastVisibleSet = True
        Me.navActions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navActions.Name = "navActions"
        Me.navActions.Size = New System.Drawing.Size(638, 374)
        Me.navActions.Text = "Actions"
        Me.navActions.ToolTipTitle = "Page ToolTip"
        Me.navActions.UniqueName = "7E186FC085D44B627E186FC085D44B62"
        Me.navActions.Visible = False
        '
        'optActionPurge
        '
        Me.optActionPurge.Location = New System.Drawing.Point(25, 144)
        Me.optActionPurge.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optActionPurge.Name = "optActionPurge"
        Me.optActionPurge.Size = New System.Drawing.Size(82, 20)
        Me.optActionPurge.TabIndex = 89
        Me.optActionPurge.Values.Text = "Purge Files"
        '
        'listCommands
        '
        Me.listCommands.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.listCommands.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.listCommands.ContentPanel.Name = ""
        Me.listCommands.ContentPanel.Size = New System.Drawing.Size(221, 274)
        Me.listCommands.ContentPanel.TabIndex = 3
        Me.listCommands.ContentPanel.TabStop = False
        Me.listCommands.Cursor = System.Windows.Forms.Cursors.Default
        BorderCornerShape4.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape4.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape4.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape4.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Round
        ControlFormatStyle1.BorderCornerShape = BorderCornerShape4
        ControlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listCommands.FormatStyle = ControlFormatStyle1
        Me.listCommands.Location = New System.Drawing.Point(400, 45)
        Me.listCommands.Name = "listCommands"
        Me.listCommands.Size = New System.Drawing.Size(225, 278)
        Me.listCommands.TabIndex = 88
        Me.listCommands.Text = "ListBox1"
        Me.listCommands.Visible = False
        Me.listCommands.WatermarkImage = WatermarkImage2
        '
        'cmdActionFinalize
        '
        Me.cmdActionFinalize.Location = New System.Drawing.Point(287, 336)
        Me.cmdActionFinalize.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdActionFinalize.Name = "cmdActionFinalize"
        Me.cmdActionFinalize.Size = New System.Drawing.Size(103, 25)
        Me.cmdActionFinalize.TabIndex = 87
        Me.cmdActionFinalize.Values.Text = "Finalize >>"
        '
        'lblCommands
        '
        Me.lblCommands.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblCommands.Location = New System.Drawing.Point(395, 17)
        Me.lblCommands.Name = "lblCommands"
        Me.lblCommands.Size = New System.Drawing.Size(102, 26)
        Me.lblCommands.TabIndex = 76
        Me.lblCommands.Values.Text = "Command List :"
        Me.lblCommands.Visible = False
        '
        'optActionLater
        '
        Me.optActionLater.Checked = True
        Me.optActionLater.Location = New System.Drawing.Point(25, 45)
        Me.optActionLater.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optActionLater.Name = "optActionLater"
        Me.optActionLater.Size = New System.Drawing.Size(249, 20)
        Me.optActionLater.TabIndex = 74
        Me.optActionLater.Values.Text = "Never mind, I'll add the commands later..."
        '
        'optActionMove
        '
        Me.optActionMove.Location = New System.Drawing.Point(25, 111)
        Me.optActionMove.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optActionMove.Name = "optActionMove"
        Me.optActionMove.Size = New System.Drawing.Size(80, 20)
        Me.optActionMove.TabIndex = 73
        Me.optActionMove.Values.Text = "Move Files"
        '
        'optActionCopy
        '
        Me.optActionCopy.Location = New System.Drawing.Point(25, 78)
        Me.optActionCopy.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optActionCopy.Name = "optActionCopy"
        Me.optActionCopy.Size = New System.Drawing.Size(78, 20)
        Me.optActionCopy.TabIndex = 72
        Me.optActionCopy.Values.Text = "Copy Files"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel11.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(354, 29)
        Me.KryptonLabel11.TabIndex = 71
        Me.KryptonLabel11.Values.Text = "What do you want the workflow to do?"
        '
        'KryptonButton8
        '
        Me.KryptonButton8.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton8.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton8.Name = "KryptonButton8"
        Me.KryptonButton8.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton8.TabIndex = 70
        Me.KryptonButton8.Values.Text = "Cancel"
        '
        'KryptonButton9
        '
        Me.KryptonButton9.Enabled = False
        Me.KryptonButton9.Location = New System.Drawing.Point(400, 336)
        Me.KryptonButton9.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton9.Name = "KryptonButton9"
        Me.KryptonButton9.Size = New System.Drawing.Size(145, 25)
        Me.KryptonButton9.TabIndex = 69
        Me.KryptonButton9.Values.Text = "Setup Command >>"
        '
        'navCopy
        '
        Me.navCopy.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCopy.Controls.Add(Me.KryptonButton18)
        Me.navCopy.Controls.Add(Me.cmdCopyFileProps)
        Me.navCopy.Controls.Add(Me.KryptonButton12)
        Me.navCopy.Controls.Add(Me.KryptonButton13)
        Me.navCopy.Controls.Add(Me.chkOverwrite)
        Me.navCopy.Controls.Add(Me.chkAutoCreate)
        Me.navCopy.Controls.Add(Me.KryptonLabel22)
        Me.navCopy.Controls.Add(Me.picDestination)
        Me.navCopy.Controls.Add(Me.cmdBrowseDestination)
        Me.navCopy.Controls.Add(Me.txtDestination)
        Me.navCopy.Controls.Add(Me.KryptonLabel21)
        Me.navCopy.Controls.Add(Me.KryptonRadioButton2)
        Me.navCopy.Controls.Add(Me.KryptonRadioButton1)
        Me.navCopy.Controls.Add(Me.KryptonLabel20)
        Me.navCopy.Controls.Add(Me.picSourcefile)
        Me.navCopy.Controls.Add(Me.cmdBrowseSourcefile)
        Me.navCopy.Controls.Add(Me.txtSourcefile)
        Me.navCopy.Controls.Add(Me.KryptonLabel12)
        Me.navCopy.Flags = 65535
        Me.navCopy.LastVisibleSet = True
        Me.navCopy.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCopy.Name = "navCopy"
        Me.navCopy.Size = New System.Drawing.Size(638, 374)
        Me.navCopy.Text = "CopyFile"
        Me.navCopy.ToolTipTitle = "Page ToolTip"
        Me.navCopy.UniqueName = "2551305027C84DB52551305027C84DB5"
        Me.navCopy.Visible = False
        '
        'KryptonButton18
        '
        Me.KryptonButton18.Location = New System.Drawing.Point(293, 336)
        Me.KryptonButton18.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton18.Name = "KryptonButton18"
        Me.KryptonButton18.Size = New System.Drawing.Size(139, 25)
        Me.KryptonButton18.TabIndex = 89
        Me.KryptonButton18.Values.Text = "Add New Command"
        '
        'cmdCopyFileProps
        '
        Me.cmdCopyFileProps.Location = New System.Drawing.Point(512, 45)
        Me.cmdCopyFileProps.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdCopyFileProps.Name = "cmdCopyFileProps"
        Me.cmdCopyFileProps.Size = New System.Drawing.Size(103, 25)
        Me.cmdCopyFileProps.TabIndex = 88
        Me.cmdCopyFileProps.Values.Text = "Show Properties"
        '
        'KryptonButton12
        '
        Me.KryptonButton12.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton12.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton12.Name = "KryptonButton12"
        Me.KryptonButton12.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton12.TabIndex = 87
        Me.KryptonButton12.Values.Text = "Cancel"
        '
        'KryptonButton13
        '
        Me.KryptonButton13.Location = New System.Drawing.Point(442, 336)
        Me.KryptonButton13.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton13.Name = "KryptonButton13"
        Me.KryptonButton13.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton13.TabIndex = 86
        Me.KryptonButton13.Values.Text = "Finalize >>"
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Location = New System.Drawing.Point(57, 276)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(148, 20)
        Me.chkOverwrite.TabIndex = 85
        Me.chkOverwrite.Values.Text = "Overwrite Existing Files"
        '
        'chkAutoCreate
        '
        Me.chkAutoCreate.Location = New System.Drawing.Point(57, 250)
        Me.chkAutoCreate.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkAutoCreate.Name = "chkAutoCreate"
        Me.chkAutoCreate.Size = New System.Drawing.Size(263, 20)
        Me.chkAutoCreate.TabIndex = 84
        Me.chkAutoCreate.Values.Text = "Automatically Create Missing Subdirectories"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel22.Location = New System.Drawing.Point(337, 281)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(257, 26)
        Me.KryptonLabel22.TabIndex = 83
        Me.KryptonLabel22.Values.Text = "Click the blue pin to display contextmenu."
        '
        'picDestination
        '
        Me.picDestination.BackColor = System.Drawing.Color.Transparent
        Me.picDestination.Image = CType(resources.GetObject("picDestination.Image"), System.Drawing.Image)
        Me.picDestination.Location = New System.Drawing.Point(35, 226)
        Me.picDestination.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestination.Name = "picDestination"
        Me.picDestination.Size = New System.Drawing.Size(16, 16)
        Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestination.TabIndex = 82
        Me.picDestination.TabStop = False
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(590, 218)
        Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 81
        Me.cmdBrowseDestination.Values.Image = CType(resources.GetObject("cmdBrowseDestination.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(57, 222)
        Me.txtDestination.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(527, 20)
        Me.txtDestination.TabIndex = 80
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel21.Location = New System.Drawing.Point(21, 185)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(244, 26)
        Me.KryptonLabel21.TabIndex = 79
        Me.KryptonLabel21.Values.Text = "Where do you want to copy the files to?"
        '
        'KryptonRadioButton2
        '
        Me.KryptonRadioButton2.Location = New System.Drawing.Point(25, 113)
        Me.KryptonRadioButton2.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton2.Name = "KryptonRadioButton2"
        Me.KryptonRadioButton2.Size = New System.Drawing.Size(129, 20)
        Me.KryptonRadioButton2.TabIndex = 78
        Me.KryptonRadioButton2.Values.Text = "Configure manually"
        '
        'KryptonRadioButton1
        '
        Me.KryptonRadioButton1.Checked = True
        Me.KryptonRadioButton1.Location = New System.Drawing.Point(25, 80)
        Me.KryptonRadioButton1.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton1.Name = "KryptonRadioButton1"
        Me.KryptonRadioButton1.Size = New System.Drawing.Size(226, 20)
        Me.KryptonRadioButton1.TabIndex = 77
        Me.KryptonRadioButton1.Values.Text = "Files found by workflow (in hotfolder)"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel20.Location = New System.Drawing.Point(21, 45)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(205, 26)
        Me.KryptonLabel20.TabIndex = 76
        Me.KryptonLabel20.Values.Text = "Which files do you want to copy?"
        '
        'picSourcefile
        '
        Me.picSourcefile.BackColor = System.Drawing.Color.Transparent
        Me.picSourcefile.Enabled = False
        Me.picSourcefile.Image = CType(resources.GetObject("picSourcefile.Image"), System.Drawing.Image)
        Me.picSourcefile.Location = New System.Drawing.Point(35, 149)
        Me.picSourcefile.Margin = New System.Windows.Forms.Padding(30, 20, 3, 3)
        Me.picSourcefile.Name = "picSourcefile"
        Me.picSourcefile.Size = New System.Drawing.Size(16, 16)
        Me.picSourcefile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSourcefile.TabIndex = 75
        Me.picSourcefile.TabStop = False
        '
        'cmdBrowseSourcefile
        '
        Me.cmdBrowseSourcefile.AutoSize = True
        Me.cmdBrowseSourcefile.Enabled = False
        Me.cmdBrowseSourcefile.Location = New System.Drawing.Point(590, 141)
        Me.cmdBrowseSourcefile.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmdBrowseSourcefile.Name = "cmdBrowseSourcefile"
        Me.cmdBrowseSourcefile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSourcefile.TabIndex = 74
        Me.cmdBrowseSourcefile.Values.Image = CType(resources.GetObject("cmdBrowseSourcefile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseSourcefile.Values.Text = ""
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Enabled = False
        Me.txtSourcefile.Location = New System.Drawing.Point(57, 145)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(527, 20)
        Me.txtSourcefile.TabIndex = 73
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel12.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(100, 29)
        Me.KryptonLabel12.TabIndex = 72
        Me.KryptonLabel12.Values.Text = "Copy Files"
        '
        'navMove
        '
        Me.navMove.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navMove.Controls.Add(Me.KryptonButton19)
        Me.navMove.Controls.Add(Me.chkMoveNewer)
        Me.navMove.Controls.Add(Me.cmdMoveFileProps)
        Me.navMove.Controls.Add(Me.KryptonButton14)
        Me.navMove.Controls.Add(Me.KryptonButton15)
        Me.navMove.Controls.Add(Me.KryptonLabel24)
        Me.navMove.Controls.Add(Me.chkMoveOverwrite)
        Me.navMove.Controls.Add(Me.chkMoveAutoCreate)
        Me.navMove.Controls.Add(Me.picMoveDest)
        Me.navMove.Controls.Add(Me.cmdBrowseMoveDest)
        Me.navMove.Controls.Add(Me.txtMoveDest)
        Me.navMove.Controls.Add(Me.KryptonLabel13)
        Me.navMove.Controls.Add(Me.KryptonRadioButton3)
        Me.navMove.Controls.Add(Me.KryptonRadioButton4)
        Me.navMove.Controls.Add(Me.KryptonLabel14)
        Me.navMove.Controls.Add(Me.picMoveSource)
        Me.navMove.Controls.Add(Me.cmdBrowseMoveSource)
        Me.navMove.Controls.Add(Me.txtMoveSource)
        Me.navMove.Controls.Add(Me.KryptonLabel23)
        Me.navMove.Flags = 65535
        Me.navMove.LastVisibleSet = True
        Me.navMove.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navMove.Name = "navMove"
        Me.navMove.Size = New System.Drawing.Size(638, 374)
        Me.navMove.Text = "MoveFile"
        Me.navMove.ToolTipTitle = "Page ToolTip"
        Me.navMove.UniqueName = "3B21932101124B1C3B21932101124B1C"
        Me.navMove.Visible = False
        '
        'KryptonButton19
        '
        Me.KryptonButton19.Location = New System.Drawing.Point(293, 336)
        Me.KryptonButton19.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton19.Name = "KryptonButton19"
        Me.KryptonButton19.Size = New System.Drawing.Size(139, 25)
        Me.KryptonButton19.TabIndex = 104
        Me.KryptonButton19.Values.Text = "Add New Command"
        '
        'chkMoveNewer
        '
        Me.chkMoveNewer.Location = New System.Drawing.Point(326, 248)
        Me.chkMoveNewer.Name = "chkMoveNewer"
        Me.chkMoveNewer.Size = New System.Drawing.Size(176, 20)
        Me.chkMoveNewer.TabIndex = 103
        Me.chkMoveNewer.Values.Text = "Don't Overwrite Newer Files"
        '
        'cmdMoveFileProps
        '
        Me.cmdMoveFileProps.Location = New System.Drawing.Point(512, 45)
        Me.cmdMoveFileProps.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdMoveFileProps.Name = "cmdMoveFileProps"
        Me.cmdMoveFileProps.Size = New System.Drawing.Size(103, 25)
        Me.cmdMoveFileProps.TabIndex = 102
        Me.cmdMoveFileProps.Values.Text = "Show Properties"
        '
        'KryptonButton14
        '
        Me.KryptonButton14.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton14.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton14.Name = "KryptonButton14"
        Me.KryptonButton14.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton14.TabIndex = 101
        Me.KryptonButton14.Values.Text = "Cancel"
        '
        'KryptonButton15
        '
        Me.KryptonButton15.Location = New System.Drawing.Point(442, 336)
        Me.KryptonButton15.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton15.Name = "KryptonButton15"
        Me.KryptonButton15.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton15.TabIndex = 100
        Me.KryptonButton15.Values.Text = "Finalize >>"
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel24.Location = New System.Drawing.Point(337, 281)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(257, 26)
        Me.KryptonLabel24.TabIndex = 99
        Me.KryptonLabel24.Values.Text = "Click the blue pin to display contextmenu."
        '
        'chkMoveOverwrite
        '
        Me.chkMoveOverwrite.Location = New System.Drawing.Point(57, 276)
        Me.chkMoveOverwrite.Name = "chkMoveOverwrite"
        Me.chkMoveOverwrite.Size = New System.Drawing.Size(148, 20)
        Me.chkMoveOverwrite.TabIndex = 98
        Me.chkMoveOverwrite.Values.Text = "Overwrite Existing Files"
        '
        'chkMoveAutoCreate
        '
        Me.chkMoveAutoCreate.Location = New System.Drawing.Point(57, 250)
        Me.chkMoveAutoCreate.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkMoveAutoCreate.Name = "chkMoveAutoCreate"
        Me.chkMoveAutoCreate.Size = New System.Drawing.Size(263, 20)
        Me.chkMoveAutoCreate.TabIndex = 97
        Me.chkMoveAutoCreate.Values.Text = "Automatically Create Missing Subdirectories"
        '
        'picMoveDest
        '
        Me.picMoveDest.BackColor = System.Drawing.Color.Transparent
        Me.picMoveDest.Image = CType(resources.GetObject("picMoveDest.Image"), System.Drawing.Image)
        Me.picMoveDest.Location = New System.Drawing.Point(35, 226)
        Me.picMoveDest.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMoveDest.Name = "picMoveDest"
        Me.picMoveDest.Size = New System.Drawing.Size(16, 16)
        Me.picMoveDest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoveDest.TabIndex = 96
        Me.picMoveDest.TabStop = False
        '
        'cmdBrowseMoveDest
        '
        Me.cmdBrowseMoveDest.AutoSize = True
        Me.cmdBrowseMoveDest.Location = New System.Drawing.Point(590, 218)
        Me.cmdBrowseMoveDest.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseMoveDest.Name = "cmdBrowseMoveDest"
        Me.cmdBrowseMoveDest.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseMoveDest.TabIndex = 95
        Me.cmdBrowseMoveDest.Values.Image = CType(resources.GetObject("cmdBrowseMoveDest.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseMoveDest.Values.Text = ""
        '
        'txtMoveDest
        '
        Me.txtMoveDest.Location = New System.Drawing.Point(57, 222)
        Me.txtMoveDest.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtMoveDest.Name = "txtMoveDest"
        Me.txtMoveDest.Size = New System.Drawing.Size(527, 20)
        Me.txtMoveDest.TabIndex = 94
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel13.Location = New System.Drawing.Point(21, 185)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(244, 26)
        Me.KryptonLabel13.TabIndex = 93
        Me.KryptonLabel13.Values.Text = "Where do you want to copy the files to?"
        '
        'KryptonRadioButton3
        '
        Me.KryptonRadioButton3.Location = New System.Drawing.Point(25, 113)
        Me.KryptonRadioButton3.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton3.Name = "KryptonRadioButton3"
        Me.KryptonRadioButton3.Size = New System.Drawing.Size(129, 20)
        Me.KryptonRadioButton3.TabIndex = 92
        Me.KryptonRadioButton3.Values.Text = "Configure manually"
        '
        'KryptonRadioButton4
        '
        Me.KryptonRadioButton4.Checked = True
        Me.KryptonRadioButton4.Location = New System.Drawing.Point(25, 80)
        Me.KryptonRadioButton4.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton4.Name = "KryptonRadioButton4"
        Me.KryptonRadioButton4.Size = New System.Drawing.Size(226, 20)
        Me.KryptonRadioButton4.TabIndex = 91
        Me.KryptonRadioButton4.Values.Text = "Files found by workflow (in hotfolder)"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel14.Location = New System.Drawing.Point(21, 45)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(205, 26)
        Me.KryptonLabel14.TabIndex = 90
        Me.KryptonLabel14.Values.Text = "Which files do you want to copy?"
        '
        'picMoveSource
        '
        Me.picMoveSource.BackColor = System.Drawing.Color.Transparent
        Me.picMoveSource.Enabled = False
        Me.picMoveSource.Image = CType(resources.GetObject("picMoveSource.Image"), System.Drawing.Image)
        Me.picMoveSource.Location = New System.Drawing.Point(35, 149)
        Me.picMoveSource.Margin = New System.Windows.Forms.Padding(30, 20, 3, 3)
        Me.picMoveSource.Name = "picMoveSource"
        Me.picMoveSource.Size = New System.Drawing.Size(16, 16)
        Me.picMoveSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoveSource.TabIndex = 89
        Me.picMoveSource.TabStop = False
        '
        'cmdBrowseMoveSource
        '
        Me.cmdBrowseMoveSource.AutoSize = True
        Me.cmdBrowseMoveSource.Enabled = False
        Me.cmdBrowseMoveSource.Location = New System.Drawing.Point(590, 141)
        Me.cmdBrowseMoveSource.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmdBrowseMoveSource.Name = "cmdBrowseMoveSource"
        Me.cmdBrowseMoveSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseMoveSource.TabIndex = 88
        Me.cmdBrowseMoveSource.Values.Image = CType(resources.GetObject("cmdBrowseMoveSource.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseMoveSource.Values.Text = ""
        '
        'txtMoveSource
        '
        Me.txtMoveSource.Enabled = False
        Me.txtMoveSource.Location = New System.Drawing.Point(57, 145)
        Me.txtMoveSource.Name = "txtMoveSource"
        Me.txtMoveSource.Size = New System.Drawing.Size(527, 20)
        Me.txtMoveSource.TabIndex = 87
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel23.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(105, 29)
        Me.KryptonLabel23.TabIndex = 86
        Me.KryptonLabel23.Values.Text = "Move Files"
        '
        'navPurge
        '
        Me.navPurge.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPurge.Controls.Add(Me.KryptonPanel1)
        Me.navPurge.Controls.Add(Me.KryptonLabel34)
        Me.navPurge.Controls.Add(Me.KryptonLabel33)
        Me.navPurge.Controls.Add(Me.txtPurgeDays)
        Me.navPurge.Controls.Add(Me.picDays)
        Me.navPurge.Controls.Add(Me.KryptonLabel32)
        Me.navPurge.Controls.Add(Me.chkPurgeEmpty)
        Me.navPurge.Controls.Add(Me.chkPurgeIncludeHidden)
        Me.navPurge.Controls.Add(Me.chkPurgeIncludeSubdir)
        Me.navPurge.Controls.Add(Me.KryptonLabel31)
        Me.navPurge.Controls.Add(Me.KryptonButton22)
        Me.navPurge.Controls.Add(Me.KryptonButton23)
        Me.navPurge.Controls.Add(Me.KryptonButton24)
        Me.navPurge.Controls.Add(Me.KryptonButton21)
        Me.navPurge.Controls.Add(Me.KryptonRadioButton5)
        Me.navPurge.Controls.Add(Me.KryptonRadioButton6)
        Me.navPurge.Controls.Add(Me.KryptonLabel30)
        Me.navPurge.Controls.Add(Me.picSourcePurge)
        Me.navPurge.Controls.Add(Me.cmdBrowsePurge)
        Me.navPurge.Controls.Add(Me.txtSourcePurge)
        Me.navPurge.Controls.Add(Me.KryptonLabel29)
        Me.navPurge.Flags = 65535
        Me.navPurge.LastVisibleSet = True
        Me.navPurge.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPurge.Name = "navPurge"
        Me.navPurge.Size = New System.Drawing.Size(638, 374)
        Me.navPurge.Text = "Purge Files"
        Me.navPurge.ToolTipTitle = "Page ToolTip"
        Me.navPurge.UniqueName = "60ED808A3569420860ED808A35694208"
        Me.navPurge.Visible = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.optPurgeTree)
        Me.KryptonPanel1.Controls.Add(Me.optPurgeFile)
        Me.KryptonPanel1.Location = New System.Drawing.Point(8, 76)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(234, 37)
        Me.KryptonPanel1.TabIndex = 132
        '
        'optPurgeTree
        '
        Me.optPurgeTree.Location = New System.Drawing.Point(101, 5)
        Me.optPurgeTree.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.optPurgeTree.Name = "optPurgeTree"
        Me.optPurgeTree.Size = New System.Drawing.Size(99, 20)
        Me.optPurgeTree.TabIndex = 118
        Me.optPurgeTree.Values.Text = "Directory Tree"
        '
        'optPurgeFile
        '
        Me.optPurgeFile.Checked = True
        Me.optPurgeFile.Location = New System.Drawing.Point(17, 5)
        Me.optPurgeFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.optPurgeFile.Name = "optPurgeFile"
        Me.optPurgeFile.Size = New System.Drawing.Size(78, 20)
        Me.optPurgeFile.TabIndex = 117
        Me.optPurgeFile.Values.Text = "Single File"
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel34.Location = New System.Drawing.Point(327, 297)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.Size = New System.Drawing.Size(257, 26)
        Me.KryptonLabel34.TabIndex = 131
        Me.KryptonLabel34.Values.Text = "Click the blue pin to display contextmenu."
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel33.Location = New System.Drawing.Point(368, 258)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(48, 26)
        Me.KryptonLabel33.TabIndex = 130
        Me.KryptonLabel33.Values.Text = "day(s)"
        '
        'txtPurgeDays
        '
        Me.txtPurgeDays.Location = New System.Drawing.Point(266, 261)
        Me.txtPurgeDays.Name = "txtPurgeDays"
        Me.txtPurgeDays.Size = New System.Drawing.Size(100, 20)
        Me.txtPurgeDays.TabIndex = 129
        Me.txtPurgeDays.Text = "7"
        Me.txtPurgeDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picDays
        '
        Me.picDays.BackColor = System.Drawing.Color.Transparent
        Me.picDays.Image = CType(resources.GetObject("picDays.Image"), System.Drawing.Image)
        Me.picDays.Location = New System.Drawing.Point(244, 264)
        Me.picDays.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDays.Name = "picDays"
        Me.picDays.Size = New System.Drawing.Size(16, 16)
        Me.picDays.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDays.TabIndex = 128
        Me.picDays.TabStop = False
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel32.Location = New System.Drawing.Point(57, 258)
        Me.KryptonLabel32.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.Size = New System.Drawing.Size(186, 26)
        Me.KryptonLabel32.TabIndex = 127
        Me.KryptonLabel32.Values.Text = "Purge files that are older then"
        '
        'chkPurgeEmpty
        '
        Me.chkPurgeEmpty.Location = New System.Drawing.Point(448, 158)
        Me.chkPurgeEmpty.Name = "chkPurgeEmpty"
        Me.chkPurgeEmpty.Size = New System.Drawing.Size(167, 20)
        Me.chkPurgeEmpty.TabIndex = 126
        Me.chkPurgeEmpty.Values.Text = "Remove Empty Directories"
        Me.chkPurgeEmpty.Visible = False
        '
        'chkPurgeIncludeHidden
        '
        Me.chkPurgeIncludeHidden.Location = New System.Drawing.Point(287, 184)
        Me.chkPurgeIncludeHidden.Name = "chkPurgeIncludeHidden"
        Me.chkPurgeIncludeHidden.Size = New System.Drawing.Size(134, 20)
        Me.chkPurgeIncludeHidden.TabIndex = 125
        Me.chkPurgeIncludeHidden.Values.Text = "Include Hidden Files"
        Me.chkPurgeIncludeHidden.Visible = False
        '
        'chkPurgeIncludeSubdir
        '
        Me.chkPurgeIncludeSubdir.Location = New System.Drawing.Point(287, 158)
        Me.chkPurgeIncludeSubdir.Name = "chkPurgeIncludeSubdir"
        Me.chkPurgeIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkPurgeIncludeSubdir.TabIndex = 124
        Me.chkPurgeIncludeSubdir.Values.Text = "Include Subdirectories"
        Me.chkPurgeIncludeSubdir.Visible = False
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel31.Location = New System.Drawing.Point(20, 45)
        Me.KryptonLabel31.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.Size = New System.Drawing.Size(325, 26)
        Me.KryptonLabel31.TabIndex = 119
        Me.KryptonLabel31.Values.Text = "Do you want to purge a single file or a directory-tree?"
        '
        'KryptonButton22
        '
        Me.KryptonButton22.Location = New System.Drawing.Point(293, 336)
        Me.KryptonButton22.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton22.Name = "KryptonButton22"
        Me.KryptonButton22.Size = New System.Drawing.Size(139, 25)
        Me.KryptonButton22.TabIndex = 107
        Me.KryptonButton22.Values.Text = "Add New Command"
        '
        'KryptonButton23
        '
        Me.KryptonButton23.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton23.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton23.Name = "KryptonButton23"
        Me.KryptonButton23.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton23.TabIndex = 106
        Me.KryptonButton23.Values.Text = "Cancel"
        '
        'KryptonButton24
        '
        Me.KryptonButton24.Location = New System.Drawing.Point(442, 336)
        Me.KryptonButton24.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton24.Name = "KryptonButton24"
        Me.KryptonButton24.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton24.TabIndex = 105
        Me.KryptonButton24.Values.Text = "Finalize >>"
        '
        'KryptonButton21
        '
        Me.KryptonButton21.Location = New System.Drawing.Point(512, 45)
        Me.KryptonButton21.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton21.Name = "KryptonButton21"
        Me.KryptonButton21.Size = New System.Drawing.Size(103, 25)
        Me.KryptonButton21.TabIndex = 103
        Me.KryptonButton21.Values.Text = "Show Properties"
        '
        'KryptonRadioButton5
        '
        Me.KryptonRadioButton5.Location = New System.Drawing.Point(25, 191)
        Me.KryptonRadioButton5.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton5.Name = "KryptonRadioButton5"
        Me.KryptonRadioButton5.Size = New System.Drawing.Size(129, 20)
        Me.KryptonRadioButton5.TabIndex = 98
        Me.KryptonRadioButton5.Values.Text = "Configure manually"
        '
        'KryptonRadioButton6
        '
        Me.KryptonRadioButton6.Checked = True
        Me.KryptonRadioButton6.Location = New System.Drawing.Point(25, 158)
        Me.KryptonRadioButton6.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonRadioButton6.Name = "KryptonRadioButton6"
        Me.KryptonRadioButton6.Size = New System.Drawing.Size(226, 20)
        Me.KryptonRadioButton6.TabIndex = 97
        Me.KryptonRadioButton6.Values.Text = "Files found by workflow (in hotfolder)"
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel30.Location = New System.Drawing.Point(21, 123)
        Me.KryptonLabel30.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(211, 26)
        Me.KryptonLabel30.TabIndex = 96
        Me.KryptonLabel30.Values.Text = "Which files do you want to purge?"
        '
        'picSourcePurge
        '
        Me.picSourcePurge.BackColor = System.Drawing.Color.Transparent
        Me.picSourcePurge.Enabled = False
        Me.picSourcePurge.Image = CType(resources.GetObject("picSourcePurge.Image"), System.Drawing.Image)
        Me.picSourcePurge.Location = New System.Drawing.Point(35, 227)
        Me.picSourcePurge.Margin = New System.Windows.Forms.Padding(30, 20, 3, 3)
        Me.picSourcePurge.Name = "picSourcePurge"
        Me.picSourcePurge.Size = New System.Drawing.Size(16, 16)
        Me.picSourcePurge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSourcePurge.TabIndex = 95
        Me.picSourcePurge.TabStop = False
        '
        'cmdBrowsePurge
        '
        Me.cmdBrowsePurge.AutoSize = True
        Me.cmdBrowsePurge.Enabled = False
        Me.cmdBrowsePurge.Location = New System.Drawing.Point(590, 219)
        Me.cmdBrowsePurge.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmdBrowsePurge.Name = "cmdBrowsePurge"
        Me.cmdBrowsePurge.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowsePurge.TabIndex = 94
        Me.cmdBrowsePurge.Values.Image = CType(resources.GetObject("cmdBrowsePurge.Values.Image"), System.Drawing.Image)
        Me.cmdBrowsePurge.Values.Text = ""
        '
        'txtSourcePurge
        '
        Me.txtSourcePurge.Enabled = False
        Me.txtSourcePurge.Location = New System.Drawing.Point(57, 223)
        Me.txtSourcePurge.Name = "txtSourcePurge"
        Me.txtSourcePurge.Size = New System.Drawing.Size(527, 20)
        Me.txtSourcePurge.TabIndex = 93
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel29.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(107, 29)
        Me.KryptonLabel29.TabIndex = 87
        Me.KryptonLabel29.Values.Text = "Purge Files"
        '
        'navFinalize
        '
        Me.navFinalize.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navFinalize.Controls.Add(Me.lblCommandsInfo)
        Me.navFinalize.Controls.Add(Me.chkAddErrorAction)
        Me.navFinalize.Controls.Add(Me.KryptonButton10)
        Me.navFinalize.Controls.Add(Me.KryptonButton11)
        Me.navFinalize.Controls.Add(Me.txtDescription)
        Me.navFinalize.Controls.Add(Me.KryptonLabel18)
        Me.navFinalize.Controls.Add(Me.KryptonLabel19)
        Me.navFinalize.Controls.Add(Me.txtName)
        Me.navFinalize.Controls.Add(Me.KryptonLabel17)
        Me.navFinalize.Controls.Add(Me.KryptonLabel16)
        Me.navFinalize.Controls.Add(Me.KryptonLabel15)
        Me.navFinalize.Flags = 65535
        Me.navFinalize.LastVisibleSet = True
        Me.navFinalize.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navFinalize.Name = "navFinalize"
        Me.navFinalize.Size = New System.Drawing.Size(638, 374)
        Me.navFinalize.Text = "Finalize"
        Me.navFinalize.ToolTipTitle = "Page ToolTip"
        Me.navFinalize.UniqueName = "8027ECB4343845358027ECB434384535"
        Me.navFinalize.Visible = False
        '
        'lblCommandsInfo
        '
        Me.lblCommandsInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.lblCommandsInfo.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.lblCommandsInfo.Location = New System.Drawing.Point(390, 234)
        Me.lblCommandsInfo.Name = "lblCommandsInfo"
        Me.lblCommandsInfo.Size = New System.Drawing.Size(225, 26)
        Me.lblCommandsInfo.TabIndex = 84
        Me.lblCommandsInfo.Values.Text = "The workflow contains 0 commands."
        '
        'chkAddErrorAction
        '
        Me.chkAddErrorAction.Checked = True
        Me.chkAddErrorAction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddErrorAction.Location = New System.Drawing.Point(25, 234)
        Me.chkAddErrorAction.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.chkAddErrorAction.Name = "chkAddErrorAction"
        Me.chkAddErrorAction.Size = New System.Drawing.Size(162, 20)
        Me.chkAddErrorAction.TabIndex = 81
        Me.chkAddErrorAction.Values.Text = "Add Default ErrorHandler"
        '
        'KryptonButton10
        '
        Me.KryptonButton10.Location = New System.Drawing.Point(555, 336)
        Me.KryptonButton10.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonButton10.Name = "KryptonButton10"
        Me.KryptonButton10.Size = New System.Drawing.Size(70, 25)
        Me.KryptonButton10.TabIndex = 80
        Me.KryptonButton10.Values.Text = "Cancel"
        '
        'KryptonButton11
        '
        Me.KryptonButton11.Location = New System.Drawing.Point(233, 273)
        Me.KryptonButton11.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.KryptonButton11.Name = "KryptonButton11"
        Me.KryptonButton11.Size = New System.Drawing.Size(155, 47)
        Me.KryptonButton11.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton11.TabIndex = 79
        Me.KryptonButton11.Values.Image = CType(resources.GetObject("KryptonButton11.Values.Image"), System.Drawing.Image)
        Me.KryptonButton11.Values.Text = "Create Workflow"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(25, 196)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(590, 20)
        Me.txtDescription.TabIndex = 78
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(20, 174)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel18.TabIndex = 77
        Me.KryptonLabel18.Values.Text = "Description"
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel19.Location = New System.Drawing.Point(20, 142)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(20, 20, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(219, 26)
        Me.KryptonLabel19.TabIndex = 76
        Me.KryptonLabel19.Values.Text = "Give a description of this workflow."
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(25, 99)
        Me.txtName.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(590, 20)
        Me.txtName.TabIndex = 75
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(20, 77)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel17.TabIndex = 74
        Me.KryptonLabel17.Values.Text = "Name"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel16.Location = New System.Drawing.Point(20, 45)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(191, 26)
        Me.KryptonLabel16.TabIndex = 73
        Me.KryptonLabel16.Values.Text = "Give a name for this workflow."
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.Title
        Me.KryptonLabel15.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(169, 29)
        Me.KryptonLabel15.TabIndex = 72
        Me.KryptonLabel15.Values.Text = "Finalize Workflow"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 411)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Workflow Wizard"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.panelWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navWelcome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWelcome.ResumeLayout(False)
        Me.navWelcome.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navWhen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWhen.ResumeLayout(False)
        Me.navWhen.PerformLayout()
        CType(Me.navDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDays.ResumeLayout(False)
        Me.navDays.PerformLayout()
        Me.cmRunHours.ResumeLayout(False)
        Me.cmRunDays.ResumeLayout(False)
        CType(Me.navHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navHotfolder.ResumeLayout(False)
        Me.navHotfolder.PerformLayout()
        CType(Me.picHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHotfolder.ResumeLayout(False)
        Me.panelHotfolder.PerformLayout()
        CType(Me.navFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFTP.ResumeLayout(False)
        Me.navFTP.PerformLayout()
        CType(Me.navQuery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navQuery.ResumeLayout(False)
        Me.navQuery.PerformLayout()
        CType(Me.navActions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navActions.ResumeLayout(False)
        Me.navActions.PerformLayout()
        CType(Me.listCommands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCopy.ResumeLayout(False)
        Me.navCopy.PerformLayout()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourcefile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMove.ResumeLayout(False)
        Me.navMove.PerformLayout()
        CType(Me.picMoveDest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoveSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPurge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPurge.ResumeLayout(False)
        Me.navPurge.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourcePurge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navFinalize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFinalize.ResumeLayout(False)
        Me.navFinalize.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
