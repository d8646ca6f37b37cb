Partial Class frmCommandSMTPmail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkAddressValidation = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbNotification = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbPriority = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkHTML = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkEnableSSL = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.picPassword = New System.Windows.Forms.PictureBox
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUsername = New System.Windows.Forms.PictureBox
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPort = New System.Windows.Forms.PictureBox
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdBrowseAttachments = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtAttachments = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picAttachments = New System.Windows.Forms.PictureBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtMessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picMessage = New System.Windows.Forms.PictureBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSubject = New System.Windows.Forms.PictureBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtBCCaddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picBCCaddress = New System.Windows.Forms.PictureBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCCaddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCCaddress = New System.Windows.Forms.PictureBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCCname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCCname = New System.Windows.Forms.PictureBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtRecipientAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picRecipientAddress = New System.Windows.Forms.PictureBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtRecipientName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picRecipientName = New System.Windows.Forms.PictureBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSenderAddress = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSenderName = New System.Windows.Forms.PictureBox
        Me.lblSource = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSMTPserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSMTPserver = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.cmbNotification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBCCaddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCCaddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCCname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecipientAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecipientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSenderAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSMTPserver, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(614, 470)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseAttachments)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtAttachments)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picAttachments)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSubject)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSubject)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtBCCaddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picBCCaddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtCCaddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picCCaddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtCCname)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picCCname)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRecipientAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRecipientAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRecipientName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRecipientName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSenderAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSenderAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSenderName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSenderName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSMTPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSMTPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(614, 470)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.HeaderSecondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(349, 10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(250, 244)
        Me.KryptonNavigator1.TabIndex = 140
        Me.KryptonNavigator1.Text = ""
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage1.Controls.Add(Me.chkAddressValidation)
        Me.KryptonPage1.Controls.Add(Me.cmbNotification)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage1.Controls.Add(Me.cmbPriority)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage1.Controls.Add(Me.chkHTML)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage1.Controls.Add(Me.txtPassword)
        Me.KryptonPage1.Controls.Add(Me.chkEnableSSL)
        Me.KryptonPage1.Controls.Add(Me.picPassword)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage1.Controls.Add(Me.txtUsername)
        Me.KryptonPage1.Controls.Add(Me.picUsername)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage1.Controls.Add(Me.txtPort)
        Me.KryptonPage1.Controls.Add(Me.picPort)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(246, 218)
        Me.KryptonPage1.Text = ""
        Me.KryptonPage1.TextTitle = ""
        Me.KryptonPage1.ToolTipTitle = ""
        Me.KryptonPage1.UniqueName = ""
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(158, 38)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(31, 22)
        Me.KryptonLabel17.TabIndex = 141
        Me.KryptonLabel17.Values.Text = ""
        '
        'chkAddressValidation
        '
        Me.chkAddressValidation.Checked = True
        Me.chkAddressValidation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddressValidation.Location = New System.Drawing.Point(100, 175)
        Me.chkAddressValidation.Name = "chkAddressValidation"
        Me.chkAddressValidation.Size = New System.Drawing.Size(126, 22)
        Me.chkAddressValidation.TabIndex = 128
        Me.chkAddressValidation.Values.Text = ""
        '
        'cmbNotification
        '
        Me.cmbNotification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNotification.DropDownWidth = 121
        Me.cmbNotification.Location = New System.Drawing.Point(100, 151)
        Me.cmbNotification.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.cmbNotification.Name = "cmbNotification"
        Me.cmbNotification.Size = New System.Drawing.Size(121, 21)
        Me.cmbNotification.TabIndex = 127
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(17, 152)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(81, 22)
        Me.KryptonLabel16.TabIndex = 126
        Me.KryptonLabel16.Values.Text = ""
        '
        'cmbPriority
        '
        Me.cmbPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPriority.DropDownWidth = 121
        Me.cmbPriority.Items.AddRange(New Object() {"", "", ""})
        Me.cmbPriority.Location = New System.Drawing.Point(100, 122)
        Me.cmbPriority.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.cmbPriority.Name = "cmbPriority"
        Me.cmbPriority.Size = New System.Drawing.Size(121, 21)
        Me.cmbPriority.TabIndex = 125
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(43, 123)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(55, 22)
        Me.KryptonLabel15.TabIndex = 124
        Me.KryptonLabel15.Values.Text = ""
        '
        'chkHTML
        '
        Me.chkHTML.Location = New System.Drawing.Point(100, 195)
        Me.chkHTML.Name = "chkHTML"
        Me.chkHTML.Size = New System.Drawing.Size(50, 22)
        Me.chkHTML.TabIndex = 121
        Me.chkHTML.Values.Text = ""
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(8, 94)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(68, 22)
        Me.KryptonLabel14.TabIndex = 119
        Me.KryptonLabel14.Values.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(100, 94)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(121, 20)
        Me.txtPassword.TabIndex = 118
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'chkEnableSSL
        '
        Me.chkEnableSSL.Location = New System.Drawing.Point(161, 10)
        Me.chkEnableSSL.Name = "chkEnableSSL"
        Me.chkEnableSSL.Size = New System.Drawing.Size(82, 22)
        Me.chkEnableSSL.TabIndex = 120
        Me.chkEnableSSL.Values.Text = "Enable SSL"
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(78, 96)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 117
        Me.picPassword.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(5, 66)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(71, 22)
        Me.KryptonLabel13.TabIndex = 116
        Me.KryptonLabel13.Values.Text = "Username:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(100, 66)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(121, 20)
        Me.txtUsername.TabIndex = 115
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(78, 68)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 114
        Me.picUsername.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(14, 38)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(62, 22)
        Me.KryptonLabel12.TabIndex = 113
        Me.KryptonLabel12.Values.Text = ""
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(100, 38)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(56, 20)
        Me.txtTimeout.TabIndex = 112
        Me.txtTimeout.Text = ""
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(78, 40)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 111
        Me.picTimeout.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(37, 10)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(39, 22)
        Me.KryptonLabel11.TabIndex = 110
        Me.KryptonLabel11.Values.Text = ""
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(100, 10)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(56, 20)
        Me.txtPort.TabIndex = 109
        Me.txtPort.Text = ""
        '
        'picPort
        '
        Me.picPort.BackColor = System.Drawing.Color.Transparent
        Me.picPort.Image = My.Resources.Resources.pin_blue
        Me.picPort.Location = New System.Drawing.Point(78, 12)
        Me.picPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPort.Name = "picPort"
        Me.picPort.Size = New System.Drawing.Size(16, 16)
        Me.picPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPort.TabIndex = 108
        Me.picPort.TabStop = False
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage2.Text = ""
        Me.KryptonPage2.ToolTipTitle = ""
        Me.KryptonPage2.UniqueName = ""
        '
        'cmdBrowseAttachments
        '
        Me.cmdBrowseAttachments.AutoSize = True
        Me.cmdBrowseAttachments.Location = New System.Drawing.Point(574, 395)
        Me.cmdBrowseAttachments.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseAttachments.Name = "cmdBrowseAttachments"
        Me.cmdBrowseAttachments.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseAttachments.TabIndex = 139
        Me.cmdBrowseAttachments.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseAttachments.Values.Text = ""
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(34, 399)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(85, 22)
        Me.KryptonLabel10.TabIndex = 138
        Me.KryptonLabel10.Values.Text = ""
        '
        'txtAttachments
        '
        Me.txtAttachments.Location = New System.Drawing.Point(143, 399)
        Me.txtAttachments.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtAttachments.Name = "txtAttachments"
        Me.txtAttachments.Size = New System.Drawing.Size(425, 20)
        Me.txtAttachments.TabIndex = 137
        '
        'picAttachments
        '
        Me.picAttachments.BackColor = System.Drawing.Color.Transparent
        Me.picAttachments.Image = My.Resources.Resources.pin_blue
        Me.picAttachments.Location = New System.Drawing.Point(121, 401)
        Me.picAttachments.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAttachments.Name = "picAttachments"
        Me.picAttachments.Size = New System.Drawing.Size(16, 16)
        Me.picAttachments.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAttachments.TabIndex = 136
        Me.picAttachments.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(54, 262)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(65, 22)
        Me.KryptonLabel9.TabIndex = 135
        Me.KryptonLabel9.Values.Text = ""
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(143, 262)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(456, 129)
        Me.txtMessage.TabIndex = 134
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.Transparent
        Me.picMessage.Image = My.Resources.Resources.pin_blue
        Me.picMessage.Location = New System.Drawing.Point(121, 264)
        Me.picMessage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.Size = New System.Drawing.Size(16, 16)
        Me.picMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessage.TabIndex = 133
        Me.picMessage.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(62, 234)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(57, 22)
        Me.KryptonLabel8.TabIndex = 132
        Me.KryptonLabel8.Values.Text = ""
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(143, 234)
        Me.txtSubject.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(198, 20)
        Me.txtSubject.TabIndex = 131
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = My.Resources.Resources.pin_blue
        Me.picSubject.Location = New System.Drawing.Point(121, 236)
        Me.picSubject.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubject.Name = "picSubject"
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabIndex = 130
        Me.picSubject.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(33, 206)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(86, 22)
        Me.KryptonLabel7.TabIndex = 129
        Me.KryptonLabel7.Values.Text = ""
        '
        'txtBCCaddress
        '
        Me.txtBCCaddress.Location = New System.Drawing.Point(143, 206)
        Me.txtBCCaddress.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtBCCaddress.Name = "txtBCCaddress"
        Me.txtBCCaddress.Size = New System.Drawing.Size(198, 20)
        Me.txtBCCaddress.TabIndex = 128
        '
        'picBCCaddress
        '
        Me.picBCCaddress.BackColor = System.Drawing.Color.Transparent
        Me.picBCCaddress.Image = My.Resources.Resources.pin_blue
        Me.picBCCaddress.Location = New System.Drawing.Point(121, 208)
        Me.picBCCaddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBCCaddress.Name = "picBCCaddress"
        Me.picBCCaddress.Size = New System.Drawing.Size(16, 16)
        Me.picBCCaddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBCCaddress.TabIndex = 127
        Me.picBCCaddress.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(40, 178)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(79, 22)
        Me.KryptonLabel6.TabIndex = 126
        Me.KryptonLabel6.Values.Text = ""
        '
        'txtCCaddress
        '
        Me.txtCCaddress.Location = New System.Drawing.Point(143, 178)
        Me.txtCCaddress.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtCCaddress.Name = "txtCCaddress"
        Me.txtCCaddress.Size = New System.Drawing.Size(198, 20)
        Me.txtCCaddress.TabIndex = 125
        '
        'picCCaddress
        '
        Me.picCCaddress.BackColor = System.Drawing.Color.Transparent
        Me.picCCaddress.Image = My.Resources.Resources.pin_blue
        Me.picCCaddress.Location = New System.Drawing.Point(121, 180)
        Me.picCCaddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCCaddress.Name = "picCCaddress"
        Me.picCCaddress.Size = New System.Drawing.Size(16, 16)
        Me.picCCaddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCCaddress.TabIndex = 124
        Me.picCCaddress.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(51, 150)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(68, 22)
        Me.KryptonLabel5.TabIndex = 123
        Me.KryptonLabel5.Values.Text = "Name:"
        '
        'txtCCname
        '
        Me.txtCCname.Location = New System.Drawing.Point(143, 150)
        Me.txtCCname.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtCCname.Name = "txtCCname"
        Me.txtCCname.Size = New System.Drawing.Size(198, 20)
        Me.txtCCname.TabIndex = 122
        '
        'picCCname
        '
        Me.picCCname.BackColor = System.Drawing.Color.Transparent
        Me.picCCname.Image = My.Resources.Resources.pin_blue
        Me.picCCname.Location = New System.Drawing.Point(121, 152)
        Me.picCCname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCCname.Name = "picCCname"
        Me.picCCname.Size = New System.Drawing.Size(16, 16)
        Me.picCCname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCCname.TabIndex = 121
        Me.picCCname.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(5, 122)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(114, 22)
        Me.KryptonLabel4.TabIndex = 120
        Me.KryptonLabel4.Values.Text = ""
        '
        'txtRecipientAddress
        '
        Me.txtRecipientAddress.Location = New System.Drawing.Point(143, 122)
        Me.txtRecipientAddress.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtRecipientAddress.Name = "txtRecipientAddress"
        Me.txtRecipientAddress.Size = New System.Drawing.Size(198, 20)
        Me.txtRecipientAddress.TabIndex = 119
        '
        'picRecipientAddress
        '
        Me.picRecipientAddress.BackColor = System.Drawing.Color.Transparent
        Me.picRecipientAddress.Image = My.Resources.Resources.pin_blue
        Me.picRecipientAddress.Location = New System.Drawing.Point(121, 124)
        Me.picRecipientAddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRecipientAddress.Name = "picRecipientAddress"
        Me.picRecipientAddress.Size = New System.Drawing.Size(16, 16)
        Me.picRecipientAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecipientAddress.TabIndex = 118
        Me.picRecipientAddress.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(16, 94)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(103, 22)
        Me.KryptonLabel3.TabIndex = 117
        Me.KryptonLabel3.Values.Text = ""
        '
        'txtRecipientName
        '
        Me.txtRecipientName.Location = New System.Drawing.Point(143, 94)
        Me.txtRecipientName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtRecipientName.Name = "txtRecipientName"
        Me.txtRecipientName.Size = New System.Drawing.Size(198, 20)
        Me.txtRecipientName.TabIndex = 116
        '
        'picRecipientName
        '
        Me.picRecipientName.BackColor = System.Drawing.Color.Transparent
        Me.picRecipientName.Image = My.Resources.Resources.pin_blue
        Me.picRecipientName.Location = New System.Drawing.Point(121, 96)
        Me.picRecipientName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRecipientName.Name = "picRecipientName"
        Me.picRecipientName.Size = New System.Drawing.Size(16, 16)
        Me.picRecipientName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecipientName.TabIndex = 115
        Me.picRecipientName.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(17, 66)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(102, 22)
        Me.KryptonLabel1.TabIndex = 114
        Me.KryptonLabel1.Values.Text = "Address:"
        '
        'txtSenderAddress
        '
        Me.txtSenderAddress.Location = New System.Drawing.Point(143, 66)
        Me.txtSenderAddress.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtSenderAddress.Name = "txtSenderAddress"
        Me.txtSenderAddress.Size = New System.Drawing.Size(198, 20)
        Me.txtSenderAddress.TabIndex = 113
        '
        'picSenderAddress
        '
        Me.picSenderAddress.BackColor = System.Drawing.Color.Transparent
        Me.picSenderAddress.Image = My.Resources.Resources.pin_blue
        Me.picSenderAddress.Location = New System.Drawing.Point(121, 68)
        Me.picSenderAddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSenderAddress.Name = "picSenderAddress"
        Me.picSenderAddress.Size = New System.Drawing.Size(16, 16)
        Me.picSenderAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSenderAddress.TabIndex = 112
        Me.picSenderAddress.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(28, 38)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(91, 22)
        Me.KryptonLabel2.TabIndex = 111
        Me.KryptonLabel2.Values.Text = ""
        '
        'txtSenderName
        '
        Me.txtSenderName.Location = New System.Drawing.Point(143, 38)
        Me.txtSenderName.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtSenderName.Name = "txtSenderName"
        Me.txtSenderName.Size = New System.Drawing.Size(198, 20)
        Me.txtSenderName.TabIndex = 110
        '
        'picSenderName
        '
        Me.picSenderName.BackColor = System.Drawing.Color.Transparent
        Me.picSenderName.Image = My.Resources.Resources.pin_blue
        Me.picSenderName.Location = New System.Drawing.Point(121, 40)
        Me.picSenderName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSenderName.Name = "picSenderName"
        Me.picSenderName.Size = New System.Drawing.Size(16, 16)
        Me.picSenderName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSenderName.TabIndex = 109
        Me.picSenderName.TabStop = False
        '
        'lblSource
        '
        Me.lblSource.Location = New System.Drawing.Point(34, 10)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(85, 22)
        Me.lblSource.TabIndex = 107
        Me.lblSource.Values.Text = ""
        '
        'txtSMTPserver
        '
        Me.txtSMTPserver.Location = New System.Drawing.Point(143, 10)
        Me.txtSMTPserver.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSMTPserver.Name = "txtSMTPserver"
        Me.txtSMTPserver.Size = New System.Drawing.Size(198, 20)
        Me.txtSMTPserver.TabIndex = 106
        '
        'picSMTPserver
        '
        Me.picSMTPserver.BackColor = System.Drawing.Color.Transparent
        Me.picSMTPserver.Image = My.Resources.Resources.pin_blue
        Me.picSMTPserver.Location = New System.Drawing.Point(121, 12)
        Me.picSMTPserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSMTPserver.Name = "picSMTPserver"
        Me.picSMTPserver.Size = New System.Drawing.Size(16, 16)
        Me.picSMTPserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSMTPserver.TabIndex = 105
        Me.picSMTPserver.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_SMTPmail
        Me.PictureBox1.Location = New System.Drawing.Point(47, 425)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 104
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(488, 432)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 103
        Me.cmdCancel.Values.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(46, 432)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(436, 25)
        Me.cmdOk.TabIndex = 102
        Me.cmdOk.Values.Text = ""
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_SMTPmail
        Me.picIcon.Location = New System.Drawing.Point(9, 425)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 101
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandSMTPmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 470)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSMTPmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.cmbNotification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBCCaddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCCaddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCCname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecipientAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecipientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSenderAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSMTPserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
