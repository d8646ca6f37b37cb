Partial Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTracking))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageAddGroup = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableAddGroup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navAddGroup = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtAddGroupDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picAddGroupDescription = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtAddGroupName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picAddGroupName = New System.Windows.Forms.PictureBox
        Me.pageDeleteGroup = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableDeleteGroup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navDeleteGroup = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmbDeleteFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDeleteFlowGroup = New System.Windows.Forms.PictureBox
        Me.pageAddFlow = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableAddFlow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navAddFlow = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdInitStepsAddFlow = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picAddFlowSteps = New System.Windows.Forms.PictureBox
        Me.cmbAddFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picAddFlowGroup = New System.Windows.Forms.PictureBox
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.gridTrackingGroupStepsAddFlow = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.colStep = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.colDescription = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtAddFlowDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picAddFlowDescription = New System.Windows.Forms.PictureBox
        Me.chkDeleteProcessedJobs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbAddFlowSteps = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtAddFlowName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picAddFlowName = New System.Windows.Forms.PictureBox
        Me.pageDeleteFlow = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableDeleteFlow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navDeleteFlow = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmbDeleteFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDeleteFlowName = New System.Windows.Forms.PictureBox
        Me.cmbDeleteFlowGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDeleteFlowGroup2 = New System.Windows.Forms.PictureBox
        Me.pageUpdateFlow = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableUpdateFlow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navUpdateFlow = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateFlowDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateFlowDescription = New System.Windows.Forms.PictureBox
        Me.cmbUpdateFlowStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateFlowStatus = New System.Windows.Forms.PictureBox
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateFlowProgress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateFlowProgress = New System.Windows.Forms.PictureBox
        Me.cmbUpdateFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateFlowName = New System.Windows.Forms.PictureBox
        Me.cmbUpdateFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateFlowGroup = New System.Windows.Forms.PictureBox
        Me.pageUpdateStep = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableUpdateStep = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navUpdateStep = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage7 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateStepQueue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateStepQueue = New System.Windows.Forms.PictureBox
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateStepDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateStepDescription = New System.Windows.Forms.PictureBox
        Me.cmdUpdateStepInitSteps = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.listUpdateStepSteps = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.cmbUpdateStepFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateStepFlowName = New System.Windows.Forms.PictureBox
        Me.cmbUpdateStepGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateStepGroup = New System.Windows.Forms.PictureBox
        Me.cmbUpdateStepStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateStepStatus = New System.Windows.Forms.PictureBox
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel29 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateStepProgress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateStepProgress = New System.Windows.Forms.PictureBox
        Me.pageUpdateJob = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableUpdateJob = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navUpdateJob = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdUpdateJobInitSteps = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.listUpdateJobSteps = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateJobName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateJobName = New System.Windows.Forms.PictureBox
        Me.lblMessage = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUpdateJobStepMessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUpdateJobStepMessage = New System.Windows.Forms.PictureBox
        Me.cmbUpdateJobStepStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateJobStepStatus = New System.Windows.Forms.PictureBox
        Me.cmbUpdateJobFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateJobFlowName = New System.Windows.Forms.PictureBox
        Me.cmbUpdateJobGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUpdateJobGroup = New System.Windows.Forms.PictureBox
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageAddGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAddGroup.SuspendLayout()
        CType(Me.navAddGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAddGroup.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picAddGroupDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDeleteGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDeleteGroup.SuspendLayout()
        CType(Me.navDeleteGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDeleteGroup.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbDeleteFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeleteFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageAddFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAddFlow.SuspendLayout()
        CType(Me.navAddFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAddFlow.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.picAddFlowSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAddFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTrackingGroupStepsAddFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddFlowDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAddFlowSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDeleteFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDeleteFlow.SuspendLayout()
        CType(Me.navDeleteFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDeleteFlow.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.cmbDeleteFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeleteFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDeleteFlowGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDeleteFlowGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageUpdateFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageUpdateFlow.SuspendLayout()
        CType(Me.navUpdateFlow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navUpdateFlow.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.picUpdateFlowDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateFlowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateFlowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateFlowProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageUpdateStep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageUpdateStep.SuspendLayout()
        CType(Me.navUpdateStep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navUpdateStep.SuspendLayout()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage7.SuspendLayout()
        CType(Me.picUpdateStepQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateStepDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateStepFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateStepFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateStepGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateStepGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateStepProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageUpdateJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageUpdateJob.SuspendLayout()
        CType(Me.navUpdateJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navUpdateJob.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.picUpdateJobName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateJobStepMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateJobStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateJobStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateJobFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateJobFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUpdateJobGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpdateJobGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(600, 528)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(600, 528)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(11, 11)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageAddGroup, Me.pageDeleteGroup, Me.pageAddFlow, Me.pageDeleteFlow, Me.pageUpdateFlow, Me.pageUpdateStep, Me.pageUpdateJob})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(576, 466)
        Me.navMain.TabIndex = 182
        Me.navMain.Text = "Output"
        '
        'pageAddGroup
        '
        Me.pageAddGroup.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAddGroup.Controls.Add(Me.chkEnableAddGroup)
        Me.pageAddGroup.Controls.Add(Me.navAddGroup)
        Me.pageAddGroup.Flags = 65534
        Me.pageAddGroup.LastVisibleSet = True
        Me.pageAddGroup.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAddGroup.Name = "pageAddGroup"
        Me.pageAddGroup.Size = New System.Drawing.Size(574, 439)
        Me.pageAddGroup.Text = ""
        Me.pageAddGroup.ToolTipTitle = ""
        Me.pageAddGroup.UniqueName = ""
        '
        'chkEnableAddGroup
        '
        Me.chkEnableAddGroup.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableAddGroup.Name = "chkEnableAddGroup"
        Me.chkEnableAddGroup.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableAddGroup.TabIndex = 1
        Me.chkEnableAddGroup.Values.Text = "Enable"
        '
        'navAddGroup
        '
        Me.navAddGroup.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navAddGroup.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navAddGroup.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navAddGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navAddGroup.Enabled = False
        Me.navAddGroup.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navAddGroup.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navAddGroup.Header.HeaderVisibleSecondary = False
        Me.navAddGroup.Location = New System.Drawing.Point(0, 0)
        Me.navAddGroup.Name = "navAddGroup"
        Me.navAddGroup.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navAddGroup.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navAddGroup.SelectedIndex = 0
        Me.navAddGroup.Size = New System.Drawing.Size(574, 439)
        Me.navAddGroup.TabIndex = 0
        Me.navAddGroup.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.txtAddGroupDescription)
        Me.KryptonPage1.Controls.Add(Me.picAddGroupDescription)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.txtAddGroupName)
        Me.KryptonPage1.Controls.Add(Me.picAddGroupName)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage1.Text = ""
        Me.KryptonPage1.TextTitle = "Page"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "4CEAE6BE2AF34186FF340CEAD0DB336B"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel3.TabIndex = 271
        Me.KryptonLabel3.Values.Text = "Description"
        '
        'txtAddGroupDescription
        '
        Me.txtAddGroupDescription.Location = New System.Drawing.Point(35, 79)
        Me.txtAddGroupDescription.Name = "txtAddGroupDescription"
        Me.txtAddGroupDescription.Size = New System.Drawing.Size(517, 20)
        Me.txtAddGroupDescription.TabIndex = 3
        '
        'picAddGroupDescription
        '
        Me.picAddGroupDescription.BackColor = System.Drawing.Color.Transparent
        Me.picAddGroupDescription.Image = CType(resources.GetObject("picAddGroupDescription.Image"), System.Drawing.Image)
        Me.picAddGroupDescription.Location = New System.Drawing.Point(13, 81)
        Me.picAddGroupDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddGroupDescription.Name = "picAddGroupDescription"
        Me.picAddGroupDescription.Size = New System.Drawing.Size(16, 16)
        Me.picAddGroupDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddGroupDescription.TabIndex = 270
        Me.picAddGroupDescription.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(87, 20)
        Me.KryptonLabel2.TabIndex = 269
        Me.KryptonLabel2.Values.Text = "Group Name"
        '
        'txtAddGroupName
        '
        Me.txtAddGroupName.Location = New System.Drawing.Point(35, 31)
        Me.txtAddGroupName.Name = "txtAddGroupName"
        Me.txtAddGroupName.Size = New System.Drawing.Size(517, 20)
        Me.txtAddGroupName.TabIndex = 2
        '
        'picAddGroupName
        '
        Me.picAddGroupName.BackColor = System.Drawing.Color.Transparent
        Me.picAddGroupName.Image = CType(resources.GetObject("picAddGroupName.Image"), System.Drawing.Image)
        Me.picAddGroupName.Location = New System.Drawing.Point(13, 33)
        Me.picAddGroupName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddGroupName.Name = "picAddGroupName"
        Me.picAddGroupName.Size = New System.Drawing.Size(16, 16)
        Me.picAddGroupName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddGroupName.TabIndex = 268
        Me.picAddGroupName.TabStop = False
        '
        'pageDeleteGroup
        '
        Me.pageDeleteGroup.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDeleteGroup.Controls.Add(Me.chkEnableDeleteGroup)
        Me.pageDeleteGroup.Controls.Add(Me.navDeleteGroup)
        Me.pageDeleteGroup.Flags = 65534
        Me.pageDeleteGroup.LastVisibleSet = True
        Me.pageDeleteGroup.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDeleteGroup.Name = "pageDeleteGroup"
        Me.pageDeleteGroup.Size = New System.Drawing.Size(574, 439)
        Me.pageDeleteGroup.Text = "Delete Group"
        Me.pageDeleteGroup.ToolTipTitle = "Page"
        Me.pageDeleteGroup.UniqueName = "4CEAE6BE2AF34186FF340CEAD0DB336B"
        '
        'chkEnableDeleteGroup
        '
        Me.chkEnableDeleteGroup.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableDeleteGroup.Name = "chkEnableDeleteGroup"
        Me.chkEnableDeleteGroup.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableDeleteGroup.TabIndex = 4
        Me.chkEnableDeleteGroup.Values.Text = "Enable"
        '
        'navDeleteGroup
        '
        Me.navDeleteGroup.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDeleteGroup.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDeleteGroup.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDeleteGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navDeleteGroup.Enabled = False
        Me.navDeleteGroup.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navDeleteGroup.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navDeleteGroup.Header.HeaderVisibleSecondary = False
        Me.navDeleteGroup.Location = New System.Drawing.Point(0, 0)
        Me.navDeleteGroup.Name = "navDeleteGroup"
        Me.navDeleteGroup.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navDeleteGroup.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navDeleteGroup.SelectedIndex = 0
        Me.navDeleteGroup.Size = New System.Drawing.Size(574, 439)
        Me.navDeleteGroup.TabIndex = 1
        Me.navDeleteGroup.Text = "Page Group"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmbDeleteFlowGroup)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Controls.Add(Me.picDeleteFlowGroup)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage2.Text = ""
        Me.KryptonPage2.TextTitle = "Delete Flow"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "5FC53BD702B2D4073D02E8B4D3CDF74C"
        '
        'cmbDeleteFlowGroup
        '
        Me.cmbDeleteFlowGroup.DropDownWidth = 385
        Me.cmbDeleteFlowGroup.Location = New System.Drawing.Point(35, 30)
        Me.cmbDeleteFlowGroup.Name = "cmbDeleteFlowGroup"
        Me.cmbDeleteFlowGroup.Size = New System.Drawing.Size(517, 21)
        Me.cmbDeleteFlowGroup.TabIndex = 5
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel4.TabIndex = 264
        Me.KryptonLabel4.Values.Text = "Group Name"
        '
        'picDeleteFlowGroup
        '
        Me.picDeleteFlowGroup.BackColor = System.Drawing.Color.Transparent
        Me.picDeleteFlowGroup.Image = CType(resources.GetObject("picDeleteFlowGroup.Image"), System.Drawing.Image)
        Me.picDeleteFlowGroup.Location = New System.Drawing.Point(13, 33)
        Me.picDeleteFlowGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDeleteFlowGroup.Name = "picDeleteFlowGroup"
        Me.picDeleteFlowGroup.Size = New System.Drawing.Size(16, 16)
        Me.picDeleteFlowGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDeleteFlowGroup.TabIndex = 263
        Me.picDeleteFlowGroup.TabStop = False
        '
        'pageAddFlow
        '
        Me.pageAddFlow.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAddFlow.Controls.Add(Me.chkEnableAddFlow)
        Me.pageAddFlow.Controls.Add(Me.navAddFlow)
        Me.pageAddFlow.Flags = 65534
        Me.pageAddFlow.LastVisibleSet = True
        Me.pageAddFlow.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAddFlow.Name = "pageAddFlow"
        Me.pageAddFlow.Size = New System.Drawing.Size(574, 439)
        Me.pageAddFlow.Text = "Add Flow"
        Me.pageAddFlow.ToolTipTitle = "Add Flow"
        Me.pageAddFlow.UniqueName = "8CCB11462BF93A952AA4D6C9CBC3E5D8"
        '
        'chkEnableAddFlow
        '
        Me.chkEnableAddFlow.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableAddFlow.Name = "chkEnableAddFlow"
        Me.chkEnableAddFlow.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableAddFlow.TabIndex = 6
        Me.chkEnableAddFlow.Values.Text = "Enable"
        '
        'navAddFlow
        '
        Me.navAddFlow.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navAddFlow.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navAddFlow.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navAddFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navAddFlow.Enabled = False
        Me.navAddFlow.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navAddFlow.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navAddFlow.Header.HeaderVisibleSecondary = False
        Me.navAddFlow.Location = New System.Drawing.Point(0, 0)
        Me.navAddFlow.Name = "navAddFlow"
        Me.navAddFlow.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navAddFlow.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.navAddFlow.SelectedIndex = 0
        Me.navAddFlow.Size = New System.Drawing.Size(574, 439)
        Me.navAddFlow.TabIndex = 1
        Me.navAddFlow.Text = "KryptonNavigator1"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.cmdInitStepsAddFlow)
        Me.KryptonPage3.Controls.Add(Me.picAddFlowSteps)
        Me.KryptonPage3.Controls.Add(Me.cmbAddFlowGroup)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage3.Controls.Add(Me.picAddFlowGroup)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage3.Controls.Add(Me.gridTrackingGroupStepsAddFlow)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage3.Controls.Add(Me.txtAddFlowDescription)
        Me.KryptonPage3.Controls.Add(Me.picAddFlowDescription)
        Me.KryptonPage3.Controls.Add(Me.chkDeleteProcessedJobs)
        Me.KryptonPage3.Controls.Add(Me.cmbAddFlowSteps)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage3.Controls.Add(Me.txtAddFlowName)
        Me.KryptonPage3.Controls.Add(Me.picAddFlowName)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage3.Text = ""
        Me.KryptonPage3.TextTitle = "Page"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "0BDB1B83734D0AC7C15519A44FF72E04"
        '
        'cmdInitStepsAddFlow
        '
        Me.cmdInitStepsAddFlow.Location = New System.Drawing.Point(462, 187)
        Me.cmdInitStepsAddFlow.Name = "cmdInitStepsAddFlow"
        Me.cmdInitStepsAddFlow.Size = New System.Drawing.Size(90, 25)
        Me.cmdInitStepsAddFlow.TabIndex = 12
        Me.cmdInitStepsAddFlow.Values.Text = ""
        '
        'picAddFlowSteps
        '
        Me.picAddFlowSteps.BackColor = System.Drawing.Color.Transparent
        Me.picAddFlowSteps.Image = CType(resources.GetObject("picAddFlowSteps.Image"), System.Drawing.Image)
        Me.picAddFlowSteps.Location = New System.Drawing.Point(421, 129)
        Me.picAddFlowSteps.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddFlowSteps.Name = "picAddFlowSteps"
        Me.picAddFlowSteps.Size = New System.Drawing.Size(16, 16)
        Me.picAddFlowSteps.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddFlowSteps.TabIndex = 213
        Me.picAddFlowSteps.TabStop = False
        '
        'cmbAddFlowGroup
        '
        Me.cmbAddFlowGroup.DropDownWidth = 385
        Me.cmbAddFlowGroup.Location = New System.Drawing.Point(35, 30)
        Me.cmbAddFlowGroup.Name = "cmbAddFlowGroup"
        Me.cmbAddFlowGroup.Size = New System.Drawing.Size(517, 21)
        Me.cmbAddFlowGroup.TabIndex = 7
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel1.TabIndex = 212
        Me.KryptonLabel1.Values.Text = ""
        '
        'picAddFlowGroup
        '
        Me.picAddFlowGroup.BackColor = System.Drawing.Color.Transparent
        Me.picAddFlowGroup.Image = CType(resources.GetObject("picAddFlowGroup.Image"), System.Drawing.Image)
        Me.picAddFlowGroup.Location = New System.Drawing.Point(13, 33)
        Me.picAddFlowGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddFlowGroup.Name = "picAddFlowGroup"
        Me.picAddFlowGroup.Size = New System.Drawing.Size(16, 16)
        Me.picAddFlowGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddFlowGroup.TabIndex = 211
        Me.picAddFlowGroup.TabStop = False
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel17.Location = New System.Drawing.Point(30, 189)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(128, 26)
        Me.KryptonLabel17.TabIndex = 210
        Me.KryptonLabel17.Values.Text = ""
        '
        'gridTrackingGroupStepsAddFlow
        '
        Me.gridTrackingGroupStepsAddFlow.AllowUserToAddRows = False
        Me.gridTrackingGroupStepsAddFlow.AllowUserToDeleteRows = False
        Me.gridTrackingGroupStepsAddFlow.AllowUserToResizeRows = False
        Me.gridTrackingGroupStepsAddFlow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridTrackingGroupStepsAddFlow.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridTrackingGroupStepsAddFlow.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStep, Me.colDescription})
        Me.gridTrackingGroupStepsAddFlow.Location = New System.Drawing.Point(35, 218)
        Me.gridTrackingGroupStepsAddFlow.Name = "gridTrackingGroupStepsAddFlow"
        Me.gridTrackingGroupStepsAddFlow.RowTemplate.Height = 27
        Me.gridTrackingGroupStepsAddFlow.Size = New System.Drawing.Size(517, 179)
        Me.gridTrackingGroupStepsAddFlow.TabIndex = 13
        '
        'colStep
        '
        Me.colStep.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colStep.DefaultCellStyle = DataGridViewCellStyle1
        Me.colStep.HeaderText = ""
        Me.colStep.Name = "colStep"
        Me.colStep.ReadOnly = True
        Me.colStep.Width = 50
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescription.HeaderText = ""
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 426
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(31, 105)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(107, 20)
        Me.KryptonLabel5.TabIndex = 209
        Me.KryptonLabel5.Values.Text = ""
        '
        'txtAddFlowDescription
        '
        Me.txtAddFlowDescription.Location = New System.Drawing.Point(35, 127)
        Me.txtAddFlowDescription.Name = "txtAddFlowDescription"
        Me.txtAddFlowDescription.Size = New System.Drawing.Size(275, 20)
        Me.txtAddFlowDescription.TabIndex = 9
        '
        'picAddFlowDescription
        '
        Me.picAddFlowDescription.BackColor = System.Drawing.Color.Transparent
        Me.picAddFlowDescription.Image = CType(resources.GetObject("picAddFlowDescription.Image"), System.Drawing.Image)
        Me.picAddFlowDescription.Location = New System.Drawing.Point(13, 129)
        Me.picAddFlowDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddFlowDescription.Name = "picAddFlowDescription"
        Me.picAddFlowDescription.Size = New System.Drawing.Size(16, 16)
        Me.picAddFlowDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddFlowDescription.TabIndex = 208
        Me.picAddFlowDescription.TabStop = False
        '
        'chkDeleteProcessedJobs
        '
        Me.chkDeleteProcessedJobs.Checked = True
        Me.chkDeleteProcessedJobs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeleteProcessedJobs.Location = New System.Drawing.Point(35, 159)
        Me.chkDeleteProcessedJobs.Name = "chkDeleteProcessedJobs"
        Me.chkDeleteProcessedJobs.Size = New System.Drawing.Size(145, 20)
        Me.chkDeleteProcessedJobs.TabIndex = 11
        Me.chkDeleteProcessedJobs.Values.Text = ""
        '
        'cmbAddFlowSteps
        '
        Me.cmbAddFlowSteps.DropDownWidth = 73
        Me.cmbAddFlowSteps.Items.AddRange(New Object() {"select", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24"})
        Me.cmbAddFlowSteps.Location = New System.Drawing.Point(443, 126)
        Me.cmbAddFlowSteps.Name = "cmbAddFlowSteps"
        Me.cmbAddFlowSteps.Size = New System.Drawing.Size(109, 21)
        Me.cmbAddFlowSteps.TabIndex = 10
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(332, 127)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel6.TabIndex = 207
        Me.KryptonLabel6.Values.Text = "Steps"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel7.TabIndex = 206
        Me.KryptonLabel7.Values.Text = "Flow Name"
        '
        'txtAddFlowName
        '
        Me.txtAddFlowName.Location = New System.Drawing.Point(35, 79)
        Me.txtAddFlowName.Name = "txtAddFlowName"
        Me.txtAddFlowName.Size = New System.Drawing.Size(517, 20)
        Me.txtAddFlowName.TabIndex = 8
        '
        'picAddFlowName
        '
        Me.picAddFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picAddFlowName.Image = CType(resources.GetObject("picAddFlowName.Image"), System.Drawing.Image)
        Me.picAddFlowName.Location = New System.Drawing.Point(13, 81)
        Me.picAddFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddFlowName.Name = "picAddFlowName"
        Me.picAddFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picAddFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddFlowName.TabIndex = 205
        Me.picAddFlowName.TabStop = False
        '
        'pageDeleteFlow
        '
        Me.pageDeleteFlow.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDeleteFlow.Controls.Add(Me.chkEnableDeleteFlow)
        Me.pageDeleteFlow.Controls.Add(Me.navDeleteFlow)
        Me.pageDeleteFlow.Flags = 65534
        Me.pageDeleteFlow.LastVisibleSet = True
        Me.pageDeleteFlow.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDeleteFlow.Name = "pageDeleteFlow"
        Me.pageDeleteFlow.Size = New System.Drawing.Size(574, 439)
        Me.pageDeleteFlow.Text = "Delete Flow"
        Me.pageDeleteFlow.ToolTipTitle = "Delete Flow"
        Me.pageDeleteFlow.UniqueName = "663E523B6B614006AC761C61B457346A"
        '
        'chkEnableDeleteFlow
        '
        Me.chkEnableDeleteFlow.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableDeleteFlow.Name = "chkEnableDeleteFlow"
        Me.chkEnableDeleteFlow.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableDeleteFlow.TabIndex = 14
        Me.chkEnableDeleteFlow.Values.Text = "Enable"
        '
        'navDeleteFlow
        '
        Me.navDeleteFlow.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDeleteFlow.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDeleteFlow.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDeleteFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navDeleteFlow.Enabled = False
        Me.navDeleteFlow.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navDeleteFlow.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navDeleteFlow.Header.HeaderVisibleSecondary = False
        Me.navDeleteFlow.Location = New System.Drawing.Point(0, 0)
        Me.navDeleteFlow.Name = "navDeleteFlow"
        Me.navDeleteFlow.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navDeleteFlow.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.navDeleteFlow.SelectedIndex = 0
        Me.navDeleteFlow.Size = New System.Drawing.Size(574, 439)
        Me.navDeleteFlow.TabIndex = 1
        Me.navDeleteFlow.Text = "KryptonNavigator1"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.cmbDeleteFlowName)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage4.Controls.Add(Me.picDeleteFlowName)
        Me.KryptonPage4.Controls.Add(Me.cmbDeleteFlowGroup2)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage4.Controls.Add(Me.picDeleteFlowGroup2)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage4.Text = ""
        Me.KryptonPage4.TextTitle = ""
        Me.KryptonPage4.ToolTipTitle = ""
        Me.KryptonPage4.UniqueName = ""
        '
        'cmbDeleteFlowName
        '
        Me.cmbDeleteFlowName.DropDownWidth = 385
        Me.cmbDeleteFlowName.Location = New System.Drawing.Point(35, 78)
        Me.cmbDeleteFlowName.Name = "cmbDeleteFlowName"
        Me.cmbDeleteFlowName.Size = New System.Drawing.Size(517, 21)
        Me.cmbDeleteFlowName.TabIndex = 16
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel8.TabIndex = 257
        Me.KryptonLabel8.Values.Text = "Flow Name"
        '
        'picDeleteFlowName
        '
        Me.picDeleteFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picDeleteFlowName.Image = CType(resources.GetObject("picDeleteFlowName.Image"), System.Drawing.Image)
        Me.picDeleteFlowName.Location = New System.Drawing.Point(13, 81)
        Me.picDeleteFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDeleteFlowName.Name = "picDeleteFlowName"
        Me.picDeleteFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picDeleteFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDeleteFlowName.TabIndex = 256
        Me.picDeleteFlowName.TabStop = False
        '
        'cmbDeleteFlowGroup2
        '
        Me.cmbDeleteFlowGroup2.DropDownWidth = 385
        Me.cmbDeleteFlowGroup2.Location = New System.Drawing.Point(35, 30)
        Me.cmbDeleteFlowGroup2.Name = "cmbDeleteFlowGroup2"
        Me.cmbDeleteFlowGroup2.Size = New System.Drawing.Size(517, 21)
        Me.cmbDeleteFlowGroup2.TabIndex = 15
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel9.TabIndex = 255
        Me.KryptonLabel9.Values.Text = "Group Name"
        '
        'picDeleteFlowGroup2
        '
        Me.picDeleteFlowGroup2.BackColor = System.Drawing.Color.Transparent
        Me.picDeleteFlowGroup2.Image = CType(resources.GetObject("picDeleteFlowGroup2.Image"), System.Drawing.Image)
        Me.picDeleteFlowGroup2.Location = New System.Drawing.Point(13, 33)
        Me.picDeleteFlowGroup2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDeleteFlowGroup2.Name = "picDeleteFlowGroup2"
        Me.picDeleteFlowGroup2.Size = New System.Drawing.Size(16, 16)
        Me.picDeleteFlowGroup2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDeleteFlowGroup2.TabIndex = 254
        Me.picDeleteFlowGroup2.TabStop = False
        '
        'pageUpdateFlow
        '
        Me.pageUpdateFlow.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageUpdateFlow.Controls.Add(Me.chkEnableUpdateFlow)
        Me.pageUpdateFlow.Controls.Add(Me.navUpdateFlow)
        Me.pageUpdateFlow.Flags = 65534
        Me.pageUpdateFlow.LastVisibleSet = True
        Me.pageUpdateFlow.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageUpdateFlow.Name = "pageUpdateFlow"
        Me.pageUpdateFlow.Size = New System.Drawing.Size(574, 439)
        Me.pageUpdateFlow.Text = "Update Flow"
        Me.pageUpdateFlow.ToolTipTitle = "Update Flow"
        Me.pageUpdateFlow.UniqueName = "E8709F3B5A9BD06CEC4D22FD583CC610"
        '
        'chkEnableUpdateFlow
        '
        Me.chkEnableUpdateFlow.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableUpdateFlow.Name = "chkEnableUpdateFlow"
        Me.chkEnableUpdateFlow.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableUpdateFlow.TabIndex = 17
        Me.chkEnableUpdateFlow.Values.Text = "Enable"
        '
        'navUpdateFlow
        '
        Me.navUpdateFlow.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navUpdateFlow.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navUpdateFlow.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navUpdateFlow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navUpdateFlow.Enabled = False
        Me.navUpdateFlow.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navUpdateFlow.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navUpdateFlow.Header.HeaderVisibleSecondary = False
        Me.navUpdateFlow.Location = New System.Drawing.Point(0, 0)
        Me.navUpdateFlow.Name = "navUpdateFlow"
        Me.navUpdateFlow.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navUpdateFlow.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navUpdateFlow.SelectedIndex = 0
        Me.navUpdateFlow.Size = New System.Drawing.Size(574, 439)
        Me.navUpdateFlow.TabIndex = 1
        Me.navUpdateFlow.Text = "KryptonNavigator1"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage5.Controls.Add(Me.txtUpdateFlowDescription)
        Me.KryptonPage5.Controls.Add(Me.picUpdateFlowDescription)
        Me.KryptonPage5.Controls.Add(Me.cmbUpdateFlowStatus)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage5.Controls.Add(Me.picUpdateFlowStatus)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage5.Controls.Add(Me.txtUpdateFlowProgress)
        Me.KryptonPage5.Controls.Add(Me.picUpdateFlowProgress)
        Me.KryptonPage5.Controls.Add(Me.cmbUpdateFlowName)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage5.Controls.Add(Me.picUpdateFlowName)
        Me.KryptonPage5.Controls.Add(Me.cmbUpdateFlowGroup)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage5.Controls.Add(Me.picUpdateFlowGroup)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage5.Text = ""
        Me.KryptonPage5.TextTitle = "Page"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "4CEAE6BE2AF34186FF340CEAD0DB336B"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(31, 105)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(272, 20)
        Me.KryptonLabel10.TabIndex = 264
        Me.KryptonLabel10.Values.Text = "Description"
        '
        'txtUpdateFlowDescription
        '
        Me.txtUpdateFlowDescription.Location = New System.Drawing.Point(35, 127)
        Me.txtUpdateFlowDescription.Name = "txtUpdateFlowDescription"
        Me.txtUpdateFlowDescription.Size = New System.Drawing.Size(517, 20)
        Me.txtUpdateFlowDescription.TabIndex = 20
        '
        'picUpdateFlowDescription
        '
        Me.picUpdateFlowDescription.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateFlowDescription.Image = CType(resources.GetObject("picUpdateFlowDescription.Image"), System.Drawing.Image)
        Me.picUpdateFlowDescription.Location = New System.Drawing.Point(13, 129)
        Me.picUpdateFlowDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateFlowDescription.Name = "picUpdateFlowDescription"
        Me.picUpdateFlowDescription.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateFlowDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateFlowDescription.TabIndex = 263
        Me.picUpdateFlowDescription.TabStop = False
        '
        'cmbUpdateFlowStatus
        '
        Me.cmbUpdateFlowStatus.DropDownWidth = 385
        Me.cmbUpdateFlowStatus.Items.AddRange(New Object() {"", "Opened", "Closed", "Processed"})
        Me.cmbUpdateFlowStatus.Location = New System.Drawing.Point(35, 174)
        Me.cmbUpdateFlowStatus.Name = "cmbUpdateFlowStatus"
        Me.cmbUpdateFlowStatus.Size = New System.Drawing.Size(146, 21)
        Me.cmbUpdateFlowStatus.TabIndex = 21
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(31, 153)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel11.TabIndex = 262
        Me.KryptonLabel11.Values.Text = "Status"
        '
        'picUpdateFlowStatus
        '
        Me.picUpdateFlowStatus.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateFlowStatus.Image = CType(resources.GetObject("picUpdateFlowStatus.Image"), System.Drawing.Image)
        Me.picUpdateFlowStatus.Location = New System.Drawing.Point(13, 177)
        Me.picUpdateFlowStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateFlowStatus.Name = "picUpdateFlowStatus"
        Me.picUpdateFlowStatus.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateFlowStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateFlowStatus.TabIndex = 261
        Me.picUpdateFlowStatus.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(401, 174)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel12.TabIndex = 260
        Me.KryptonLabel12.Values.Text = "%"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(189, 174)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel13.TabIndex = 259
        Me.KryptonLabel13.Values.Text = "Flow Progress"
        '
        'txtUpdateFlowProgress
        '
        Me.txtUpdateFlowProgress.Location = New System.Drawing.Point(333, 174)
        Me.txtUpdateFlowProgress.Name = "txtUpdateFlowProgress"
        Me.txtUpdateFlowProgress.Size = New System.Drawing.Size(65, 20)
        Me.txtUpdateFlowProgress.TabIndex = 22
        Me.txtUpdateFlowProgress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picUpdateFlowProgress
        '
        Me.picUpdateFlowProgress.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateFlowProgress.Image = CType(resources.GetObject("picUpdateFlowProgress.Image"), System.Drawing.Image)
        Me.picUpdateFlowProgress.Location = New System.Drawing.Point(311, 176)
        Me.picUpdateFlowProgress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateFlowProgress.Name = "picUpdateFlowProgress"
        Me.picUpdateFlowProgress.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateFlowProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateFlowProgress.TabIndex = 258
        Me.picUpdateFlowProgress.TabStop = False
        '
        'cmbUpdateFlowName
        '
        Me.cmbUpdateFlowName.DropDownWidth = 385
        Me.cmbUpdateFlowName.Location = New System.Drawing.Point(35, 78)
        Me.cmbUpdateFlowName.Name = "cmbUpdateFlowName"
        Me.cmbUpdateFlowName.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateFlowName.TabIndex = 19
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel14.TabIndex = 257
        Me.KryptonLabel14.Values.Text = "Flow Name"
        '
        'picUpdateFlowName
        '
        Me.picUpdateFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateFlowName.Image = CType(resources.GetObject("picUpdateFlowName.Image"), System.Drawing.Image)
        Me.picUpdateFlowName.Location = New System.Drawing.Point(13, 81)
        Me.picUpdateFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateFlowName.Name = "picUpdateFlowName"
        Me.picUpdateFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateFlowName.TabIndex = 256
        Me.picUpdateFlowName.TabStop = False
        '
        'cmbUpdateFlowGroup
        '
        Me.cmbUpdateFlowGroup.DropDownWidth = 385
        Me.cmbUpdateFlowGroup.Location = New System.Drawing.Point(35, 30)
        Me.cmbUpdateFlowGroup.Name = "cmbUpdateFlowGroup"
        Me.cmbUpdateFlowGroup.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateFlowGroup.TabIndex = 18
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel15.TabIndex = 255
        Me.KryptonLabel15.Values.Text = "Group Name"
        '
        'picUpdateFlowGroup
        '
        Me.picUpdateFlowGroup.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateFlowGroup.Image = CType(resources.GetObject("picUpdateFlowGroup.Image"), System.Drawing.Image)
        Me.picUpdateFlowGroup.Location = New System.Drawing.Point(13, 33)
        Me.picUpdateFlowGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateFlowGroup.Name = "picUpdateFlowGroup"
        Me.picUpdateFlowGroup.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateFlowGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateFlowGroup.TabIndex = 254
        Me.picUpdateFlowGroup.TabStop = False
        '
        'pageUpdateStep
        '
        Me.pageUpdateStep.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageUpdateStep.Controls.Add(Me.chkEnableUpdateStep)
        Me.pageUpdateStep.Controls.Add(Me.navUpdateStep)
        Me.pageUpdateStep.Flags = 65534
        Me.pageUpdateStep.LastVisibleSet = True
        Me.pageUpdateStep.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageUpdateStep.Name = "pageUpdateStep"
        Me.pageUpdateStep.Size = New System.Drawing.Size(574, 439)
        Me.pageUpdateStep.Text = "Update Step"
        Me.pageUpdateStep.ToolTipTitle = "Update Step"
        Me.pageUpdateStep.UniqueName = "F349BA738B3B1AD1E0822EDC0AC34AB8"
        '
        'chkEnableUpdateStep
        '
        Me.chkEnableUpdateStep.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableUpdateStep.Name = "chkEnableUpdateStep"
        Me.chkEnableUpdateStep.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableUpdateStep.TabIndex = 31
        Me.chkEnableUpdateStep.Values.Text = "Enable"
        '
        'navUpdateStep
        '
        Me.navUpdateStep.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navUpdateStep.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navUpdateStep.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navUpdateStep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navUpdateStep.Enabled = False
        Me.navUpdateStep.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navUpdateStep.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navUpdateStep.Header.HeaderVisibleSecondary = False
        Me.navUpdateStep.Location = New System.Drawing.Point(0, 0)
        Me.navUpdateStep.Name = "navUpdateStep"
        Me.navUpdateStep.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navUpdateStep.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage7})
        Me.navUpdateStep.SelectedIndex = 0
        Me.navUpdateStep.Size = New System.Drawing.Size(574, 439)
        Me.navUpdateStep.TabIndex = 1
        Me.navUpdateStep.Text = "KryptonNavigator3"
        '
        'KryptonPage7
        '
        Me.KryptonPage7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel22)
        Me.KryptonPage7.Controls.Add(Me.txtUpdateStepQueue)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepQueue)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel23)
        Me.KryptonPage7.Controls.Add(Me.txtUpdateStepDescription)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepDescription)
        Me.KryptonPage7.Controls.Add(Me.cmdUpdateStepInitSteps)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel24)
        Me.KryptonPage7.Controls.Add(Me.listUpdateStepSteps)
        Me.KryptonPage7.Controls.Add(Me.cmbUpdateStepFlowName)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel25)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepFlowName)
        Me.KryptonPage7.Controls.Add(Me.cmbUpdateStepGroup)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel26)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepGroup)
        Me.KryptonPage7.Controls.Add(Me.cmbUpdateStepStatus)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel27)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepStatus)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel28)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel29)
        Me.KryptonPage7.Controls.Add(Me.txtUpdateStepProgress)
        Me.KryptonPage7.Controls.Add(Me.picUpdateStepProgress)
        Me.KryptonPage7.Flags = 65534
        Me.KryptonPage7.LastVisibleSet = True
        Me.KryptonPage7.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage7.Name = "KryptonPage7"
        Me.KryptonPage7.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage7.Text = ""
        Me.KryptonPage7.TextTitle = "Page"
        Me.KryptonPage7.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage7.UniqueName = "4CEAE6BE2AF34186FF340CEAD0DB336B"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(202, 384)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(109, 20)
        Me.KryptonLabel22.TabIndex = 277
        Me.KryptonLabel22.Values.Text = "Queue"
        '
        'txtUpdateStepQueue
        '
        Me.txtUpdateStepQueue.Location = New System.Drawing.Point(335, 384)
        Me.txtUpdateStepQueue.Name = "txtUpdateStepQueue"
        Me.txtUpdateStepQueue.Size = New System.Drawing.Size(65, 20)
        Me.txtUpdateStepQueue.TabIndex = 35
        Me.txtUpdateStepQueue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picUpdateStepQueue
        '
        Me.picUpdateStepQueue.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepQueue.Image = CType(resources.GetObject("picUpdateStepQueue.Image"), System.Drawing.Image)
        Me.picUpdateStepQueue.Location = New System.Drawing.Point(313, 386)
        Me.picUpdateStepQueue.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepQueue.Name = "picUpdateStepQueue"
        Me.picUpdateStepQueue.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepQueue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepQueue.TabIndex = 276
        Me.picUpdateStepQueue.TabStop = False
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(31, 288)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(271, 20)
        Me.KryptonLabel23.TabIndex = 275
        Me.KryptonLabel23.Values.Text = "Description"
        '
        'txtUpdateStepDescription
        '
        Me.txtUpdateStepDescription.Location = New System.Drawing.Point(35, 310)
        Me.txtUpdateStepDescription.Name = "txtUpdateStepDescription"
        Me.txtUpdateStepDescription.Size = New System.Drawing.Size(517, 20)
        Me.txtUpdateStepDescription.TabIndex = 38
        '
        'picUpdateStepDescription
        '
        Me.picUpdateStepDescription.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepDescription.Image = CType(resources.GetObject("picUpdateStepDescription.Image"), System.Drawing.Image)
        Me.picUpdateStepDescription.Location = New System.Drawing.Point(13, 312)
        Me.picUpdateStepDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepDescription.Name = "picUpdateStepDescription"
        Me.picUpdateStepDescription.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepDescription.TabIndex = 274
        Me.picUpdateStepDescription.TabStop = False
        '
        'cmdUpdateStepInitSteps
        '
        Me.cmdUpdateStepInitSteps.Location = New System.Drawing.Point(462, 272)
        Me.cmdUpdateStepInitSteps.Name = "cmdUpdateStepInitSteps"
        Me.cmdUpdateStepInitSteps.Size = New System.Drawing.Size(90, 25)
        Me.cmdUpdateStepInitSteps.TabIndex = 37
        Me.cmdUpdateStepInitSteps.Values.Text = "Init Steps"
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(31, 105)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLabel24.TabIndex = 273
        Me.KryptonLabel24.Values.Text = "Steps"
        '
        'listUpdateStepSteps
        '
        Me.listUpdateStepSteps.Location = New System.Drawing.Point(35, 126)
        Me.listUpdateStepSteps.Name = "listUpdateStepSteps"
        Me.listUpdateStepSteps.Size = New System.Drawing.Size(517, 140)
        Me.listUpdateStepSteps.TabIndex = 36
        '
        'cmbUpdateStepFlowName
        '
        Me.cmbUpdateStepFlowName.DropDownWidth = 385
        Me.cmbUpdateStepFlowName.Location = New System.Drawing.Point(35, 78)
        Me.cmbUpdateStepFlowName.Name = "cmbUpdateStepFlowName"
        Me.cmbUpdateStepFlowName.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateStepFlowName.TabIndex = 33
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel25.TabIndex = 272
        Me.KryptonLabel25.Values.Text = "Flow Name"
        '
        'picUpdateStepFlowName
        '
        Me.picUpdateStepFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepFlowName.Image = CType(resources.GetObject("picUpdateStepFlowName.Image"), System.Drawing.Image)
        Me.picUpdateStepFlowName.Location = New System.Drawing.Point(13, 81)
        Me.picUpdateStepFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepFlowName.Name = "picUpdateStepFlowName"
        Me.picUpdateStepFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepFlowName.TabIndex = 271
        Me.picUpdateStepFlowName.TabStop = False
        '
        'cmbUpdateStepGroup
        '
        Me.cmbUpdateStepGroup.DropDownWidth = 385
        Me.cmbUpdateStepGroup.Location = New System.Drawing.Point(35, 30)
        Me.cmbUpdateStepGroup.Name = "cmbUpdateStepGroup"
        Me.cmbUpdateStepGroup.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateStepGroup.TabIndex = 32
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel26.TabIndex = 270
        Me.KryptonLabel26.Values.Text = "Group Name"
        '
        'picUpdateStepGroup
        '
        Me.picUpdateStepGroup.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepGroup.Image = CType(resources.GetObject("picUpdateStepGroup.Image"), System.Drawing.Image)
        Me.picUpdateStepGroup.Location = New System.Drawing.Point(13, 33)
        Me.picUpdateStepGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepGroup.Name = "picUpdateStepGroup"
        Me.picUpdateStepGroup.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepGroup.TabIndex = 269
        Me.picUpdateStepGroup.TabStop = False
        '
        'cmbUpdateStepStatus
        '
        Me.cmbUpdateStepStatus.DropDownWidth = 385
        Me.cmbUpdateStepStatus.Items.AddRange(New Object() {"", "Running", "Complete", "Error"})
        Me.cmbUpdateStepStatus.Location = New System.Drawing.Point(35, 357)
        Me.cmbUpdateStepStatus.Name = "cmbUpdateStepStatus"
        Me.cmbUpdateStepStatus.Size = New System.Drawing.Size(139, 21)
        Me.cmbUpdateStepStatus.TabIndex = 39
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.Location = New System.Drawing.Point(31, 336)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel27.TabIndex = 268
        Me.KryptonLabel27.Values.Text = "Status"
        '
        'picUpdateStepStatus
        '
        Me.picUpdateStepStatus.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepStatus.Image = CType(resources.GetObject("picUpdateStepStatus.Image"), System.Drawing.Image)
        Me.picUpdateStepStatus.Location = New System.Drawing.Point(13, 360)
        Me.picUpdateStepStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepStatus.Name = "picUpdateStepStatus"
        Me.picUpdateStepStatus.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepStatus.TabIndex = 267
        Me.picUpdateStepStatus.TabStop = False
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.Location = New System.Drawing.Point(403, 358)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel28.TabIndex = 266
        Me.KryptonLabel28.Values.Text = "%"
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.Location = New System.Drawing.Point(191, 358)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel29.TabIndex = 265
        Me.KryptonLabel29.Values.Text = "Progress"
        '
        'txtUpdateStepProgress
        '
        Me.txtUpdateStepProgress.Location = New System.Drawing.Point(335, 358)
        Me.txtUpdateStepProgress.Name = "txtUpdateStepProgress"
        Me.txtUpdateStepProgress.Size = New System.Drawing.Size(65, 20)
        Me.txtUpdateStepProgress.TabIndex = 34
        Me.txtUpdateStepProgress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picUpdateStepProgress
        '
        Me.picUpdateStepProgress.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateStepProgress.Image = CType(resources.GetObject("picUpdateStepProgress.Image"), System.Drawing.Image)
        Me.picUpdateStepProgress.Location = New System.Drawing.Point(313, 360)
        Me.picUpdateStepProgress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateStepProgress.Name = "picUpdateStepProgress"
        Me.picUpdateStepProgress.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateStepProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateStepProgress.TabIndex = 264
        Me.picUpdateStepProgress.TabStop = False
        '
        'pageUpdateJob
        '
        Me.pageUpdateJob.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageUpdateJob.Controls.Add(Me.chkEnableUpdateJob)
        Me.pageUpdateJob.Controls.Add(Me.navUpdateJob)
        Me.pageUpdateJob.Flags = 65534
        Me.pageUpdateJob.LastVisibleSet = True
        Me.pageUpdateJob.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageUpdateJob.Name = "pageUpdateJob"
        Me.pageUpdateJob.Size = New System.Drawing.Size(574, 439)
        Me.pageUpdateJob.Text = "Update Job"
        Me.pageUpdateJob.ToolTipTitle = "Update Job"
        Me.pageUpdateJob.UniqueName = "D97807E8A7D5A4B7985A2632A25AAC47"
        '
        'chkEnableUpdateJob
        '
        Me.chkEnableUpdateJob.Location = New System.Drawing.Point(513, 1)
        Me.chkEnableUpdateJob.Name = "chkEnableUpdateJob"
        Me.chkEnableUpdateJob.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableUpdateJob.TabIndex = 23
        Me.chkEnableUpdateJob.Values.Text = "Enable"
        '
        'navUpdateJob
        '
        Me.navUpdateJob.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navUpdateJob.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navUpdateJob.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navUpdateJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navUpdateJob.Enabled = False
        Me.navUpdateJob.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navUpdateJob.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.navUpdateJob.Header.HeaderVisibleSecondary = False
        Me.navUpdateJob.Location = New System.Drawing.Point(0, 0)
        Me.navUpdateJob.Name = "navUpdateJob"
        Me.navUpdateJob.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navUpdateJob.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.navUpdateJob.SelectedIndex = 0
        Me.navUpdateJob.Size = New System.Drawing.Size(574, 439)
        Me.navUpdateJob.TabIndex = 1
        Me.navUpdateJob.Text = "KryptonNavigator1"
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.cmdUpdateJobInitSteps)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage6.Controls.Add(Me.listUpdateJobSteps)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage6.Controls.Add(Me.txtUpdateJobName)
        Me.KryptonPage6.Controls.Add(Me.picUpdateJobName)
        Me.KryptonPage6.Controls.Add(Me.lblMessage)
        Me.KryptonPage6.Controls.Add(Me.txtUpdateJobStepMessage)
        Me.KryptonPage6.Controls.Add(Me.picUpdateJobStepMessage)
        Me.KryptonPage6.Controls.Add(Me.cmbUpdateJobStepStatus)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage6.Controls.Add(Me.picUpdateJobStepStatus)
        Me.KryptonPage6.Controls.Add(Me.cmbUpdateJobFlowName)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage6.Controls.Add(Me.picUpdateJobFlowName)
        Me.KryptonPage6.Controls.Add(Me.cmbUpdateJobGroup)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPage6.Controls.Add(Me.picUpdateJobGroup)
        Me.KryptonPage6.Flags = 65534
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = "KryptonPage6"
        Me.KryptonPage6.Size = New System.Drawing.Size(570, 415)
        Me.KryptonPage6.Text = ""
        Me.KryptonPage6.TextTitle = "Page"
        Me.KryptonPage6.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage6.UniqueName = "4CEAE6BE2AF34186FF340CEAD0DB336B"
        '
        'cmdUpdateJobInitSteps
        '
        Me.cmdUpdateJobInitSteps.Location = New System.Drawing.Point(462, 272)
        Me.cmdUpdateJobInitSteps.Name = "cmdUpdateJobInitSteps"
        Me.cmdUpdateJobInitSteps.Size = New System.Drawing.Size(90, 25)
        Me.cmdUpdateJobInitSteps.TabIndex = 27
        Me.cmdUpdateJobInitSteps.Values.Text = "Init Steps"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(31, 105)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLabel16.TabIndex = 234
        Me.KryptonLabel16.Values.Text = "Steps"
        '
        'listUpdateJobSteps
        '
        Me.listUpdateJobSteps.Location = New System.Drawing.Point(35, 126)
        Me.listUpdateJobSteps.Name = "listUpdateJobSteps"
        Me.listUpdateJobSteps.Size = New System.Drawing.Size(517, 140)
        Me.listUpdateJobSteps.TabIndex = 26
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(31, 288)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(181, 20)
        Me.KryptonLabel18.TabIndex = 233
        Me.KryptonLabel18.Values.Text = "Job Name"
        '
        'txtUpdateJobName
        '
        Me.txtUpdateJobName.Location = New System.Drawing.Point(35, 310)
        Me.txtUpdateJobName.Name = "txtUpdateJobName"
        Me.txtUpdateJobName.Size = New System.Drawing.Size(517, 20)
        Me.txtUpdateJobName.TabIndex = 28
        '
        'picUpdateJobName
        '
        Me.picUpdateJobName.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateJobName.Image = CType(resources.GetObject("picUpdateJobName.Image"), System.Drawing.Image)
        Me.picUpdateJobName.Location = New System.Drawing.Point(13, 312)
        Me.picUpdateJobName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateJobName.Name = "picUpdateJobName"
        Me.picUpdateJobName.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateJobName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateJobName.TabIndex = 232
        Me.picUpdateJobName.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(167, 336)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(113, 20)
        Me.lblMessage.TabIndex = 231
        Me.lblMessage.Values.Text = "Step Message"
        '
        'txtUpdateJobStepMessage
        '
        Me.txtUpdateJobStepMessage.Location = New System.Drawing.Point(171, 358)
        Me.txtUpdateJobStepMessage.Name = "txtUpdateJobStepMessage"
        Me.txtUpdateJobStepMessage.Size = New System.Drawing.Size(382, 20)
        Me.txtUpdateJobStepMessage.TabIndex = 30
        '
        'picUpdateJobStepMessage
        '
        Me.picUpdateJobStepMessage.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateJobStepMessage.Image = CType(resources.GetObject("picUpdateJobStepMessage.Image"), System.Drawing.Image)
        Me.picUpdateJobStepMessage.Location = New System.Drawing.Point(149, 360)
        Me.picUpdateJobStepMessage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateJobStepMessage.Name = "picUpdateJobStepMessage"
        Me.picUpdateJobStepMessage.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateJobStepMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateJobStepMessage.TabIndex = 230
        Me.picUpdateJobStepMessage.TabStop = False
        '
        'cmbUpdateJobStepStatus
        '
        Me.cmbUpdateJobStepStatus.DropDownWidth = 385
        Me.cmbUpdateJobStepStatus.Items.AddRange(New Object() {"", "Running", "Complete", "Error"})
        Me.cmbUpdateJobStepStatus.Location = New System.Drawing.Point(35, 357)
        Me.cmbUpdateJobStepStatus.Name = "cmbUpdateJobStepStatus"
        Me.cmbUpdateJobStepStatus.Size = New System.Drawing.Size(102, 21)
        Me.cmbUpdateJobStepStatus.TabIndex = 29
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(31, 336)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel19.TabIndex = 229
        Me.KryptonLabel19.Values.Text = "Status"
        '
        'picUpdateJobStepStatus
        '
        Me.picUpdateJobStepStatus.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateJobStepStatus.Image = CType(resources.GetObject("picUpdateJobStepStatus.Image"), System.Drawing.Image)
        Me.picUpdateJobStepStatus.Location = New System.Drawing.Point(13, 360)
        Me.picUpdateJobStepStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateJobStepStatus.Name = "picUpdateJobStepStatus"
        Me.picUpdateJobStepStatus.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateJobStepStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateJobStepStatus.TabIndex = 228
        Me.picUpdateJobStepStatus.TabStop = False
        '
        'cmbUpdateJobFlowName
        '
        Me.cmbUpdateJobFlowName.DropDownWidth = 385
        Me.cmbUpdateJobFlowName.Location = New System.Drawing.Point(35, 78)
        Me.cmbUpdateJobFlowName.Name = "cmbUpdateJobFlowName"
        Me.cmbUpdateJobFlowName.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateJobFlowName.TabIndex = 25
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel20.TabIndex = 227
        Me.KryptonLabel20.Values.Text = "Flow Name"
        '
        'picUpdateJobFlowName
        '
        Me.picUpdateJobFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateJobFlowName.Image = CType(resources.GetObject("picUpdateJobFlowName.Image"), System.Drawing.Image)
        Me.picUpdateJobFlowName.Location = New System.Drawing.Point(13, 81)
        Me.picUpdateJobFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateJobFlowName.Name = "picUpdateJobFlowName"
        Me.picUpdateJobFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateJobFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateJobFlowName.TabIndex = 226
        Me.picUpdateJobFlowName.TabStop = False
        '
        'cmbUpdateJobGroup
        '
        Me.cmbUpdateJobGroup.DropDownWidth = 385
        Me.cmbUpdateJobGroup.Location = New System.Drawing.Point(35, 30)
        Me.cmbUpdateJobGroup.Name = "cmbUpdateJobGroup"
        Me.cmbUpdateJobGroup.Size = New System.Drawing.Size(517, 21)
        Me.cmbUpdateJobGroup.TabIndex = 24
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel21.TabIndex = 225
        Me.KryptonLabel21.Values.Text = "Group Name"
        '
        'picUpdateJobGroup
        '
        Me.picUpdateJobGroup.BackColor = System.Drawing.Color.Transparent
        Me.picUpdateJobGroup.Image = CType(resources.GetObject("picUpdateJobGroup.Image"), System.Drawing.Image)
        Me.picUpdateJobGroup.Location = New System.Drawing.Point(13, 33)
        Me.picUpdateJobGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUpdateJobGroup.Name = "picUpdateJobGroup"
        Me.picUpdateJobGroup.Size = New System.Drawing.Size(16, 16)
        Me.picUpdateJobGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpdateJobGroup.TabIndex = 224
        Me.picUpdateJobGroup.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(49, 483)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 181
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(460, 490)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(128, 25)
        Me.cmdCancel.TabIndex = 41
        Me.cmdCancel.Values.Text = "Close"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 490)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(403, 25)
        Me.cmdOk.TabIndex = 40
        Me.cmdOk.Values.Text = "Run Tracking Program"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 483)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 180
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandTracking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 528)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTracking"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command Tracking"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageAddGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAddGroup.ResumeLayout(False)
        Me.pageAddGroup.PerformLayout()
        CType(Me.navAddGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAddGroup.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picAddGroupDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDeleteGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDeleteGroup.ResumeLayout(False)
        Me.pageDeleteGroup.PerformLayout()
        CType(Me.navDeleteGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDeleteGroup.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbDeleteFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeleteFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAddFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAddFlow.ResumeLayout(False)
        Me.pageAddFlow.PerformLayout()
        CType(Me.navAddFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAddFlow.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.picAddFlowSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAddFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTrackingGroupStepsAddFlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddFlowDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAddFlowSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDeleteFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDeleteFlow.ResumeLayout(False)
        Me.pageDeleteFlow.PerformLayout()
        CType(Me.navDeleteFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDeleteFlow.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.cmbDeleteFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeleteFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDeleteFlowGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDeleteFlowGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageUpdateFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageUpdateFlow.ResumeLayout(False)
        Me.pageUpdateFlow.PerformLayout()
        CType(Me.navUpdateFlow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navUpdateFlow.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.picUpdateFlowDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateFlowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateFlowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateFlowProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageUpdateStep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageUpdateStep.ResumeLayout(False)
        Me.pageUpdateStep.PerformLayout()
        CType(Me.navUpdateStep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navUpdateStep.ResumeLayout(False)
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage7.ResumeLayout(False)
        Me.KryptonPage7.PerformLayout()
        CType(Me.picUpdateStepQueue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateStepDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateStepFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateStepFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateStepGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateStepGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateStepProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageUpdateJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageUpdateJob.ResumeLayout(False)
        Me.pageUpdateJob.PerformLayout()
        CType(Me.navUpdateJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navUpdateJob.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.picUpdateJobName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateJobStepMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateJobStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateJobStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateJobFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateJobFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUpdateJobGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpdateJobGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
