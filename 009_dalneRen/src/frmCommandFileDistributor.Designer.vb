Partial Class frmCommandFileDistributor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPingTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkMove = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navMove = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picMove = New System.Windows.Forms.PictureBox()
        Me.chkSaveVar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSaveVar = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbVarName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkInclude10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable10 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse10 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir10 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir10 = New System.Windows.Forms.PictureBox()
        Me.chkInclude9 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable9 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse9 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir9 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir9 = New System.Windows.Forms.PictureBox()
        Me.chkInclude8 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable8 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse8 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir8 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir8 = New System.Windows.Forms.PictureBox()
        Me.chkInclude7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable7 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse7 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir7 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir7 = New System.Windows.Forms.PictureBox()
        Me.chkInclude6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse6 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir6 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir6 = New System.Windows.Forms.PictureBox()
        Me.chkInclude5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir5 = New System.Windows.Forms.PictureBox()
        Me.chkInclude4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir4 = New System.Windows.Forms.PictureBox()
        Me.chkInclude3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir3 = New System.Windows.Forms.PictureBox()
        Me.chkInclude2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtDir2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir2 = New System.Windows.Forms.PictureBox()
        Me.chkInclude1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnable1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowse1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDir1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDir1 = New System.Windows.Forms.PictureBox()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picExclude = New System.Windows.Forms.PictureBox()
        Me.chkExclude = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExcludeTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkSmartDetection = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optCycle = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFilesize = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optNumFiles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMove.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.picMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navSaveVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSaveVar.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.picDir10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDir1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExclude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(726, 591)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPingTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkMove)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMove)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSaveVar)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navSaveVar)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picExclude)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkExclude)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtExcludeTime)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSmartDetection)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(726, 591)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(539, 28)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(53, 20)
        Me.KryptonLabel15.TabIndex = 136
        Me.KryptonLabel15.Values.Text = "timeout"
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Enabled = False
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(594, 30)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 135
        Me.picTimeout.TabStop = False
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(673, 28)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(29, 20)
        Me.KryptonLabel14.TabIndex = 134
        Me.KryptonLabel14.Values.Text = "ms."
        '
        'txtPingTimeout
        '
        Me.txtPingTimeout.Enabled = False
        Me.txtPingTimeout.Location = New System.Drawing.Point(616, 28)
        Me.txtPingTimeout.Name = "txtPingTimeout"
        Me.txtPingTimeout.Size = New System.Drawing.Size(51, 20)
        Me.txtPingTimeout.TabIndex = 133
        Me.txtPingTimeout.Text = "1000"
        Me.txtPingTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkMove
        '
        Me.chkMove.Location = New System.Drawing.Point(325, 432)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.Size = New System.Drawing.Size(60, 20)
        Me.chkMove.TabIndex = 49
        Me.chkMove.Values.Text = "Enable"
        '
        'navMove
        '
        Me.navMove.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMove.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMove.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMove.Enabled = False
        Me.navMove.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.navMove.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navMove.Header.HeaderVisibleSecondary = False
        Me.navMove.Location = New System.Drawing.Point(322, 430)
        Me.navMove.Name = "navMove"
        Me.navMove.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navMove.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.navMove.SelectedIndex = 0
        Me.navMove.Size = New System.Drawing.Size(390, 108)
        Me.navMove.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navMove.TabIndex = 132
        Me.navMove.Text = "KryptonNavigator1"
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.chkOverwrite)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage6.Controls.Add(Me.txtSourcefile)
        Me.KryptonPage6.Controls.Add(Me.picMove)
        Me.KryptonPage6.Flags = 65535
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = "KryptonPage6"
        Me.KryptonPage6.Size = New System.Drawing.Size(386, 84)
        Me.KryptonPage6.Text = "KryptonPage6"
        Me.KryptonPage6.TextTitle = "Move File to Directory"
        Me.KryptonPage6.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage6.UniqueName = "BEB20855427D4A33BEB20855427D4A33"
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Location = New System.Drawing.Point(30, 57)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(117, 20)
        Me.chkOverwrite.TabIndex = 51
        Me.chkOverwrite.Values.Text = "Always Overwrite"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(25, 12)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel13.TabIndex = 155
        Me.KryptonLabel13.Values.Text = "Sourcefile :"
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Location = New System.Drawing.Point(30, 34)
        Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(344, 20)
        Me.txtSourcefile.TabIndex = 50
        '
        'picMove
        '
        Me.picMove.BackColor = System.Drawing.Color.Transparent
        Me.picMove.Image = My.Resources.Resources.pin_blue
        Me.picMove.Location = New System.Drawing.Point(8, 36)
        Me.picMove.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMove.Name = "picMove"
        Me.picMove.Size = New System.Drawing.Size(16, 16)
        Me.picMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMove.TabIndex = 153
        Me.picMove.TabStop = False
        '
        'chkSaveVar
        '
        Me.chkSaveVar.Location = New System.Drawing.Point(14, 432)
        Me.chkSaveVar.Name = "chkSaveVar"
        Me.chkSaveVar.Size = New System.Drawing.Size(60, 20)
        Me.chkSaveVar.TabIndex = 47
        Me.chkSaveVar.Values.Text = "Enable"
        '
        'navSaveVar
        '
        Me.navSaveVar.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSaveVar.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSaveVar.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSaveVar.Enabled = False
        Me.navSaveVar.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.navSaveVar.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSaveVar.Header.HeaderVisibleSecondary = False
        Me.navSaveVar.Location = New System.Drawing.Point(11, 430)
        Me.navSaveVar.Name = "navSaveVar"
        Me.navSaveVar.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navSaveVar.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navSaveVar.SelectedIndex = 0
        Me.navSaveVar.Size = New System.Drawing.Size(305, 108)
        Me.navSaveVar.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSaveVar.TabIndex = 130
        Me.navSaveVar.Text = "KryptonNavigator1"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.cmbVarName)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage5.Flags = 65535
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(301, 84)
        Me.KryptonPage5.Text = "KryptonPage5"
        Me.KryptonPage5.TextTitle = "Save Directory to Variable"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "BEB20855427D4A33BEB20855427D4A33"
        '
        'cmbVarName
        '
        Me.cmbVarName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarName.DropDownWidth = 299
        Me.cmbVarName.Location = New System.Drawing.Point(10, 33)
        Me.cmbVarName.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarName.Name = "cmbVarName"
        Me.cmbVarName.Size = New System.Drawing.Size(276, 21)
        Me.cmbVarName.TabIndex = 48
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(8, 11)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel12.TabIndex = 118
        Me.KryptonLabel12.Values.Text = "Variable Name :"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(11, 86)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3, Me.KryptonPage4})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(701, 338)
        Me.KryptonNavigator2.TabIndex = 109
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage3.Controls.Add(Me.chkInclude10)
        Me.KryptonPage3.Controls.Add(Me.chkEnable10)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse10)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage3.Controls.Add(Me.txtDir10)
        Me.KryptonPage3.Controls.Add(Me.picDir10)
        Me.KryptonPage3.Controls.Add(Me.chkInclude9)
        Me.KryptonPage3.Controls.Add(Me.chkEnable9)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse9)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage3.Controls.Add(Me.txtDir9)
        Me.KryptonPage3.Controls.Add(Me.picDir9)
        Me.KryptonPage3.Controls.Add(Me.chkInclude8)
        Me.KryptonPage3.Controls.Add(Me.chkEnable8)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse8)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage3.Controls.Add(Me.txtDir8)
        Me.KryptonPage3.Controls.Add(Me.picDir8)
        Me.KryptonPage3.Controls.Add(Me.chkInclude7)
        Me.KryptonPage3.Controls.Add(Me.chkEnable7)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse7)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage3.Controls.Add(Me.txtDir7)
        Me.KryptonPage3.Controls.Add(Me.picDir7)
        Me.KryptonPage3.Controls.Add(Me.chkInclude6)
        Me.KryptonPage3.Controls.Add(Me.chkEnable6)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse6)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage3.Controls.Add(Me.txtDir6)
        Me.KryptonPage3.Controls.Add(Me.picDir6)
        Me.KryptonPage3.Controls.Add(Me.chkInclude5)
        Me.KryptonPage3.Controls.Add(Me.chkEnable5)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse5)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage3.Controls.Add(Me.txtDir5)
        Me.KryptonPage3.Controls.Add(Me.picDir5)
        Me.KryptonPage3.Controls.Add(Me.chkInclude4)
        Me.KryptonPage3.Controls.Add(Me.chkEnable4)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse4)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage3.Controls.Add(Me.txtDir4)
        Me.KryptonPage3.Controls.Add(Me.picDir4)
        Me.KryptonPage3.Controls.Add(Me.chkInclude3)
        Me.KryptonPage3.Controls.Add(Me.chkEnable3)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse3)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage3.Controls.Add(Me.txtDir3)
        Me.KryptonPage3.Controls.Add(Me.picDir3)
        Me.KryptonPage3.Controls.Add(Me.chkInclude2)
        Me.KryptonPage3.Controls.Add(Me.chkEnable2)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse2)
        Me.KryptonPage3.Controls.Add(Me.txtDir2)
        Me.KryptonPage3.Controls.Add(Me.picDir2)
        Me.KryptonPage3.Controls.Add(Me.chkInclude1)
        Me.KryptonPage3.Controls.Add(Me.chkEnable1)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowse1)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage3.Controls.Add(Me.txtDir1)
        Me.KryptonPage3.Controls.Add(Me.picDir1)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(697, 314)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.TextTitle = "Directories"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "623B8C049FE34057623B8C049FE34057"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(48, 65)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel3.TabIndex = 107
        Me.KryptonLabel3.Values.Text = "Directory 2 :"
        '
        'chkInclude10
        '
        Me.chkInclude10.Enabled = False
        Me.chkInclude10.Location = New System.Drawing.Point(509, 287)
        Me.chkInclude10.Name = "chkInclude10"
        Me.chkInclude10.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude10.TabIndex = 46
        Me.chkInclude10.Values.Text = "Include Subdirectories"
        '
        'chkEnable10
        '
        Me.chkEnable10.Location = New System.Drawing.Point(361, 268)
        Me.chkEnable10.Name = "chkEnable10"
        Me.chkEnable10.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable10.TabIndex = 43
        Me.chkEnable10.Values.Text = ""
        '
        'cmdBrowse10
        '
        Me.cmdBrowse10.AutoSize = True
        Me.cmdBrowse10.Enabled = False
        Me.cmdBrowse10.Location = New System.Drawing.Point(660, 260)
        Me.cmdBrowse10.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse10.Name = "cmdBrowse10"
        Me.cmdBrowse10.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse10.TabIndex = 45
        Me.cmdBrowse10.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse10.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(399, 242)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(83, 20)
        Me.KryptonLabel7.TabIndex = 155
        Me.KryptonLabel7.Values.Text = "Directory 10 :"
        '
        'txtDir10
        '
        Me.txtDir10.Enabled = False
        Me.txtDir10.Location = New System.Drawing.Point(404, 264)
        Me.txtDir10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir10.Name = "txtDir10"
        Me.txtDir10.Size = New System.Drawing.Size(250, 20)
        Me.txtDir10.TabIndex = 44
        '
        'picDir10
        '
        Me.picDir10.BackColor = System.Drawing.Color.Transparent
        Me.picDir10.Enabled = False
        Me.picDir10.Image = My.Resources.Resources.pin_blue
        Me.picDir10.Location = New System.Drawing.Point(382, 266)
        Me.picDir10.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir10.Name = "picDir10"
        Me.picDir10.Size = New System.Drawing.Size(16, 16)
        Me.picDir10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir10.TabIndex = 153
        Me.picDir10.TabStop = False
        '
        'chkInclude9
        '
        Me.chkInclude9.Enabled = False
        Me.chkInclude9.Location = New System.Drawing.Point(509, 228)
        Me.chkInclude9.Name = "chkInclude9"
        Me.chkInclude9.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude9.TabIndex = 42
        Me.chkInclude9.Values.Text = "Include Subdirectories"
        '
        'chkEnable9
        '
        Me.chkEnable9.Location = New System.Drawing.Point(361, 209)
        Me.chkEnable9.Name = "chkEnable9"
        Me.chkEnable9.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable9.TabIndex = 39
        Me.chkEnable9.Values.Text = ""
        '
        'cmdBrowse9
        '
        Me.cmdBrowse9.AutoSize = True
        Me.cmdBrowse9.Enabled = False
        Me.cmdBrowse9.Location = New System.Drawing.Point(660, 201)
        Me.cmdBrowse9.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse9.Name = "cmdBrowse9"
        Me.cmdBrowse9.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse9.TabIndex = 41
        Me.cmdBrowse9.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse9.Values.Text = ""
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(399, 183)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel8.TabIndex = 149
        Me.KryptonLabel8.Values.Text = "Directory 9 :"
        '
        'txtDir9
        '
        Me.txtDir9.Enabled = False
        Me.txtDir9.Location = New System.Drawing.Point(404, 205)
        Me.txtDir9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir9.Name = "txtDir9"
        Me.txtDir9.Size = New System.Drawing.Size(250, 20)
        Me.txtDir9.TabIndex = 40
        '
        'picDir9
        '
        Me.picDir9.BackColor = System.Drawing.Color.Transparent
        Me.picDir9.Enabled = False
        Me.picDir9.Image = My.Resources.Resources.pin_blue
        Me.picDir9.Location = New System.Drawing.Point(382, 207)
        Me.picDir9.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir9.Name = "picDir9"
        Me.picDir9.Size = New System.Drawing.Size(16, 16)
        Me.picDir9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir9.TabIndex = 147
        Me.picDir9.TabStop = False
        '
        'chkInclude8
        '
        Me.chkInclude8.Enabled = False
        Me.chkInclude8.Location = New System.Drawing.Point(509, 169)
        Me.chkInclude8.Name = "chkInclude8"
        Me.chkInclude8.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude8.TabIndex = 38
        Me.chkInclude8.Values.Text = "Include Subdirectories"
        '
        'chkEnable8
        '
        Me.chkEnable8.Location = New System.Drawing.Point(361, 150)
        Me.chkEnable8.Name = "chkEnable8"
        Me.chkEnable8.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable8.TabIndex = 35
        Me.chkEnable8.Values.Text = ""
        '
        'cmdBrowse8
        '
        Me.cmdBrowse8.AutoSize = True
        Me.cmdBrowse8.Enabled = False
        Me.cmdBrowse8.Location = New System.Drawing.Point(660, 142)
        Me.cmdBrowse8.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse8.Name = "cmdBrowse8"
        Me.cmdBrowse8.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse8.TabIndex = 37
        Me.cmdBrowse8.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse8.Values.Text = ""
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(399, 124)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel9.TabIndex = 143
        Me.KryptonLabel9.Values.Text = "Directory 8 :"
        '
        'txtDir8
        '
        Me.txtDir8.Enabled = False
        Me.txtDir8.Location = New System.Drawing.Point(404, 146)
        Me.txtDir8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir8.Name = "txtDir8"
        Me.txtDir8.Size = New System.Drawing.Size(250, 20)
        Me.txtDir8.TabIndex = 36
        '
        'picDir8
        '
        Me.picDir8.BackColor = System.Drawing.Color.Transparent
        Me.picDir8.Enabled = False
        Me.picDir8.Image = My.Resources.Resources.pin_blue
        Me.picDir8.Location = New System.Drawing.Point(382, 148)
        Me.picDir8.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir8.Name = "picDir8"
        Me.picDir8.Size = New System.Drawing.Size(16, 16)
        Me.picDir8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir8.TabIndex = 141
        Me.picDir8.TabStop = False
        '
        'chkInclude7
        '
        Me.chkInclude7.Enabled = False
        Me.chkInclude7.Location = New System.Drawing.Point(509, 110)
        Me.chkInclude7.Name = "chkInclude7"
        Me.chkInclude7.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude7.TabIndex = 34
        Me.chkInclude7.Values.Text = "Include Subdirectories"
        '
        'chkEnable7
        '
        Me.chkEnable7.Location = New System.Drawing.Point(361, 91)
        Me.chkEnable7.Name = "chkEnable7"
        Me.chkEnable7.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable7.TabIndex = 31
        Me.chkEnable7.Values.Text = ""
        '
        'cmdBrowse7
        '
        Me.cmdBrowse7.AutoSize = True
        Me.cmdBrowse7.Enabled = False
        Me.cmdBrowse7.Location = New System.Drawing.Point(660, 83)
        Me.cmdBrowse7.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse7.Name = "cmdBrowse7"
        Me.cmdBrowse7.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse7.TabIndex = 33
        Me.cmdBrowse7.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse7.Values.Text = ""
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(399, 65)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel10.TabIndex = 137
        Me.KryptonLabel10.Values.Text = "Directory 7 :"
        '
        'txtDir7
        '
        Me.txtDir7.Enabled = False
        Me.txtDir7.Location = New System.Drawing.Point(404, 87)
        Me.txtDir7.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir7.Name = "txtDir7"
        Me.txtDir7.Size = New System.Drawing.Size(250, 20)
        Me.txtDir7.TabIndex = 32
        '
        'picDir7
        '
        Me.picDir7.BackColor = System.Drawing.Color.Transparent
        Me.picDir7.Enabled = False
        Me.picDir7.Image = My.Resources.Resources.pin_blue
        Me.picDir7.Location = New System.Drawing.Point(382, 89)
        Me.picDir7.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir7.Name = "picDir7"
        Me.picDir7.Size = New System.Drawing.Size(16, 16)
        Me.picDir7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir7.TabIndex = 135
        Me.picDir7.TabStop = False
        '
        'chkInclude6
        '
        Me.chkInclude6.Enabled = False
        Me.chkInclude6.Location = New System.Drawing.Point(509, 51)
        Me.chkInclude6.Name = "chkInclude6"
        Me.chkInclude6.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude6.TabIndex = 30
        Me.chkInclude6.Values.Text = "Include Subdirectories"
        '
        'chkEnable6
        '
        Me.chkEnable6.Location = New System.Drawing.Point(361, 32)
        Me.chkEnable6.Name = "chkEnable6"
        Me.chkEnable6.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable6.TabIndex = 27
        Me.chkEnable6.Values.Text = ""
        '
        'cmdBrowse6
        '
        Me.cmdBrowse6.AutoSize = True
        Me.cmdBrowse6.Enabled = False
        Me.cmdBrowse6.Location = New System.Drawing.Point(660, 24)
        Me.cmdBrowse6.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse6.Name = "cmdBrowse6"
        Me.cmdBrowse6.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse6.TabIndex = 29
        Me.cmdBrowse6.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse6.Values.Text = ""
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(399, 6)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel11.TabIndex = 131
        Me.KryptonLabel11.Values.Text = "Directory 6 :"
        '
        'txtDir6
        '
        Me.txtDir6.Enabled = False
        Me.txtDir6.Location = New System.Drawing.Point(404, 28)
        Me.txtDir6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir6.Name = "txtDir6"
        Me.txtDir6.Size = New System.Drawing.Size(250, 20)
        Me.txtDir6.TabIndex = 28
        '
        'picDir6
        '
        Me.picDir6.BackColor = System.Drawing.Color.Transparent
        Me.picDir6.Enabled = False
        Me.picDir6.Image = My.Resources.Resources.pin_blue
        Me.picDir6.Location = New System.Drawing.Point(382, 30)
        Me.picDir6.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir6.Name = "picDir6"
        Me.picDir6.Size = New System.Drawing.Size(16, 16)
        Me.picDir6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir6.TabIndex = 129
        Me.picDir6.TabStop = False
        '
        'chkInclude5
        '
        Me.chkInclude5.Enabled = False
        Me.chkInclude5.Location = New System.Drawing.Point(158, 287)
        Me.chkInclude5.Name = "chkInclude5"
        Me.chkInclude5.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude5.TabIndex = 26
        Me.chkInclude5.Values.Text = "Include Subdirectories"
        '
        'chkEnable5
        '
        Me.chkEnable5.Location = New System.Drawing.Point(10, 268)
        Me.chkEnable5.Name = "chkEnable5"
        Me.chkEnable5.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable5.TabIndex = 23
        Me.chkEnable5.Values.Text = ""
        '
        'cmdBrowse5
        '
        Me.cmdBrowse5.AutoSize = True
        Me.cmdBrowse5.Enabled = False
        Me.cmdBrowse5.Location = New System.Drawing.Point(309, 260)
        Me.cmdBrowse5.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse5.Name = "cmdBrowse5"
        Me.cmdBrowse5.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse5.TabIndex = 25
        Me.cmdBrowse5.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse5.Values.Text = ""
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(48, 242)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel6.TabIndex = 125
        Me.KryptonLabel6.Values.Text = "Directory 5 :"
        '
        'txtDir5
        '
        Me.txtDir5.Enabled = False
        Me.txtDir5.Location = New System.Drawing.Point(53, 264)
        Me.txtDir5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir5.Name = "txtDir5"
        Me.txtDir5.Size = New System.Drawing.Size(250, 20)
        Me.txtDir5.TabIndex = 24
        '
        'picDir5
        '
        Me.picDir5.BackColor = System.Drawing.Color.Transparent
        Me.picDir5.Enabled = False
        Me.picDir5.Image = My.Resources.Resources.pin_blue
        Me.picDir5.Location = New System.Drawing.Point(31, 266)
        Me.picDir5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir5.Name = "picDir5"
        Me.picDir5.Size = New System.Drawing.Size(16, 16)
        Me.picDir5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir5.TabIndex = 123
        Me.picDir5.TabStop = False
        '
        'chkInclude4
        '
        Me.chkInclude4.Enabled = False
        Me.chkInclude4.Location = New System.Drawing.Point(158, 228)
        Me.chkInclude4.Name = "chkInclude4"
        Me.chkInclude4.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude4.TabIndex = 22
        Me.chkInclude4.Values.Text = "Include Subdirectories"
        '
        'chkEnable4
        '
        Me.chkEnable4.Location = New System.Drawing.Point(10, 209)
        Me.chkEnable4.Name = "chkEnable4"
        Me.chkEnable4.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable4.TabIndex = 19
        Me.chkEnable4.Values.Text = ""
        '
        'cmdBrowse4
        '
        Me.cmdBrowse4.AutoSize = True
        Me.cmdBrowse4.Enabled = False
        Me.cmdBrowse4.Location = New System.Drawing.Point(309, 201)
        Me.cmdBrowse4.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse4.Name = "cmdBrowse4"
        Me.cmdBrowse4.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse4.TabIndex = 21
        Me.cmdBrowse4.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse4.Values.Text = ""
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(48, 183)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel5.TabIndex = 119
        Me.KryptonLabel5.Values.Text = "Directory 4 :"
        '
        'txtDir4
        '
        Me.txtDir4.Enabled = False
        Me.txtDir4.Location = New System.Drawing.Point(53, 205)
        Me.txtDir4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir4.Name = "txtDir4"
        Me.txtDir4.Size = New System.Drawing.Size(250, 20)
        Me.txtDir4.TabIndex = 20
        '
        'picDir4
        '
        Me.picDir4.BackColor = System.Drawing.Color.Transparent
        Me.picDir4.Enabled = False
        Me.picDir4.Image = My.Resources.Resources.pin_blue
        Me.picDir4.Location = New System.Drawing.Point(31, 207)
        Me.picDir4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir4.Name = "picDir4"
        Me.picDir4.Size = New System.Drawing.Size(16, 16)
        Me.picDir4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir4.TabIndex = 117
        Me.picDir4.TabStop = False
        '
        'chkInclude3
        '
        Me.chkInclude3.Enabled = False
        Me.chkInclude3.Location = New System.Drawing.Point(158, 169)
        Me.chkInclude3.Name = "chkInclude3"
        Me.chkInclude3.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude3.TabIndex = 18
        Me.chkInclude3.Values.Text = "Include Subdirectories"
        '
        'chkEnable3
        '
        Me.chkEnable3.Location = New System.Drawing.Point(10, 150)
        Me.chkEnable3.Name = "chkEnable3"
        Me.chkEnable3.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable3.TabIndex = 15
        Me.chkEnable3.Values.Text = ""
        '
        'cmdBrowse3
        '
        Me.cmdBrowse3.AutoSize = True
        Me.cmdBrowse3.Enabled = False
        Me.cmdBrowse3.Location = New System.Drawing.Point(309, 142)
        Me.cmdBrowse3.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse3.Name = "cmdBrowse3"
        Me.cmdBrowse3.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse3.TabIndex = 17
        Me.cmdBrowse3.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse3.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(48, 124)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel4.TabIndex = 113
        Me.KryptonLabel4.Values.Text = "Directory 3 :"
        '
        'txtDir3
        '
        Me.txtDir3.Enabled = False
        Me.txtDir3.Location = New System.Drawing.Point(53, 146)
        Me.txtDir3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir3.Name = "txtDir3"
        Me.txtDir3.Size = New System.Drawing.Size(250, 20)
        Me.txtDir3.TabIndex = 16
        '
        'picDir3
        '
        Me.picDir3.BackColor = System.Drawing.Color.Transparent
        Me.picDir3.Enabled = False
        Me.picDir3.Image = My.Resources.Resources.pin_blue
        Me.picDir3.Location = New System.Drawing.Point(31, 148)
        Me.picDir3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir3.Name = "picDir3"
        Me.picDir3.Size = New System.Drawing.Size(16, 16)
        Me.picDir3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir3.TabIndex = 111
        Me.picDir3.TabStop = False
        '
        'chkInclude2
        '
        Me.chkInclude2.Enabled = False
        Me.chkInclude2.Location = New System.Drawing.Point(158, 110)
        Me.chkInclude2.Name = "chkInclude2"
        Me.chkInclude2.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude2.TabIndex = 14
        Me.chkInclude2.Values.Text = "Include Subdirectories"
        '
        'chkEnable2
        '
        Me.chkEnable2.Location = New System.Drawing.Point(10, 91)
        Me.chkEnable2.Name = "chkEnable2"
        Me.chkEnable2.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable2.TabIndex = 11
        Me.chkEnable2.Values.Text = ""
        '
        'cmdBrowse2
        '
        Me.cmdBrowse2.AutoSize = True
        Me.cmdBrowse2.Enabled = False
        Me.cmdBrowse2.Location = New System.Drawing.Point(309, 83)
        Me.cmdBrowse2.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse2.Name = "cmdBrowse2"
        Me.cmdBrowse2.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse2.TabIndex = 13
        Me.cmdBrowse2.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse2.Values.Text = ""
        '
        'txtDir2
        '
        Me.txtDir2.Enabled = False
        Me.txtDir2.Location = New System.Drawing.Point(53, 87)
        Me.txtDir2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir2.Name = "txtDir2"
        Me.txtDir2.Size = New System.Drawing.Size(250, 20)
        Me.txtDir2.TabIndex = 12
        '
        'picDir2
        '
        Me.picDir2.BackColor = System.Drawing.Color.Transparent
        Me.picDir2.Enabled = False
        Me.picDir2.Image = My.Resources.Resources.pin_blue
        Me.picDir2.Location = New System.Drawing.Point(31, 89)
        Me.picDir2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir2.Name = "picDir2"
        Me.picDir2.Size = New System.Drawing.Size(16, 16)
        Me.picDir2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir2.TabIndex = 105
        Me.picDir2.TabStop = False
        '
        'chkInclude1
        '
        Me.chkInclude1.Enabled = False
        Me.chkInclude1.Location = New System.Drawing.Point(158, 51)
        Me.chkInclude1.Name = "chkInclude1"
        Me.chkInclude1.Size = New System.Drawing.Size(145, 20)
        Me.chkInclude1.TabIndex = 10
        Me.chkInclude1.Values.Text = "Include Subdirectories"
        '
        'chkEnable1
        '
        Me.chkEnable1.Location = New System.Drawing.Point(10, 32)
        Me.chkEnable1.Name = "chkEnable1"
        Me.chkEnable1.Size = New System.Drawing.Size(19, 13)
        Me.chkEnable1.TabIndex = 7
        Me.chkEnable1.Values.Text = ""
        '
        'cmdBrowse1
        '
        Me.cmdBrowse1.AutoSize = True
        Me.cmdBrowse1.Enabled = False
        Me.cmdBrowse1.Location = New System.Drawing.Point(309, 24)
        Me.cmdBrowse1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowse1.Name = "cmdBrowse1"
        Me.cmdBrowse1.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowse1.TabIndex = 9
        Me.cmdBrowse1.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowse1.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(48, 6)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel1.TabIndex = 85
        Me.KryptonLabel1.Values.Text = "Directory 1 :"
        '
        'txtDir1
        '
        Me.txtDir1.Enabled = False
        Me.txtDir1.Location = New System.Drawing.Point(53, 28)
        Me.txtDir1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDir1.Name = "txtDir1"
        Me.txtDir1.Size = New System.Drawing.Size(250, 20)
        Me.txtDir1.TabIndex = 8
        '
        'picDir1
        '
        Me.picDir1.BackColor = System.Drawing.Color.Transparent
        Me.picDir1.Enabled = False
        Me.picDir1.Image = My.Resources.Resources.pin_blue
        Me.picDir1.Location = New System.Drawing.Point(31, 30)
        Me.picDir1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDir1.Name = "picDir1"
        Me.picDir1.Size = New System.Drawing.Size(16, 16)
        Me.picDir1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDir1.TabIndex = 83
        Me.picDir1.TabStop = False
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
        Me.KryptonPage4.UniqueName = "EA89BB483356417BEA89BB483356417B"
        '
        'picExclude
        '
        Me.picExclude.BackColor = System.Drawing.Color.Transparent
        Me.picExclude.Enabled = False
        Me.picExclude.Image = My.Resources.Resources.pin_blue
        Me.picExclude.Location = New System.Drawing.Point(498, 58)
        Me.picExclude.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExclude.Name = "picExclude"
        Me.picExclude.Size = New System.Drawing.Size(16, 16)
        Me.picExclude.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExclude.TabIndex = 107
        Me.picExclude.TabStop = False
        '
        'chkExclude
        '
        Me.chkExclude.Location = New System.Drawing.Point(286, 56)
        Me.chkExclude.Name = "chkExclude"
        Me.chkExclude.Size = New System.Drawing.Size(214, 20)
        Me.chkExclude.TabIndex = 5
        Me.chkExclude.Values.Text = "Exclude unreachable directories for"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(577, 56)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel2.TabIndex = 106
        Me.KryptonLabel2.Values.Text = "sec."
        '
        'txtExcludeTime
        '
        Me.txtExcludeTime.Enabled = False
        Me.txtExcludeTime.Location = New System.Drawing.Point(520, 56)
        Me.txtExcludeTime.Name = "txtExcludeTime"
        Me.txtExcludeTime.Size = New System.Drawing.Size(51, 20)
        Me.txtExcludeTime.TabIndex = 6
        Me.txtExcludeTime.Text = "60"
        Me.txtExcludeTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSmartDetection
        '
        Me.chkSmartDetection.Location = New System.Drawing.Point(286, 28)
        Me.chkSmartDetection.Name = "chkSmartDetection"
        Me.chkSmartDetection.Size = New System.Drawing.Size(259, 20)
        Me.chkSmartDetection.TabIndex = 4
        Me.chkSmartDetection.Values.Text = "Smart Host Detection (for TCP/IP networks)"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(11, 18)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(257, 62)
        Me.KryptonNavigator1.TabIndex = 102
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optCycle)
        Me.KryptonPage1.Controls.Add(Me.optFilesize)
        Me.KryptonPage1.Controls.Add(Me.optNumFiles)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(253, 50)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Distribution Criterium"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "623B8C049FE34057623B8C049FE34057"
        '
        'optCycle
        '
        Me.optCycle.Location = New System.Drawing.Point(190, 10)
        Me.optCycle.Name = "optCycle"
        Me.optCycle.Size = New System.Drawing.Size(51, 20)
        Me.optCycle.TabIndex = 3
        Me.optCycle.Values.Text = "Cycle"
        '
        'optFilesize
        '
        Me.optFilesize.Location = New System.Drawing.Point(123, 10)
        Me.optFilesize.Name = "optFilesize"
        Me.optFilesize.Size = New System.Drawing.Size(61, 20)
        Me.optFilesize.TabIndex = 2
        Me.optFilesize.Values.Text = "Filesize"
        '
        'optNumFiles
        '
        Me.optNumFiles.Location = New System.Drawing.Point(10, 10)
        Me.optNumFiles.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optNumFiles.Name = "optNumFiles"
        Me.optNumFiles.Size = New System.Drawing.Size(107, 20)
        Me.optNumFiles.TabIndex = 1
        Me.optNumFiles.Values.Text = "Number of files"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "EA89BB483356417BEA89BB483356417B"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_FileDistributor
        Me.PictureBox1.Location = New System.Drawing.Point(49, 547)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 100
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(548, 554)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(164, 25)
        Me.cmdCancel.TabIndex = 53
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(49, 554)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(493, 25)
        Me.cmdOk.TabIndex = 52
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_FileDistributor
        Me.picIcon.Location = New System.Drawing.Point(11, 547)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 97
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandFileDistributor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 591)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandFileDistributor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FileDistributor Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMove.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.picMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navSaveVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSaveVar.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.picDir10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDir1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExclude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
