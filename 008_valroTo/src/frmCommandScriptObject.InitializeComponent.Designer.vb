Partial Class frmCommandScriptObject
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandScriptObject))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageTable = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableTable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navTable = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkIfNotExistTable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeTable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbVarTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picTable = New System.Windows.Forms.PictureBox()
        Me.cmbTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageView = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableView = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navView = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkIfNotExistView = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeView = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbVarView = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picView = New System.Windows.Forms.PictureBox()
        Me.cmbView = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageStoredProcedure = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picSPlist = New System.Windows.Forms.PictureBox()
        Me.cmbSPlist = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnableStoredProcedure = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navSPlist = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbVarStoredProcedure = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseTable = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkSQLexportPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSQLexportTrusted = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblSQLexportPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLexportPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLexportPassword = New System.Windows.Forms.PictureBox()
        Me.lblSQLexportUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLexportUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLexportUsername = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLexportDatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLexportDatabase = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLexportServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLexportServer = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageTable.SuspendLayout()
        CType(Me.navTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navTable.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.cmbVarTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageView.SuspendLayout()
        CType(Me.navView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navView.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.cmbVarView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageStoredProcedure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageStoredProcedure.SuspendLayout()
        CType(Me.picSPlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSPlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navSPlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSPlist.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbVarStoredProcedure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.navMain)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseTable)
        Me.KryptonPanel.Controls.Add(Me.chkSQLexportPersist)
        Me.KryptonPanel.Controls.Add(Me.chkSQLexportTrusted)
        Me.KryptonPanel.Controls.Add(Me.lblSQLexportPassword)
        Me.KryptonPanel.Controls.Add(Me.txtSQLexportPassword)
        Me.KryptonPanel.Controls.Add(Me.picSQLexportPassword)
        Me.KryptonPanel.Controls.Add(Me.lblSQLexportUsername)
        Me.KryptonPanel.Controls.Add(Me.txtSQLexportUsername)
        Me.KryptonPanel.Controls.Add(Me.picSQLexportUsername)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel24)
        Me.KryptonPanel.Controls.Add(Me.txtSQLexportDatabase)
        Me.KryptonPanel.Controls.Add(Me.picSQLexportDatabase)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonPanel.Controls.Add(Me.txtSQLexportServer)
        Me.KryptonPanel.Controls.Add(Me.picSQLexportServer)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.KryptonPanel.Size = New System.Drawing.Size(387, 497)
        Me.KryptonPanel.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(12, 217)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageTable, Me.pageView, Me.pageStoredProcedure})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(361, 225)
        Me.navMain.TabIndex = 179
        Me.navMain.Text = ""
        '
        'pageTable
        '
        Me.pageTable.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageTable.Controls.Add(Me.chkEnableTable)
        Me.pageTable.Controls.Add(Me.navTable)
        Me.pageTable.Controls.Add(Me.picTable)
        Me.pageTable.Controls.Add(Me.cmbTable)
        Me.pageTable.Controls.Add(Me.KryptonLabel18)
        Me.pageTable.Flags = 65534
        Me.pageTable.LastVisibleSet = True
        Me.pageTable.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageTable.Name = "pageTable"
        Me.pageTable.Size = New System.Drawing.Size(359, 198)
        Me.pageTable.Text = "Table"
        Me.pageTable.ToolTipTitle = "Page ToolTip"
        Me.pageTable.UniqueName = "3408ca2ddf1c4d76b637e4f3b7408c00"
        '
        'chkEnableTable
        '
        Me.chkEnableTable.Location = New System.Drawing.Point(12, 52)
        Me.chkEnableTable.Name = "chkEnableTable"
        Me.chkEnableTable.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableTable.TabIndex = 8
        Me.chkEnableTable.Values.Text = "Enable"
        '
        'navTable
        '
        Me.navTable.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navTable.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navTable.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navTable.Enabled = False
        Me.navTable.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClientSeparator
        Me.navTable.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navTable.Header.HeaderVisibleSecondary = False
        Me.navTable.Location = New System.Drawing.Point(10, 51)
        Me.navTable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.navTable.Name = "navTable"
        Me.navTable.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navTable.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navTable.SelectedIndex = 0
        Me.navTable.Size = New System.Drawing.Size(338, 136)
        Me.navTable.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navTable.TabIndex = 190
        Me.navTable.Text = "Table"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.chkIfNotExistTable)
        Me.KryptonPage5.Controls.Add(Me.chkIncludeTable)
        Me.KryptonPage5.Controls.Add(Me.cmbVarTable)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(334, 112)
        Me.KryptonPage5.Text = "Table"
        Me.KryptonPage5.TextTitle = "Table"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "c48b0e1704b24f3ead6fba2db62deca6"
        '
        'chkIfNotExistTable
        '
        Me.chkIfNotExistTable.Location = New System.Drawing.Point(15, 57)
        Me.chkIfNotExistTable.Name = "chkIfNotExistTable"
        Me.chkIfNotExistTable.Size = New System.Drawing.Size(198, 20)
        Me.chkIfNotExistTable.TabIndex = 125
        Me.chkIfNotExistTable.Values.Text = "If Not Exist"
        '
        'chkIncludeTable
        '
        Me.chkIncludeTable.Location = New System.Drawing.Point(15, 83)
        Me.chkIncludeTable.Name = "chkIncludeTable"
        Me.chkIncludeTable.Size = New System.Drawing.Size(163, 20)
        Me.chkIncludeTable.TabIndex = 10
        Me.chkIncludeTable.Values.Text = "Include Columns"
        '
        'cmbVarTable
        '
        Me.cmbVarTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarTable.DropDownWidth = 299
        Me.cmbVarTable.Location = New System.Drawing.Point(15, 30)
        Me.cmbVarTable.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarTable.Name = "cmbVarTable"
        Me.cmbVarTable.Size = New System.Drawing.Size(306, 21)
        Me.cmbVarTable.TabIndex = 9
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(13, 8)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel19.TabIndex = 124
        Me.KryptonLabel19.Values.Text = "Choose Script"
        '
        'picTable
        '
        Me.picTable.BackColor = System.Drawing.Color.Transparent
        Me.picTable.Image = My.Resources.Resources.pin_blue
        Me.picTable.Location = New System.Drawing.Point(73, 20)
        Me.picTable.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTable.Name = "picTable"
        Me.picTable.Size = New System.Drawing.Size(16, 16)
        Me.picTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTable.TabIndex = 188
        Me.picTable.TabStop = False
        '
        'cmbTable
        '
        Me.cmbTable.DropDownWidth = 300
        Me.cmbTable.Location = New System.Drawing.Point(95, 17)
        Me.cmbTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbTable.Name = "cmbTable"
        Me.cmbTable.Size = New System.Drawing.Size(253, 21)
        Me.cmbTable.TabIndex = 7
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(25, 18)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel18.TabIndex = 189
        Me.KryptonLabel18.Values.Text = "Source"
        '
        'pageView
        '
        Me.pageView.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageView.Controls.Add(Me.chkEnableView)
        Me.pageView.Controls.Add(Me.navView)
        Me.pageView.Controls.Add(Me.picView)
        Me.pageView.Controls.Add(Me.cmbView)
        Me.pageView.Controls.Add(Me.KryptonLabel2)
        Me.pageView.Flags = 65534
        Me.pageView.LastVisibleSet = True
        Me.pageView.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageView.Name = "pageView"
        Me.pageView.Size = New System.Drawing.Size(359, 198)
        Me.pageView.Text = "View"
        Me.pageView.ToolTipTitle = "Page ToolTip"
        Me.pageView.UniqueName = "5c2a3e20c3174e198e07fefe560abfeb"
        '
        'chkEnableView
        '
        Me.chkEnableView.Location = New System.Drawing.Point(12, 52)
        Me.chkEnableView.Name = "chkEnableView"
        Me.chkEnableView.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableView.TabIndex = 12
        Me.chkEnableView.Values.Text = "Enable"
        '
        'navView
        '
        Me.navView.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navView.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navView.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navView.Enabled = False
        Me.navView.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClientSeparator
        Me.navView.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navView.Header.HeaderVisibleSecondary = False
        Me.navView.Location = New System.Drawing.Point(10, 51)
        Me.navView.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.navView.Name = "navView"
        Me.navView.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navView.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navView.SelectedIndex = 0
        Me.navView.Size = New System.Drawing.Size(338, 136)
        Me.navView.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navView.TabIndex = 194
        Me.navView.Text = "View"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkIfNotExistView)
        Me.KryptonPage1.Controls.Add(Me.chkIncludeView)
        Me.KryptonPage1.Controls.Add(Me.cmbVarView)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(334, 112)
        Me.KryptonPage1.Text = "View"
        Me.KryptonPage1.TextTitle = "Table"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "9d2f4b7a1c8e4e05b3a6f0d2c7e1a948"
        '
        'chkIfNotExistView
        '
        Me.chkIfNotExistView.Location = New System.Drawing.Point(15, 57)
        Me.chkIfNotExistView.Name = "chkIfNotExistView"
        Me.chkIfNotExistView.Size = New System.Drawing.Size(195, 20)
        Me.chkIfNotExistView.TabIndex = 131
        Me.chkIfNotExistView.Values.Text = "If Not Exist"
        '
        'chkIncludeView
        '
        Me.chkIncludeView.Location = New System.Drawing.Point(15, 83)
        Me.chkIncludeView.Name = "chkIncludeView"
        Me.chkIncludeView.Size = New System.Drawing.Size(163, 20)
        Me.chkIncludeView.TabIndex = 14
        Me.chkIncludeView.Values.Text = "Include Columns"
        '
        'cmbVarView
        '
        Me.cmbVarView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarView.DropDownWidth = 299
        Me.cmbVarView.Location = New System.Drawing.Point(15, 30)
        Me.cmbVarView.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarView.Name = "cmbVarView"
        Me.cmbVarView.Size = New System.Drawing.Size(306, 21)
        Me.cmbVarView.TabIndex = 13
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(13, 8)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel3.TabIndex = 130
        Me.KryptonLabel3.Values.Text = "Choose Script"
        '
        'picView
        '
        Me.picView.BackColor = System.Drawing.Color.Transparent
        Me.picView.Image = My.Resources.Resources.pin_blue
        Me.picView.Location = New System.Drawing.Point(73, 20)
        Me.picView.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picView.Name = "picView"
        Me.picView.Size = New System.Drawing.Size(16, 16)
        Me.picView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picView.TabIndex = 192
        Me.picView.TabStop = False
        '
        'cmbView
        '
        Me.cmbView.DropDownWidth = 300
        Me.cmbView.Location = New System.Drawing.Point(95, 17)
        Me.cmbView.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbView.Name = "cmbView"
        Me.cmbView.Size = New System.Drawing.Size(253, 21)
        Me.cmbView.TabIndex = 11
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(28, 18)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel2.TabIndex = 193
        Me.KryptonLabel2.Values.Text = "Source"
        '
        'pageStoredProcedure
        '
        Me.pageStoredProcedure.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageStoredProcedure.Controls.Add(Me.picSPlist)
        Me.pageStoredProcedure.Controls.Add(Me.cmbSPlist)
        Me.pageStoredProcedure.Controls.Add(Me.KryptonLabel5)
        Me.pageStoredProcedure.Controls.Add(Me.chkEnableStoredProcedure)
        Me.pageStoredProcedure.Controls.Add(Me.navSPlist)
        Me.pageStoredProcedure.Flags = 65534
        Me.pageStoredProcedure.LastVisibleSet = True
        Me.pageStoredProcedure.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageStoredProcedure.Name = "pageStoredProcedure"
        Me.pageStoredProcedure.Size = New System.Drawing.Size(359, 198)
        Me.pageStoredProcedure.Text = "Stored Procedure"
        Me.pageStoredProcedure.ToolTipTitle = "Page ToolTip"
        Me.pageStoredProcedure.UniqueName = "781bc91fbbc44d3da23910fd3d87f75b"
        '
        'picSPlist
        '
        Me.picSPlist.BackColor = System.Drawing.Color.Transparent
        Me.picSPlist.Image = My.Resources.Resources.pin_blue
        Me.picSPlist.Location = New System.Drawing.Point(73, 20)
        Me.picSPlist.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSPlist.Name = "picSPlist"
        Me.picSPlist.Size = New System.Drawing.Size(16, 16)
        Me.picSPlist.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSPlist.TabIndex = 199
        Me.picSPlist.TabStop = False
        '
        'cmbSPlist
        '
        Me.cmbSPlist.DropDownWidth = 300
        Me.cmbSPlist.Location = New System.Drawing.Point(95, 17)
        Me.cmbSPlist.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbSPlist.Name = "cmbSPlist"
        Me.cmbSPlist.Size = New System.Drawing.Size(253, 21)
        Me.cmbSPlist.TabIndex = 15
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(19, 18)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(52, 20)
        Me.KryptonLabel5.TabIndex = 200
        Me.KryptonLabel5.Values.Text = "Database"
        '
        'chkEnableStoredProcedure
        '
        Me.chkEnableStoredProcedure.Location = New System.Drawing.Point(12, 52)
        Me.chkEnableStoredProcedure.Name = "chkEnableStoredProcedure"
        Me.chkEnableStoredProcedure.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableStoredProcedure.TabIndex = 16
        Me.chkEnableStoredProcedure.Values.Text = "Enable"
        '
        'navSPlist
        '
        Me.navSPlist.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSPlist.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSPlist.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSPlist.Enabled = False
        Me.navSPlist.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClientSeparator
        Me.navSPlist.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSPlist.Header.HeaderVisibleSecondary = False
        Me.navSPlist.Location = New System.Drawing.Point(10, 51)
        Me.navSPlist.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.navSPlist.Name = "navSPlist"
        Me.navSPlist.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navSPlist.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navSPlist.SelectedIndex = 0
        Me.navSPlist.Size = New System.Drawing.Size(338, 109)
        Me.navSPlist.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navSPlist.TabIndex = 195
        Me.navSPlist.Text = "Stored Procedure"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmbVarStoredProcedure)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(334, 85)
        Me.KryptonPage2.Text = "Stored Procedure"
        Me.KryptonPage2.TextTitle = "Table"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "31b3bb0cd430458b8b513064af072a02"
        '
        'cmbVarStoredProcedure
        '
        Me.cmbVarStoredProcedure.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarStoredProcedure.DropDownWidth = 299
        Me.cmbVarStoredProcedure.Location = New System.Drawing.Point(15, 30)
        Me.cmbVarStoredProcedure.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarStoredProcedure.Name = "cmbVarStoredProcedure"
        Me.cmbVarStoredProcedure.Size = New System.Drawing.Size(306, 21)
        Me.cmbVarStoredProcedure.TabIndex = 17
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(13, 8)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 133
        Me.KryptonLabel4.Values.Text = "Choose Script"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 14)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(160, 26)
        Me.KryptonLabel1.TabIndex = 178
        Me.KryptonLabel1.Values.Text = "Create Script 'Entire Table'"
        '
        'cmdBrowseTable
        '
        Me.cmdBrowseTable.AutoSize = True
        Me.cmdBrowseTable.Location = New System.Drawing.Point(329, 152)
        Me.cmdBrowseTable.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTable.Name = "cmdBrowseTable"
        Me.cmdBrowseTable.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTable.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdBrowseTable, "Browse object script file/backup job file")
        Me.cmdBrowseTable.Values.Image = CType(resources.GetObject("cmdBrowseTable.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseTable.Values.Text = ""
        '
        'chkSQLexportPersist
        '
        Me.chkSQLexportPersist.Location = New System.Drawing.Point(116, 174)
        Me.chkSQLexportPersist.Name = "chkSQLexportPersist"
        Me.chkSQLexportPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLexportPersist.TabIndex = 5
        Me.chkSQLexportPersist.Values.Text = "Persist Password"
        '
        'chkSQLexportTrusted
        '
        Me.chkSQLexportTrusted.Checked = True
        Me.chkSQLexportTrusted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLexportTrusted.Location = New System.Drawing.Point(116, 152)
        Me.chkSQLexportTrusted.Name = "chkSQLexportTrusted"
        Me.chkSQLexportTrusted.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLexportTrusted.TabIndex = 4
        Me.chkSQLexportTrusted.Values.Text = "Trusted Connection"
        '
        'lblSQLexportPassword
        '
        Me.lblSQLexportPassword.Enabled = False
        Me.lblSQLexportPassword.Location = New System.Drawing.Point(21, 126)
        Me.lblSQLexportPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLexportPassword.Name = "lblSQLexportPassword"
        Me.lblSQLexportPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblSQLexportPassword.TabIndex = 177
        Me.lblSQLexportPassword.Values.Text = "Password"
        '
        'txtSQLexportPassword
        '
        Me.txtSQLexportPassword.Enabled = False
        Me.txtSQLexportPassword.Location = New System.Drawing.Point(116, 126)
        Me.txtSQLexportPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLexportPassword.Name = "txtSQLexportPassword"
        Me.txtSQLexportPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLexportPassword.Size = New System.Drawing.Size(239, 20)
        Me.txtSQLexportPassword.TabIndex = 3
        Me.txtSQLexportPassword.UseSystemPasswordChar = True
        '
        'picSQLexportPassword
        '
        Me.picSQLexportPassword.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportPassword.Enabled = False
        Me.picSQLexportPassword.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportPassword.Location = New System.Drawing.Point(94, 128)
        Me.picSQLexportPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportPassword.Name = "picSQLexportPassword"
        Me.picSQLexportPassword.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportPassword.TabIndex = 176
        Me.picSQLexportPassword.TabStop = False
        '
        'lblSQLexportUsername
        '
        Me.lblSQLexportUsername.Enabled = False
        Me.lblSQLexportUsername.Location = New System.Drawing.Point(21, 101)
        Me.lblSQLexportUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLexportUsername.Name = "lblSQLexportUsername"
        Me.lblSQLexportUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblSQLexportUsername.TabIndex = 175
        Me.lblSQLexportUsername.Values.Text = "Username"
        '
        'txtSQLexportUsername
        '
        Me.txtSQLexportUsername.Enabled = False
        Me.txtSQLexportUsername.Location = New System.Drawing.Point(116, 101)
        Me.txtSQLexportUsername.Name = "txtSQLexportUsername"
        Me.txtSQLexportUsername.Size = New System.Drawing.Size(239, 20)
        Me.txtSQLexportUsername.TabIndex = 2
        '
        'picSQLexportUsername
        '
        Me.picSQLexportUsername.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportUsername.Enabled = False
        Me.picSQLexportUsername.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportUsername.Location = New System.Drawing.Point(94, 103)
        Me.picSQLexportUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportUsername.Name = "picSQLexportUsername"
        Me.picSQLexportUsername.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportUsername.TabIndex = 174
        Me.picSQLexportUsername.TabStop = False
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(25, 75)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel24.TabIndex = 172
        Me.KryptonLabel24.Values.Text = "Database"
        '
        'txtSQLexportDatabase
        '
        Me.txtSQLexportDatabase.Location = New System.Drawing.Point(116, 75)
        Me.txtSQLexportDatabase.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLexportDatabase.Name = "txtSQLexportDatabase"
        Me.txtSQLexportDatabase.Size = New System.Drawing.Size(239, 20)
        Me.txtSQLexportDatabase.TabIndex = 1
        '
        'picSQLexportDatabase
        '
        Me.picSQLexportDatabase.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportDatabase.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportDatabase.Location = New System.Drawing.Point(94, 77)
        Me.picSQLexportDatabase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportDatabase.Name = "picSQLexportDatabase"
        Me.picSQLexportDatabase.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportDatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportDatabase.TabIndex = 169
        Me.picSQLexportDatabase.TabStop = False
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(41, 50)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel25.TabIndex = 167
        Me.KryptonLabel25.Values.Text = "Server"
        '
        'txtSQLexportServer
        '
        Me.txtSQLexportServer.Location = New System.Drawing.Point(116, 50)
        Me.txtSQLexportServer.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtSQLexportServer.Name = "txtSQLexportServer"
        Me.txtSQLexportServer.Size = New System.Drawing.Size(239, 20)
        Me.txtSQLexportServer.TabIndex = 0
        '
        'picSQLexportServer
        '
        Me.picSQLexportServer.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportServer.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportServer.Location = New System.Drawing.Point(94, 52)
        Me.picSQLexportServer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportServer.Name = "picSQLexportServer"
        Me.picSQLexportServer.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportServer.TabIndex = 164
        Me.picSQLexportServer.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ScriptObject
        Me.PictureBox1.Location = New System.Drawing.Point(50, 453)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 120
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(257, 460)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(118, 25)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 460)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(202, 25)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ScriptObject
        Me.picIcon.Location = New System.Drawing.Point(12, 453)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandScriptObject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(387, 497)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandScriptObject"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Script Database Object"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageTable.ResumeLayout(False)
        Me.pageTable.PerformLayout()
        CType(Me.navTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navTable.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.cmbVarTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageView.ResumeLayout(False)
        Me.pageView.PerformLayout()
        CType(Me.navView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navView.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.cmbVarView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageStoredProcedure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageStoredProcedure.ResumeLayout(False)
        Me.pageStoredProcedure.PerformLayout()
        CType(Me.picSPlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSPlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navSPlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSPlist.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbVarStoredProcedure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
