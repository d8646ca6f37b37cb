<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandDoWhile
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandDoWhile))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.navMain = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkMoveNext = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkNot = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkCase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbOperator = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtData2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picData2 = New System.Windows.Forms.PictureBox
        Me.txtData1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picData1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.Panel.SuspendLayout()
        Me.navMain.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.navMain)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(392, 329)
        Me.KryptonPanel.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navMain.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.navMain.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navMain.Location = New System.Drawing.Point(0, 0)
        Me.navMain.Name = "navMain"
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'navMain.Panel
        '
        Me.navMain.Panel.Controls.Add(Me.picIconSmall)
        Me.navMain.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.navMain.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.navMain.Panel.Controls.Add(Me.cmdCancel)
        Me.navMain.Panel.Controls.Add(Me.cmdOk)
        Me.navMain.Panel.Controls.Add(Me.picIcon)
        Me.navMain.Size = New System.Drawing.Size(392, 329)
        Me.navMain.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(46, 284)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 69
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator2.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator2.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.CloseButton.Text = ""
        Me.KryptonNavigator2.Button.CloseButton.UniqueName = "9289D389437344A59289D389437344A5"
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator2.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.ContextButton.Text = ""
        Me.KryptonNavigator2.Button.ContextButton.UniqueName = "C53BFF5D73E948DAC53BFF5D73E948DA"
        Me.KryptonNavigator2.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.NextButton.Image = Nothing
        Me.KryptonNavigator2.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.NextButton.Text = ""
        Me.KryptonNavigator2.Button.NextButton.UniqueName = "37779178AEB648DF37779178AEB648DF"
        Me.KryptonNavigator2.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator2.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator2.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.Text = ""
        Me.KryptonNavigator2.Button.PreviousButton.UniqueName = "647227AD847546FC647227AD847546FC"
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonNavigator2.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(8, 154)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(372, 125)
        Me.KryptonNavigator2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator2.TabIndex = 62
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmdSetupPlugin)
        Me.KryptonPage2.Controls.Add(Me.cmbPlugins)
        Me.KryptonPage2.Controls.Add(Me.optRunPlugin)
        Me.KryptonPage2.Controls.Add(Me.chkCommandsOnly)
        Me.KryptonPage2.Controls.Add(Me.cmbWorkflows)
        Me.KryptonPage2.Controls.Add(Me.optWorkflow)
        Me.KryptonPage2.Controls.Add(Me.PictureBox1)
        Me.KryptonPage2.Controls.Add(Me.GroupBox2)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(368, 101)
        Me.KryptonPage2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Execute While True"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "98DB6EFE8D054DFB98DB6EFE8D054DFB"
        '
        'cmdSetupPlugin
        '
        Me.cmdSetupPlugin.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetupPlugin.Enabled = False
        Me.cmdSetupPlugin.Location = New System.Drawing.Point(301, 68)
        Me.cmdSetupPlugin.Name = "cmdSetupPlugin"
        Me.cmdSetupPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetupPlugin.TabIndex = 62
        Me.cmdSetupPlugin.Text = "setup"
        Me.cmdSetupPlugin.Values.ExtraText = ""
        Me.cmdSetupPlugin.Values.Image = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetupPlugin.Values.Text = "setup"
        '
        'cmbPlugins
        '
        Me.cmbPlugins.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbPlugins.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins.DropDownWidth = 244
        Me.cmbPlugins.Enabled = False
        Me.cmbPlugins.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ContextMenuItem
        Me.cmbPlugins.Location = New System.Drawing.Point(134, 71)
        Me.cmbPlugins.Name = "cmbPlugins"
        Me.cmbPlugins.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbPlugins.Size = New System.Drawing.Size(161, 21)
        Me.cmbPlugins.TabIndex = 61
        '
        'optRunPlugin
        '
        Me.optRunPlugin.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optRunPlugin.Location = New System.Drawing.Point(9, 72)
        Me.optRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optRunPlugin.Name = "optRunPlugin"
        Me.optRunPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optRunPlugin.TabIndex = 60
        Me.optRunPlugin.Text = "Run Plugin"
        Me.optRunPlugin.Values.ExtraText = ""
        Me.optRunPlugin.Values.Image = Nothing
        Me.optRunPlugin.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly
        '
        Me.chkCommandsOnly.Checked = True
        Me.chkCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chkCommandsOnly.Location = New System.Drawing.Point(244, 36)
        Me.chkCommandsOnly.Name = "chkCommandsOnly"
        Me.chkCommandsOnly.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly.TabIndex = 59
        Me.chkCommandsOnly.Text = "Commands Only"
        Me.chkCommandsOnly.Values.ExtraText = ""
        Me.chkCommandsOnly.Values.Image = Nothing
        Me.chkCommandsOnly.Values.Text = "Commands Only"
        '
        'cmbWorkflows
        '
        Me.cmbWorkflows.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWorkflows.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWorkflows.DropDownWidth = 244
        Me.cmbWorkflows.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ContextMenuItem
        Me.cmbWorkflows.Location = New System.Drawing.Point(134, 9)
        Me.cmbWorkflows.Name = "cmbWorkflows"
        Me.cmbWorkflows.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWorkflows.Size = New System.Drawing.Size(216, 21)
        Me.cmbWorkflows.TabIndex = 58
        '
        'optWorkflow
        '
        Me.optWorkflow.Checked = True
        Me.optWorkflow.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optWorkflow.Location = New System.Drawing.Point(9, 10)
        Me.optWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflow.Name = "optWorkflow"
        Me.optWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflow.TabIndex = 57
        Me.optWorkflow.Text = "Run Workflow"
        Me.optWorkflow.Values.ExtraText = ""
        Me.optWorkflow.Values.Image = Nothing
        Me.optWorkflow.Values.Text = "Run Workflow"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(112, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(250, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator1.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator1.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.CloseButton.Text = ""
        Me.KryptonNavigator1.Button.CloseButton.UniqueName = "C636A78FFFB14194C636A78FFFB14194"
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator1.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.ContextButton.Text = ""
        Me.KryptonNavigator1.Button.ContextButton.UniqueName = "76E7FF1BADA24D7776E7FF1BADA24D77"
        Me.KryptonNavigator1.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.NextButton.Image = Nothing
        Me.KryptonNavigator1.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.NextButton.Text = ""
        Me.KryptonNavigator1.Button.NextButton.UniqueName = "F322B3A084E34A27F322B3A084E34A27"
        Me.KryptonNavigator1.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator1.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator1.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.Text = ""
        Me.KryptonNavigator1.Button.PreviousButton.UniqueName = "861C439B19404F11861C439B19404F11"
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonNavigator1.Header.HeaderStylePrimary = CType(1, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(372, 140)
        Me.KryptonNavigator1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator1.TabIndex = 61
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkMoveNext)
        Me.KryptonPage1.Controls.Add(Me.chkNot)
        Me.KryptonPage1.Controls.Add(Me.chkCase)
        Me.KryptonPage1.Controls.Add(Me.cmbOperator)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.txtData2)
        Me.KryptonPage1.Controls.Add(Me.picData2)
        Me.KryptonPage1.Controls.Add(Me.txtData1)
        Me.KryptonPage1.Controls.Add(Me.picData1)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(368, 116)
        Me.KryptonPage1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Do While"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "14B3F93A7B6A473E14B3F93A7B6A473E"
        '
        'chkMoveNext
        '
        Me.chkMoveNext.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chkMoveNext.Location = New System.Drawing.Point(154, 62)
        Me.chkMoveNext.Name = "chkMoveNext"
        Me.chkMoveNext.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkMoveNext.Size = New System.Drawing.Size(110, 20)
        Me.chkMoveNext.TabIndex = 37
        Me.chkMoveNext.Text = "Auto MoveNext"
        Me.chkMoveNext.Values.ExtraText = ""
        Me.chkMoveNext.Values.Image = Nothing
        Me.chkMoveNext.Values.Text = "Auto MoveNext"
        Me.chkMoveNext.Visible = False
        '
        'chkNot
        '
        Me.chkNot.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chkNot.Location = New System.Drawing.Point(27, 36)
        Me.chkNot.Name = "chkNot"
        Me.chkNot.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkNot.Size = New System.Drawing.Size(49, 20)
        Me.chkNot.TabIndex = 36
        Me.chkNot.Text = "NOT"
        Me.chkNot.Values.ExtraText = ""
        Me.chkNot.Values.Image = Nothing
        Me.chkNot.Values.Text = "NOT"
        '
        'chkCase
        '
        Me.chkCase.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chkCase.Location = New System.Drawing.Point(27, 62)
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
        Me.cmbOperator.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbOperator.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.DropDownWidth = 150
        Me.cmbOperator.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbOperator.Items.AddRange(New Object() {"ContainsString", "DateAfter", "DateBefore", "DirectoryExists", "Equals", "EqualsString", "FileExists", "GreaterEquals", "GreaterEqualsString", "GreaterThen", "GreaterThenString", "IsEven", "IsOdd", "Left", "LessEquals", "LessEqualsString", "LessThen", "LessThenString", "NotEquals", "NotEqualsString", "ProcesRunning", "RegExpTest", "Right", "rsEOF", "ServiceRunning", "SubString", "TimeAfter", "TimeBefore", "WindowExists"})
        Me.cmbOperator.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ContextMenuItem
        Me.cmbOperator.Location = New System.Drawing.Point(154, 36)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbOperator.Size = New System.Drawing.Size(196, 21)
        Me.cmbOperator.TabIndex = 34
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(80, 33)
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
        Me.txtData2.Location = New System.Drawing.Point(27, 88)
        Me.txtData2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtData2.Name = "txtData2"
        Me.txtData2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtData2.Size = New System.Drawing.Size(323, 20)
        Me.txtData2.TabIndex = 32
        '
        'picData2
        '
        Me.picData2.BackColor = System.Drawing.Color.Transparent
        Me.picData2.Image = CType(resources.GetObject("picData2.Image"), System.Drawing.Image)
        Me.picData2.Location = New System.Drawing.Point(5, 90)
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
        Me.txtData1.Location = New System.Drawing.Point(27, 10)
        Me.txtData1.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtData1.Name = "txtData1"
        Me.txtData1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtData1.Size = New System.Drawing.Size(323, 20)
        Me.txtData1.TabIndex = 30
        '
        'picData1
        '
        Me.picData1.BackColor = System.Drawing.Color.Transparent
        Me.picData1.Image = CType(resources.GetObject("picData1.Image"), System.Drawing.Image)
        Me.picData1.Location = New System.Drawing.Point(5, 12)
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
        Me.cmdCancel.Location = New System.Drawing.Point(269, 292)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 60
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
        Me.cmdOk.Location = New System.Drawing.Point(46, 292)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(217, 25)
        Me.cmdOk.TabIndex = 59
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
        Me.picIcon.Location = New System.Drawing.Point(8, 285)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 58
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandDoWhile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 329)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandDoWhile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DoWhile Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.navMain.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.Panel.ResumeLayout(False)
        Me.navMain.Panel.PerformLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents navMain As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkNot As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbOperator As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtData2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkMoveNext As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
End Class
