Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTriggerSetup))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.sbStatus = New System.Windows.Forms.StatusStrip()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageFTPserver = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optSFTP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFTP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPort = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHostname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picHostname = New System.Windows.Forms.PictureBox()
        Me.pageSource = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSearchPattern = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSearchPattern = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRootPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRootPath = New System.Windows.Forms.PictureBox()
        Me.pageOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navSFTPversions = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkV3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseLogfile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtLogfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picLogfile = New System.Windows.Forms.PictureBox()
        Me.chkCreateLogfile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.chkPassive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageSecurity = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelSecurity = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdSelectCertificate = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkIgnoreCA = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtCertificate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkIgnoreName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkIgnoreDate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbSecurity = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageSecuritySFTP = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdGenerateKeypair = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbAuthenticationType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowsePrivateKeyFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPrivateKeyFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblP1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblP2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picPassphrase = New System.Windows.Forms.PictureBox()
        Me.picPrivateKeyFile = New System.Windows.Forms.PictureBox()
        Me.txtPassphrase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.pageProxy = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblProxyPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtProxyPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picProxyPassword = New System.Windows.Forms.PictureBox()
        Me.lblProxyUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtProxyUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picProxyUsername = New System.Windows.Forms.PictureBox()
        Me.lblProxyPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtProxyPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picProxyPort = New System.Windows.Forms.PictureBox()
        Me.lblProxyHost = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtProxyHost = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picProxyHost = New System.Windows.Forms.PictureBox()
        Me.cmbProxyType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageFTPserver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFTPserver.SuspendLayout()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHostname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSource.SuspendLayout()
        CType(Me.picSearchPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRootPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOptions.SuspendLayout()
        CType(Me.navSFTPversions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSFTPversions.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.picLogfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSecurity.SuspendLayout()
        CType(Me.panelSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSecurity.SuspendLayout()
        CType(Me.cmbSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSecuritySFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSecuritySFTP.SuspendLayout()
        CType(Me.cmbAuthenticationType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassphrase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrivateKeyFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageProxy.SuspendLayout()
        CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.sbStatus)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(454, 312)
        Me.KryptonPanel.TabIndex = 0
        '
        'sbStatus
        '
        Me.sbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sbStatus.Location = New System.Drawing.Point(0, 290)
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.sbStatus.Size = New System.Drawing.Size(454, 22)
        Me.sbStatus.SizingGrip = False
        Me.sbStatus.TabIndex = 116
        Me.sbStatus.Text = "StatusStrip1"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdTest)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(454, 287)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(375, 255)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(72, 25)
        Me.cmdTest.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTest.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, -1, -1)
        Me.cmdTest.TabIndex = 114
        Me.cmdTest.Values.Image = CType(resources.GetObject("cmdTest.Values.Image"), System.Drawing.Image)
        Me.cmdTest.Values.Text = "Check"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.trigger_ftp_48
        Me.PictureBox2.Location = New System.Drawing.Point(70, 234)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 113
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.trigger_ftp_32xp
        Me.picIcon.Location = New System.Drawing.Point(3, 248)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 112
        Me.picIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.trigger_ftp_16xp
        Me.PictureBox1.Location = New System.Drawing.Point(48, 262)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 111
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navMain.Location = New System.Drawing.Point(3, 4)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = CType(2, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFTPserver, Me.pageSource, Me.pageOptions, Me.pageSecurity, Me.pageSecuritySFTP, Me.pageProxy})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(444, 243)
        Me.navMain.TabIndex = 110
        Me.navMain.Text = "Connection;Source;Options;Security;SFTP Security;Proxy"
        '
        'pageFTPserver
        '
        Me.pageFTPserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel6)
        Me.pageFTPserver.Controls.Add(Me.optSFTP)
        Me.pageFTPserver.Controls.Add(Me.optFTP)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel4)
        Me.pageFTPserver.Controls.Add(Me.txtPort)
        Me.pageFTPserver.Controls.Add(Me.picPort)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel3)
        Me.pageFTPserver.Controls.Add(Me.txtPassword)
        Me.pageFTPserver.Controls.Add(Me.picPassword)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel2)
        Me.pageFTPserver.Controls.Add(Me.txtUsername)
        Me.pageFTPserver.Controls.Add(Me.picUsername)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel1)
        Me.pageFTPserver.Controls.Add(Me.txtHostname)
        Me.pageFTPserver.Controls.Add(Me.picHostname)
        Me.pageFTPserver.Flags = 65535
        Me.pageFTPserver.ImageSmall = CType(resources.GetObject("pageFTPserver.ImageSmall"), System.Drawing.Image)
        Me.pageFTPserver.LastVisibleSet = True
        Me.pageFTPserver.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFTPserver.Name = "pageFTPserver"
        Me.pageFTPserver.Size = New System.Drawing.Size(440, 212)
        Me.pageFTPserver.Text = "Connection"
        Me.pageFTPserver.TextTitle = "Connection"
        Me.pageFTPserver.ToolTipTitle = "Connection"
        Me.pageFTPserver.UniqueName = "027871259b2e4a1b8893840871873e93"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(216, 170)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel6.TabIndex = 143
        Me.KryptonLabel6.Values.Text = "Protocol:"
        '
        'optSFTP
        '
        Me.optSFTP.Location = New System.Drawing.Point(382, 170)
        Me.optSFTP.Name = "optSFTP"
        Me.optSFTP.Size = New System.Drawing.Size(48, 20)
        Me.optSFTP.TabIndex = 123
        Me.optSFTP.Values.Text = "SFTP"
        '
        'optFTP
        '
        Me.optFTP.Checked = True
        Me.optFTP.Location = New System.Drawing.Point(301, 170)
        Me.optFTP.Name = "optFTP"
        Me.optFTP.Size = New System.Drawing.Size(73, 20)
        Me.optFTP.TabIndex = 122
        Me.optFTP.Values.Text = "FTP"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(373, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel4.TabIndex = 140
        Me.KryptonLabel4.Values.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(378, 32)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(52, 20)
        Me.txtPort.TabIndex = 139
        Me.txtPort.Text = "21"
        '
        'picPort
        '
        Me.picPort.BackColor = System.Drawing.SystemColors.Control
        Me.picPort.Image = My.Resources.Resources.pin_green
        Me.picPort.Location = New System.Drawing.Point(356, 34)
        Me.picPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPort.Name = "picPort"
        Me.picPort.Size = New System.Drawing.Size(16, 16)
        Me.picPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPort.TabIndex = 138
        Me.picPort.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(22, 113)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 122
        Me.KryptonLabel3.Values.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(27, 135)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(403, 20)
        Me.txtPassword.TabIndex = 121
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.Resources.pin_green
        Me.picPassword.Location = New System.Drawing.Point(5, 137)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 120
        Me.picPassword.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(22, 61)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel2.TabIndex = 119
        Me.KryptonLabel2.Values.Text = "Username:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(27, 83)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(403, 20)
        Me.txtUsername.TabIndex = 118
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.Resources.pin_green
        Me.picUsername.Location = New System.Drawing.Point(5, 85)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 117
        Me.picUsername.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel1.TabIndex = 116
        Me.KryptonLabel1.Values.Text = "Hostname:"
        '
        'txtHostname
        '
        Me.txtHostname.Location = New System.Drawing.Point(27, 32)
        Me.txtHostname.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtHostname.Name = "txtHostname"
        Me.txtHostname.Size = New System.Drawing.Size(314, 20)
        Me.txtHostname.TabIndex = 115
        '
        'picHostname
        '
        Me.picHostname.BackColor = System.Drawing.Color.Transparent
        Me.picHostname.Image = My.Resources.Resources.pin_green
        Me.picHostname.Location = New System.Drawing.Point(5, 34)
        Me.picHostname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHostname.Name = "picHostname"
        Me.picHostname.Size = New System.Drawing.Size(16, 16)
        Me.picHostname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHostname.TabIndex = 114
        Me.picHostname.TabStop = False
        '
        'pageSource
        '
        Me.pageSource.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSource.Controls.Add(Me.chkIncludeSubdir)
        Me.pageSource.Controls.Add(Me.KryptonLabel12)
        Me.pageSource.Controls.Add(Me.txtSearchPattern)
        Me.pageSource.Controls.Add(Me.picSearchPattern)
        Me.pageSource.Controls.Add(Me.KryptonLabel11)
        Me.pageSource.Controls.Add(Me.txtRootPath)
        Me.pageSource.Controls.Add(Me.picRootPath)
        Me.pageSource.Flags = 65535
        Me.pageSource.ImageSmall = CType(resources.GetObject("pageSource.ImageSmall"), System.Drawing.Image)
        Me.pageSource.LastVisibleSet = True
        Me.pageSource.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSource.Name = "pageSource"
        Me.pageSource.Size = New System.Drawing.Size(440, 212)
        Me.pageSource.Text = "Source"
        Me.pageSource.ToolTipTitle = "Source"
        Me.pageSource.UniqueName = "c2498bd4028341bf9e5cb1a1bb4b768b"
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(27, 60)
        Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 129
        Me.chkIncludeSubdir.Values.Text = "Include subdirectories"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(23, 95)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(208, 20)
        Me.KryptonLabel12.TabIndex = 128
        Me.KryptonLabel12.Values.Text = "accept any pattern in search pattern (seperated by space):"
        '
        'txtSearchPattern
        '
        Me.txtSearchPattern.Location = New System.Drawing.Point(27, 117)
        Me.txtSearchPattern.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtSearchPattern.Name = "txtSearchPattern"
        Me.txtSearchPattern.Size = New System.Drawing.Size(403, 22)
        Me.txtSearchPattern.StateCommon.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.txtSearchPattern.TabIndex = 127
        Me.txtSearchPattern.Text = "*.csv"
        '
        'picSearchPattern
        '
        Me.picSearchPattern.BackColor = System.Drawing.SystemColors.Control
        Me.picSearchPattern.Image = My.Resources.Resources.pin_green
        Me.picSearchPattern.Location = New System.Drawing.Point(5, 120)
        Me.picSearchPattern.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSearchPattern.Name = "picSearchPattern"
        Me.picSearchPattern.Size = New System.Drawing.Size(16, 16)
        Me.picSearchPattern.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearchPattern.TabIndex = 126
        Me.picSearchPattern.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel11.TabIndex = 125
        Me.KryptonLabel11.Values.Text = "Root path:"
        '
        'txtRootPath
        '
        Me.txtRootPath.Location = New System.Drawing.Point(27, 32)
        Me.txtRootPath.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtRootPath.Name = "txtRootPath"
        Me.txtRootPath.Size = New System.Drawing.Size(403, 20)
        Me.txtRootPath.TabIndex = 124
        '
        'picRootPath
        '
        Me.picRootPath.BackColor = System.Drawing.Color.Transparent
        Me.picRootPath.Image = My.Resources.Resources.pin_green
        Me.picRootPath.Location = New System.Drawing.Point(5, 34)
        Me.picRootPath.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRootPath.Name = "picRootPath"
        Me.picRootPath.Size = New System.Drawing.Size(16, 16)
        Me.picRootPath.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRootPath.TabIndex = 123
        Me.picRootPath.TabStop = False
        '
        'pageOptions
        '
        Me.pageOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOptions.Controls.Add(Me.navSFTPversions)
        Me.pageOptions.Controls.Add(Me.cmdBrowseLogfile)
        Me.pageOptions.Controls.Add(Me.txtLogfile)
        Me.pageOptions.Controls.Add(Me.picLogfile)
        Me.pageOptions.Controls.Add(Me.chkCreateLogfile)
        Me.pageOptions.Controls.Add(Me.KryptonLabel8)
        Me.pageOptions.Controls.Add(Me.KryptonLabel7)
        Me.pageOptions.Controls.Add(Me.txtTimeout)
        Me.pageOptions.Controls.Add(Me.picTimeout)
        Me.pageOptions.Controls.Add(Me.chkPassive)
        Me.pageOptions.Flags = 65535
        Me.pageOptions.ImageSmall = CType(resources.GetObject("pageOptions.ImageSmall"), System.Drawing.Image)
        Me.pageOptions.LastVisibleSet = True
        Me.pageOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageOptions.Name = "pageOptions"
        Me.pageOptions.Size = New System.Drawing.Size(440, 212)
        Me.pageOptions.Text = "Options"
        Me.pageOptions.ToolTipTitle = "Options"
        Me.pageOptions.UniqueName = "6ab0e84b2b2b457cbc859f7865365856"
        '
        'navSFTPversions
        '
        Me.navSFTPversions.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSFTPversions.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSFTPversions.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSFTPversions.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navSFTPversions.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSFTPversions.Header.HeaderVisibleSecondary = False
        Me.navSFTPversions.Location = New System.Drawing.Point(259, 13)
        Me.navSFTPversions.Name = "navSFTPversions"
        Me.navSFTPversions.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navSFTPversions.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navSFTPversions.SelectedIndex = 0
        Me.navSFTPversions.Size = New System.Drawing.Size(171, 57)
        Me.navSFTPversions.TabIndex = 160
        Me.navSFTPversions.Text = "KryptonNavigator1"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.chkV3)
        Me.KryptonPage5.Controls.Add(Me.chkV6)
        Me.KryptonPage5.Controls.Add(Me.chkV5)
        Me.KryptonPage5.Controls.Add(Me.chkV4)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(167, 50)
        Me.KryptonPage5.Text = "SFTP versions"
        Me.KryptonPage5.TextTitle = "SFTP versions"
        Me.KryptonPage5.ToolTipTitle = "SFTP versions"
        Me.KryptonPage5.UniqueName = "62af16b79d204e4787308dd38d36e975"
        '
        'chkV3
        '
        Me.chkV3.Checked = True
        Me.chkV3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV3.Location = New System.Drawing.Point(12, 10)
        Me.chkV3.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV3.Name = "chkV3"
        Me.chkV3.Size = New System.Drawing.Size(30, 20)
        Me.chkV3.TabIndex = 33
        Me.chkV3.Values.Text = "v3"
        '
        'chkV6
        '
        Me.chkV6.Checked = True
        Me.chkV6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV6.Location = New System.Drawing.Point(126, 10)
        Me.chkV6.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV6.Name = "chkV6"
        Me.chkV6.Size = New System.Drawing.Size(30, 20)
        Me.chkV6.TabIndex = 36
        Me.chkV6.Values.Text = "v6"
        '
        'chkV5
        '
        Me.chkV5.Checked = True
        Me.chkV5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV5.Location = New System.Drawing.Point(88, 10)
        Me.chkV5.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV5.Name = "chkV5"
        Me.chkV5.Size = New System.Drawing.Size(30, 20)
        Me.chkV5.TabIndex = 35
        Me.chkV5.Values.Text = "v5"
        '
        'chkV4
        '
        Me.chkV4.Checked = True
        Me.chkV4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV4.Location = New System.Drawing.Point(50, 10)
        Me.chkV4.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV4.Name = "chkV4"
        Me.chkV4.Size = New System.Drawing.Size(30, 20)
        Me.chkV4.TabIndex = 34
        Me.chkV4.Values.Text = "v4"
        '
        'cmdBrowseLogfile
        '
        Me.cmdBrowseLogfile.AutoSize = True
        Me.cmdBrowseLogfile.Enabled = False
        Me.cmdBrowseLogfile.Location = New System.Drawing.Point(405, 175)
        Me.cmdBrowseLogfile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseLogfile.Name = "cmdBrowseLogfile"
        Me.cmdBrowseLogfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseLogfile.TabIndex = 157
        Me.cmdBrowseLogfile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseLogfile.Values.Text = ""
        '
        'txtLogfile
        '
        Me.txtLogfile.Enabled = False
        Me.txtLogfile.Location = New System.Drawing.Point(161, 179)
        Me.txtLogfile.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtLogfile.Name = "txtLogfile"
        Me.txtLogfile.Size = New System.Drawing.Size(238, 20)
        Me.txtLogfile.TabIndex = 156
        '
        'picLogfile
        '
        Me.picLogfile.BackColor = System.Drawing.Color.Transparent
        Me.picLogfile.Enabled = False
        Me.picLogfile.Image = My.Resources.Resources.pin_green
        Me.picLogfile.Location = New System.Drawing.Point(139, 179)
        Me.picLogfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picLogfile.Name = "picLogfile"
        Me.picLogfile.Size = New System.Drawing.Size(16, 16)
        Me.picLogfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogfile.TabIndex = 155
        Me.picLogfile.TabStop = False
        '
        'chkCreateLogfile
        '
        Me.chkCreateLogfile.Location = New System.Drawing.Point(32, 179)
        Me.chkCreateLogfile.Name = "chkCreateLogfile"
        Me.chkCreateLogfile.Size = New System.Drawing.Size(105, 20)
        Me.chkCreateLogfile.TabIndex = 154
        Me.chkCreateLogfile.Values.Text = "Create logfile"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(86, 36)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel8.TabIndex = 141
        Me.KryptonLabel8.Values.Text = "sec."
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(27, 14)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel7.TabIndex = 140
        Me.KryptonLabel7.Values.Text = "Timeout:"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(32, 36)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(52, 20)
        Me.txtTimeout.TabIndex = 139
        Me.txtTimeout.Text = "120"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.SystemColors.Control
        Me.picTimeout.Image = My.Resources.Resources.pin_green
        Me.picTimeout.Location = New System.Drawing.Point(10, 38)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 138
        Me.picTimeout.TabStop = False
        '
        'chkPassive
        '
        Me.chkPassive.Location = New System.Drawing.Point(32, 67)
        Me.chkPassive.Name = "chkPassive"
        Me.chkPassive.Size = New System.Drawing.Size(63, 20)
        Me.chkPassive.TabIndex = 134
        Me.chkPassive.Values.Text = "Passive"
        '
        'pageSecurity
        '
        Me.pageSecurity.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSecurity.Controls.Add(Me.panelSecurity)
        Me.pageSecurity.Controls.Add(Me.cmbSecurity)
        Me.pageSecurity.Controls.Add(Me.KryptonLabel9)
        Me.pageSecurity.Flags = 65535
        Me.pageSecurity.ImageSmall = CType(resources.GetObject("pageSecurity.ImageSmall"), System.Drawing.Image)
        Me.pageSecurity.LastVisibleSet = True
        Me.pageSecurity.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSecurity.Name = "pageSecurity"
        Me.pageSecurity.Size = New System.Drawing.Size(440, 212)
        Me.pageSecurity.Text = "Security"
        Me.pageSecurity.ToolTipTitle = "Security"
        Me.pageSecurity.UniqueName = "486fadff49fe40ae9454c5ea5e8a30fc"
        '
        'panelSecurity
        '
        Me.panelSecurity.Controls.Add(Me.KryptonLabel10)
        Me.panelSecurity.Controls.Add(Me.cmdSelectCertificate)
        Me.panelSecurity.Controls.Add(Me.chkIgnoreCA)
        Me.panelSecurity.Controls.Add(Me.txtCertificate)
        Me.panelSecurity.Controls.Add(Me.chkIgnoreName)
        Me.panelSecurity.Controls.Add(Me.KryptonLabel16)
        Me.panelSecurity.Controls.Add(Me.chkIgnoreDate)
        Me.panelSecurity.Enabled = False
        Me.panelSecurity.Location = New System.Drawing.Point(11, 54)
        Me.panelSecurity.Name = "panelSecurity"
        Me.panelSecurity.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelSecurity.Size = New System.Drawing.Size(422, 139)
        Me.panelSecurity.TabIndex = 147
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(12, 10)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(151, 20)
        Me.KryptonLabel10.TabIndex = 121
        Me.KryptonLabel10.Values.Text = "If you use self-signed certificate:"
        '
        'cmdSelectCertificate
        '
        Me.cmdSelectCertificate.Location = New System.Drawing.Point(305, 109)
        Me.cmdSelectCertificate.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdSelectCertificate.Name = "cmdSelectCertificate"
        Me.cmdSelectCertificate.Size = New System.Drawing.Size(113, 25)
        Me.cmdSelectCertificate.TabIndex = 146
        Me.cmdSelectCertificate.Values.Text = "Select certificate"
        '
        'chkIgnoreCA
        '
        Me.chkIgnoreCA.Location = New System.Drawing.Point(28, 36)
        Me.chkIgnoreCA.Name = "chkIgnoreCA"
        Me.chkIgnoreCA.Size = New System.Drawing.Size(78, 20)
        Me.chkIgnoreCA.TabIndex = 122
        Me.chkIgnoreCA.Values.Text = "Ignore CA"
        '
        'txtCertificate
        '
        Me.txtCertificate.Location = New System.Drawing.Point(107, 114)
        Me.txtCertificate.Margin = New System.Windows.Forms.Padding(3, 10, 5, 3)
        Me.txtCertificate.Name = "txtCertificate"
        Me.txtCertificate.Size = New System.Drawing.Size(190, 20)
        Me.txtCertificate.TabIndex = 145
        '
        'chkIgnoreName
        '
        Me.chkIgnoreName.Location = New System.Drawing.Point(28, 62)
        Me.chkIgnoreName.Name = "chkIgnoreName"
        Me.chkIgnoreName.Size = New System.Drawing.Size(95, 20)
        Me.chkIgnoreName.TabIndex = 123
        Me.chkIgnoreName.Values.Text = "Ignore name"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(29, 114)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel16.TabIndex = 138
        Me.KryptonLabel16.Values.Text = "Certificate:"
        '
        'chkIgnoreDate
        '
        Me.chkIgnoreDate.Location = New System.Drawing.Point(28, 88)
        Me.chkIgnoreDate.Name = "chkIgnoreDate"
        Me.chkIgnoreDate.Size = New System.Drawing.Size(88, 20)
        Me.chkIgnoreDate.TabIndex = 124
        Me.chkIgnoreDate.Values.Text = "Ignore date"
        '
        'cmbSecurity
        '
        Me.cmbSecurity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecurity.DropDownWidth = 109
        Me.cmbSecurity.Location = New System.Drawing.Point(27, 31)
        Me.cmbSecurity.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbSecurity.Name = "cmbSecurity"
        Me.cmbSecurity.Size = New System.Drawing.Size(144, 21)
        Me.cmbSecurity.TabIndex = 120
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel9.TabIndex = 119
        Me.KryptonLabel9.Values.Text = "Security risk level:"
        '
        'pageSecuritySFTP
        '
        Me.pageSecuritySFTP.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSecuritySFTP.Controls.Add(Me.cmdGenerateKeypair)
        Me.pageSecuritySFTP.Controls.Add(Me.cmbAuthenticationType)
        Me.pageSecuritySFTP.Controls.Add(Me.KryptonLabel5)
        Me.pageSecuritySFTP.Controls.Add(Me.cmdBrowsePrivateKeyFile)
        Me.pageSecuritySFTP.Controls.Add(Me.txtPrivateKeyFile)
        Me.pageSecuritySFTP.Controls.Add(Me.lblP1)
        Me.pageSecuritySFTP.Controls.Add(Me.lblP2)
        Me.pageSecuritySFTP.Controls.Add(Me.picPassphrase)
        Me.pageSecuritySFTP.Controls.Add(Me.picPrivateKeyFile)
        Me.pageSecuritySFTP.Controls.Add(Me.txtPassphrase)
        Me.pageSecuritySFTP.Flags = 65534
        Me.pageSecuritySFTP.ImageSmall = CType(resources.GetObject("pageSecuritySFTP.ImageSmall"), System.Drawing.Image)
        Me.pageSecuritySFTP.LastVisibleSet = True
        Me.pageSecuritySFTP.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSecuritySFTP.Name = "pageSecuritySFTP"
        Me.pageSecuritySFTP.Size = New System.Drawing.Size(440, 212)
        Me.pageSecuritySFTP.Text = "SFTP"
        Me.pageSecuritySFTP.ToolTipTitle = "SFTP Security"
        Me.pageSecuritySFTP.UniqueName = "3774dfc9a9684513a7d3b752f37058d2"
        Me.pageSecuritySFTP.Visible = False
        '
        'cmdGenerateKeypair
        '
        Me.cmdGenerateKeypair.Location = New System.Drawing.Point(13, 75)
        Me.cmdGenerateKeypair.Name = "cmdGenerateKeypair"
        Me.cmdGenerateKeypair.Size = New System.Drawing.Size(104, 28)
        Me.cmdGenerateKeypair.TabIndex = 157
        Me.cmdGenerateKeypair.Values.Image = CType(resources.GetObject("cmdGenerateKeypair.Values.Image"), System.Drawing.Image)
        Me.cmdGenerateKeypair.Values.Text = "Generate key"
        Me.cmdGenerateKeypair.Visible = False
        '
        'cmbAuthenticationType
        '
        Me.cmbAuthenticationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuthenticationType.DropDownWidth = 121
        Me.cmbAuthenticationType.Items.AddRange(New Object() {"Password authentication", "Key authentication"})
        Me.cmbAuthenticationType.Location = New System.Drawing.Point(13, 35)
        Me.cmbAuthenticationType.Name = "cmbAuthenticationType"
        Me.cmbAuthenticationType.Size = New System.Drawing.Size(131, 21)
        Me.cmbAuthenticationType.TabIndex = 153
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 14)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLabel5.TabIndex = 161
        Me.KryptonLabel5.Values.Text = "Authentication type:"
        '
        'cmdBrowsePrivateKeyFile
        '
        Me.cmdBrowsePrivateKeyFile.AutoSize = True
        Me.cmdBrowsePrivateKeyFile.Location = New System.Drawing.Point(405, 79)
        Me.cmdBrowsePrivateKeyFile.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowsePrivateKeyFile.Name = "cmdBrowsePrivateKeyFile"
        Me.cmdBrowsePrivateKeyFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowsePrivateKeyFile.TabIndex = 156
        Me.cmdBrowsePrivateKeyFile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowsePrivateKeyFile.Values.Text = ""
        '
        'txtPrivateKeyFile
        '
        Me.txtPrivateKeyFile.Location = New System.Drawing.Point(174, 36)
        Me.txtPrivateKeyFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPrivateKeyFile.Name = "txtPrivateKeyFile"
        Me.txtPrivateKeyFile.Size = New System.Drawing.Size(256, 20)
        Me.txtPrivateKeyFile.TabIndex = 154
        '
        'lblP1
        '
        Me.lblP1.Location = New System.Drawing.Point(170, 14)
        Me.lblP1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(259, 20)
        Me.lblP1.TabIndex = 158
        Me.lblP1.Values.Text = "Location of the file containing the private key:"
        '
        'lblP2
        '
        Me.lblP2.Location = New System.Drawing.Point(170, 61)
        Me.lblP2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(77, 20)
        Me.lblP2.TabIndex = 160
        Me.lblP2.Values.Text = "Passphrase:"
        '
        'picPassphrase
        '
        Me.picPassphrase.BackColor = System.Drawing.Color.Transparent
        Me.picPassphrase.Image = My.Resources.Resources.pin_green
        Me.picPassphrase.Location = New System.Drawing.Point(152, 85)
        Me.picPassphrase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassphrase.Name = "picPassphrase"
        Me.picPassphrase.Size = New System.Drawing.Size(16, 16)
        Me.picPassphrase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassphrase.TabIndex = 159
        Me.picPassphrase.TabStop = False
        '
        'picPrivateKeyFile
        '
        Me.picPrivateKeyFile.BackColor = System.Drawing.Color.Transparent
        Me.picPrivateKeyFile.Image = My.Resources.Resources.pin_green
        Me.picPrivateKeyFile.Location = New System.Drawing.Point(152, 38)
        Me.picPrivateKeyFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPrivateKeyFile.Name = "picPrivateKeyFile"
        Me.picPrivateKeyFile.Size = New System.Drawing.Size(16, 16)
        Me.picPrivateKeyFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPrivateKeyFile.TabIndex = 157
        Me.picPrivateKeyFile.TabStop = False
        '
        'txtPassphrase
        '
        Me.txtPassphrase.Location = New System.Drawing.Point(174, 83)
        Me.txtPassphrase.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtPassphrase.Name = "txtPassphrase"
        Me.txtPassphrase.PasswordChar = ChrW(9679)
        Me.txtPassphrase.Size = New System.Drawing.Size(222, 20)
        Me.txtPassphrase.TabIndex = 155
        Me.txtPassphrase.UseSystemPasswordChar = True
        '
        'pageProxy
        '
        Me.pageProxy.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageProxy.Controls.Add(Me.lblProxyPassword)
        Me.pageProxy.Controls.Add(Me.txtProxyPassword)
        Me.pageProxy.Controls.Add(Me.picProxyPassword)
        Me.pageProxy.Controls.Add(Me.lblProxyUsername)
        Me.pageProxy.Controls.Add(Me.txtProxyUsername)
        Me.pageProxy.Controls.Add(Me.picProxyUsername)
        Me.pageProxy.Controls.Add(Me.lblProxyPort)
        Me.pageProxy.Controls.Add(Me.txtProxyPort)
        Me.pageProxy.Controls.Add(Me.picProxyPort)
        Me.pageProxy.Controls.Add(Me.lblProxyHost)
        Me.pageProxy.Controls.Add(Me.txtProxyHost)
        Me.pageProxy.Controls.Add(Me.picProxyHost)
        Me.pageProxy.Controls.Add(Me.cmbProxyType)
        Me.pageProxy.Controls.Add(Me.KryptonLabel15)
        Me.pageProxy.Flags = 65535
        Me.pageProxy.ImageSmall = CType(resources.GetObject("pageProxy.ImageSmall"), System.Drawing.Image)
        Me.pageProxy.LastVisibleSet = True
        Me.pageProxy.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageProxy.Name = "pageProxy"
        Me.pageProxy.Size = New System.Drawing.Size(440, 212)
        Me.pageProxy.Text = "Proxy"
        Me.pageProxy.ToolTipTitle = "Proxy server"
        Me.pageProxy.UniqueName = "885ec149bb1b4b76aee1743bf89a1890"
        '
        'lblProxyPassword
        '
        Me.lblProxyPassword.Location = New System.Drawing.Point(23, 160)
        Me.lblProxyPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyPassword.Name = "lblProxyPassword"
        Me.lblProxyPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblProxyPassword.TabIndex = 134
        Me.lblProxyPassword.Values.Text = "Password:"
        '
        'txtProxyPassword
        '
        Me.txtProxyPassword.Location = New System.Drawing.Point(27, 182)
        Me.txtProxyPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyPassword.Name = "txtProxyPassword"
        Me.txtProxyPassword.PasswordChar = ChrW(9679)
        Me.txtProxyPassword.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyPassword.TabIndex = 133
        Me.txtProxyPassword.UseSystemPasswordChar = True
        '
        'picProxyPassword
        '
        Me.picProxyPassword.BackColor = System.Drawing.Color.Transparent
        Me.picProxyPassword.Image = My.Resources.Resources.pin_green
        Me.picProxyPassword.Location = New System.Drawing.Point(5, 184)
        Me.picProxyPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyPassword.Name = "picProxyPassword"
        Me.picProxyPassword.Size = New System.Drawing.Size(16, 16)
        Me.picProxyPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyPassword.TabIndex = 132
        Me.picProxyPassword.TabStop = False
        '
        'lblProxyUsername
        '
        Me.lblProxyUsername.Location = New System.Drawing.Point(23, 110)
        Me.lblProxyUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyUsername.Name = "lblProxyUsername"
        Me.lblProxyUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblProxyUsername.TabIndex = 131
        Me.lblProxyUsername.Values.Text = "Username:"
        '
        'txtProxyUsername
        '
        Me.txtProxyUsername.Location = New System.Drawing.Point(27, 132)
        Me.txtProxyUsername.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyUsername.Name = "txtProxyUsername"
        Me.txtProxyUsername.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyUsername.TabIndex = 130
        '
        'picProxyUsername
        '
        Me.picProxyUsername.BackColor = System.Drawing.Color.Transparent
        Me.picProxyUsername.Image = My.Resources.Resources.pin_green
        Me.picProxyUsername.Location = New System.Drawing.Point(5, 134)
        Me.picProxyUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyUsername.Name = "picProxyUsername"
        Me.picProxyUsername.Size = New System.Drawing.Size(16, 16)
        Me.picProxyUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyUsername.TabIndex = 129
        Me.picProxyUsername.TabStop = False
        '
        'lblProxyPort
        '
        Me.lblProxyPort.Location = New System.Drawing.Point(287, 60)
        Me.lblProxyPort.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyPort.Name = "lblProxyPort"
        Me.lblProxyPort.Size = New System.Drawing.Size(39, 20)
        Me.lblProxyPort.TabIndex = 128
        Me.lblProxyPort.Values.Text = "Port:"
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Location = New System.Drawing.Point(292, 82)
        Me.txtProxyPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(68, 20)
        Me.txtProxyPort.TabIndex = 127
        Me.txtProxyPort.Text = "80"
        '
        'picProxyPort
        '
        Me.picProxyPort.BackColor = System.Drawing.Color.Transparent
        Me.picProxyPort.Image = My.Resources.Resources.pin_green
        Me.picProxyPort.Location = New System.Drawing.Point(270, 84)
        Me.picProxyPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyPort.Name = "picProxyPort"
        Me.picProxyPort.Size = New System.Drawing.Size(16, 16)
        Me.picProxyPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyPort.TabIndex = 126
        Me.picProxyPort.TabStop = False
        '
        'lblProxyHost
        '
        Me.lblProxyHost.Location = New System.Drawing.Point(22, 60)
        Me.lblProxyHost.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyHost.Name = "lblProxyHost"
        Me.lblProxyHost.Size = New System.Drawing.Size(42, 20)
        Me.lblProxyHost.TabIndex = 125
        Me.lblProxyHost.Values.Text = "Host:"
        '
        'txtProxyHost
        '
        Me.txtProxyHost.Location = New System.Drawing.Point(27, 82)
        Me.txtProxyHost.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyHost.Name = "txtProxyHost"
        Me.txtProxyHost.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyHost.TabIndex = 124
        '
        'picProxyHost
        '
        Me.picProxyHost.BackColor = System.Drawing.Color.Transparent
        Me.picProxyHost.Image = My.Resources.Resources.pin_green
        Me.picProxyHost.Location = New System.Drawing.Point(5, 84)
        Me.picProxyHost.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyHost.Name = "picProxyHost"
        Me.picProxyHost.Size = New System.Drawing.Size(16, 16)
        Me.picProxyHost.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyHost.TabIndex = 123
        Me.picProxyHost.TabStop = False
        '
        'cmbProxyType
        '
        Me.cmbProxyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProxyType.DropDownWidth = 109
        Me.cmbProxyType.Items.AddRange(New Object() {"No proxy server", "Microsoft Internet Explorer", "Netscape/Mozilla", "SOCKS 4.x", "SOCKS 4A", "SOCKS 5", "Custom proxy server", "HTTP proxy"})
        Me.cmbProxyType.Location = New System.Drawing.Point(27, 31)
        Me.cmbProxyType.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbProxyType.Name = "cmbProxyType"
        Me.cmbProxyType.Size = New System.Drawing.Size(144, 21)
        Me.cmbProxyType.TabIndex = 122
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel15.TabIndex = 121
        Me.KryptonLabel15.Values.Text = "Proxy type:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(258, 255)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 103
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(41, 255)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(211, 25)
        Me.cmdOk.TabIndex = 102
        Me.cmdOk.Values.Text = "Save"
        '
        'txtStatusInfo
        '
        Me.txtStatusInfo.Name = "txtStatusInfo"
        Me.txtStatusInfo.Size = New System.Drawing.Size(439, 17)
        Me.txtStatusInfo.Spring = True
        Me.txtStatusInfo.Text = "ToolStripStatusLabel1"
        Me.txtStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTriggerSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(454, 312)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerSetup"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trigger FTP setup"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageFTPserver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFTPserver.ResumeLayout(False)
        Me.pageFTPserver.PerformLayout()
        CType(Me.picPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHostname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSource.ResumeLayout(False)
        Me.pageSource.PerformLayout()
        CType(Me.picSearchPattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRootPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOptions.ResumeLayout(False)
        Me.pageOptions.PerformLayout()
        CType(Me.navSFTPversions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSFTPversions.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.picLogfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSecurity.ResumeLayout(False)
        Me.pageSecurity.PerformLayout()
        CType(Me.panelSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSecurity.ResumeLayout(False)
        Me.panelSecurity.PerformLayout()
        CType(Me.cmbSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSecuritySFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSecuritySFTP.ResumeLayout(False)
        Me.pageSecuritySFTP.PerformLayout()
        CType(Me.cmbAuthenticationType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassphrase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrivateKeyFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageProxy.ResumeLayout(False)
        Me.pageProxy.PerformLayout()
        CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
