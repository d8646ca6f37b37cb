<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandIfThenElse
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandIfThenElse))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageThen = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkThenExit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.optThenAbort = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optThenContinue = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdThenSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbThenPlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optThenRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkThenCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbThenWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optThenWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picThen = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pageElse = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkElseExit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.optElseAbort = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optElseContinue = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdElseSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbElsePlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optElseRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkElseCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbElseWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optElseWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picElse = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkCase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbOperator = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtData2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picData2 = New System.Windows.Forms.PictureBox()
        Me.txtData1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picData1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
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
        CType(Me.pageThen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageThen.SuspendLayout()
        CType(Me.cmbThenPlugins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbThenWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageElse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageElse.SuspendLayout()
        CType(Me.cmbElsePlugins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbElseWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picElse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel.Size = New System.Drawing.Size(402, 363)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderForm
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(402, 363)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(46, 319)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 72
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navMain.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.CloseButton.ExtraText = ""
        Me.navMain.Button.CloseButton.Image = Nothing
        Me.navMain.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.CloseButton.Text = ""
        Me.navMain.Button.CloseButton.UniqueName = "A0C5F215A24B4195A0C5F215A24B4195"
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.ContextButton.ExtraText = ""
        Me.navMain.Button.ContextButton.Image = Nothing
        Me.navMain.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.ContextButton.Text = ""
        Me.navMain.Button.ContextButton.UniqueName = "40D713E4CF1B4B1C40D713E4CF1B4B1C"
        Me.navMain.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.NextButton.ExtraText = ""
        Me.navMain.Button.NextButton.Image = Nothing
        Me.navMain.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.NextButton.Text = ""
        Me.navMain.Button.NextButton.UniqueName = "D236ABAD05D64D0DD236ABAD05D64D0D"
        Me.navMain.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.PreviousButton.ExtraText = ""
        Me.navMain.Button.PreviousButton.Image = Nothing
        Me.navMain.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.PreviousButton.Text = ""
        Me.navMain.Button.PreviousButton.UniqueName = "3D8B0DD5A47942723D8B0DD5A4794272"
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderForm
        Me.navMain.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.navMain.Header.HeaderValuesPrimary.Description = ""
        Me.navMain.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navMain.Header.HeaderValuesPrimary.Image = Nothing
        Me.navMain.Header.HeaderValuesSecondary.Description = ""
        Me.navMain.Header.HeaderValuesSecondary.Heading = " "
        Me.navMain.Header.HeaderValuesSecondary.Image = Nothing
        Me.navMain.Header.HeaderVisibleSecondary = False
        Me.navMain.Location = New System.Drawing.Point(9, 139)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageThen, Me.pageElse})
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(380, 174)
        Me.navMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navMain.TabIndex = 65
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageThen
        '
        Me.pageThen.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageThen.Controls.Add(Me.chkThenExit)
        Me.pageThen.Controls.Add(Me.optThenAbort)
        Me.pageThen.Controls.Add(Me.optThenContinue)
        Me.pageThen.Controls.Add(Me.cmdThenSetupPlugin)
        Me.pageThen.Controls.Add(Me.cmbThenPlugins)
        Me.pageThen.Controls.Add(Me.optThenRunPlugin)
        Me.pageThen.Controls.Add(Me.chkThenCommandsOnly)
        Me.pageThen.Controls.Add(Me.cmbThenWorkflows)
        Me.pageThen.Controls.Add(Me.optThenWorkflow)
        Me.pageThen.Controls.Add(Me.picThen)
        Me.pageThen.Controls.Add(Me.GroupBox2)
        Me.pageThen.Flags = 65535
        Me.pageThen.LastVisibleSet = True
        Me.pageThen.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageThen.Name = "pageThen"
        Me.pageThen.Size = New System.Drawing.Size(376, 143)
        Me.pageThen.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageThen.Text = """Then"" Properties"
        Me.pageThen.TextTitle = "Execute ""Then"""
        Me.pageThen.ToolTipTitle = "Page ToolTip"
        Me.pageThen.UniqueName = "F8DF4407A53C4453F8DF4407A53C4453"
        '
        'chkThenExit
        '
        Me.chkThenExit.Enabled = False
        Me.chkThenExit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkThenExit.Location = New System.Drawing.Point(138, 119)
        Me.chkThenExit.Name = "chkThenExit"
        Me.chkThenExit.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkThenExit.Size = New System.Drawing.Size(98, 20)
        Me.chkThenExit.TabIndex = 73
        Me.chkThenExit.Text = "Exit Workflow"
        Me.chkThenExit.Values.ExtraText = ""
        Me.chkThenExit.Values.Image = Nothing
        Me.chkThenExit.Values.Text = "Exit Workflow"
        '
        'optThenAbort
        '
        Me.optThenAbort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optThenAbort.Location = New System.Drawing.Point(10, 119)
        Me.optThenAbort.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optThenAbort.Name = "optThenAbort"
        Me.optThenAbort.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optThenAbort.Size = New System.Drawing.Size(53, 20)
        Me.optThenAbort.TabIndex = 72
        Me.optThenAbort.Text = "Abort"
        Me.optThenAbort.Values.ExtraText = ""
        Me.optThenAbort.Values.Image = Nothing
        Me.optThenAbort.Values.Text = "Abort"
        '
        'optThenContinue
        '
        Me.optThenContinue.Checked = True
        Me.optThenContinue.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optThenContinue.Location = New System.Drawing.Point(10, 91)
        Me.optThenContinue.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optThenContinue.Name = "optThenContinue"
        Me.optThenContinue.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optThenContinue.Size = New System.Drawing.Size(72, 20)
        Me.optThenContinue.TabIndex = 71
        Me.optThenContinue.Text = "Continue"
        Me.optThenContinue.Values.ExtraText = ""
        Me.optThenContinue.Values.Image = Nothing
        Me.optThenContinue.Values.Text = "Continue"
        '
        'cmdThenSetupPlugin
        '
        Me.cmdThenSetupPlugin.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdThenSetupPlugin.Enabled = False
        Me.cmdThenSetupPlugin.Location = New System.Drawing.Point(310, 59)
        Me.cmdThenSetupPlugin.Name = "cmdThenSetupPlugin"
        Me.cmdThenSetupPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdThenSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdThenSetupPlugin.TabIndex = 70
        Me.cmdThenSetupPlugin.Text = "setup"
        Me.cmdThenSetupPlugin.Values.ExtraText = ""
        Me.cmdThenSetupPlugin.Values.Image = Nothing
        Me.cmdThenSetupPlugin.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdThenSetupPlugin.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdThenSetupPlugin.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdThenSetupPlugin.Values.Text = "setup"
        '
        'cmbThenPlugins
        '
        Me.cmbThenPlugins.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.cmbThenPlugins.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbThenPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThenPlugins.DropDownWidth = 244
        Me.cmbThenPlugins.Enabled = False
        Me.cmbThenPlugins.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbThenPlugins.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbThenPlugins.Location = New System.Drawing.Point(138, 62)
        Me.cmbThenPlugins.Name = "cmbThenPlugins"
        Me.cmbThenPlugins.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbThenPlugins.Size = New System.Drawing.Size(166, 21)
        Me.cmbThenPlugins.TabIndex = 69
        '
        'optThenRunPlugin
        '
        Me.optThenRunPlugin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optThenRunPlugin.Location = New System.Drawing.Point(10, 63)
        Me.optThenRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optThenRunPlugin.Name = "optThenRunPlugin"
        Me.optThenRunPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optThenRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optThenRunPlugin.TabIndex = 68
        Me.optThenRunPlugin.Text = "Run Plugin"
        Me.optThenRunPlugin.Values.ExtraText = ""
        Me.optThenRunPlugin.Values.Image = Nothing
        Me.optThenRunPlugin.Values.Text = "Run Plugin"
        '
        'chkThenCommandsOnly
        '
        Me.chkThenCommandsOnly.Checked = True
        Me.chkThenCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThenCommandsOnly.Enabled = False
        Me.chkThenCommandsOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkThenCommandsOnly.Location = New System.Drawing.Point(253, 36)
        Me.chkThenCommandsOnly.Name = "chkThenCommandsOnly"
        Me.chkThenCommandsOnly.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkThenCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkThenCommandsOnly.TabIndex = 67
        Me.chkThenCommandsOnly.Text = "Commands Only"
        Me.chkThenCommandsOnly.Values.ExtraText = ""
        Me.chkThenCommandsOnly.Values.Image = Nothing
        Me.chkThenCommandsOnly.Values.Text = "Commands Only"
        '
        'cmbThenWorkflows
        '
        Me.cmbThenWorkflows.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.cmbThenWorkflows.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbThenWorkflows.DropDownWidth = 244
        Me.cmbThenWorkflows.Enabled = False
        Me.cmbThenWorkflows.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbThenWorkflows.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbThenWorkflows.Location = New System.Drawing.Point(138, 9)
        Me.cmbThenWorkflows.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbThenWorkflows.Name = "cmbThenWorkflows"
        Me.cmbThenWorkflows.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbThenWorkflows.Size = New System.Drawing.Size(221, 21)
        Me.cmbThenWorkflows.TabIndex = 66
        '
        'optThenWorkflow
        '
        Me.optThenWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optThenWorkflow.Location = New System.Drawing.Point(10, 10)
        Me.optThenWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optThenWorkflow.Name = "optThenWorkflow"
        Me.optThenWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optThenWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optThenWorkflow.TabIndex = 65
        Me.optThenWorkflow.Text = "Run Workflow"
        Me.optThenWorkflow.Values.ExtraText = ""
        Me.optThenWorkflow.Values.Image = Nothing
        Me.optThenWorkflow.Values.Text = "Run Workflow"
        '
        'picThen
        '
        Me.picThen.BackColor = System.Drawing.Color.Transparent
        Me.picThen.Enabled = False
        Me.picThen.Image = CType(resources.GetObject("picThen.Image"), System.Drawing.Image)
        Me.picThen.InitialImage = CType(resources.GetObject("picThen.InitialImage"), System.Drawing.Image)
        Me.picThen.Location = New System.Drawing.Point(116, 12)
        Me.picThen.Name = "picThen"
        Me.picThen.Size = New System.Drawing.Size(16, 16)
        Me.picThen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picThen.TabIndex = 63
        Me.picThen.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(259, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        '
        'pageElse
        '
        Me.pageElse.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageElse.Controls.Add(Me.chkElseExit)
        Me.pageElse.Controls.Add(Me.optElseAbort)
        Me.pageElse.Controls.Add(Me.optElseContinue)
        Me.pageElse.Controls.Add(Me.cmdElseSetupPlugin)
        Me.pageElse.Controls.Add(Me.cmbElsePlugins)
        Me.pageElse.Controls.Add(Me.optElseRunPlugin)
        Me.pageElse.Controls.Add(Me.chkElseCommandsOnly)
        Me.pageElse.Controls.Add(Me.cmbElseWorkflow)
        Me.pageElse.Controls.Add(Me.optElseWorkflow)
        Me.pageElse.Controls.Add(Me.picElse)
        Me.pageElse.Controls.Add(Me.GroupBox1)
        Me.pageElse.Flags = 65535
        Me.pageElse.LastVisibleSet = True
        Me.pageElse.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageElse.Name = "pageElse"
        Me.pageElse.Size = New System.Drawing.Size(376, 143)
        Me.pageElse.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageElse.Text = """Else"" Properties"
        Me.pageElse.ToolTipTitle = "Page ToolTip"
        Me.pageElse.UniqueName = "8E5E109EBD0740F08E5E109EBD0740F0"
        '
        'chkElseExit
        '
        Me.chkElseExit.Enabled = False
        Me.chkElseExit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkElseExit.Location = New System.Drawing.Point(138, 119)
        Me.chkElseExit.Name = "chkElseExit"
        Me.chkElseExit.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkElseExit.Size = New System.Drawing.Size(98, 20)
        Me.chkElseExit.TabIndex = 84
        Me.chkElseExit.Text = "Exit Workflow"
        Me.chkElseExit.Values.ExtraText = ""
        Me.chkElseExit.Values.Image = Nothing
        Me.chkElseExit.Values.Text = "Exit Workflow"
        '
        'optElseAbort
        '
        Me.optElseAbort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optElseAbort.Location = New System.Drawing.Point(10, 119)
        Me.optElseAbort.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optElseAbort.Name = "optElseAbort"
        Me.optElseAbort.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optElseAbort.Size = New System.Drawing.Size(53, 20)
        Me.optElseAbort.TabIndex = 83
        Me.optElseAbort.Text = "Abort"
        Me.optElseAbort.Values.ExtraText = ""
        Me.optElseAbort.Values.Image = Nothing
        Me.optElseAbort.Values.Text = "Abort"
        '
        'optElseContinue
        '
        Me.optElseContinue.Checked = True
        Me.optElseContinue.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optElseContinue.Location = New System.Drawing.Point(10, 91)
        Me.optElseContinue.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optElseContinue.Name = "optElseContinue"
        Me.optElseContinue.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optElseContinue.Size = New System.Drawing.Size(72, 20)
        Me.optElseContinue.TabIndex = 82
        Me.optElseContinue.Text = "Continue"
        Me.optElseContinue.Values.ExtraText = ""
        Me.optElseContinue.Values.Image = Nothing
        Me.optElseContinue.Values.Text = "Continue"
        '
        'cmdElseSetupPlugin
        '
        Me.cmdElseSetupPlugin.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdElseSetupPlugin.Enabled = False
        Me.cmdElseSetupPlugin.Location = New System.Drawing.Point(310, 59)
        Me.cmdElseSetupPlugin.Name = "cmdElseSetupPlugin"
        Me.cmdElseSetupPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdElseSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdElseSetupPlugin.TabIndex = 81
        Me.cmdElseSetupPlugin.Text = "setup"
        Me.cmdElseSetupPlugin.Values.ExtraText = ""
        Me.cmdElseSetupPlugin.Values.Image = Nothing
        Me.cmdElseSetupPlugin.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdElseSetupPlugin.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdElseSetupPlugin.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdElseSetupPlugin.Values.Text = "setup"
        '
        'cmbElsePlugins
        '
        Me.cmbElsePlugins.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.cmbElsePlugins.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbElsePlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbElsePlugins.DropDownWidth = 244
        Me.cmbElsePlugins.Enabled = False
        Me.cmbElsePlugins.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbElsePlugins.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbElsePlugins.Location = New System.Drawing.Point(138, 62)
        Me.cmbElsePlugins.Name = "cmbElsePlugins"
        Me.cmbElsePlugins.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbElsePlugins.Size = New System.Drawing.Size(166, 21)
        Me.cmbElsePlugins.TabIndex = 80
        '
        'optElseRunPlugin
        '
        Me.optElseRunPlugin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optElseRunPlugin.Location = New System.Drawing.Point(10, 63)
        Me.optElseRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optElseRunPlugin.Name = "optElseRunPlugin"
        Me.optElseRunPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optElseRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optElseRunPlugin.TabIndex = 79
        Me.optElseRunPlugin.Text = "Run Plugin"
        Me.optElseRunPlugin.Values.ExtraText = ""
        Me.optElseRunPlugin.Values.Image = Nothing
        Me.optElseRunPlugin.Values.Text = "Run Plugin"
        '
        'chkElseCommandsOnly
        '
        Me.chkElseCommandsOnly.Checked = True
        Me.chkElseCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkElseCommandsOnly.Enabled = False
        Me.chkElseCommandsOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkElseCommandsOnly.Location = New System.Drawing.Point(253, 36)
        Me.chkElseCommandsOnly.Name = "chkElseCommandsOnly"
        Me.chkElseCommandsOnly.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkElseCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkElseCommandsOnly.TabIndex = 78
        Me.chkElseCommandsOnly.Text = "Commands Only"
        Me.chkElseCommandsOnly.Values.ExtraText = ""
        Me.chkElseCommandsOnly.Values.Image = Nothing
        Me.chkElseCommandsOnly.Values.Text = "Commands Only"
        '
        'cmbElseWorkflow
        '
        Me.cmbElseWorkflow.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.cmbElseWorkflow.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbElseWorkflow.DropDownWidth = 244
        Me.cmbElseWorkflow.Enabled = False
        Me.cmbElseWorkflow.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbElseWorkflow.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbElseWorkflow.Location = New System.Drawing.Point(138, 9)
        Me.cmbElseWorkflow.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbElseWorkflow.Name = "cmbElseWorkflow"
        Me.cmbElseWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbElseWorkflow.Size = New System.Drawing.Size(221, 21)
        Me.cmbElseWorkflow.TabIndex = 77
        '
        'optElseWorkflow
        '
        Me.optElseWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.optElseWorkflow.Location = New System.Drawing.Point(10, 10)
        Me.optElseWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optElseWorkflow.Name = "optElseWorkflow"
        Me.optElseWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optElseWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optElseWorkflow.TabIndex = 76
        Me.optElseWorkflow.Text = "Run Workflow"
        Me.optElseWorkflow.Values.ExtraText = ""
        Me.optElseWorkflow.Values.Image = Nothing
        Me.optElseWorkflow.Values.Text = "Run Workflow"
        '
        'picElse
        '
        Me.picElse.BackColor = System.Drawing.Color.Transparent
        Me.picElse.Enabled = False
        Me.picElse.Image = CType(resources.GetObject("picElse.Image"), System.Drawing.Image)
        Me.picElse.InitialImage = CType(resources.GetObject("picElse.InitialImage"), System.Drawing.Image)
        Me.picElse.Location = New System.Drawing.Point(116, 12)
        Me.picElse.Name = "picElse"
        Me.picElse.Size = New System.Drawing.Size(16, 16)
        Me.picElse.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picElse.TabIndex = 74
        Me.picElse.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(259, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.KryptonNavigator2.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator2.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator2.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.CloseButton.Text = ""
        Me.KryptonNavigator2.Button.CloseButton.UniqueName = "01DB8755BB9F414001DB8755BB9F4140"
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator2.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.ContextButton.Text = ""
        Me.KryptonNavigator2.Button.ContextButton.UniqueName = "E621ED06BAA34C59E621ED06BAA34C59"
        Me.KryptonNavigator2.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.NextButton.Image = Nothing
        Me.KryptonNavigator2.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.NextButton.Text = ""
        Me.KryptonNavigator2.Button.NextButton.UniqueName = "BFE7FDCC466A4A14BFE7FDCC466A4A14"
        Me.KryptonNavigator2.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator2.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator2.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.Text = ""
        Me.KryptonNavigator2.Button.PreviousButton.UniqueName = "04E4334812F344C104E4334812F344C1"
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderForm
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(8, 10)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(381, 123)
        Me.KryptonNavigator2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator2.TabIndex = 64
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkCase)
        Me.KryptonPage2.Controls.Add(Me.cmbOperator)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage2.Controls.Add(Me.txtData2)
        Me.KryptonPage2.Controls.Add(Me.picData2)
        Me.KryptonPage2.Controls.Add(Me.txtData1)
        Me.KryptonPage2.Controls.Add(Me.picData1)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(377, 99)
        Me.KryptonPage2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "If Condition"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "825A32111DAE468F825A32111DAE468F"
        '
        'chkCase
        '
        Me.chkCase.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.chkCase.Location = New System.Drawing.Point(257, 41)
        Me.chkCase.Name = "chkCase"
        Me.chkCase.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCase.Size = New System.Drawing.Size(101, 20)
        Me.chkCase.TabIndex = 35
        Me.chkCase.Text = "Case-sensitive"
        Me.chkCase.Values.ExtraText = ""
        Me.chkCase.Values.Image = Nothing
        Me.chkCase.Values.Text = "Case-sensitive"
        '
        'cmbOperator
        '
        Me.cmbOperator.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelRaised
        Me.cmbOperator.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.DropDownWidth = 150
        Me.cmbOperator.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbOperator.Items.AddRange(New Object() {"ContainsString", "DirectoryExists", "Equals", "EqualsString", "FileContainsString", "FileExists", "GreaterEquals", "GreaterEqualsString", "GreaterThen", "GreaterThenString", "IsEven", "IsOdd", "Left", "LessEquals", "LessEqualsString", "LessThen", "LessThenString", "NotEquals", "NotEqualsString", "ProcesRunning", "RegExpTest", "Right", "ServiceRunning", "SubString", "WindowExists"})
        Me.cmbOperator.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbOperator.Location = New System.Drawing.Point(101, 40)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbOperator.Size = New System.Drawing.Size(150, 21)
        Me.cmbOperator.TabIndex = 34
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.PanelCustom1
        Me.KryptonLabel1.Location = New System.Drawing.Point(27, 37)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(72, 26)
        Me.KryptonLabel1.TabIndex = 33
        Me.KryptonLabel1.Text = "Operator :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Operator :"
        '
        'txtData2
        '
        Me.txtData2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData2.Location = New System.Drawing.Point(29, 70)
        Me.txtData2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtData2.Name = "txtData2"
        Me.txtData2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtData2.Size = New System.Drawing.Size(331, 20)
        Me.txtData2.TabIndex = 32
        '
        'picData2
        '
        Me.picData2.BackColor = System.Drawing.Color.Transparent
        Me.picData2.Image = CType(resources.GetObject("picData2.Image"), System.Drawing.Image)
        Me.picData2.Location = New System.Drawing.Point(7, 72)
        Me.picData2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picData2.Name = "picData2"
        Me.picData2.Size = New System.Drawing.Size(16, 16)
        Me.picData2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData2.TabIndex = 31
        Me.picData2.TabStop = False
        '
        'txtData1
        '
        Me.txtData1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData1.Location = New System.Drawing.Point(29, 10)
        Me.txtData1.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtData1.Name = "txtData1"
        Me.txtData1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtData1.Size = New System.Drawing.Size(331, 20)
        Me.txtData1.TabIndex = 30
        '
        'picData1
        '
        Me.picData1.BackColor = System.Drawing.Color.Transparent
        Me.picData1.Image = CType(resources.GetObject("picData1.Image"), System.Drawing.Image)
        Me.picData1.Location = New System.Drawing.Point(7, 12)
        Me.picData1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picData1.Name = "picData1"
        Me.picData1.Size = New System.Drawing.Size(16, 16)
        Me.picData1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData1.TabIndex = 29
        Me.picData1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(278, 326)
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
        Me.cmdOk.Location = New System.Drawing.Point(46, 326)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(226, 25)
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
        Me.picIcon.Location = New System.Drawing.Point(8, 319)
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
        'frmCommandIfThenElse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 363)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandIfThenElse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IfThenElse Properties"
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
        CType(Me.pageThen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageThen.ResumeLayout(False)
        Me.pageThen.PerformLayout()
        CType(Me.cmbThenPlugins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbThenWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageElse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageElse.ResumeLayout(False)
        Me.pageElse.PerformLayout()
        CType(Me.cmbElsePlugins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbElseWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picElse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbOperator As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtData2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData1 As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageThen As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkThenExit As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optThenAbort As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optThenContinue As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdThenSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbThenPlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optThenRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkThenCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbThenWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optThenWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picThen As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pageElse As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkElseExit As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optElseAbort As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optElseContinue As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdElseSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbElsePlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optElseRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkElseCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbElseWorkflow As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optElseWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picElse As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox

End Class
