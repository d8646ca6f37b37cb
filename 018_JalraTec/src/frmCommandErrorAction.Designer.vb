<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandErrorAction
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandErrorAction))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optDisableTree = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navPost = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optPostDisableAll = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPostDisable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPostResume = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPostAbortTree = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPostAbortWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbPlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optStopDaemon = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optStopWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optContinue = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optAbortTree = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optAbort = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navPost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPost.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(397, 297)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.KryptonNavigator1.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator1.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator1.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.CloseButton.Text = ""
        Me.KryptonNavigator1.Button.CloseButton.UniqueName = "006DBAE9218A44D6006DBAE9218A44D6"
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        Me.KryptonNavigator1.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator1.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.ContextButton.Text = ""
        Me.KryptonNavigator1.Button.ContextButton.UniqueName = "BF2FB288FAE7481EBF2FB288FAE7481E"
        Me.KryptonNavigator1.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.NextButton.Image = Nothing
        Me.KryptonNavigator1.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.NextButton.Text = ""
        Me.KryptonNavigator1.Button.NextButton.UniqueName = "347E6BD582764AD2347E6BD582764AD2"
        Me.KryptonNavigator1.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator1.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator1.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.Text = ""
        Me.KryptonNavigator1.Button.PreviousButton.UniqueName = "211E2C4772284078211E2C4772284078"
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlDockFill
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupOutside
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(397, 297)
        Me.KryptonNavigator1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optDisableTree)
        Me.KryptonPage1.Controls.Add(Me.picIconSmall)
        Me.KryptonPage1.Controls.Add(Me.PictureBox1)
        Me.KryptonPage1.Controls.Add(Me.cmdCancel)
        Me.KryptonPage1.Controls.Add(Me.cmdOk)
        Me.KryptonPage1.Controls.Add(Me.cmdSetupPlugin)
        Me.KryptonPage1.Controls.Add(Me.chkCommandsOnly)
        Me.KryptonPage1.Controls.Add(Me.navPost)
        Me.KryptonPage1.Controls.Add(Me.cmbPlugins)
        Me.KryptonPage1.Controls.Add(Me.optStopDaemon)
        Me.KryptonPage1.Controls.Add(Me.optStopWorkflow)
        Me.KryptonPage1.Controls.Add(Me.optContinue)
        Me.KryptonPage1.Controls.Add(Me.optAbortTree)
        Me.KryptonPage1.Controls.Add(Me.optAbort)
        Me.KryptonPage1.Controls.Add(Me.optRunPlugin)
        Me.KryptonPage1.Controls.Add(Me.cmbWorkflows)
        Me.KryptonPage1.Controls.Add(Me.optWorkflow)
        Me.KryptonPage1.Controls.Add(Me.picIcon)
        Me.KryptonPage1.Controls.Add(Me.GroupBox2)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(393, 293)
        Me.KryptonPage1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "ErrorAction"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "9632FA8FB66D4FC19632FA8FB66D4FC1"
        '
        'optDisableTree
        '
        Me.optDisableTree.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optDisableTree.Location = New System.Drawing.Point(14, 174)
        Me.optDisableTree.Name = "optDisableTree"
        Me.optDisableTree.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optDisableTree.Size = New System.Drawing.Size(145, 20)
        Me.optDisableTree.TabIndex = 77
        Me.optDisableTree.Text = "Disable Workflow Tree"
        Me.optDisableTree.Values.ExtraText = ""
        Me.optDisableTree.Values.Image = Nothing
        Me.optDisableTree.Values.Text = "Disable Workflow Tree"
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(45, 252)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 76
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(113, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(268, 259)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 57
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
        Me.cmdOk.Location = New System.Drawing.Point(45, 259)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmdOk.Size = New System.Drawing.Size(217, 25)
        Me.cmdOk.TabIndex = 56
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdSetupPlugin
        '
        Me.cmdSetupPlugin.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdSetupPlugin.Enabled = False
        Me.cmdSetupPlugin.Location = New System.Drawing.Point(322, 64)
        Me.cmdSetupPlugin.Name = "cmdSetupPlugin"
        Me.cmdSetupPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmdSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetupPlugin.TabIndex = 55
        Me.cmdSetupPlugin.Text = "setup"
        Me.cmdSetupPlugin.Values.ExtraText = ""
        Me.cmdSetupPlugin.Values.Image = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdSetupPlugin.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdSetupPlugin.Values.Text = "setup"
        '
        'chkCommandsOnly
        '
        Me.chkCommandsOnly.Checked = True
        Me.chkCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCommandsOnly.Location = New System.Drawing.Point(265, 39)
        Me.chkCommandsOnly.Name = "chkCommandsOnly"
        Me.chkCommandsOnly.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.chkCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly.TabIndex = 54
        Me.chkCommandsOnly.Text = "Commands Only"
        Me.chkCommandsOnly.Values.ExtraText = ""
        Me.chkCommandsOnly.Values.Image = Nothing
        Me.chkCommandsOnly.Values.Text = "Commands Only"
        '
        'navPost
        '
        Me.navPost.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navPost.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navPost.Button.CloseButton.ExtraText = ""
        Me.navPost.Button.CloseButton.Image = Nothing
        Me.navPost.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navPost.Button.CloseButton.Text = ""
        Me.navPost.Button.CloseButton.UniqueName = "CD05CB6A2DD349F1CD05CB6A2DD349F1"
        Me.navPost.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navPost.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Logic
        Me.navPost.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navPost.Button.ContextButton.ExtraText = ""
        Me.navPost.Button.ContextButton.Image = Nothing
        Me.navPost.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navPost.Button.ContextButton.Text = ""
        Me.navPost.Button.ContextButton.UniqueName = "4318221C55DA4FF64318221C55DA4FF6"
        Me.navPost.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navPost.Button.NextButton.ExtraText = ""
        Me.navPost.Button.NextButton.Image = Nothing
        Me.navPost.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navPost.Button.NextButton.Text = ""
        Me.navPost.Button.NextButton.UniqueName = "8E4EC33C121345568E4EC33C12134556"
        Me.navPost.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navPost.Button.PreviousButton.ExtraText = ""
        Me.navPost.Button.PreviousButton.Image = Nothing
        Me.navPost.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navPost.Button.PreviousButton.Text = ""
        Me.navPost.Button.PreviousButton.UniqueName = "3C21315929F540843C21315929F54084"
        Me.navPost.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlDockFill
        Me.navPost.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navPost.Header.HeaderValuesPrimary.Description = ""
        Me.navPost.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navPost.Header.HeaderValuesPrimary.Image = Nothing
        Me.navPost.Header.HeaderValuesSecondary.Description = ""
        Me.navPost.Header.HeaderValuesSecondary.Heading = " "
        Me.navPost.Header.HeaderValuesSecondary.Image = Nothing
        Me.navPost.Header.HeaderVisibleSecondary = False
        Me.navPost.Location = New System.Drawing.Point(212, 104)
        Me.navPost.Name = "navPost"
        Me.navPost.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.navPost.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3, Me.KryptonPage4})
        Me.navPost.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.navPost.SelectedIndex = 0
        Me.navPost.Size = New System.Drawing.Size(159, 142)
        Me.navPost.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navPost.TabIndex = 53
        Me.navPost.Text = "KryptonNavigator2"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.optPostDisableAll)
        Me.KryptonPage3.Controls.Add(Me.optPostDisable)
        Me.KryptonPage3.Controls.Add(Me.optPostResume)
        Me.KryptonPage3.Controls.Add(Me.optPostAbortTree)
        Me.KryptonPage3.Controls.Add(Me.optPostAbortWorkflow)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(155, 118)
        Me.KryptonPage3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.TextTitle = "Post ErrorAction"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "549E339CA8E94B98549E339CA8E94B98"
        '
        'optPostDisableAll
        '
        Me.optPostDisableAll.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPostDisableAll.Location = New System.Drawing.Point(10, 93)
        Me.optPostDisableAll.Margin = New System.Windows.Forms.Padding(3, 2, 3, 5)
        Me.optPostDisableAll.Name = "optPostDisableAll"
        Me.optPostDisableAll.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optPostDisableAll.Size = New System.Drawing.Size(145, 20)
        Me.optPostDisableAll.TabIndex = 57
        Me.optPostDisableAll.Text = "Disable Workflow Tree"
        Me.optPostDisableAll.Values.ExtraText = ""
        Me.optPostDisableAll.Values.Image = Nothing
        Me.optPostDisableAll.Values.Text = "Disable Workflow Tree"
        '
        'optPostDisable
        '
        Me.optPostDisable.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPostDisable.Location = New System.Drawing.Point(10, 71)
        Me.optPostDisable.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.optPostDisable.Name = "optPostDisable"
        Me.optPostDisable.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optPostDisable.Size = New System.Drawing.Size(118, 20)
        Me.optPostDisable.TabIndex = 56
        Me.optPostDisable.Text = "Disable Workflow"
        Me.optPostDisable.Values.ExtraText = ""
        Me.optPostDisable.Values.Image = Nothing
        Me.optPostDisable.Values.Text = "Disable Workflow"
        '
        'optPostResume
        '
        Me.optPostResume.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPostResume.Location = New System.Drawing.Point(10, 49)
        Me.optPostResume.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.optPostResume.Name = "optPostResume"
        Me.optPostResume.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optPostResume.Size = New System.Drawing.Size(121, 20)
        Me.optPostResume.TabIndex = 55
        Me.optPostResume.Text = "Resume Workflow"
        Me.optPostResume.Values.ExtraText = ""
        Me.optPostResume.Values.Image = Nothing
        Me.optPostResume.Values.Text = "Resume Workflow"
        '
        'optPostAbortTree
        '
        Me.optPostAbortTree.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPostAbortTree.Location = New System.Drawing.Point(10, 27)
        Me.optPostAbortTree.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.optPostAbortTree.Name = "optPostAbortTree"
        Me.optPostAbortTree.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optPostAbortTree.Size = New System.Drawing.Size(136, 20)
        Me.optPostAbortTree.TabIndex = 54
        Me.optPostAbortTree.Text = "Abort Workflow Tree"
        Me.optPostAbortTree.Values.ExtraText = ""
        Me.optPostAbortTree.Values.Image = Nothing
        Me.optPostAbortTree.Values.Text = "Abort Workflow Tree"
        '
        'optPostAbortWorkflow
        '
        Me.optPostAbortWorkflow.Checked = True
        Me.optPostAbortWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPostAbortWorkflow.Location = New System.Drawing.Point(10, 5)
        Me.optPostAbortWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 5, 0)
        Me.optPostAbortWorkflow.Name = "optPostAbortWorkflow"
        Me.optPostAbortWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optPostAbortWorkflow.Size = New System.Drawing.Size(109, 20)
        Me.optPostAbortWorkflow.TabIndex = 47
        Me.optPostAbortWorkflow.Text = "Abort Workflow"
        Me.optPostAbortWorkflow.Values.ExtraText = ""
        Me.optPostAbortWorkflow.Values.Image = Nothing
        Me.optPostAbortWorkflow.Values.Text = "Abort Workflow"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Flags = 65535
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage4.Text = "KryptonPage4"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "229FCB3FEA044D1C229FCB3FEA044D1C"
        '
        'cmbPlugins
        '
        Me.cmbPlugins.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.InputControlRibbon
        Me.cmbPlugins.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins.DropDownWidth = 244
        Me.cmbPlugins.Enabled = False
        Me.cmbPlugins.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbPlugins.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LinkLabel
        Me.cmbPlugins.Location = New System.Drawing.Point(135, 67)
        Me.cmbPlugins.Name = "cmbPlugins"
        Me.cmbPlugins.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmbPlugins.Size = New System.Drawing.Size(181, 21)
        Me.cmbPlugins.TabIndex = 52
        '
        'optStopDaemon
        '
        Me.optStopDaemon.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optStopDaemon.Location = New System.Drawing.Point(14, 200)
        Me.optStopDaemon.Name = "optStopDaemon"
        Me.optStopDaemon.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optStopDaemon.Size = New System.Drawing.Size(97, 20)
        Me.optStopDaemon.TabIndex = 51
        Me.optStopDaemon.Text = "Stop Daemon"
        Me.optStopDaemon.Values.ExtraText = ""
        Me.optStopDaemon.Values.Image = Nothing
        Me.optStopDaemon.Values.Text = "Stop Daemon"
        '
        'optStopWorkflow
        '
        Me.optStopWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optStopWorkflow.Location = New System.Drawing.Point(14, 148)
        Me.optStopWorkflow.Name = "optStopWorkflow"
        Me.optStopWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optStopWorkflow.Size = New System.Drawing.Size(118, 20)
        Me.optStopWorkflow.TabIndex = 50
        Me.optStopWorkflow.Text = "Disable Workflow"
        Me.optStopWorkflow.Values.ExtraText = ""
        Me.optStopWorkflow.Values.Image = Nothing
        Me.optStopWorkflow.Values.Text = "Disable Workflow"
        '
        'optContinue
        '
        Me.optContinue.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optContinue.Location = New System.Drawing.Point(14, 226)
        Me.optContinue.Name = "optContinue"
        Me.optContinue.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optContinue.Size = New System.Drawing.Size(72, 20)
        Me.optContinue.TabIndex = 49
        Me.optContinue.Text = "Continue"
        Me.optContinue.Values.ExtraText = ""
        Me.optContinue.Values.Image = Nothing
        Me.optContinue.Values.Text = "Continue"
        '
        'optAbortTree
        '
        Me.optAbortTree.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optAbortTree.Location = New System.Drawing.Point(14, 122)
        Me.optAbortTree.Name = "optAbortTree"
        Me.optAbortTree.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optAbortTree.Size = New System.Drawing.Size(136, 20)
        Me.optAbortTree.TabIndex = 48
        Me.optAbortTree.Text = "Abort Workflow Tree"
        Me.optAbortTree.Values.ExtraText = ""
        Me.optAbortTree.Values.Image = Nothing
        Me.optAbortTree.Values.Text = "Abort Workflow Tree"
        '
        'optAbort
        '
        Me.optAbort.Checked = True
        Me.optAbort.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optAbort.Location = New System.Drawing.Point(14, 96)
        Me.optAbort.Name = "optAbort"
        Me.optAbort.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optAbort.Size = New System.Drawing.Size(109, 20)
        Me.optAbort.TabIndex = 47
        Me.optAbort.Text = "Abort Workflow"
        Me.optAbort.Values.ExtraText = ""
        Me.optAbort.Values.Image = Nothing
        Me.optAbort.Values.Text = "Abort Workflow"
        '
        'optRunPlugin
        '
        Me.optRunPlugin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optRunPlugin.Location = New System.Drawing.Point(14, 68)
        Me.optRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optRunPlugin.Name = "optRunPlugin"
        Me.optRunPlugin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optRunPlugin.TabIndex = 46
        Me.optRunPlugin.Text = "Run Plugin"
        Me.optRunPlugin.Values.ExtraText = ""
        Me.optRunPlugin.Values.Image = Nothing
        Me.optRunPlugin.Values.Text = "Run Plugin"
        '
        'cmbWorkflows
        '
        Me.cmbWorkflows.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.InputControlRibbon
        Me.cmbWorkflows.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LowProfile
        Me.cmbWorkflows.DropDownWidth = 244
        Me.cmbWorkflows.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWorkflows.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.LinkLabel
        Me.cmbWorkflows.Location = New System.Drawing.Point(135, 10)
        Me.cmbWorkflows.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmbWorkflows.Name = "cmbWorkflows"
        Me.cmbWorkflows.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmbWorkflows.Size = New System.Drawing.Size(236, 21)
        Me.cmbWorkflows.TabIndex = 45
        '
        'optWorkflow
        '
        Me.optWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optWorkflow.Location = New System.Drawing.Point(14, 11)
        Me.optWorkflow.Name = "optWorkflow"
        Me.optWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.optWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflow.TabIndex = 44
        Me.optWorkflow.Text = "Run Workflow"
        Me.optWorkflow.Values.ExtraText = ""
        Me.optWorkflow.Values.Image = Nothing
        Me.optWorkflow.Values.Text = "Run Workflow"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(7, 252)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 28
        Me.picIcon.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(271, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "1FD2A747F7EF49401FD2A747F7EF4940"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandErrorAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 297)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandErrorAction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ErrorAction Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navPost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPost.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optContinue As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optAbortTree As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optAbort As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents navPost As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optPostResume As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPostAbortTree As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPostAbortWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbPlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optStopDaemon As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optStopWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents optPostDisable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPostDisableAll As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDisableTree As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
