Partial Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkEnable3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnable2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnable1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageAccountProperties = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navAccountProperties = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkUnlock = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.optEnableAccount = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkNoChangePassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.optDisableAccount = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkMustChangePassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.picPassword = New System.Windows.Forms.PictureBox
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lblDays = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPasswordExpiration = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picExpiration = New System.Windows.Forms.PictureBox
        Me.optPasswordExpires = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optPasswordNeverExpires = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblP2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblP1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtVerifyPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkChangePassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.pnlChangePassword = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.pbxP1 = New System.Windows.Forms.PictureBox
        Me.picVerifyPassword = New System.Windows.Forms.PictureBox
        Me.pageGroupMembershipCreate = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtGroups = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picGroups = New System.Windows.Forms.PictureBox
        Me.pageGroupMembershipModify = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navGroupMembership = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtGroupsAdd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtGroupRemove = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picGroupsAdd = New System.Windows.Forms.PictureBox
        Me.picGroupRemove = New System.Windows.Forms.PictureBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.pageADproperties = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navADproperties = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.gridProperties = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.ColGroupDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColDescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColPropertyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColValueDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dsMain = New System.Data.DataSet
        Me.tableProperties = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.cmdCleanupList = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdLoadPropertyList = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOU = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOU = New System.Windows.Forms.PictureBox
        Me.chkLocalMachine = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtLogonName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picLogonName = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDomain = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picDomain = New System.Windows.Forms.PictureBox
        Me.isModifyUser = New System.Windows.Forms.PictureBox
        Me.ilModifyUser = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageAccountProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageAccountProperties.SuspendLayout()
        CType(Me.navAccountProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navAccountProperties.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picExpiration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVerifyPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageGroupMembershipCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageGroupMembershipCreate.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.picGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageGroupMembershipModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageGroupMembershipModify.SuspendLayout()
        CType(Me.navGroupMembership, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navGroupMembership.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picGroupsAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGroupRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageADproperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageADproperties.SuspendLayout()
        CType(Me.navADproperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navADproperties.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tableProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogonName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.isModifyUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ilModifyUser, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(611, 502)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBoxClientBorder
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnable3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnable2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnable1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkLocalMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtLogonName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picLogonName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.isModifyUser)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ilModifyUser)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(611, 502)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkEnable3
        '
        Me.chkEnable3.Location = New System.Drawing.Point(528, 188)
        Me.chkEnable3.Name = "chkEnable3"
        Me.chkEnable3.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable3.TabIndex = 152
        Me.chkEnable3.Values.Text = "Users"
        '
        'chkEnable2
        '
        Me.chkEnable2.Location = New System.Drawing.Point(528, 188)
        Me.chkEnable2.Name = "chkEnable2"
        Me.chkEnable2.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable2.TabIndex = 151
        Me.chkEnable2.Values.Text = "Path OU"
        '
        'chkEnable1
        '
        Me.chkEnable1.Location = New System.Drawing.Point(528, 188)
        Me.chkEnable1.Name = "chkEnable1"
        Me.chkEnable1.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable1.TabIndex = 150
        Me.chkEnable1.Values.Text = "Account"
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(17, 161)
        Me.navMain.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageAccountProperties, Me.pageGroupMembershipCreate, Me.pageGroupMembershipModify, Me.pageADproperties})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(573, 287)
        Me.navMain.TabIndex = 149
        Me.navMain.Text = "-"
        '
        'pageAccountProperties
        '
        Me.pageAccountProperties.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAccountProperties.Controls.Add(Me.navAccountProperties)
        Me.pageAccountProperties.Flags = 65534
        Me.pageAccountProperties.LastVisibleSet = True
        Me.pageAccountProperties.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAccountProperties.Name = "pageAccountProperties"
        Me.pageAccountProperties.Size = New System.Drawing.Size(571, 260)
        Me.pageAccountProperties.Text = "Account properties"
        Me.pageAccountProperties.ToolTipTitle = "Page ToolTip"
        Me.pageAccountProperties.UniqueName = "d338fd41de2e435d9fe94113f37c6057"
        '
        'navAccountProperties
        '
        Me.navAccountProperties.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navAccountProperties.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navAccountProperties.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navAccountProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navAccountProperties.Enabled = False
        Me.navAccountProperties.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navAccountProperties.Header.HeaderVisibleSecondary = False
        Me.navAccountProperties.Location = New System.Drawing.Point(0, 0)
        Me.navAccountProperties.Name = "navAccountProperties"
        Me.navAccountProperties.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.navAccountProperties.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navAccountProperties.SelectedIndex = 0
        Me.navAccountProperties.Size = New System.Drawing.Size(571, 260)
        Me.navAccountProperties.TabIndex = 150
        Me.navAccountProperties.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkUnlock)
        Me.KryptonPage1.Controls.Add(Me.optEnableAccount)
        Me.KryptonPage1.Controls.Add(Me.chkNoChangePassword)
        Me.KryptonPage1.Controls.Add(Me.optDisableAccount)
        Me.KryptonPage1.Controls.Add(Me.chkMustChangePassword)
        Me.KryptonPage1.Controls.Add(Me.picPassword)
        Me.KryptonPage1.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPage1.Controls.Add(Me.txtPassword)
        Me.KryptonPage1.Controls.Add(Me.lblP2)
        Me.KryptonPage1.Controls.Add(Me.lblP1)
        Me.KryptonPage1.Controls.Add(Me.txtVerifyPassword)
        Me.KryptonPage1.Controls.Add(Me.chkChangePassword)
        Me.KryptonPage1.Controls.Add(Me.picVerifyPassword)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(569, 237)
        Me.KryptonPage1.Text = "Account properties"
        Me.KryptonPage1.TextTitle = "Account options"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "ba4f4a020e4b4413b9dfaf4a26667941"
        '
        'chkUnlock
        '
        Me.chkUnlock.Location = New System.Drawing.Point(451, 212)
        Me.chkUnlock.Name = "chkUnlock"
        Me.chkUnlock.Size = New System.Drawing.Size(108, 20)
        Me.chkUnlock.TabIndex = 155
        Me.chkUnlock.Values.Text = "Unlock account"
        '
        'optEnableAccount
        '
        Me.optEnableAccount.Checked = True
        Me.optEnableAccount.Location = New System.Drawing.Point(12, 6)
        Me.optEnableAccount.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optEnableAccount.Name = "optEnableAccount"
        Me.optEnableAccount.Size = New System.Drawing.Size(107, 20)
        Me.optEnableAccount.TabIndex = 5
        Me.optEnableAccount.Values.Text = "Enable account"
        '
        'chkNoChangePassword
        '
        Me.chkNoChangePassword.Location = New System.Drawing.Point(12, 215)
        Me.chkNoChangePassword.Name = "chkNoChangePassword"
        Me.chkNoChangePassword.Size = New System.Drawing.Size(187, 20)
        Me.chkNoChangePassword.TabIndex = 14
        Me.chkNoChangePassword.Values.Text = "User cannot change password"
        '
        'optDisableAccount
        '
        Me.optDisableAccount.Location = New System.Drawing.Point(132, 6)
        Me.optDisableAccount.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optDisableAccount.Name = "optDisableAccount"
        Me.optDisableAccount.Size = New System.Drawing.Size(111, 20)
        Me.optDisableAccount.TabIndex = 6
        Me.optDisableAccount.Values.Text = "Disable account"
        '
        'chkMustChangePassword
        '
        Me.chkMustChangePassword.Location = New System.Drawing.Point(12, 189)
        Me.chkMustChangePassword.Name = "chkMustChangePassword"
        Me.chkMustChangePassword.Size = New System.Drawing.Size(252, 20)
        Me.chkMustChangePassword.TabIndex = 13
        Me.chkMustChangePassword.Values.Text = "User must change password at next logon"
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Enabled = False
        Me.picPassword.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(140, 55)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 148
        Me.picPassword.TabStop = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.lblDays)
        Me.KryptonPanel1.Controls.Add(Me.txtPasswordExpiration)
        Me.KryptonPanel1.Controls.Add(Me.picExpiration)
        Me.KryptonPanel1.Controls.Add(Me.optPasswordExpires)
        Me.KryptonPanel1.Controls.Add(Me.optPasswordNeverExpires)
        Me.KryptonPanel1.Location = New System.Drawing.Point(5, 127)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.WorkspaceBackgroundLowProfile
        Me.KryptonPanel1.Size = New System.Drawing.Size(347, 57)
        Me.KryptonPanel1.TabIndex = 154
        '
        'lblDays
        '
        Me.lblDays.Enabled = False
        Me.lblDays.Location = New System.Drawing.Point(274, 29)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(43, 20)
        Me.lblDays.TabIndex = 150
        Me.lblDays.Values.Text = "day(s)"
        '
        'txtPasswordExpiration
        '
        Me.txtPasswordExpiration.Enabled = False
        Me.txtPasswordExpiration.Location = New System.Drawing.Point(179, 29)
        Me.txtPasswordExpiration.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPasswordExpiration.Name = "txtPasswordExpiration"
        Me.txtPasswordExpiration.Size = New System.Drawing.Size(93, 20)
        Me.txtPasswordExpiration.TabIndex = 12
        Me.txtPasswordExpiration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picExpiration
        '
        Me.picExpiration.BackColor = System.Drawing.Color.Transparent
        Me.picExpiration.Enabled = False
        Me.picExpiration.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picExpiration.Location = New System.Drawing.Point(157, 31)
        Me.picExpiration.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExpiration.Name = "picExpiration"
        Me.picExpiration.Size = New System.Drawing.Size(16, 16)
        Me.picExpiration.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExpiration.TabIndex = 147
        Me.picExpiration.TabStop = False
        '
        'optPasswordExpires
        '
        Me.optPasswordExpires.Location = New System.Drawing.Point(7, 29)
        Me.optPasswordExpires.Name = "optPasswordExpires"
        Me.optPasswordExpires.Size = New System.Drawing.Size(150, 20)
        Me.optPasswordExpires.TabIndex = 11
        Me.optPasswordExpires.Values.Text = "User password expires in"
        '
        'optPasswordNeverExpires
        '
        Me.optPasswordNeverExpires.Checked = True
        Me.optPasswordNeverExpires.Location = New System.Drawing.Point(7, 3)
        Me.optPasswordNeverExpires.Name = "optPasswordNeverExpires"
        Me.optPasswordNeverExpires.Size = New System.Drawing.Size(149, 20)
        Me.optPasswordNeverExpires.TabIndex = 10
        Me.optPasswordNeverExpires.Values.Text = "User password never expires"
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Location = New System.Drawing.Point(162, 53)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(190, 20)
        Me.txtPassword.TabIndex = 8
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblP2
        '
        Me.lblP2.Enabled = False
        Me.lblP2.Location = New System.Drawing.Point(157, 79)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(103, 20)
        Me.lblP2.TabIndex = 153
        Me.lblP2.Values.Text = "have to be equals"
        '
        'lblP1
        '
        Me.lblP1.Enabled = False
        Me.lblP1.Location = New System.Drawing.Point(157, 31)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(68, 20)
        Me.lblP1.TabIndex = 149
        Me.lblP1.Values.Text = "-- Password"
        '
        'txtVerifyPassword
        '
        Me.txtVerifyPassword.Enabled = False
        Me.txtVerifyPassword.Location = New System.Drawing.Point(162, 101)
        Me.txtVerifyPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtVerifyPassword.Name = "txtVerifyPassword"
        Me.txtVerifyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtVerifyPassword.Size = New System.Drawing.Size(190, 20)
        Me.txtVerifyPassword.TabIndex = 9
        Me.txtVerifyPassword.UseSystemPasswordChar = True
        '
        'chkChangePassword
        '
        Me.chkChangePassword.Location = New System.Drawing.Point(12, 53)
        Me.chkChangePassword.Name = "chkChangePassword"
        Me.chkChangePassword.Size = New System.Drawing.Size(120, 20)
        Me.chkChangePassword.TabIndex = 7
        Me.chkChangePassword.Values.Text = "Change password"
        '
        'picVerifyPassword
        '
        Me.picVerifyPassword.BackColor = System.Drawing.Color.Transparent
        Me.picVerifyPassword.Enabled = False
        Me.picVerifyPassword.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picVerifyPassword.Location = New System.Drawing.Point(140, 103)
        Me.picVerifyPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picVerifyPassword.Name = "picVerifyPassword"
        Me.picVerifyPassword.Size = New System.Drawing.Size(16, 16)
        Me.picVerifyPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVerifyPassword.TabIndex = 152
        Me.picVerifyPassword.TabStop = False
        '
        'pageGroupMembershipCreate
        '
        Me.pageGroupMembershipCreate.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageGroupMembershipCreate.Controls.Add(Me.KryptonNavigator2)
        Me.pageGroupMembershipCreate.Flags = 65534
        Me.pageGroupMembershipCreate.LastVisibleSet = True
        Me.pageGroupMembershipCreate.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageGroupMembershipCreate.Name = "pageGroupMembershipCreate"
        Me.pageGroupMembershipCreate.Size = New System.Drawing.Size(571, 260)
        Me.pageGroupMembershipCreate.Text = "Group membership"
        Me.pageGroupMembershipCreate.ToolTipTitle = "Page ToolTip"
        Me.pageGroupMembershipCreate.UniqueName = "1b51a8d897d4431aacca337b975afc35"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(571, 260)
        Me.KryptonNavigator2.TabIndex = 152
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage4.Controls.Add(Me.txtGroups)
        Me.KryptonPage4.Controls.Add(Me.picGroups)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(569, 237)
        Me.KryptonPage4.Text = "Groups"
        Me.KryptonPage4.TextTitle = "Groups"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "e0ffc48ff2c5460bb99d03a24967a8fc"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(24, 6)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(329, 20)
        Me.KryptonLabel4.TabIndex = 147
        Me.KryptonLabel4.Values.Text = "Membership groups separate with a semicolon (;) "
        '
        'txtGroups
        '
        Me.txtGroups.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGroups.Location = New System.Drawing.Point(29, 28)
        Me.txtGroups.Margin = New System.Windows.Forms.Padding(3, 10, 10, 10)
        Me.txtGroups.Multiline = True
        Me.txtGroups.Name = "txtGroups"
        Me.txtGroups.Size = New System.Drawing.Size(530, 199)
        Me.txtGroups.TabIndex = 16
        '
        'picGroups
        '
        Me.picGroups.BackColor = System.Drawing.Color.Transparent
        Me.picGroups.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picGroups.Location = New System.Drawing.Point(7, 30)
        Me.picGroups.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroups.Name = "picGroups"
        Me.picGroups.Size = New System.Drawing.Size(16, 16)
        Me.picGroups.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroups.TabIndex = 146
        Me.picGroups.TabStop = False
        '
        'pageGroupMembershipModify
        '
        Me.pageGroupMembershipModify.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageGroupMembershipModify.Controls.Add(Me.navGroupMembership)
        Me.pageGroupMembershipModify.Flags = 65534
        Me.pageGroupMembershipModify.LastVisibleSet = True
        Me.pageGroupMembershipModify.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageGroupMembershipModify.Name = "pageGroupMembershipModify"
        Me.pageGroupMembershipModify.Size = New System.Drawing.Size(571, 260)
        Me.pageGroupMembershipModify.Text = "Group membership"
        Me.pageGroupMembershipModify.ToolTipTitle = "Page ToolTip"
        Me.pageGroupMembershipModify.UniqueName = "dabf318f3f0a48c68725a635a7310d90"
        '
        'navGroupMembership
        '
        Me.navGroupMembership.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navGroupMembership.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navGroupMembership.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navGroupMembership.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navGroupMembership.Enabled = False
        Me.navGroupMembership.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navGroupMembership.Header.HeaderVisibleSecondary = False
        Me.navGroupMembership.Location = New System.Drawing.Point(0, 0)
        Me.navGroupMembership.Name = "navGroupMembership"
        Me.navGroupMembership.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.navGroupMembership.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navGroupMembership.SelectedIndex = 0
        Me.navGroupMembership.Size = New System.Drawing.Size(571, 260)
        Me.navGroupMembership.TabIndex = 151
        Me.navGroupMembership.Text = "KryptonNavigator1"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Controls.Add(Me.txtGroupsAdd)
        Me.KryptonPage2.Controls.Add(Me.txtGroupRemove)
        Me.KryptonPage2.Controls.Add(Me.picGroupsAdd)
        Me.KryptonPage2.Controls.Add(Me.picGroupRemove)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(569, 237)
        Me.KryptonPage2.Text = "Groups"
        Me.KryptonPage2.TextTitle = "Groups"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "1888bff2a4c84f61816cc2f76c5b1adf"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(24, 121)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(309, 20)
        Me.KryptonLabel6.TabIndex = 153
        Me.KryptonLabel6.Values.Text = "Membership groups with a semicolon (;) to REMOVE"
        '
        'txtGroupsAdd
        '
        Me.txtGroupsAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGroupsAdd.Location = New System.Drawing.Point(29, 28)
        Me.txtGroupsAdd.Margin = New System.Windows.Forms.Padding(3, 10, 10, 10)
        Me.txtGroupsAdd.Multiline = True
        Me.txtGroupsAdd.Name = "txtGroupsAdd"
        Me.txtGroupsAdd.Size = New System.Drawing.Size(530, 83)
        Me.txtGroupsAdd.TabIndex = 17
        '
        'txtGroupRemove
        '
        Me.txtGroupRemove.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGroupRemove.Location = New System.Drawing.Point(29, 143)
        Me.txtGroupRemove.Margin = New System.Windows.Forms.Padding(3, 10, 10, 10)
        Me.txtGroupRemove.Multiline = True
        Me.txtGroupRemove.Name = "txtGroupRemove"
        Me.txtGroupRemove.Size = New System.Drawing.Size(530, 83)
        Me.txtGroupRemove.TabIndex = 18
        '
        'picGroupsAdd
        '
        Me.picGroupsAdd.BackColor = System.Drawing.Color.Transparent
        Me.picGroupsAdd.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picGroupsAdd.Location = New System.Drawing.Point(7, 30)
        Me.picGroupsAdd.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroupsAdd.Name = "picGroupsAdd"
        Me.picGroupsAdd.Size = New System.Drawing.Size(16, 16)
        Me.picGroupsAdd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroupsAdd.TabIndex = 149
        Me.picGroupsAdd.TabStop = False
        '
        'picGroupRemove
        '
        Me.picGroupRemove.BackColor = System.Drawing.Color.Transparent
        Me.picGroupRemove.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picGroupRemove.Location = New System.Drawing.Point(7, 145)
        Me.picGroupRemove.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroupRemove.Name = "picGroupRemove"
        Me.picGroupRemove.Size = New System.Drawing.Size(16, 16)
        Me.picGroupRemove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroupRemove.TabIndex = 152
        Me.picGroupRemove.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(24, 6)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(329, 20)
        Me.KryptonLabel5.TabIndex = 150
        Me.KryptonLabel5.Values.Text = "Membership groups separate with a semicolon (;) to ADD"
        '
        'pageADproperties
        '
        Me.pageADproperties.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageADproperties.Controls.Add(Me.navADproperties)
        Me.pageADproperties.Flags = 65534
        Me.pageADproperties.LastVisibleSet = True
        Me.pageADproperties.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageADproperties.Name = "pageADproperties"
        Me.pageADproperties.Size = New System.Drawing.Size(571, 260)
        Me.pageADproperties.Text = "Properties"
        Me.pageADproperties.ToolTipTitle = "Page ToolTip"
        Me.pageADproperties.UniqueName = "974897d6f6484b1992d4db85b9dcefed"
        '
        'navADproperties
        '
        Me.navADproperties.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navADproperties.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navADproperties.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navADproperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navADproperties.Enabled = False
        Me.navADproperties.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navADproperties.Header.HeaderVisibleSecondary = False
        Me.navADproperties.Location = New System.Drawing.Point(0, 0)
        Me.navADproperties.Name = "navADproperties"
        Me.navADproperties.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.navADproperties.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.navADproperties.SelectedIndex = 0
        Me.navADproperties.Size = New System.Drawing.Size(571, 260)
        Me.navADproperties.TabIndex = 152
        Me.navADproperties.Text = "KryptonNavigator1"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.gridProperties)
        Me.KryptonPage3.Controls.Add(Me.cmdCleanupList)
        Me.KryptonPage3.Controls.Add(Me.cmdLoadPropertyList)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(569, 237)
        Me.KryptonPage3.Text = "AD properties"
        Me.KryptonPage3.TextTitle = "AD properties"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "e938cf4a2db44f169b49bb262bb908bf"
        '
        'gridProperties
        '
        Me.gridProperties.AllowUserToResizeRows = False
        Me.gridProperties.AutoGenerateColumns = False
        Me.gridProperties.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridProperties.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColGroupDataGridViewTextBoxColumn, Me.ColDescriptionDataGridViewTextBoxColumn, Me.ColPropertyDataGridViewTextBoxColumn, Me.ColValueDataGridViewTextBoxColumn})
        Me.gridProperties.DataMember = "tableProperties"
        Me.gridProperties.DataSource = Me.dsMain
        Me.gridProperties.Dock = System.Windows.Forms.DockStyle.Top
        Me.gridProperties.Location = New System.Drawing.Point(0, 0)
        Me.gridProperties.Name = "gridProperties"
        Me.gridProperties.Size = New System.Drawing.Size(569, 201)
        Me.gridProperties.TabIndex = 15
        '
        'ColGroupDataGridViewTextBoxColumn
        '
        Me.ColGroupDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColGroupDataGridViewTextBoxColumn.DataPropertyName = "Group"
        Me.ColGroupDataGridViewTextBoxColumn.HeaderText = "Group"
        Me.ColGroupDataGridViewTextBoxColumn.Name = "ColGroupDataGridViewTextBoxColumn"
        Me.ColGroupDataGridViewTextBoxColumn.Width = 69
        '
        'ColDescriptionDataGridViewTextBoxColumn
        '
        Me.ColDescriptionDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.ColDescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.ColDescriptionDataGridViewTextBoxColumn.Name = "ColDescriptionDataGridViewTextBoxColumn"
        Me.ColDescriptionDataGridViewTextBoxColumn.Width = 96
        '
        'ColPropertyDataGridViewTextBoxColumn
        '
        Me.ColPropertyDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColPropertyDataGridViewTextBoxColumn.DataPropertyName = "Property"
        Me.ColPropertyDataGridViewTextBoxColumn.HeaderText = "Property"
        Me.ColPropertyDataGridViewTextBoxColumn.Name = "ColPropertyDataGridViewTextBoxColumn"
        Me.ColPropertyDataGridViewTextBoxColumn.Width = 81
        '
        'ColValueDataGridViewTextBoxColumn
        '
        Me.ColValueDataGridViewTextBoxColumn.DataPropertyName = "Value"
        Me.ColValueDataGridViewTextBoxColumn.HeaderText = "Value"
        Me.ColValueDataGridViewTextBoxColumn.Name = "ColValueDataGridViewTextBoxColumn"
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "dataSet"
        Me.dsMain.Tables.AddRange(New System.Data.DataTable() {Me.tableProperties})
        '
        'tableProperties
        '
        Me.tableProperties.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4})
        Me.tableProperties.TableName = "tableProperties"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Group"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Description"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "Property"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Value"
        '
        'cmdCleanupList
        '
        Me.cmdCleanupList.Location = New System.Drawing.Point(145, 207)
        Me.cmdCleanupList.Margin = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.cmdCleanupList.Name = "cmdCleanupList"
        Me.cmdCleanupList.Size = New System.Drawing.Size(130, 25)
        Me.cmdCleanupList.TabIndex = 61
        Me.cmdCleanupList.Values.Text = "Cleanup list"
        '
        'cmdLoadPropertyList
        '
        Me.cmdLoadPropertyList.Location = New System.Drawing.Point(5, 207)
        Me.cmdLoadPropertyList.Margin = New System.Windows.Forms.Padding(5, 3, 5, 5)
        Me.cmdLoadPropertyList.Name = "cmdLoadPropertyList"
        Me.cmdLoadPropertyList.Size = New System.Drawing.Size(130, 25)
        Me.cmdLoadPropertyList.TabIndex = 60
        Me.cmdLoadPropertyList.Values.Text = "Load property list"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 105)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(177, 20)
        Me.KryptonLabel3.TabIndex = 148
        Me.KryptonLabel3.Values.Text = "Organizational Unit (OU) path"
        '
        'txtOU
        '
        Me.txtOU.Location = New System.Drawing.Point(28, 127)
        Me.txtOU.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtOU.Name = "txtOU"
        Me.txtOU.Size = New System.Drawing.Size(410, 20)
        Me.txtOU.TabIndex = 4
        '
        'picOU
        '
        Me.picOU.BackColor = System.Drawing.Color.Transparent
        Me.picOU.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picOU.Location = New System.Drawing.Point(6, 129)
        Me.picOU.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOU.Name = "picOU"
        Me.picOU.Size = New System.Drawing.Size(16, 16)
        Me.picOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOU.TabIndex = 147
        Me.picOU.TabStop = False
        '
        'chkLocalMachine
        '
        Me.chkLocalMachine.Location = New System.Drawing.Point(340, 32)
        Me.chkLocalMachine.Name = "chkLocalMachine"
        Me.chkLocalMachine.Size = New System.Drawing.Size(98, 20)
        Me.chkLocalMachine.TabIndex = 2
        Me.chkLocalMachine.Values.Text = "Local machine"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel1.TabIndex = 146
        Me.KryptonLabel1.Values.Text = "Logon name"
        '
        'txtLogonName
        '
        Me.txtLogonName.Location = New System.Drawing.Point(28, 79)
        Me.txtLogonName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtLogonName.Name = "txtLogonName"
        Me.txtLogonName.Size = New System.Drawing.Size(410, 20)
        Me.txtLogonName.TabIndex = 3
        '
        'picLogonName
        '
        Me.picLogonName.BackColor = System.Drawing.Color.Transparent
        Me.picLogonName.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picLogonName.Location = New System.Drawing.Point(6, 81)
        Me.picLogonName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picLogonName.Name = "picLogonName"
        Me.picLogonName.Size = New System.Drawing.Size(16, 16)
        Me.picLogonName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogonName.TabIndex = 145
        Me.picLogonName.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(23, 9)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel2.TabIndex = 144
        Me.KryptonLabel2.Values.Text = "Domain"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(28, 31)
        Me.txtDomain.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(306, 20)
        Me.txtDomain.TabIndex = 1
        '
        'picDomain
        '
        Me.picDomain.BackColor = System.Drawing.Color.Transparent
        Me.picDomain.Image = Global.renroNo.My.Resources.Resources.pin_blue
        Me.picDomain.Location = New System.Drawing.Point(6, 33)
        Me.picDomain.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDomain.Name = "picDomain"
        Me.picDomain.Size = New System.Drawing.Size(16, 16)
        Me.picDomain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDomain.TabIndex = 143
        Me.picDomain.TabStop = False
        '
        'isModifyUser
        '
        Me.isModifyUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.isModifyUser.BackColor = System.Drawing.Color.Transparent
        Me.isModifyUser.Image = Global.renroNo.My.Resources.Resources.is_ADmodifyUser
        Me.isModifyUser.Location = New System.Drawing.Point(70, 456)
        Me.isModifyUser.Name = "isModifyUser"
        Me.isModifyUser.Size = New System.Drawing.Size(16, 16)
        Me.isModifyUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.isModifyUser.TabIndex = 122
        Me.isModifyUser.TabStop = False
        Me.isModifyUser.Visible = False
        '
        'ilModifyUser
        '
        Me.ilModifyUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ilModifyUser.BackColor = System.Drawing.Color.Transparent
        Me.ilModifyUser.Image = Global.renroNo.My.Resources.Resources.il_ADmodifyUser
        Me.ilModifyUser.Location = New System.Drawing.Point(10, 456)
        Me.ilModifyUser.Name = "ilModifyUser"
        Me.ilModifyUser.Size = New System.Drawing.Size(32, 32)
        Me.ilModifyUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ilModifyUser.TabIndex = 121
        Me.ilModifyUser.TabStop = False
        Me.ilModifyUser.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.renroNo.My.Resources.Resources.is_ADcreateUser
        Me.PictureBox1.Location = New System.Drawing.Point(48, 456)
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
        Me.cmdCancel.Location = New System.Drawing.Point(472, 463)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(125, 25)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 463)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(419, 25)
        Me.cmdOk.TabIndex = 19
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.renroNo.My.Resources.Resources.il_ADcreateUser
        Me.picIcon.Location = New System.Drawing.Point(10, 456)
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
        'frmCommandADcreateUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 502)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandADcreateUser"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command GalvaNo create user"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageAccountProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAccountProperties.ResumeLayout(False)
        CType(Me.navAccountProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAccountProperties.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picExpiration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVerifyPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageGroupMembershipCreate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageGroupMembershipCreate.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.picGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageGroupMembershipModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageGroupMembershipModify.ResumeLayout(False)
        CType(Me.navGroupMembership, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navGroupMembership.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picGroupsAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGroupRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageADproperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageADproperties.ResumeLayout(False)
        CType(Me.navADproperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navADproperties.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        CType(Me.gridProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tableProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogonName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.isModifyUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ilModifyUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
