Partial Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandSelectCase))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navCase1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflow1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase1 = New System.Windows.Forms.PictureBox
        Me.navCase2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase2 = New System.Windows.Forms.PictureBox
        Me.navCase3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup4 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows3 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase3 = New System.Windows.Forms.PictureBox
        Me.navCase4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup5 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup4 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows4 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase4 = New System.Windows.Forms.PictureBox
        Me.navCase5 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup6 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup5 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows5 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase5 = New System.Windows.Forms.PictureBox
        Me.navCase6 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup7 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup6 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins6 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows6 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows6 = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase6 = New System.Windows.Forms.PictureBox
        Me.navCase7 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup8 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkExit7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetup7 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins7 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPlugins7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows7 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflows7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflows7 = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCase7 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCase7 = New System.Windows.Forms.PictureBox
        Me.navElse = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonGroup9 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.optElseDisabled = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkExitElse = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdSetupElse = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPluginsElse = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optPluginsElse = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnlyElse = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflowsElse = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflowsElse = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.picWorkflowsElse = New System.Windows.Forms.PictureBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkCaseSensitive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSelect = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSelect = New System.Windows.Forms.PictureBox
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
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navCase1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase1.SuspendLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        CType(Me.cmbPlugins1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase2.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        CType(Me.cmbPlugins2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase3.SuspendLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup4.Panel.SuspendLayout()
        Me.KryptonGroup4.SuspendLayout()
        CType(Me.cmbPlugins3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase4.SuspendLayout()
        CType(Me.KryptonGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup5.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup5.Panel.SuspendLayout()
        Me.KryptonGroup5.SuspendLayout()
        CType(Me.cmbPlugins4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase5.SuspendLayout()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup6.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup6.Panel.SuspendLayout()
        Me.KryptonGroup6.SuspendLayout()
        CType(Me.cmbPlugins5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase6.SuspendLayout()
        CType(Me.KryptonGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup7.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup7.Panel.SuspendLayout()
        Me.KryptonGroup7.SuspendLayout()
        CType(Me.cmbPlugins6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navCase7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navCase7.SuspendLayout()
        CType(Me.KryptonGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup8.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup8.Panel.SuspendLayout()
        Me.KryptonGroup8.SuspendLayout()
        CType(Me.cmbPlugins7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflows7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCase7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navElse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navElse.SuspendLayout()
        CType(Me.KryptonGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup9.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup9.Panel.SuspendLayout()
        Me.KryptonGroup9.SuspendLayout()
        CType(Me.cmbPluginsElse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflowsElse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorkflowsElse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelect, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(432, 331)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkCaseSensitive)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSelect)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSelect)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(432, 331)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(46, 285)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 79
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.CloseButton.ExtraText = ""
        Me.navMain.Button.CloseButton.Image = Nothing
        Me.navMain.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.CloseButton.Text = ""
        Me.navMain.Button.CloseButton.UniqueName = "60AE2BAE83C9493460AE2BAE83C94934"
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.ContextButton.ExtraText = ""
        Me.navMain.Button.ContextButton.Image = Nothing
        Me.navMain.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.ContextButton.Text = ""
        Me.navMain.Button.ContextButton.UniqueName = "94BF132E9CE64E3894BF132E9CE64E38"
        Me.navMain.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.NextButton.ExtraText = ""
        Me.navMain.Button.NextButton.Image = Nothing
        Me.navMain.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.NextButton.Text = ""
        Me.navMain.Button.NextButton.UniqueName = "CE2684EE045C4AC6CE2684EE045C4AC6"
        Me.navMain.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.PreviousButton.ExtraText = ""
        Me.navMain.Button.PreviousButton.Image = Nothing
        Me.navMain.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.PreviousButton.Text = ""
        Me.navMain.Button.PreviousButton.UniqueName = "5EAF6CCCA19E42E25EAF6CCCA19E42E2"
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navMain.Header.HeaderValuesPrimary.Description = ""
        Me.navMain.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navMain.Header.HeaderValuesPrimary.Image = Nothing
        Me.navMain.Header.HeaderValuesSecondary.Description = ""
        Me.navMain.Header.HeaderValuesSecondary.Heading = " "
        Me.navMain.Header.HeaderValuesSecondary.Image = Nothing
        Me.navMain.Location = New System.Drawing.Point(8, 67)
        Me.navMain.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navCase1, Me.navCase2, Me.navCase3, Me.navCase4, Me.navCase5, Me.navCase6, Me.navCase7, Me.navElse})
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(411, 213)
        Me.navMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navMain.TabIndex = 68
        Me.navMain.Text = "KryptonNavigator1"
        '
        'navCase1
        '
        Me.navCase1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase1.Controls.Add(Me.KryptonGroup2)
        Me.navCase1.Controls.Add(Me.KryptonLabel2)
        Me.navCase1.Controls.Add(Me.txtCase1)
        Me.navCase1.Controls.Add(Me.picCase1)
        Me.navCase1.Flags = 65535
        Me.navCase1.LastVisibleSet = True
        Me.navCase1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase1.Name = "navCase1"
        Me.navCase1.Size = New System.Drawing.Size(407, 184)
        Me.navCase1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase1.Text = "Case1"
        Me.navCase1.ToolTipTitle = "Page ToolTip"
        Me.navCase1.UniqueName = "BA45FB6632B6463EBA45FB6632B6463E"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup2.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup2.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.chkExit1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmdSetup1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbPlugins1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.optPlugins1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.chkCommandsOnly1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.cmbWorkflows1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.optWorkflows1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.picWorkflow1)
        Me.KryptonGroup2.Panel.Controls.Add(Me.GroupBox2)
        Me.KryptonGroup2.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup2.TabIndex = 73
        '
        'chkExit1
        '
        Me.chkExit1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit1.Location = New System.Drawing.Point(10, 92)
        Me.chkExit1.Name = "chkExit1"
        Me.chkExit1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit1.Size = New System.Drawing.Size(170, 20)
        Me.chkExit1.TabIndex = 76
        Me.chkExit1.Text = "Exit Workflow When Ready"
        Me.chkExit1.Values.ExtraText = ""
        Me.chkExit1.Values.Image = Nothing
        Me.chkExit1.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup1
        '
        Me.cmdSetup1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup1.Enabled = False
        Me.cmdSetup1.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup1.Name = "cmdSetup1"
        Me.cmdSetup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup1.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup1.TabIndex = 75
        Me.cmdSetup1.Text = "setup"
        Me.cmdSetup1.Values.ExtraText = ""
        Me.cmdSetup1.Values.Image = Nothing
        Me.cmdSetup1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup1.Values.Text = "setup"
        '
        'cmbPlugins1
        '
        Me.cmbPlugins1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins1.DropDownWidth = 244
        Me.cmbPlugins1.Enabled = False
        Me.cmbPlugins1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins1.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins1.Name = "cmbPlugins1"
        Me.cmbPlugins1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins1.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins1.TabIndex = 74
        '
        'optPlugins1
        '
        Me.optPlugins1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins1.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins1.Name = "optPlugins1"
        Me.optPlugins1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins1.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins1.TabIndex = 73
        Me.optPlugins1.Text = "Run Plugin"
        Me.optPlugins1.Values.ExtraText = ""
        Me.optPlugins1.Values.Image = Nothing
        Me.optPlugins1.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly1
        '
        Me.chkCommandsOnly1.Checked = True
        Me.chkCommandsOnly1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly1.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly1.Name = "chkCommandsOnly1"
        Me.chkCommandsOnly1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly1.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly1.TabIndex = 72
        Me.chkCommandsOnly1.Text = "Commands Only"
        Me.chkCommandsOnly1.Values.ExtraText = ""
        Me.chkCommandsOnly1.Values.Image = Nothing
        Me.chkCommandsOnly1.Values.Text = "Commands Only"
        '
        'cmbWorkflows1
        '
        Me.cmbWorkflows1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows1.DropDownWidth = 244
        Me.cmbWorkflows1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows1.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows1.Name = "cmbWorkflows1"
        Me.cmbWorkflows1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows1.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows1.TabIndex = 71
        '
        'optWorkflows1
        '
        Me.optWorkflows1.Checked = True
        Me.optWorkflows1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows1.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows1.Name = "optWorkflows1"
        Me.optWorkflows1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows1.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows1.TabIndex = 70
        Me.optWorkflows1.Text = "Run Workflow"
        Me.optWorkflows1.Values.ExtraText = ""
        Me.optWorkflows1.Values.Image = Nothing
        Me.optWorkflows1.Values.Text = "Run Workflow"
        '
        'picWorkflow1
        '
        Me.picWorkflow1.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflow1.Image = CType(resources.GetObject("picWorkflow1.Image"), System.Drawing.Image)
        Me.picWorkflow1.InitialImage = CType(resources.GetObject("picWorkflow1.InitialImage"), System.Drawing.Image)
        Me.picWorkflow1.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflow1.Name = "picWorkflow1"
        Me.picWorkflow1.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflow1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflow1.TabIndex = 68
        Me.picWorkflow1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel2.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel2.TabIndex = 72
        Me.KryptonLabel2.Text = "Case :"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Case :"
        '
        'txtCase1
        '
        Me.txtCase1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase1.Location = New System.Drawing.Point(29, 32)
        Me.txtCase1.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase1.Name = "txtCase1"
        Me.txtCase1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase1.Size = New System.Drawing.Size(372, 20)
        Me.txtCase1.TabIndex = 71
        '
        'picCase1
        '
        Me.picCase1.BackColor = System.Drawing.Color.Transparent
        Me.picCase1.Image = CType(resources.GetObject("picCase1.Image"), System.Drawing.Image)
        Me.picCase1.Location = New System.Drawing.Point(7, 34)
        Me.picCase1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase1.Name = "picCase1"
        Me.picCase1.Size = New System.Drawing.Size(16, 16)
        Me.picCase1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase1.TabIndex = 70
        Me.picCase1.TabStop = False
        '
        'navCase2
        '
        Me.navCase2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase2.Controls.Add(Me.KryptonGroup3)
        Me.navCase2.Controls.Add(Me.KryptonLabel3)
        Me.navCase2.Controls.Add(Me.txtCase2)
        Me.navCase2.Controls.Add(Me.picCase2)
        Me.navCase2.Flags = 65535
        Me.navCase2.LastVisibleSet = True
        Me.navCase2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase2.Name = "navCase2"
        Me.navCase2.Size = New System.Drawing.Size(407, 184)
        Me.navCase2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase2.Text = "Case2"
        Me.navCase2.ToolTipTitle = "Page ToolTip"
        Me.navCase2.UniqueName = "E8B5A32A6DE446D3E8B5A32A6DE446D3"
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup3.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup3.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        Me.KryptonGroup3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.chkExit2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmdSetup2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmbPlugins2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.optPlugins2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.chkCommandsOnly2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmbWorkflows2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.optWorkflows2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.picWorkflows2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.GroupBox1)
        Me.KryptonGroup3.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup3.TabIndex = 73
        '
        'chkExit2
        '
        Me.chkExit2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit2.Location = New System.Drawing.Point(10, 92)
        Me.chkExit2.Name = "chkExit2"
        Me.chkExit2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit2.Size = New System.Drawing.Size(170, 20)
        Me.chkExit2.TabIndex = 77
        Me.chkExit2.Text = "Exit Workflow When Ready"
        Me.chkExit2.Values.ExtraText = ""
        Me.chkExit2.Values.Image = Nothing
        Me.chkExit2.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup2
        '
        Me.cmdSetup2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup2.Enabled = False
        Me.cmdSetup2.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup2.Name = "cmdSetup2"
        Me.cmdSetup2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup2.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup2.TabIndex = 75
        Me.cmdSetup2.Text = "setup"
        Me.cmdSetup2.Values.ExtraText = ""
        Me.cmdSetup2.Values.Image = Nothing
        Me.cmdSetup2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup2.Values.Text = "setup"
        '
        'cmbPlugins2
        '
        Me.cmbPlugins2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins2.DropDownWidth = 244
        Me.cmbPlugins2.Enabled = False
        Me.cmbPlugins2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins2.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins2.Name = "cmbPlugins2"
        Me.cmbPlugins2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins2.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins2.TabIndex = 74
        '
        'optPlugins2
        '
        Me.optPlugins2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins2.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins2.Name = "optPlugins2"
        Me.optPlugins2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins2.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins2.TabIndex = 73
        Me.optPlugins2.Text = "Run Plugin"
        Me.optPlugins2.Values.ExtraText = ""
        Me.optPlugins2.Values.Image = Nothing
        Me.optPlugins2.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly2
        '
        Me.chkCommandsOnly2.Checked = True
        Me.chkCommandsOnly2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly2.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly2.Name = "chkCommandsOnly2"
        Me.chkCommandsOnly2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly2.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly2.TabIndex = 72
        Me.chkCommandsOnly2.Text = "Commands Only"
        Me.chkCommandsOnly2.Values.ExtraText = ""
        Me.chkCommandsOnly2.Values.Image = Nothing
        Me.chkCommandsOnly2.Values.Text = "Commands Only"
        '
        'cmbWorkflows2
        '
        Me.cmbWorkflows2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows2.DropDownWidth = 244
        Me.cmbWorkflows2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows2.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows2.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows2.Name = "cmbWorkflows2"
        Me.cmbWorkflows2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows2.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows2.TabIndex = 71
        '
        'optWorkflows2
        '
        Me.optWorkflows2.Checked = True
        Me.optWorkflows2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows2.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows2.Name = "optWorkflows2"
        Me.optWorkflows2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows2.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows2.TabIndex = 70
        Me.optWorkflows2.Text = "Run Workflow"
        Me.optWorkflows2.Values.ExtraText = ""
        Me.optWorkflows2.Values.Image = Nothing
        Me.optWorkflows2.Values.Text = "Run Workflow"
        '
        'picWorkflows2
        '
        Me.picWorkflows2.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows2.Image = CType(resources.GetObject("picWorkflows2.Image"), System.Drawing.Image)
        Me.picWorkflows2.InitialImage = CType(resources.GetObject("picWorkflows2.InitialImage"), System.Drawing.Image)
        Me.picWorkflows2.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows2.Name = "picWorkflows2"
        Me.picWorkflows2.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows2.TabIndex = 68
        Me.picWorkflows2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel3.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel3.TabIndex = 72
        Me.KryptonLabel3.Text = "Case :"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Case :"
        '
        'txtCase2
        '
        Me.txtCase2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase2.Location = New System.Drawing.Point(29, 32)
        Me.txtCase2.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase2.Name = "txtCase2"
        Me.txtCase2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase2.Size = New System.Drawing.Size(372, 20)
        Me.txtCase2.TabIndex = 71
        '
        'picCase2
        '
        Me.picCase2.BackColor = System.Drawing.Color.Transparent
        Me.picCase2.Image = CType(resources.GetObject("picCase2.Image"), System.Drawing.Image)
        Me.picCase2.Location = New System.Drawing.Point(7, 34)
        Me.picCase2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase2.Name = "picCase2"
        Me.picCase2.Size = New System.Drawing.Size(16, 16)
        Me.picCase2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase2.TabIndex = 70
        Me.picCase2.TabStop = False
        '
        'navCase3
        '
        Me.navCase3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase3.Controls.Add(Me.KryptonGroup4)
        Me.navCase3.Controls.Add(Me.KryptonLabel4)
        Me.navCase3.Controls.Add(Me.txtCase3)
        Me.navCase3.Controls.Add(Me.picCase3)
        Me.navCase3.Flags = 65535
        Me.navCase3.LastVisibleSet = True
        Me.navCase3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase3.Name = "navCase3"
        Me.navCase3.Size = New System.Drawing.Size(407, 184)
        Me.navCase3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase3.Text = "Case3"
        Me.navCase3.ToolTipTitle = "Page ToolTip"
        Me.navCase3.UniqueName = "2D569EF3185A4E362D569EF3185A4E36"
        '
        'KryptonGroup4
        '
        Me.KryptonGroup4.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup4.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup4.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup4.Name = "KryptonGroup4"
        Me.KryptonGroup4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup4.Panel
        '
        Me.KryptonGroup4.Panel.Controls.Add(Me.chkExit3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.cmdSetup3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.cmbPlugins3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.optPlugins3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.chkCommandsOnly3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.cmbWorkflows3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.optWorkflows3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.picWorkflows3)
        Me.KryptonGroup4.Panel.Controls.Add(Me.GroupBox3)
        Me.KryptonGroup4.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup4.TabIndex = 73
        '
        'chkExit3
        '
        Me.chkExit3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit3.Location = New System.Drawing.Point(10, 92)
        Me.chkExit3.Name = "chkExit3"
        Me.chkExit3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit3.Size = New System.Drawing.Size(170, 20)
        Me.chkExit3.TabIndex = 77
        Me.chkExit3.Text = "Exit Workflow When Ready"
        Me.chkExit3.Values.ExtraText = ""
        Me.chkExit3.Values.Image = Nothing
        Me.chkExit3.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup3
        '
        Me.cmdSetup3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup3.Enabled = False
        Me.cmdSetup3.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup3.Name = "cmdSetup3"
        Me.cmdSetup3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup3.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup3.TabIndex = 75
        Me.cmdSetup3.Text = "setup"
        Me.cmdSetup3.Values.ExtraText = ""
        Me.cmdSetup3.Values.Image = Nothing
        Me.cmdSetup3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup3.Values.Text = "setup"
        '
        'cmbPlugins3
        '
        Me.cmbPlugins3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins3.DropDownWidth = 244
        Me.cmbPlugins3.Enabled = False
        Me.cmbPlugins3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins3.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins3.Name = "cmbPlugins3"
        Me.cmbPlugins3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins3.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins3.TabIndex = 74
        '
        'optPlugins3
        '
        Me.optPlugins3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins3.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins3.Name = "optPlugins3"
        Me.optPlugins3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins3.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins3.TabIndex = 73
        Me.optPlugins3.Text = "Run Plugin"
        Me.optPlugins3.Values.ExtraText = ""
        Me.optPlugins3.Values.Image = Nothing
        Me.optPlugins3.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly3
        '
        Me.chkCommandsOnly3.Checked = True
        Me.chkCommandsOnly3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly3.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly3.Name = "chkCommandsOnly3"
        Me.chkCommandsOnly3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly3.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly3.TabIndex = 72
        Me.chkCommandsOnly3.Text = "Commands Only"
        Me.chkCommandsOnly3.Values.ExtraText = ""
        Me.chkCommandsOnly3.Values.Image = Nothing
        Me.chkCommandsOnly3.Values.Text = "Commands Only"
        '
        'cmbWorkflows3
        '
        Me.cmbWorkflows3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows3.DropDownWidth = 244
        Me.cmbWorkflows3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows3.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows3.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows3.Name = "cmbWorkflows3"
        Me.cmbWorkflows3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows3.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows3.TabIndex = 71
        '
        'optWorkflows3
        '
        Me.optWorkflows3.Checked = True
        Me.optWorkflows3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows3.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows3.Name = "optWorkflows3"
        Me.optWorkflows3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows3.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows3.TabIndex = 70
        Me.optWorkflows3.Text = "Run Workflow"
        Me.optWorkflows3.Values.ExtraText = ""
        Me.optWorkflows3.Values.Image = Nothing
        Me.optWorkflows3.Values.Text = "Run Workflow"
        '
        'picWorkflows3
        '
        Me.picWorkflows3.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows3.Image = CType(resources.GetObject("picWorkflows3.Image"), System.Drawing.Image)
        Me.picWorkflows3.InitialImage = CType(resources.GetObject("picWorkflows3.InitialImage"), System.Drawing.Image)
        Me.picWorkflows3.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows3.Name = "picWorkflows3"
        Me.picWorkflows3.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows3.TabIndex = 68
        Me.picWorkflows3.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel4.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel4.TabIndex = 72
        Me.KryptonLabel4.Text = "Case :"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Case :"
        '
        'txtCase3
        '
        Me.txtCase3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase3.Location = New System.Drawing.Point(29, 32)
        Me.txtCase3.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase3.Name = "txtCase3"
        Me.txtCase3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase3.Size = New System.Drawing.Size(372, 20)
        Me.txtCase3.TabIndex = 71
        '
        'picCase3
        '
        Me.picCase3.BackColor = System.Drawing.Color.Transparent
        Me.picCase3.Image = CType(resources.GetObject("picCase3.Image"), System.Drawing.Image)
        Me.picCase3.Location = New System.Drawing.Point(7, 34)
        Me.picCase3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase3.Name = "picCase3"
        Me.picCase3.Size = New System.Drawing.Size(16, 16)
        Me.picCase3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase3.TabIndex = 70
        Me.picCase3.TabStop = False
        '
        'navCase4
        '
        Me.navCase4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase4.Controls.Add(Me.KryptonGroup5)
        Me.navCase4.Controls.Add(Me.KryptonLabel5)
        Me.navCase4.Controls.Add(Me.txtCase4)
        Me.navCase4.Controls.Add(Me.picCase4)
        Me.navCase4.Flags = 65535
        Me.navCase4.LastVisibleSet = True
        Me.navCase4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase4.Name = "navCase4"
        Me.navCase4.Size = New System.Drawing.Size(407, 184)
        Me.navCase4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase4.Text = "Case4"
        Me.navCase4.ToolTipTitle = "Page ToolTip"
        Me.navCase4.UniqueName = "3404ACD476BA4AF03404ACD476BA4AF0"
        '
        'KryptonGroup5
        '
        Me.KryptonGroup5.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup5.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup5.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup5.Name = "KryptonGroup5"
        Me.KryptonGroup5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup5.Panel
        '
        Me.KryptonGroup5.Panel.Controls.Add(Me.chkExit4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.cmdSetup4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.cmbPlugins4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.optPlugins4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.chkCommandsOnly4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.cmbWorkflows4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.optWorkflows4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.picWorkflows4)
        Me.KryptonGroup5.Panel.Controls.Add(Me.GroupBox4)
        Me.KryptonGroup5.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup5.TabIndex = 73
        '
        'chkExit4
        '
        Me.chkExit4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit4.Location = New System.Drawing.Point(10, 92)
        Me.chkExit4.Name = "chkExit4"
        Me.chkExit4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit4.Size = New System.Drawing.Size(170, 20)
        Me.chkExit4.TabIndex = 77
        Me.chkExit4.Text = "Exit Workflow When Ready"
        Me.chkExit4.Values.ExtraText = ""
        Me.chkExit4.Values.Image = Nothing
        Me.chkExit4.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup4
        '
        Me.cmdSetup4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup4.Enabled = False
        Me.cmdSetup4.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup4.Name = "cmdSetup4"
        Me.cmdSetup4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup4.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup4.TabIndex = 75
        Me.cmdSetup4.Text = "setup"
        Me.cmdSetup4.Values.ExtraText = ""
        Me.cmdSetup4.Values.Image = Nothing
        Me.cmdSetup4.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup4.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup4.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup4.Values.Text = "setup"
        '
        'cmbPlugins4
        '
        Me.cmbPlugins4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins4.DropDownWidth = 244
        Me.cmbPlugins4.Enabled = False
        Me.cmbPlugins4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins4.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins4.Name = "cmbPlugins4"
        Me.cmbPlugins4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins4.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins4.TabIndex = 74
        '
        'optPlugins4
        '
        Me.optPlugins4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins4.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins4.Name = "optPlugins4"
        Me.optPlugins4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins4.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins4.TabIndex = 73
        Me.optPlugins4.Text = "Run Plugin"
        Me.optPlugins4.Values.ExtraText = ""
        Me.optPlugins4.Values.Image = Nothing
        Me.optPlugins4.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly4
        '
        Me.chkCommandsOnly4.Checked = True
        Me.chkCommandsOnly4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly4.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly4.Name = "chkCommandsOnly4"
        Me.chkCommandsOnly4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly4.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly4.TabIndex = 72
        Me.chkCommandsOnly4.Text = "Commands Only"
        Me.chkCommandsOnly4.Values.ExtraText = ""
        Me.chkCommandsOnly4.Values.Image = Nothing
        Me.chkCommandsOnly4.Values.Text = "Commands Only"
        '
        'cmbWorkflows4
        '
        Me.cmbWorkflows4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows4.DropDownWidth = 244
        Me.cmbWorkflows4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows4.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows4.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows4.Name = "cmbWorkflows4"
        Me.cmbWorkflows4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows4.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows4.TabIndex = 71
        '
        'optWorkflows4
        '
        Me.optWorkflows4.Checked = True
        Me.optWorkflows4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows4.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows4.Name = "optWorkflows4"
        Me.optWorkflows4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows4.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows4.TabIndex = 70
        Me.optWorkflows4.Text = "Run Workflow"
        Me.optWorkflows4.Values.ExtraText = ""
        Me.optWorkflows4.Values.Image = Nothing
        Me.optWorkflows4.Values.Text = "Run Workflow"
        '
        'picWorkflows4
        '
        Me.picWorkflows4.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows4.Image = CType(resources.GetObject("picWorkflows4.Image"), System.Drawing.Image)
        Me.picWorkflows4.InitialImage = CType(resources.GetObject("picWorkflows4.InitialImage"), System.Drawing.Image)
        Me.picWorkflows4.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows4.Name = "picWorkflows4"
        Me.picWorkflows4.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows4.TabIndex = 68
        Me.picWorkflows4.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox4.TabIndex = 69
        Me.GroupBox4.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel5.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel5.TabIndex = 72
        Me.KryptonLabel5.Text = "Case :"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "Case :"
        '
        'txtCase4
        '
        Me.txtCase4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase4.Location = New System.Drawing.Point(29, 32)
        Me.txtCase4.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase4.Name = "txtCase4"
        Me.txtCase4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase4.Size = New System.Drawing.Size(372, 20)
        Me.txtCase4.TabIndex = 71
        '
        'picCase4
        '
        Me.picCase4.BackColor = System.Drawing.Color.Transparent
        Me.picCase4.Image = CType(resources.GetObject("picCase4.Image"), System.Drawing.Image)
        Me.picCase4.Location = New System.Drawing.Point(7, 34)
        Me.picCase4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase4.Name = "picCase4"
        Me.picCase4.Size = New System.Drawing.Size(16, 16)
        Me.picCase4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase4.TabIndex = 70
        Me.picCase4.TabStop = False
        '
        'navCase5
        '
        Me.navCase5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase5.Controls.Add(Me.KryptonGroup6)
        Me.navCase5.Controls.Add(Me.KryptonLabel6)
        Me.navCase5.Controls.Add(Me.txtCase5)
        Me.navCase5.Controls.Add(Me.picCase5)
        Me.navCase5.Flags = 65535
        Me.navCase5.LastVisibleSet = True
        Me.navCase5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase5.Name = "navCase5"
        Me.navCase5.Size = New System.Drawing.Size(407, 184)
        Me.navCase5.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase5.Text = "Case5"
        Me.navCase5.ToolTipTitle = "Page ToolTip"
        Me.navCase5.UniqueName = "69AC86F5184742D969AC86F5184742D9"
        '
        'KryptonGroup6
        '
        Me.KryptonGroup6.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup6.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup6.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup6.Name = "KryptonGroup6"
        Me.KryptonGroup6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup6.Panel
        '
        Me.KryptonGroup6.Panel.Controls.Add(Me.chkExit5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.cmdSetup5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.cmbPlugins5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.optPlugins5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.chkCommandsOnly5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.cmbWorkflows5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.optWorkflows5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.picWorkflows5)
        Me.KryptonGroup6.Panel.Controls.Add(Me.GroupBox5)
        Me.KryptonGroup6.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup6.TabIndex = 73
        '
        'chkExit5
        '
        Me.chkExit5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit5.Location = New System.Drawing.Point(10, 92)
        Me.chkExit5.Name = "chkExit5"
        Me.chkExit5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit5.Size = New System.Drawing.Size(170, 20)
        Me.chkExit5.TabIndex = 77
        Me.chkExit5.Text = "Exit Workflow When Ready"
        Me.chkExit5.Values.ExtraText = ""
        Me.chkExit5.Values.Image = Nothing
        Me.chkExit5.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup5
        '
        Me.cmdSetup5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup5.Enabled = False
        Me.cmdSetup5.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup5.Name = "cmdSetup5"
        Me.cmdSetup5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup5.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup5.TabIndex = 75
        Me.cmdSetup5.Text = "setup"
        Me.cmdSetup5.Values.ExtraText = ""
        Me.cmdSetup5.Values.Image = Nothing
        Me.cmdSetup5.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup5.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup5.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup5.Values.Text = "setup"
        '
        'cmbPlugins5
        '
        Me.cmbPlugins5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins5.DropDownWidth = 244
        Me.cmbPlugins5.Enabled = False
        Me.cmbPlugins5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins5.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins5.Name = "cmbPlugins5"
        Me.cmbPlugins5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins5.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins5.TabIndex = 74
        '
        'optPlugins5
        '
        Me.optPlugins5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins5.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins5.Name = "optPlugins5"
        Me.optPlugins5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins5.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins5.TabIndex = 73
        Me.optPlugins5.Text = "Run Plugin"
        Me.optPlugins5.Values.ExtraText = ""
        Me.optPlugins5.Values.Image = Nothing
        Me.optPlugins5.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly5
        '
        Me.chkCommandsOnly5.Checked = True
        Me.chkCommandsOnly5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly5.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly5.Name = "chkCommandsOnly5"
        Me.chkCommandsOnly5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly5.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly5.TabIndex = 72
        Me.chkCommandsOnly5.Text = "Commands Only"
        Me.chkCommandsOnly5.Values.ExtraText = ""
        Me.chkCommandsOnly5.Values.Image = Nothing
        Me.chkCommandsOnly5.Values.Text = "Commands Only"
        '
        'cmbWorkflows5
        '
        Me.cmbWorkflows5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows5.DropDownWidth = 244
        Me.cmbWorkflows5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows5.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows5.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows5.Name = "cmbWorkflows5"
        Me.cmbWorkflows5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows5.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows5.TabIndex = 71
        '
        'optWorkflows5
        '
        Me.optWorkflows5.Checked = True
        Me.optWorkflows5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows5.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows5.Name = "optWorkflows5"
        Me.optWorkflows5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows5.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows5.TabIndex = 70
        Me.optWorkflows5.Text = "Run Workflow"
        Me.optWorkflows5.Values.ExtraText = ""
        Me.optWorkflows5.Values.Image = Nothing
        Me.optWorkflows5.Values.Text = "Run Workflow"
        '
        'picWorkflows5
        '
        Me.picWorkflows5.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows5.Image = CType(resources.GetObject("picWorkflows5.Image"), System.Drawing.Image)
        Me.picWorkflows5.InitialImage = CType(resources.GetObject("picWorkflows5.InitialImage"), System.Drawing.Image)
        Me.picWorkflows5.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows5.Name = "picWorkflows5"
        Me.picWorkflows5.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows5.TabIndex = 68
        Me.picWorkflows5.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox5.TabIndex = 69
        Me.GroupBox5.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel6.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel6.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel6.TabIndex = 72
        Me.KryptonLabel6.Text = "Case :"
        Me.KryptonLabel6.Values.ExtraText = ""
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Case :"
        '
        'txtCase5
        '
        Me.txtCase5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase5.Location = New System.Drawing.Point(29, 32)
        Me.txtCase5.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase5.Name = "txtCase5"
        Me.txtCase5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase5.Size = New System.Drawing.Size(372, 20)
        Me.txtCase5.TabIndex = 71
        '
        'picCase5
        '
        Me.picCase5.BackColor = System.Drawing.Color.Transparent
        Me.picCase5.Image = CType(resources.GetObject("picCase5.Image"), System.Drawing.Image)
        Me.picCase5.Location = New System.Drawing.Point(7, 34)
        Me.picCase5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase5.Name = "picCase5"
        Me.picCase5.Size = New System.Drawing.Size(16, 16)
        Me.picCase5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase5.TabIndex = 70
        Me.picCase5.TabStop = False
        '
        'navCase6
        '
        Me.navCase6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase6.Controls.Add(Me.KryptonGroup7)
        Me.navCase6.Controls.Add(Me.KryptonLabel7)
        Me.navCase6.Controls.Add(Me.txtCase6)
        Me.navCase6.Controls.Add(Me.picCase6)
        Me.navCase6.Flags = 65535
        Me.navCase6.LastVisibleSet = True
        Me.navCase6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase6.Name = "navCase6"
        Me.navCase6.Size = New System.Drawing.Size(407, 184)
        Me.navCase6.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase6.Text = "Case6"
        Me.navCase6.ToolTipTitle = "Page ToolTip"
        Me.navCase6.UniqueName = "BDF46ACD6DDC4676BDF46ACD6DDC4676"
        '
        'KryptonGroup7
        '
        Me.KryptonGroup7.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup7.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup7.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup7.Name = "KryptonGroup7"
        Me.KryptonGroup7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup7.Panel
        '
        Me.KryptonGroup7.Panel.Controls.Add(Me.chkExit6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.cmdSetup6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.cmbPlugins6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.optPlugins6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.chkCommandsOnly6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.cmbWorkflows6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.optWorkflows6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.picWorkflows6)
        Me.KryptonGroup7.Panel.Controls.Add(Me.GroupBox6)
        Me.KryptonGroup7.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup7.TabIndex = 73
        '
        'chkExit6
        '
        Me.chkExit6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit6.Location = New System.Drawing.Point(10, 92)
        Me.chkExit6.Name = "chkExit6"
        Me.chkExit6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit6.Size = New System.Drawing.Size(170, 20)
        Me.chkExit6.TabIndex = 77
        Me.chkExit6.Text = "Exit Workflow When Ready"
        Me.chkExit6.Values.ExtraText = ""
        Me.chkExit6.Values.Image = Nothing
        Me.chkExit6.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup6
        '
        Me.cmdSetup6.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup6.Enabled = False
        Me.cmdSetup6.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup6.Name = "cmdSetup6"
        Me.cmdSetup6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup6.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup6.TabIndex = 75
        Me.cmdSetup6.Text = "setup"
        Me.cmdSetup6.Values.ExtraText = ""
        Me.cmdSetup6.Values.Image = Nothing
        Me.cmdSetup6.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup6.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup6.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup6.Values.Text = "setup"
        '
        'cmbPlugins6
        '
        Me.cmbPlugins6.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins6.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins6.DropDownWidth = 244
        Me.cmbPlugins6.Enabled = False
        Me.cmbPlugins6.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins6.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins6.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins6.Name = "cmbPlugins6"
        Me.cmbPlugins6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins6.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins6.TabIndex = 74
        '
        'optPlugins6
        '
        Me.optPlugins6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins6.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins6.Name = "optPlugins6"
        Me.optPlugins6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins6.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins6.TabIndex = 73
        Me.optPlugins6.Text = "Run Plugin"
        Me.optPlugins6.Values.ExtraText = ""
        Me.optPlugins6.Values.Image = Nothing
        Me.optPlugins6.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly6
        '
        Me.chkCommandsOnly6.Checked = True
        Me.chkCommandsOnly6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly6.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly6.Name = "chkCommandsOnly6"
        Me.chkCommandsOnly6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly6.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly6.TabIndex = 72
        Me.chkCommandsOnly6.Text = "Commands Only"
        Me.chkCommandsOnly6.Values.ExtraText = ""
        Me.chkCommandsOnly6.Values.Image = Nothing
        Me.chkCommandsOnly6.Values.Text = "Commands Only"
        '
        'cmbWorkflows6
        '
        Me.cmbWorkflows6.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows6.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows6.DropDownWidth = 244
        Me.cmbWorkflows6.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows6.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows6.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows6.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows6.Name = "cmbWorkflows6"
        Me.cmbWorkflows6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows6.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows6.TabIndex = 71
        '
        'optWorkflows6
        '
        Me.optWorkflows6.Checked = True
        Me.optWorkflows6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows6.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows6.Name = "optWorkflows6"
        Me.optWorkflows6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows6.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows6.TabIndex = 70
        Me.optWorkflows6.Text = "Run Workflow"
        Me.optWorkflows6.Values.ExtraText = ""
        Me.optWorkflows6.Values.Image = Nothing
        Me.optWorkflows6.Values.Text = "Run Workflow"
        '
        'picWorkflows6
        '
        Me.picWorkflows6.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows6.Image = CType(resources.GetObject("picWorkflows6.Image"), System.Drawing.Image)
        Me.picWorkflows6.InitialImage = CType(resources.GetObject("picWorkflows6.InitialImage"), System.Drawing.Image)
        Me.picWorkflows6.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows6.Name = "picWorkflows6"
        Me.picWorkflows6.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows6.TabIndex = 68
        Me.picWorkflows6.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox6.TabIndex = 69
        Me.GroupBox6.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel7.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel7.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel7.TabIndex = 72
        Me.KryptonLabel7.Text = "Case :"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Case :"
        '
        'txtCase6
        '
        Me.txtCase6.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase6.Location = New System.Drawing.Point(29, 32)
        Me.txtCase6.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase6.Name = "txtCase6"
        Me.txtCase6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase6.Size = New System.Drawing.Size(372, 20)
        Me.txtCase6.TabIndex = 71
        '
        'picCase6
        '
        Me.picCase6.BackColor = System.Drawing.Color.Transparent
        Me.picCase6.Image = CType(resources.GetObject("picCase6.Image"), System.Drawing.Image)
        Me.picCase6.Location = New System.Drawing.Point(7, 34)
        Me.picCase6.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase6.Name = "picCase6"
        Me.picCase6.Size = New System.Drawing.Size(16, 16)
        Me.picCase6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase6.TabIndex = 70
        Me.picCase6.TabStop = False
        '
        'navCase7
        '
        Me.navCase7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navCase7.Controls.Add(Me.KryptonGroup8)
        Me.navCase7.Controls.Add(Me.KryptonLabel8)
        Me.navCase7.Controls.Add(Me.txtCase7)
        Me.navCase7.Controls.Add(Me.picCase7)
        Me.navCase7.Flags = 65535
        Me.navCase7.LastVisibleSet = True
        Me.navCase7.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navCase7.Name = "navCase7"
        Me.navCase7.Size = New System.Drawing.Size(407, 184)
        Me.navCase7.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navCase7.Text = "Case7"
        Me.navCase7.ToolTipTitle = "Page ToolTip"
        Me.navCase7.UniqueName = "F4DBAF8BC8E44C2BF4DBAF8BC8E44C2B"
        '
        'KryptonGroup8
        '
        Me.KryptonGroup8.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup8.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup8.Location = New System.Drawing.Point(29, 58)
        Me.KryptonGroup8.Name = "KryptonGroup8"
        Me.KryptonGroup8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup8.Panel
        '
        Me.KryptonGroup8.Panel.Controls.Add(Me.chkExit7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.cmdSetup7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.cmbPlugins7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.optPlugins7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.chkCommandsOnly7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.cmbWorkflows7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.optWorkflows7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.picWorkflows7)
        Me.KryptonGroup8.Panel.Controls.Add(Me.GroupBox7)
        Me.KryptonGroup8.Size = New System.Drawing.Size(372, 120)
        Me.KryptonGroup8.TabIndex = 73
        '
        'chkExit7
        '
        Me.chkExit7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExit7.Location = New System.Drawing.Point(10, 92)
        Me.chkExit7.Name = "chkExit7"
        Me.chkExit7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExit7.Size = New System.Drawing.Size(170, 20)
        Me.chkExit7.TabIndex = 77
        Me.chkExit7.Text = "Exit Workflow When Ready"
        Me.chkExit7.Values.ExtraText = ""
        Me.chkExit7.Values.Image = Nothing
        Me.chkExit7.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetup7
        '
        Me.cmdSetup7.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetup7.Enabled = False
        Me.cmdSetup7.Location = New System.Drawing.Point(311, 60)
        Me.cmdSetup7.Name = "cmdSetup7"
        Me.cmdSetup7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetup7.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetup7.TabIndex = 75
        Me.cmdSetup7.Text = "setup"
        Me.cmdSetup7.Values.ExtraText = ""
        Me.cmdSetup7.Values.Image = Nothing
        Me.cmdSetup7.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetup7.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetup7.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetup7.Values.Text = "setup"
        '
        'cmbPlugins7
        '
        Me.cmbPlugins7.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins7.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins7.DropDownWidth = 244
        Me.cmbPlugins7.Enabled = False
        Me.cmbPlugins7.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins7.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPlugins7.Location = New System.Drawing.Point(132, 63)
        Me.cmbPlugins7.Name = "cmbPlugins7"
        Me.cmbPlugins7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins7.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlugins7.TabIndex = 74
        '
        'optPlugins7
        '
        Me.optPlugins7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlugins7.Location = New System.Drawing.Point(10, 64)
        Me.optPlugins7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPlugins7.Name = "optPlugins7"
        Me.optPlugins7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlugins7.Size = New System.Drawing.Size(81, 20)
        Me.optPlugins7.TabIndex = 73
        Me.optPlugins7.Text = "Run Plugin"
        Me.optPlugins7.Values.ExtraText = ""
        Me.optPlugins7.Values.Image = Nothing
        Me.optPlugins7.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly7
        '
        Me.chkCommandsOnly7.Checked = True
        Me.chkCommandsOnly7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly7.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly7.Name = "chkCommandsOnly7"
        Me.chkCommandsOnly7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly7.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly7.TabIndex = 72
        Me.chkCommandsOnly7.Text = "Commands Only"
        Me.chkCommandsOnly7.Values.ExtraText = ""
        Me.chkCommandsOnly7.Values.Image = Nothing
        Me.chkCommandsOnly7.Values.Text = "Commands Only"
        '
        'cmbWorkflows7
        '
        Me.cmbWorkflows7.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows7.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows7.DropDownWidth = 244
        Me.cmbWorkflows7.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows7.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflows7.Location = New System.Drawing.Point(132, 9)
        Me.cmbWorkflows7.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows7.Name = "cmbWorkflows7"
        Me.cmbWorkflows7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows7.Size = New System.Drawing.Size(228, 21)
        Me.cmbWorkflows7.TabIndex = 71
        '
        'optWorkflows7
        '
        Me.optWorkflows7.Checked = True
        Me.optWorkflows7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflows7.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflows7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflows7.Name = "optWorkflows7"
        Me.optWorkflows7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflows7.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflows7.TabIndex = 70
        Me.optWorkflows7.Text = "Run Workflow"
        Me.optWorkflows7.Values.ExtraText = ""
        Me.optWorkflows7.Values.Image = Nothing
        Me.optWorkflows7.Values.Text = "Run Workflow"
        '
        'picWorkflows7
        '
        Me.picWorkflows7.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflows7.Image = CType(resources.GetObject("picWorkflows7.Image"), System.Drawing.Image)
        Me.picWorkflows7.InitialImage = CType(resources.GetObject("picWorkflows7.InitialImage"), System.Drawing.Image)
        Me.picWorkflows7.Location = New System.Drawing.Point(110, 12)
        Me.picWorkflows7.Name = "picWorkflows7"
        Me.picWorkflows7.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflows7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflows7.TabIndex = 68
        Me.picWorkflows7.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(252, 18)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox7.TabIndex = 69
        Me.GroupBox7.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel8.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel8.Size = New System.Drawing.Size(42, 20)
        Me.KryptonLabel8.TabIndex = 72
        Me.KryptonLabel8.Text = "Case :"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "Case :"
        '
        'txtCase7
        '
        Me.txtCase7.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtCase7.Location = New System.Drawing.Point(29, 32)
        Me.txtCase7.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCase7.Name = "txtCase7"
        Me.txtCase7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtCase7.Size = New System.Drawing.Size(372, 20)
        Me.txtCase7.TabIndex = 71
        '
        'picCase7
        '
        Me.picCase7.BackColor = System.Drawing.Color.Transparent
        Me.picCase7.Image = CType(resources.GetObject("picCase7.Image"), System.Drawing.Image)
        Me.picCase7.Location = New System.Drawing.Point(7, 34)
        Me.picCase7.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCase7.Name = "picCase7"
        Me.picCase7.Size = New System.Drawing.Size(16, 16)
        Me.picCase7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCase7.TabIndex = 70
        Me.picCase7.TabStop = False
        '
        'navElse
        '
        Me.navElse.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navElse.Controls.Add(Me.KryptonGroup9)
        Me.navElse.Flags = 65535
        Me.navElse.LastVisibleSet = True
        Me.navElse.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navElse.Name = "navElse"
        Me.navElse.Size = New System.Drawing.Size(407, 184)
        Me.navElse.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navElse.Text = "Else"
        Me.navElse.ToolTipTitle = "Page ToolTip"
        Me.navElse.UniqueName = "B126A4DDFCC241EDB126A4DDFCC241ED"
        '
        'KryptonGroup9
        '
        Me.KryptonGroup9.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup9.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup9.Location = New System.Drawing.Point(10, 12)
        Me.KryptonGroup9.Margin = New System.Windows.Forms.Padding(10, 3, 10, 10)
        Me.KryptonGroup9.Name = "KryptonGroup9"
        Me.KryptonGroup9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup9.Panel
        '
        Me.KryptonGroup9.Panel.Controls.Add(Me.optElseDisabled)
        Me.KryptonGroup9.Panel.Controls.Add(Me.chkExitElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.cmdSetupElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.cmbPluginsElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.optPluginsElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.chkCommandsOnlyElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.cmbWorkflowsElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.optWorkflowsElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.picWorkflowsElse)
        Me.KryptonGroup9.Panel.Controls.Add(Me.GroupBox8)
        Me.KryptonGroup9.Size = New System.Drawing.Size(389, 164)
        Me.KryptonGroup9.TabIndex = 73
        '
        'optElseDisabled
        '
        Me.optElseDisabled.Checked = True
        Me.optElseDisabled.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optElseDisabled.Location = New System.Drawing.Point(10, 10)
        Me.optElseDisabled.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optElseDisabled.Name = "optElseDisabled"
        Me.optElseDisabled.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optElseDisabled.Size = New System.Drawing.Size(70, 20)
        Me.optElseDisabled.TabIndex = 78
        Me.optElseDisabled.Text = "Disabled"
        Me.optElseDisabled.Values.ExtraText = ""
        Me.optElseDisabled.Values.Image = Nothing
        Me.optElseDisabled.Values.Text = "Disabled"
        '
        'chkExitElse
        '
        Me.chkExitElse.Enabled = False
        Me.chkExitElse.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkExitElse.Location = New System.Drawing.Point(10, 124)
        Me.chkExitElse.Name = "chkExitElse"
        Me.chkExitElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkExitElse.Size = New System.Drawing.Size(170, 20)
        Me.chkExitElse.TabIndex = 77
        Me.chkExitElse.Text = "Exit Workflow When Ready"
        Me.chkExitElse.Values.ExtraText = ""
        Me.chkExitElse.Values.Image = Nothing
        Me.chkExitElse.Values.Text = "Exit Workflow When Ready"
        '
        'cmdSetupElse
        '
        Me.cmdSetupElse.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetupElse.Enabled = False
        Me.cmdSetupElse.Location = New System.Drawing.Point(328, 92)
        Me.cmdSetupElse.Name = "cmdSetupElse"
        Me.cmdSetupElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetupElse.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetupElse.TabIndex = 75
        Me.cmdSetupElse.Text = "setup"
        Me.cmdSetupElse.Values.ExtraText = ""
        Me.cmdSetupElse.Values.Image = Nothing
        Me.cmdSetupElse.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetupElse.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetupElse.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetupElse.Values.Text = "setup"
        '
        'cmbPluginsElse
        '
        Me.cmbPluginsElse.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPluginsElse.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPluginsElse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPluginsElse.DropDownWidth = 244
        Me.cmbPluginsElse.Enabled = False
        Me.cmbPluginsElse.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPluginsElse.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbPluginsElse.Location = New System.Drawing.Point(132, 95)
        Me.cmbPluginsElse.Name = "cmbPluginsElse"
        Me.cmbPluginsElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPluginsElse.Size = New System.Drawing.Size(190, 21)
        Me.cmbPluginsElse.TabIndex = 74
        '
        'optPluginsElse
        '
        Me.optPluginsElse.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPluginsElse.Location = New System.Drawing.Point(10, 96)
        Me.optPluginsElse.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optPluginsElse.Name = "optPluginsElse"
        Me.optPluginsElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPluginsElse.Size = New System.Drawing.Size(81, 20)
        Me.optPluginsElse.TabIndex = 73
        Me.optPluginsElse.Text = "Run Plugin"
        Me.optPluginsElse.Values.ExtraText = ""
        Me.optPluginsElse.Values.Image = Nothing
        Me.optPluginsElse.Values.Text = "Run Plugin"
        '
        'chkCommandsOnlyElse
        '
        Me.chkCommandsOnlyElse.Checked = True
        Me.chkCommandsOnlyElse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnlyElse.Enabled = False
        Me.chkCommandsOnlyElse.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnlyElse.Location = New System.Drawing.Point(263, 69)
        Me.chkCommandsOnlyElse.Name = "chkCommandsOnlyElse"
        Me.chkCommandsOnlyElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnlyElse.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnlyElse.TabIndex = 72
        Me.chkCommandsOnlyElse.Text = "Commands Only"
        Me.chkCommandsOnlyElse.Values.ExtraText = ""
        Me.chkCommandsOnlyElse.Values.Image = Nothing
        Me.chkCommandsOnlyElse.Values.Text = "Commands Only"
        '
        'cmbWorkflowsElse
        '
        Me.cmbWorkflowsElse.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflowsElse.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflowsElse.DropDownWidth = 244
        Me.cmbWorkflowsElse.Enabled = False
        Me.cmbWorkflowsElse.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflowsElse.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWorkflowsElse.Location = New System.Drawing.Point(132, 42)
        Me.cmbWorkflowsElse.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflowsElse.Name = "cmbWorkflowsElse"
        Me.cmbWorkflowsElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflowsElse.Size = New System.Drawing.Size(245, 21)
        Me.cmbWorkflowsElse.TabIndex = 71
        '
        'optWorkflowsElse
        '
        Me.optWorkflowsElse.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflowsElse.Location = New System.Drawing.Point(10, 43)
        Me.optWorkflowsElse.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflowsElse.Name = "optWorkflowsElse"
        Me.optWorkflowsElse.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflowsElse.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflowsElse.TabIndex = 70
        Me.optWorkflowsElse.Text = "Run Workflow"
        Me.optWorkflowsElse.Values.ExtraText = ""
        Me.optWorkflowsElse.Values.Image = Nothing
        Me.optWorkflowsElse.Values.Text = "Run Workflow"
        '
        'picWorkflowsElse
        '
        Me.picWorkflowsElse.BackColor = System.Drawing.Color.Transparent
        Me.picWorkflowsElse.Enabled = False
        Me.picWorkflowsElse.Image = CType(resources.GetObject("picWorkflowsElse.Image"), System.Drawing.Image)
        Me.picWorkflowsElse.InitialImage = CType(resources.GetObject("picWorkflowsElse.InitialImage"), System.Drawing.Image)
        Me.picWorkflowsElse.Location = New System.Drawing.Point(110, 45)
        Me.picWorkflowsElse.Name = "picWorkflowsElse"
        Me.picWorkflowsElse.Size = New System.Drawing.Size(16, 16)
        Me.picWorkflowsElse.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorkflowsElse.TabIndex = 68
        Me.picWorkflowsElse.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(269, 48)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox8.TabIndex = 69
        Me.GroupBox8.TabStop = False
        '
        'chkCaseSensitive
        '
        Me.chkCaseSensitive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCaseSensitive.Location = New System.Drawing.Point(108, 41)
        Me.chkCaseSensitive.Name = "chkCaseSensitive"
        Me.chkCaseSensitive.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCaseSensitive.Size = New System.Drawing.Size(100, 20)
        Me.chkCaseSensitive.TabIndex = 67
        Me.chkCaseSensitive.Text = "Case Sensitive"
        Me.chkCaseSensitive.Values.ExtraText = ""
        Me.chkCaseSensitive.Values.Image = Nothing
        Me.chkCaseSensitive.Values.Text = "Case Sensitive"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 15)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel1.TabIndex = 66
        Me.KryptonLabel1.Text = "Select Case :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Select Case :"
        '
        'txtSelect
        '
        Me.txtSelect.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSelect.Location = New System.Drawing.Point(108, 15)
        Me.txtSelect.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtSelect.Name = "txtSelect"
        Me.txtSelect.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSelect.Size = New System.Drawing.Size(301, 20)
        Me.txtSelect.TabIndex = 65
        '
        'picSelect
        '
        Me.picSelect.BackColor = System.Drawing.Color.Transparent
        Me.picSelect.Image = CType(resources.GetObject("picSelect.Image"), System.Drawing.Image)
        Me.picSelect.Location = New System.Drawing.Point(86, 17)
        Me.picSelect.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSelect.Name = "picSelect"
        Me.picSelect.Size = New System.Drawing.Size(16, 16)
        Me.picSelect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSelect.TabIndex = 64
        Me.picSelect.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(308, 293)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 63
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(46, 293)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(256, 25)
        Me.cmdOk.TabIndex = 62
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(8, 286)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 61
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandSelectCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 331)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSelectCase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SelectCase Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navCase1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase1.ResumeLayout(False)
        Me.navCase1.PerformLayout()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        Me.KryptonGroup2.Panel.PerformLayout()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        CType(Me.cmbPlugins1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase2.ResumeLayout(False)
        Me.navCase2.PerformLayout()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        CType(Me.cmbPlugins2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase3.ResumeLayout(False)
        Me.navCase3.PerformLayout()
        CType(Me.KryptonGroup4.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup4.Panel.ResumeLayout(False)
        Me.KryptonGroup4.Panel.PerformLayout()
        CType(Me.KryptonGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup4.ResumeLayout(False)
        CType(Me.cmbPlugins3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase4.ResumeLayout(False)
        Me.navCase4.PerformLayout()
        CType(Me.KryptonGroup5.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup5.Panel.ResumeLayout(False)
        Me.KryptonGroup5.Panel.PerformLayout()
        CType(Me.KryptonGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup5.ResumeLayout(False)
        CType(Me.cmbPlugins4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase5.ResumeLayout(False)
        Me.navCase5.PerformLayout()
        CType(Me.KryptonGroup6.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup6.Panel.ResumeLayout(False)
        Me.KryptonGroup6.Panel.PerformLayout()
        CType(Me.KryptonGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup6.ResumeLayout(False)
        CType(Me.cmbPlugins5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase6.ResumeLayout(False)
        Me.navCase6.PerformLayout()
        CType(Me.KryptonGroup7.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup7.Panel.ResumeLayout(False)
        Me.KryptonGroup7.Panel.PerformLayout()
        CType(Me.KryptonGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup7.ResumeLayout(False)
        CType(Me.cmbPlugins6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navCase7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navCase7.ResumeLayout(False)
        Me.navCase7.PerformLayout()
        CType(Me.KryptonGroup8.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup8.Panel.ResumeLayout(False)
        Me.KryptonGroup8.Panel.PerformLayout()
        CType(Me.KryptonGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup8.ResumeLayout(False)
        CType(Me.cmbPlugins7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflows7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCase7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navElse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navElse.ResumeLayout(False)
        CType(Me.KryptonGroup9.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup9.Panel.ResumeLayout(False)
        Me.KryptonGroup9.Panel.PerformLayout()
        CType(Me.KryptonGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup9.ResumeLayout(False)
        CType(Me.cmbPluginsElse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflowsElse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorkflowsElse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
