Partial Class frmCommandsFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandsFTP))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconRename = New System.Windows.Forms.PictureBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageFTPserver = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPort = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.lblHostname = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHostname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picHostname = New System.Windows.Forms.PictureBox()
        Me.pageSource = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkProcesAllFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSearchPattern = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSearchPattern = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRootPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRootPath = New System.Windows.Forms.PictureBox()
        Me.pageSourceUpload = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUploadMask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUploadMask = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSourceUpload = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdBrowseDirUpload = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkUploadMulti = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkUploadIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblUpload = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourceUpload = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSourceUpload = New System.Windows.Forms.PictureBox()
        Me.pageRename = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRenameDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRenameDestination = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRenameSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRenameSource = New System.Windows.Forms.PictureBox()
        Me.pageDestination = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navOverwrite = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optOverwriteOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optOverwriteSkip = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestinationFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDestinationFolder = New System.Windows.Forms.PictureBox()
        Me.pageDestinationUpload = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkGenerateFilename = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTempfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTempfile = New System.Windows.Forms.PictureBox()
        Me.chkRename = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optRemoteExistsOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optRemoteExistsSkip = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.lblOptionalFilename = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestinationFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDestinationFilename = New System.Windows.Forms.PictureBox()
        Me.chkCreateDirUpload = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestinationUpload = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDestinationUpload = New System.Windows.Forms.PictureBox()
        Me.pageOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkRemoveDir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkV3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV6 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkV4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbTransferMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTransferMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblThrottle2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblThrottle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtThrottle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picThrottle = New System.Windows.Forms.PictureBox()
        Me.chkVerboseLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRetries = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRetries = New System.Windows.Forms.PictureBox()
        Me.chkKeepDirs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.pageSecurity = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdGenerateKeypair = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbAuthenticationType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowsePrivateKeyFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPrivateKeyFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblP1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblP2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picPassphrase = New System.Windows.Forms.PictureBox()
        Me.picPrivateKeyFile = New System.Windows.Forms.PictureBox()
        Me.txtPassphrase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSecureUpload = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.picUpload = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picSecure = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIconRename, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.pageSourceUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSourceUpload.SuspendLayout()
        CType(Me.picUploadMask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSourceUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageRename, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageRename.SuspendLayout()
        CType(Me.picRenameDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRenameSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDestination.SuspendLayout()
        CType(Me.navOverwrite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navOverwrite.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDestinationFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDestinationUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDestinationUpload.SuspendLayout()
        CType(Me.picTempfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.picDestinationFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDestinationUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOptions.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.cmbTransferMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picThrottle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSecurity.SuspendLayout()
        CType(Me.cmbAuthenticationType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassphrase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrivateKeyFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSecureUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSecure, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(527, 271)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconRename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSecureUpload)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picUpload)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSecure)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(527, 271)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconRename
        '
        Me.picIconRename.BackColor = System.Drawing.Color.Transparent
        Me.picIconRename.Image = CType(resources.GetObject("picIconRename.Image"), System.Drawing.Image)
        Me.picIconRename.Location = New System.Drawing.Point(10, 225)
        Me.picIconRename.Name = "picIconRename"
        Me.picIconRename.Size = New System.Drawing.Size(32, 32)
        Me.picIconRename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconRename.TabIndex = 128
        Me.picIconRename.TabStop = False
        Me.picIconRename.Visible = False
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.navMain.Location = New System.Drawing.Point(10, 10)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFTPserver, Me.pageSource, Me.pageSourceUpload, Me.pageRename, Me.pageDestination, Me.pageDestinationUpload, Me.pageOptions, Me.pageSecurity})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(503, 206)
        Me.navMain.TabIndex = 127
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageFTPserver
        '
        Me.pageFTPserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel1)
        Me.pageFTPserver.Controls.Add(Me.txtPort)
        Me.pageFTPserver.Controls.Add(Me.picPort)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel3)
        Me.pageFTPserver.Controls.Add(Me.txtPassword)
        Me.pageFTPserver.Controls.Add(Me.picPassword)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel2)
        Me.pageFTPserver.Controls.Add(Me.txtUsername)
        Me.pageFTPserver.Controls.Add(Me.picUsername)
        Me.pageFTPserver.Controls.Add(Me.lblHostname)
        Me.pageFTPserver.Controls.Add(Me.txtHostname)
        Me.pageFTPserver.Controls.Add(Me.picHostname)
        Me.pageFTPserver.Flags = 65535
        Me.pageFTPserver.ImageSmall = CType(resources.GetObject("pageFTPserver.ImageSmall"), System.Drawing.Image)
        Me.pageFTPserver.LastVisibleSet = True
        Me.pageFTPserver.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFTPserver.Name = "pageFTPserver"
        Me.pageFTPserver.Size = New System.Drawing.Size(499, 175)
        Me.pageFTPserver.Text = "FTP server"
        Me.pageFTPserver.TextTitle = "FTP server"
        Me.pageFTPserver.ToolTipTitle = "Page ToolTip"
        Me.pageFTPserver.UniqueName = "d923bbd934264fc6bf340ad2a9db2c8d"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(374, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel1.TabIndex = 152
        Me.KryptonLabel1.Values.Text = "Port:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(378, 32)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(106, 20)
        Me.txtPort.TabIndex = 2
        '
        'picPort
        '
        Me.picPort.BackColor = System.Drawing.Color.Transparent
        Me.picPort.Image = My.Resources.Resources.pin_blue
        Me.picPort.Location = New System.Drawing.Point(356, 34)
        Me.picPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPort.Name = "picPort"
        Me.picPort.Size = New System.Drawing.Size(16, 16)
        Me.picPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPort.TabIndex = 151
        Me.picPort.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(22, 113)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 149
        Me.KryptonLabel3.Values.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(27, 135)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(457, 20)
        Me.txtPassword.TabIndex = 4
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(5, 137)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 147
        Me.picPassword.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(22, 61)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel2.TabIndex = 146
        Me.KryptonLabel2.Values.Text = "Username:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(27, 83)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(457, 20)
        Me.txtUsername.TabIndex = 3
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(5, 85)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 144
        Me.picUsername.TabStop = False
        '
        'lblHostname
        '
        Me.lblHostname.Location = New System.Drawing.Point(23, 10)
        Me.lblHostname.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblHostname.Name = "lblHostname"
        Me.lblHostname.Size = New System.Drawing.Size(72, 20)
        Me.lblHostname.TabIndex = 143
        Me.lblHostname.Values.Text = "Hostname:"
        '
        'txtHostname
        '
        Me.txtHostname.Location = New System.Drawing.Point(27, 32)
        Me.txtHostname.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtHostname.Name = "txtHostname"
        Me.txtHostname.Size = New System.Drawing.Size(314, 20)
        Me.txtHostname.TabIndex = 1
        '
        'picHostname
        '
        Me.picHostname.BackColor = System.Drawing.Color.Transparent
        Me.picHostname.Image = My.Resources.Resources.pin_blue
        Me.picHostname.Location = New System.Drawing.Point(5, 34)
        Me.picHostname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHostname.Name = "picHostname"
        Me.picHostname.Size = New System.Drawing.Size(16, 16)
        Me.picHostname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHostname.TabIndex = 141
        Me.picHostname.TabStop = False
        '
        'pageSource
        '
        Me.pageSource.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSource.Controls.Add(Me.chkProcesAllFiles)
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
        Me.pageSource.Size = New System.Drawing.Size(499, 175)
        Me.pageSource.Text = "Source"
        Me.pageSource.ToolTipTitle = "Page ToolTip"
        Me.pageSource.UniqueName = "b42f27ea1e8443d59a50e7d65688436c"
        '
        'chkProcesAllFiles
        '
        Me.chkProcesAllFiles.Location = New System.Drawing.Point(27, 144)
        Me.chkProcesAllFiles.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkProcesAllFiles.Name = "chkProcesAllFiles"
        Me.chkProcesAllFiles.Size = New System.Drawing.Size(104, 20)
        Me.chkProcesAllFiles.TabIndex = 7
        Me.chkProcesAllFiles.Values.Text = "All files"
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(27, 60)
        Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 5
        Me.chkIncludeSubdir.Values.Text = "Include subdirectories"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(23, 95)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(208, 20)
        Me.KryptonLabel12.TabIndex = 136
        Me.KryptonLabel12.Values.Text = "Search pattern (regular expression)"
        '
        'txtSearchPattern
        '
        Me.txtSearchPattern.Location = New System.Drawing.Point(27, 117)
        Me.txtSearchPattern.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtSearchPattern.Name = "txtSearchPattern"
        Me.txtSearchPattern.Size = New System.Drawing.Size(457, 22)
        Me.txtSearchPattern.StateCommon.Content.Font = New System.Drawing.Font("Calibri", 9.75!)
        Me.txtSearchPattern.TabIndex = 6
        Me.txtSearchPattern.Text = ".*"
        '
        'picSearchPattern
        '
        Me.picSearchPattern.BackColor = System.Drawing.Color.Transparent
        Me.picSearchPattern.Image = My.Resources.Resources.pin_blue
        Me.picSearchPattern.Location = New System.Drawing.Point(5, 120)
        Me.picSearchPattern.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSearchPattern.Name = "picSearchPattern"
        Me.picSearchPattern.Size = New System.Drawing.Size(16, 16)
        Me.picSearchPattern.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearchPattern.TabIndex = 134
        Me.picSearchPattern.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel11.TabIndex = 133
        Me.KryptonLabel11.Values.Text = "Root path:"
        '
        'txtRootPath
        '
        Me.txtRootPath.Location = New System.Drawing.Point(27, 32)
        Me.txtRootPath.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtRootPath.Name = "txtRootPath"
        Me.txtRootPath.Size = New System.Drawing.Size(457, 20)
        Me.txtRootPath.TabIndex = 4
        '
        'picRootPath
        '
        Me.picRootPath.BackColor = System.Drawing.Color.Transparent
        Me.picRootPath.Image = My.Resources.Resources.pin_blue
        Me.picRootPath.Location = New System.Drawing.Point(5, 34)
        Me.picRootPath.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRootPath.Name = "picRootPath"
        Me.picRootPath.Size = New System.Drawing.Size(16, 16)
        Me.picRootPath.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRootPath.TabIndex = 131
        Me.picRootPath.TabStop = False
        '
        'pageSourceUpload
        '
        Me.pageSourceUpload.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSourceUpload.Controls.Add(Me.lblMask)
        Me.pageSourceUpload.Controls.Add(Me.txtUploadMask)
        Me.pageSourceUpload.Controls.Add(Me.picUploadMask)
        Me.pageSourceUpload.Controls.Add(Me.cmdBrowseSourceUpload)
        Me.pageSourceUpload.Controls.Add(Me.cmdBrowseDirUpload)
        Me.pageSourceUpload.Controls.Add(Me.chkUploadMulti)
        Me.pageSourceUpload.Controls.Add(Me.chkUploadIncludeSubdir)
        Me.pageSourceUpload.Controls.Add(Me.lblUpload)
        Me.pageSourceUpload.Controls.Add(Me.txtSourceUpload)
        Me.pageSourceUpload.Controls.Add(Me.picSourceUpload)
        Me.pageSourceUpload.Flags = 65535
        Me.pageSourceUpload.ImageSmall = CType(resources.GetObject("pageSourceUpload.ImageSmall"), System.Drawing.Image)
        Me.pageSourceUpload.LastVisibleSet = True
        Me.pageSourceUpload.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSourceUpload.Name = "pageSourceUpload"
        Me.pageSourceUpload.Size = New System.Drawing.Size(499, 175)
        Me.pageSourceUpload.Text = "Source"
        Me.pageSourceUpload.ToolTipTitle = "Page ToolTip"
        Me.pageSourceUpload.UniqueName = "c6e52016c84642dda4394b8051989ee8"
        '
        'lblMask
        '
        Me.lblMask.Enabled = False
        Me.lblMask.Location = New System.Drawing.Point(233, 61)
        Me.lblMask.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(63, 20)
        Me.lblMask.TabIndex = 131
        Me.lblMask.Values.Text = "Search:"
        '
        'txtUploadMask
        '
        Me.txtUploadMask.Enabled = False
        Me.txtUploadMask.Location = New System.Drawing.Point(321, 61)
        Me.txtUploadMask.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtUploadMask.Name = "txtUploadMask"
        Me.txtUploadMask.Size = New System.Drawing.Size(132, 20)
        Me.txtUploadMask.TabIndex = 13
        Me.txtUploadMask.Text = "*.*"
        '
        'picUploadMask
        '
        Me.picUploadMask.BackColor = System.Drawing.SystemColors.Control
        Me.picUploadMask.Enabled = False
        Me.picUploadMask.Image = My.Resources.Resources.pin_blue
        Me.picUploadMask.Location = New System.Drawing.Point(299, 63)
        Me.picUploadMask.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUploadMask.Name = "picUploadMask"
        Me.picUploadMask.Size = New System.Drawing.Size(16, 16)
        Me.picUploadMask.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUploadMask.TabIndex = 130
        Me.picUploadMask.TabStop = False
        '
        'cmdBrowseSourceUpload
        '
        Me.cmdBrowseSourceUpload.AutoSize = True
        Me.cmdBrowseSourceUpload.Location = New System.Drawing.Point(459, 28)
        Me.cmdBrowseSourceUpload.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowseSourceUpload.Name = "cmdBrowseSourceUpload"
        Me.cmdBrowseSourceUpload.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSourceUpload.TabIndex = 9
        Me.cmdBrowseSourceUpload.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSourceUpload.Values.Text = ""
        '
        'cmdBrowseDirUpload
        '
        Me.cmdBrowseDirUpload.AutoSize = True
        Me.cmdBrowseDirUpload.Location = New System.Drawing.Point(459, 28)
        Me.cmdBrowseDirUpload.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowseDirUpload.Name = "cmdBrowseDirUpload"
        Me.cmdBrowseDirUpload.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDirUpload.TabIndex = 10
        Me.cmdBrowseDirUpload.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowseDirUpload.Values.Text = ""
        Me.cmdBrowseDirUpload.Visible = False
        '
        'chkUploadMulti
        '
        Me.chkUploadMulti.Location = New System.Drawing.Point(27, 60)
        Me.chkUploadMulti.Name = "chkUploadMulti"
        Me.chkUploadMulti.Size = New System.Drawing.Size(139, 20)
        Me.chkUploadMulti.TabIndex = 11
        Me.chkUploadMulti.Values.Text = "Multiple Directories"
        '
        'chkUploadIncludeSubdir
        '
        Me.chkUploadIncludeSubdir.Enabled = False
        Me.chkUploadIncludeSubdir.Location = New System.Drawing.Point(27, 86)
        Me.chkUploadIncludeSubdir.Name = "chkUploadIncludeSubdir"
        Me.chkUploadIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkUploadIncludeSubdir.TabIndex = 12
        Me.chkUploadIncludeSubdir.Values.Text = "Include subdirectories"
        '
        'lblUpload
        '
        Me.lblUpload.Location = New System.Drawing.Point(22, 10)
        Me.lblUpload.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblUpload.Name = "lblUpload"
        Me.lblUpload.Size = New System.Drawing.Size(91, 20)
        Me.lblUpload.TabIndex = 125
        Me.lblUpload.Values.Text = "Source Path:"
        '
        'txtSourceUpload
        '
        Me.txtSourceUpload.Location = New System.Drawing.Point(27, 32)
        Me.txtSourceUpload.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourceUpload.Name = "txtSourceUpload"
        Me.txtSourceUpload.Size = New System.Drawing.Size(426, 20)
        Me.txtSourceUpload.TabIndex = 8
        '
        'picSourceUpload
        '
        Me.picSourceUpload.BackColor = System.Drawing.Color.Transparent
        Me.picSourceUpload.Image = My.Resources.Resources.pin_blue
        Me.picSourceUpload.Location = New System.Drawing.Point(5, 34)
        Me.picSourceUpload.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSourceUpload.Name = "picSourceUpload"
        Me.picSourceUpload.Size = New System.Drawing.Size(16, 16)
        Me.picSourceUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSourceUpload.TabIndex = 123
        Me.picSourceUpload.TabStop = False
        '
        'pageRename
        '
        Me.pageRename.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRename.Controls.Add(Me.KryptonLabel22)
        Me.pageRename.Controls.Add(Me.txtRenameDestination)
        Me.pageRename.Controls.Add(Me.picRenameDestination)
        Me.pageRename.Controls.Add(Me.KryptonLabel23)
        Me.pageRename.Controls.Add(Me.txtRenameSource)
        Me.pageRename.Controls.Add(Me.picRenameSource)
        Me.pageRename.Flags = 65534
        Me.pageRename.ImageSmall = CType(resources.GetObject("pageRename.ImageSmall"), System.Drawing.Image)
        Me.pageRename.LastVisibleSet = True
        Me.pageRename.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRename.Name = "pageRename"
        Me.pageRename.Size = New System.Drawing.Size(499, 175)
        Me.pageRename.Text = "Rename"
        Me.pageRename.ToolTipTitle = "Page ToolTip"
        Me.pageRename.UniqueName = "5779656517374eeeb5d4aa5714f0eb8f"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(23, 62)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(83, 20)
        Me.KryptonLabel22.TabIndex = 147
        Me.KryptonLabel22.Values.Text = "Rename To:"
        '
        'txtRenameDestination
        '
        Me.txtRenameDestination.Location = New System.Drawing.Point(27, 84)
        Me.txtRenameDestination.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtRenameDestination.Name = "txtRenameDestination"
        Me.txtRenameDestination.Size = New System.Drawing.Size(457, 20)
        Me.txtRenameDestination.TabIndex = 146
        '
        'picRenameDestination
        '
        Me.picRenameDestination.BackColor = System.Drawing.Color.Transparent
        Me.picRenameDestination.Image = My.Resources.Resources.pin_blue
        Me.picRenameDestination.Location = New System.Drawing.Point(5, 86)
        Me.picRenameDestination.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRenameDestination.Name = "picRenameDestination"
        Me.picRenameDestination.Size = New System.Drawing.Size(16, 16)
        Me.picRenameDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRenameDestination.TabIndex = 145
        Me.picRenameDestination.TabStop = False
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel23.TabIndex = 144
        Me.KryptonLabel23.Values.Text = "Rename from:"
        '
        'txtRenameSource
        '
        Me.txtRenameSource.Location = New System.Drawing.Point(27, 32)
        Me.txtRenameSource.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtRenameSource.Name = "txtRenameSource"
        Me.txtRenameSource.Size = New System.Drawing.Size(457, 20)
        Me.txtRenameSource.TabIndex = 143
        '
        'picRenameSource
        '
        Me.picRenameSource.BackColor = System.Drawing.Color.Transparent
        Me.picRenameSource.Image = My.Resources.Resources.pin_blue
        Me.picRenameSource.Location = New System.Drawing.Point(5, 34)
        Me.picRenameSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRenameSource.Name = "picRenameSource"
        Me.picRenameSource.Size = New System.Drawing.Size(16, 16)
        Me.picRenameSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRenameSource.TabIndex = 142
        Me.picRenameSource.TabStop = False
        '
        'pageDestination
        '
        Me.pageDestination.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDestination.Controls.Add(Me.navOverwrite)
        Me.pageDestination.Controls.Add(Me.cmdBrowseDestination)
        Me.pageDestination.Controls.Add(Me.KryptonLabel14)
        Me.pageDestination.Controls.Add(Me.txtDestinationFolder)
        Me.pageDestination.Controls.Add(Me.picDestinationFolder)
        Me.pageDestination.Flags = 65535
        Me.pageDestination.ImageSmall = CType(resources.GetObject("pageDestination.ImageSmall"), System.Drawing.Image)
        Me.pageDestination.LastVisibleSet = True
        Me.pageDestination.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDestination.Name = "pageDestination"
        Me.pageDestination.Size = New System.Drawing.Size(499, 175)
        Me.pageDestination.Text = "Destination"
        Me.pageDestination.ToolTipTitle = "Page ToolTip"
        Me.pageDestination.UniqueName = "a472f06c4e734992820c046e9c5a59ee"
        '
        'navOverwrite
        '
        Me.navOverwrite.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navOverwrite.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navOverwrite.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navOverwrite.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.navOverwrite.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navOverwrite.Header.HeaderVisibleSecondary = False
        Me.navOverwrite.Location = New System.Drawing.Point(27, 65)
        Me.navOverwrite.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.navOverwrite.Name = "navOverwrite"
        Me.navOverwrite.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navOverwrite.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.navOverwrite.SelectedIndex = 0
        Me.navOverwrite.Size = New System.Drawing.Size(154, 57)
        Me.navOverwrite.TabIndex = 124
        Me.navOverwrite.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optOverwriteOverwrite)
        Me.KryptonPage1.Controls.Add(Me.optOverwriteSkip)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(150, 50)
        Me.KryptonPage1.Text = "Overwrite / Skip"
        Me.KryptonPage1.TextTitle = "Overwrite / Skip"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "2f6a64f31a354896ae6bd5c2d19f56d7"
        '
        'optOverwriteOverwrite
        '
        Me.optOverwriteOverwrite.Checked = True
        Me.optOverwriteOverwrite.Location = New System.Drawing.Point(68, 8)
        Me.optOverwriteOverwrite.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.optOverwriteOverwrite.Name = "optOverwriteOverwrite"
        Me.optOverwriteOverwrite.Size = New System.Drawing.Size(75, 20)
        Me.optOverwriteOverwrite.TabIndex = 17
        Me.optOverwriteOverwrite.Values.Text = "Overwrite"
        '
        'optOverwriteSkip
        '
        Me.optOverwriteSkip.Location = New System.Drawing.Point(10, 8)
        Me.optOverwriteSkip.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.optOverwriteSkip.Name = "optOverwriteSkip"
        Me.optOverwriteSkip.Size = New System.Drawing.Size(45, 20)
        Me.optOverwriteSkip.TabIndex = 16
        Me.optOverwriteSkip.Values.Text = "Skip"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(100, 100)
        Me.KryptonPage2.Text = "Backup"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "d82c94e0ace64af195a2ebfb617b0fa6"
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(459, 28)
        Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 15
        Me.cmdBrowseDestination.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(21, 10)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(117, 20)
        Me.KryptonLabel14.TabIndex = 122
        Me.KryptonLabel14.Values.Text = "Destination folder:"
        '
        'txtDestinationFolder
        '
        Me.txtDestinationFolder.Location = New System.Drawing.Point(27, 32)
        Me.txtDestinationFolder.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDestinationFolder.Name = "txtDestinationFolder"
        Me.txtDestinationFolder.Size = New System.Drawing.Size(426, 20)
        Me.txtDestinationFolder.TabIndex = 14
        '
        'picDestinationFolder
        '
        Me.picDestinationFolder.BackColor = System.Drawing.Color.Transparent
        Me.picDestinationFolder.Image = My.Resources.Resources.pin_blue
        Me.picDestinationFolder.Location = New System.Drawing.Point(5, 34)
        Me.picDestinationFolder.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestinationFolder.Name = "picDestinationFolder"
        Me.picDestinationFolder.Size = New System.Drawing.Size(16, 16)
        Me.picDestinationFolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestinationFolder.TabIndex = 120
        Me.picDestinationFolder.TabStop = False
        '
        'pageDestinationUpload
        '
        Me.pageDestinationUpload.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDestinationUpload.Controls.Add(Me.chkGenerateFilename)
        Me.pageDestinationUpload.Controls.Add(Me.KryptonLabel5)
        Me.pageDestinationUpload.Controls.Add(Me.txtTempfile)
        Me.pageDestinationUpload.Controls.Add(Me.picTempfile)
        Me.pageDestinationUpload.Controls.Add(Me.chkRename)
        Me.pageDestinationUpload.Controls.Add(Me.KryptonNavigator3)
        Me.pageDestinationUpload.Controls.Add(Me.lblOptionalFilename)
        Me.pageDestinationUpload.Controls.Add(Me.txtDestinationFilename)
        Me.pageDestinationUpload.Controls.Add(Me.picDestinationFilename)
        Me.pageDestinationUpload.Controls.Add(Me.chkCreateDirUpload)
        Me.pageDestinationUpload.Controls.Add(Me.KryptonLabel20)
        Me.pageDestinationUpload.Controls.Add(Me.txtDestinationUpload)
        Me.pageDestinationUpload.Controls.Add(Me.picDestinationUpload)
        Me.pageDestinationUpload.Flags = 65535
        Me.pageDestinationUpload.ImageSmall = CType(resources.GetObject("pageDestinationUpload.ImageSmall"), System.Drawing.Image)
        Me.pageDestinationUpload.LastVisibleSet = True
        Me.pageDestinationUpload.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDestinationUpload.Name = "pageDestinationUpload"
        Me.pageDestinationUpload.Size = New System.Drawing.Size(499, 175)
        Me.pageDestinationUpload.Text = "Destination"
        Me.pageDestinationUpload.ToolTipTitle = "Page ToolTip"
        Me.pageDestinationUpload.UniqueName = "b7bb47dbcdd34fecbb2baf548b8e2116"
        '
        'chkGenerateFilename
        '
        Me.chkGenerateFilename.Location = New System.Drawing.Point(309, 144)
        Me.chkGenerateFilename.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkGenerateFilename.Name = "chkGenerateFilename"
        Me.chkGenerateFilename.Size = New System.Drawing.Size(175, 20)
        Me.chkGenerateFilename.TabIndex = 145
        Me.chkGenerateFilename.Values.Text = "Generate unique filename"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(305, 94)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(156, 20)
        Me.KryptonLabel5.TabIndex = 144
        Me.KryptonLabel5.Values.Text = "Temporary filename (option):"
        '
        'txtTempfile
        '
        Me.txtTempfile.Location = New System.Drawing.Point(309, 116)
        Me.txtTempfile.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtTempfile.Name = "txtTempfile"
        Me.txtTempfile.Size = New System.Drawing.Size(173, 20)
        Me.txtTempfile.TabIndex = 24
        '
        'picTempfile
        '
        Me.picTempfile.BackColor = System.Drawing.Color.Transparent
        Me.picTempfile.Image = My.Resources.Resources.pin_blue
        Me.picTempfile.Location = New System.Drawing.Point(287, 118)
        Me.picTempfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTempfile.Name = "picTempfile"
        Me.picTempfile.Size = New System.Drawing.Size(16, 16)
        Me.picTempfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTempfile.TabIndex = 143
        Me.picTempfile.TabStop = False
        '
        'chkRename
        '
        Me.chkRename.Location = New System.Drawing.Point(309, 61)
        Me.chkRename.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkRename.Name = "chkRename"
        Me.chkRename.Size = New System.Drawing.Size(141, 20)
        Me.chkRename.TabIndex = 21
        Me.chkRename.Values.Text = "Rename to (option)"
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(27, 87)
        Me.KryptonNavigator3.Name = "KryptonNavigator3"
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(154, 57)
        Me.KryptonNavigator3.TabIndex = 141
        Me.KryptonNavigator3.Text = "KryptonNavigator2"
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.optRemoteExistsOverwrite)
        Me.KryptonPage6.Controls.Add(Me.optRemoteExistsSkip)
        Me.KryptonPage6.Flags = 65534
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = "KryptonPage6"
        Me.KryptonPage6.Size = New System.Drawing.Size(150, 50)
        Me.KryptonPage6.Text = "Overwrite / Skip"
        Me.KryptonPage6.TextTitle = "Overwrite / Skip"
        Me.KryptonPage6.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage6.UniqueName = "5f631a3d15cb46f4926ec2fa8e0571b0"
        '
        'optRemoteExistsOverwrite
        '
        Me.optRemoteExistsOverwrite.Checked = True
        Me.optRemoteExistsOverwrite.Location = New System.Drawing.Point(69, 8)
        Me.optRemoteExistsOverwrite.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.optRemoteExistsOverwrite.Name = "optRemoteExistsOverwrite"
        Me.optRemoteExistsOverwrite.Size = New System.Drawing.Size(75, 20)
        Me.optRemoteExistsOverwrite.TabIndex = 23
        Me.optRemoteExistsOverwrite.Values.Text = "Overwrite"
        '
        'optRemoteExistsSkip
        '
        Me.optRemoteExistsSkip.Location = New System.Drawing.Point(11, 8)
        Me.optRemoteExistsSkip.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.optRemoteExistsSkip.Name = "optRemoteExistsSkip"
        Me.optRemoteExistsSkip.Size = New System.Drawing.Size(45, 20)
        Me.optRemoteExistsSkip.TabIndex = 22
        Me.optRemoteExistsSkip.Values.Text = "Skip"
        '
        'lblOptionalFilename
        '
        Me.lblOptionalFilename.Location = New System.Drawing.Point(305, 10)
        Me.lblOptionalFilename.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblOptionalFilename.Name = "lblOptionalFilename"
        Me.lblOptionalFilename.Size = New System.Drawing.Size(122, 20)
        Me.lblOptionalFilename.TabIndex = 140
        Me.lblOptionalFilename.Values.Text = "Filename (option):"
        '
        'txtDestinationFilename
        '
        Me.txtDestinationFilename.Location = New System.Drawing.Point(309, 32)
        Me.txtDestinationFilename.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtDestinationFilename.Name = "txtDestinationFilename"
        Me.txtDestinationFilename.Size = New System.Drawing.Size(173, 20)
        Me.txtDestinationFilename.TabIndex = 19
        '
        'picDestinationFilename
        '
        Me.picDestinationFilename.BackColor = System.Drawing.Color.Transparent
        Me.picDestinationFilename.Image = My.Resources.Resources.pin_blue
        Me.picDestinationFilename.Location = New System.Drawing.Point(287, 34)
        Me.picDestinationFilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestinationFilename.Name = "picDestinationFilename"
        Me.picDestinationFilename.Size = New System.Drawing.Size(16, 16)
        Me.picDestinationFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestinationFilename.TabIndex = 138
        Me.picDestinationFilename.TabStop = False
        '
        'chkCreateDirUpload
        '
        Me.chkCreateDirUpload.Checked = True
        Me.chkCreateDirUpload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateDirUpload.Location = New System.Drawing.Point(27, 60)
        Me.chkCreateDirUpload.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkCreateDirUpload.Name = "chkCreateDirUpload"
        Me.chkCreateDirUpload.Size = New System.Drawing.Size(166, 20)
        Me.chkCreateDirUpload.TabIndex = 20
        Me.chkCreateDirUpload.Values.Text = "Create directory if not exist"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(21, 10)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(117, 20)
        Me.KryptonLabel20.TabIndex = 136
        Me.KryptonLabel20.Values.Text = "Destination folder:"
        '
        'txtDestinationUpload
        '
        Me.txtDestinationUpload.Location = New System.Drawing.Point(27, 32)
        Me.txtDestinationUpload.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtDestinationUpload.Name = "txtDestinationUpload"
        Me.txtDestinationUpload.Size = New System.Drawing.Size(238, 20)
        Me.txtDestinationUpload.TabIndex = 18
        '
        'picDestinationUpload
        '
        Me.picDestinationUpload.BackColor = System.Drawing.Color.Transparent
        Me.picDestinationUpload.Image = My.Resources.Resources.pin_blue
        Me.picDestinationUpload.Location = New System.Drawing.Point(5, 34)
        Me.picDestinationUpload.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestinationUpload.Name = "picDestinationUpload"
        Me.picDestinationUpload.Size = New System.Drawing.Size(16, 16)
        Me.picDestinationUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestinationUpload.TabIndex = 134
        Me.picDestinationUpload.TabStop = False
        '
        'pageOptions
        '
        Me.pageOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOptions.Controls.Add(Me.chkRemoveDir)
        Me.pageOptions.Controls.Add(Me.KryptonNavigator2)
        Me.pageOptions.Controls.Add(Me.cmbTransferMode)
        Me.pageOptions.Controls.Add(Me.lblTransferMode)
        Me.pageOptions.Controls.Add(Me.lblThrottle2)
        Me.pageOptions.Controls.Add(Me.lblThrottle)
        Me.pageOptions.Controls.Add(Me.txtThrottle)
        Me.pageOptions.Controls.Add(Me.picThrottle)
        Me.pageOptions.Controls.Add(Me.chkVerboseLogging)
        Me.pageOptions.Controls.Add(Me.KryptonLabel13)
        Me.pageOptions.Controls.Add(Me.txtRetries)
        Me.pageOptions.Controls.Add(Me.picRetries)
        Me.pageOptions.Controls.Add(Me.chkKeepDirs)
        Me.pageOptions.Controls.Add(Me.chkAutoDelete)
        Me.pageOptions.Flags = 65535
        Me.pageOptions.ImageSmall = CType(resources.GetObject("pageOptions.ImageSmall"), System.Drawing.Image)
        Me.pageOptions.LastVisibleSet = True
        Me.pageOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageOptions.Name = "pageOptions"
        Me.pageOptions.Size = New System.Drawing.Size(499, 175)
        Me.pageOptions.Text = "Options"
        Me.pageOptions.ToolTipTitle = "Page ToolTip"
        Me.pageOptions.UniqueName = "34042eeacae74c668c343b7e1663eb32"
        '
        'chkRemoveDir
        '
        Me.chkRemoveDir.Enabled = False
        Me.chkRemoveDir.Location = New System.Drawing.Point(327, 41)
        Me.chkRemoveDir.Name = "chkRemoveDir"
        Me.chkRemoveDir.Size = New System.Drawing.Size(167, 20)
        Me.chkRemoveDir.TabIndex = 28
        Me.chkRemoveDir.Values.Text = "Remove source directory"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(313, 102)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(171, 57)
        Me.KryptonNavigator2.TabIndex = 159
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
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
        Me.KryptonPage5.Text = "KryptonPage1"
        Me.KryptonPage5.TextTitle = "Page"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "3b66ea80b7804f1b87753107d026bed5"
        '
        'chkV3
        '
        Me.chkV3.Checked = True
        Me.chkV3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV3.Location = New System.Drawing.Point(12, 9)
        Me.chkV3.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV3.Name = "chkV3"
        Me.chkV3.Size = New System.Drawing.Size(30, 20)
        Me.chkV3.TabIndex = 30
        Me.chkV3.Values.Text = "3"
        '
        'chkV6
        '
        Me.chkV6.Checked = True
        Me.chkV6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV6.Location = New System.Drawing.Point(126, 9)
        Me.chkV6.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV6.Name = "chkV6"
        Me.chkV6.Size = New System.Drawing.Size(30, 20)
        Me.chkV6.TabIndex = 33
        Me.chkV6.Values.Text = "6"
        '
        'chkV5
        '
        Me.chkV5.Checked = True
        Me.chkV5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV5.Location = New System.Drawing.Point(88, 9)
        Me.chkV5.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV5.Name = "chkV5"
        Me.chkV5.Size = New System.Drawing.Size(30, 20)
        Me.chkV5.TabIndex = 32
        Me.chkV5.Values.Text = "5"
        '
        'chkV4
        '
        Me.chkV4.Checked = True
        Me.chkV4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV4.Location = New System.Drawing.Point(50, 9)
        Me.chkV4.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.chkV4.Name = "chkV4"
        Me.chkV4.Size = New System.Drawing.Size(30, 20)
        Me.chkV4.TabIndex = 31
        Me.chkV4.Values.Text = "4"
        '
        'cmbTransferMode
        '
        Me.cmbTransferMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTransferMode.DropDownWidth = 109
        Me.cmbTransferMode.Items.AddRange(New Object() {"Active", "Passive"})
        Me.cmbTransferMode.Location = New System.Drawing.Point(129, 72)
        Me.cmbTransferMode.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbTransferMode.Name = "cmbTransferMode"
        Me.cmbTransferMode.Size = New System.Drawing.Size(91, 21)
        Me.cmbTransferMode.TabIndex = 25
        '
        'lblTransferMode
        '
        Me.lblTransferMode.Location = New System.Drawing.Point(31, 73)
        Me.lblTransferMode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblTransferMode.Name = "lblTransferMode"
        Me.lblTransferMode.Size = New System.Drawing.Size(96, 20)
        Me.lblTransferMode.TabIndex = 158
        Me.lblTransferMode.Values.Text = "Transfer Mode:"
        '
        'lblThrottle2
        '
        Me.lblThrottle2.Location = New System.Drawing.Point(183, 34)
        Me.lblThrottle2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblThrottle2.Name = "lblThrottle2"
        Me.lblThrottle2.Size = New System.Drawing.Size(35, 20)
        Me.lblThrottle2.TabIndex = 157
        Me.lblThrottle2.Values.Text = "sec."
        '
        'lblThrottle
        '
        Me.lblThrottle.Location = New System.Drawing.Point(124, 12)
        Me.lblThrottle.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblThrottle.Name = "lblThrottle"
        Me.lblThrottle.Size = New System.Drawing.Size(59, 20)
        Me.lblThrottle.TabIndex = 156
        Me.lblThrottle.Values.Text = "Throttle:"
        '
        'txtThrottle
        '
        Me.txtThrottle.Location = New System.Drawing.Point(129, 34)
        Me.txtThrottle.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtThrottle.Name = "txtThrottle"
        Me.txtThrottle.Size = New System.Drawing.Size(52, 20)
        Me.txtThrottle.TabIndex = 24
        Me.txtThrottle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picThrottle
        '
        Me.picThrottle.BackColor = System.Drawing.Color.Transparent
        Me.picThrottle.Image = My.Resources.Resources.pin_blue
        Me.picThrottle.Location = New System.Drawing.Point(107, 36)
        Me.picThrottle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picThrottle.Name = "picThrottle"
        Me.picThrottle.Size = New System.Drawing.Size(16, 16)
        Me.picThrottle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picThrottle.TabIndex = 154
        Me.picThrottle.TabStop = False
        '
        'chkVerboseLogging
        '
        Me.chkVerboseLogging.Location = New System.Drawing.Point(32, 112)
        Me.chkVerboseLogging.Name = "chkVerboseLogging"
        Me.chkVerboseLogging.Size = New System.Drawing.Size(116, 20)
        Me.chkVerboseLogging.TabIndex = 26
        Me.chkVerboseLogging.Values.Text = "Verbose logging"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(27, 12)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel13.TabIndex = 152
        Me.KryptonLabel13.Values.Text = "Retries:"
        '
        'txtRetries
        '
        Me.txtRetries.Location = New System.Drawing.Point(32, 34)
        Me.txtRetries.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtRetries.Name = "txtRetries"
        Me.txtRetries.Size = New System.Drawing.Size(52, 20)
        Me.txtRetries.TabIndex = 23
        '
        'picRetries
        '
        Me.picRetries.BackColor = System.Drawing.Color.Transparent
        Me.picRetries.Image = My.Resources.Resources.pin_blue
        Me.picRetries.Location = New System.Drawing.Point(10, 36)
        Me.picRetries.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRetries.Name = "picRetries"
        Me.picRetries.Size = New System.Drawing.Size(16, 16)
        Me.picRetries.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRetries.TabIndex = 150
        Me.picRetries.TabStop = False
        '
        'chkKeepDirs
        '
        Me.chkKeepDirs.Checked = True
        Me.chkKeepDirs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKeepDirs.Enabled = False
        Me.chkKeepDirs.Location = New System.Drawing.Point(327, 67)
        Me.chkKeepDirs.Name = "chkKeepDirs"
        Me.chkKeepDirs.Size = New System.Drawing.Size(157, 20)
        Me.chkKeepDirs.TabIndex = 29
        Me.chkKeepDirs.Values.Text = "Retain directory structure"
        '
        'chkAutoDelete
        '
        Me.chkAutoDelete.Location = New System.Drawing.Point(327, 15)
        Me.chkAutoDelete.Name = "chkAutoDelete"
        Me.chkAutoDelete.Size = New System.Drawing.Size(112, 20)
        Me.chkAutoDelete.TabIndex = 27
        Me.chkAutoDelete.Values.Text = "Remove deleted"
        '
        'pageSecurity
        '
        Me.pageSecurity.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSecurity.Controls.Add(Me.cmdGenerateKeypair)
        Me.pageSecurity.Controls.Add(Me.cmbAuthenticationType)
        Me.pageSecurity.Controls.Add(Me.KryptonLabel4)
        Me.pageSecurity.Controls.Add(Me.cmdBrowsePrivateKeyFile)
        Me.pageSecurity.Controls.Add(Me.txtPrivateKeyFile)
        Me.pageSecurity.Controls.Add(Me.lblP1)
        Me.pageSecurity.Controls.Add(Me.lblP2)
        Me.pageSecurity.Controls.Add(Me.picPassphrase)
        Me.pageSecurity.Controls.Add(Me.picPrivateKeyFile)
        Me.pageSecurity.Controls.Add(Me.txtPassphrase)
        Me.pageSecurity.Flags = 65535
        Me.pageSecurity.ImageSmall = CType(resources.GetObject("pageSecurity.ImageSmall"), System.Drawing.Image)
        Me.pageSecurity.LastVisibleSet = True
        Me.pageSecurity.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSecurity.Name = "pageSecurity"
        Me.pageSecurity.Size = New System.Drawing.Size(499, 175)
        Me.pageSecurity.Text = "Security"
        Me.pageSecurity.ToolTipTitle = "Page ToolTip"
        Me.pageSecurity.UniqueName = "6add92ff44a94e21bc52cf4cf81eaa62"
        '
        'cmdGenerateKeypair
        '
        Me.cmdGenerateKeypair.Location = New System.Drawing.Point(20, 78)
        Me.cmdGenerateKeypair.Name = "cmdGenerateKeypair"
        Me.cmdGenerateKeypair.Size = New System.Drawing.Size(104, 28)
        Me.cmdGenerateKeypair.TabIndex = 152
        Me.cmdGenerateKeypair.Values.Image = CType(resources.GetObject("cmdGenerateKeypair.Values.Image"), System.Drawing.Image)
        Me.cmdGenerateKeypair.Values.Text = "Generate key"
        Me.cmdGenerateKeypair.Visible = False
        '
        'cmbAuthenticationType
        '
        Me.cmbAuthenticationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuthenticationType.DropDownWidth = 121
        Me.cmbAuthenticationType.Items.AddRange(New Object() {"Password", "SSH Key"})
        Me.cmbAuthenticationType.Location = New System.Drawing.Point(20, 38)
        Me.cmbAuthenticationType.Name = "cmbAuthenticationType"
        Me.cmbAuthenticationType.Size = New System.Drawing.Size(131, 21)
        Me.cmbAuthenticationType.TabIndex = 33
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(17, 17)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLabel4.TabIndex = 151
        Me.KryptonLabel4.Values.Text = "Authentication type:"
        '
        'cmdBrowsePrivateKeyFile
        '
        Me.cmdBrowsePrivateKeyFile.AutoSize = True
        Me.cmdBrowsePrivateKeyFile.Location = New System.Drawing.Point(443, 35)
        Me.cmdBrowsePrivateKeyFile.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowsePrivateKeyFile.Name = "cmdBrowsePrivateKeyFile"
        Me.cmdBrowsePrivateKeyFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowsePrivateKeyFile.TabIndex = 35
        Me.cmdBrowsePrivateKeyFile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowsePrivateKeyFile.Values.Text = ""
        '
        'txtPrivateKeyFile
        '
        Me.txtPrivateKeyFile.Location = New System.Drawing.Point(181, 39)
        Me.txtPrivateKeyFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPrivateKeyFile.Name = "txtPrivateKeyFile"
        Me.txtPrivateKeyFile.Size = New System.Drawing.Size(256, 20)
        Me.txtPrivateKeyFile.TabIndex = 34
        '
        'lblP1
        '
        Me.lblP1.Location = New System.Drawing.Point(177, 17)
        Me.lblP1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(259, 20)
        Me.lblP1.TabIndex = 146
        Me.lblP1.Values.Text = "Private key &file:"
        '
        'lblP2
        '
        Me.lblP2.Location = New System.Drawing.Point(177, 64)
        Me.lblP2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(77, 20)
        Me.lblP2.TabIndex = 150
        Me.lblP2.Values.Text = "Passphrase:"
        '
        'picPassphrase
        '
        Me.picPassphrase.BackColor = System.Drawing.Color.Transparent
        Me.picPassphrase.Image = My.Resources.Resources.pin_blue
        Me.picPassphrase.Location = New System.Drawing.Point(159, 88)
        Me.picPassphrase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassphrase.Name = "picPassphrase"
        Me.picPassphrase.Size = New System.Drawing.Size(16, 16)
        Me.picPassphrase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassphrase.TabIndex = 148
        Me.picPassphrase.TabStop = False
        '
        'picPrivateKeyFile
        '
        Me.picPrivateKeyFile.BackColor = System.Drawing.Color.Transparent
        Me.picPrivateKeyFile.Image = My.Resources.Resources.pin_blue
        Me.picPrivateKeyFile.Location = New System.Drawing.Point(159, 41)
        Me.picPrivateKeyFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPrivateKeyFile.Name = "picPrivateKeyFile"
        Me.picPrivateKeyFile.Size = New System.Drawing.Size(16, 16)
        Me.picPrivateKeyFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPrivateKeyFile.TabIndex = 144
        Me.picPrivateKeyFile.TabStop = False
        '
        'txtPassphrase
        '
        Me.txtPassphrase.Location = New System.Drawing.Point(181, 86)
        Me.txtPassphrase.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtPassphrase.Name = "txtPassphrase"
        Me.txtPassphrase.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassphrase.Size = New System.Drawing.Size(256, 20)
        Me.txtPassphrase.TabIndex = 36
        Me.txtPassphrase.UseSystemPasswordChar = True
        '
        'picSecureUpload
        '
        Me.picSecureUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picSecureUpload.BackColor = System.Drawing.Color.Transparent
        Me.picSecureUpload.Image = My.Resources.Resources.il_SecureFTPupload
        Me.picSecureUpload.Location = New System.Drawing.Point(10, 225)
        Me.picSecureUpload.Name = "picSecureUpload"
        Me.picSecureUpload.Size = New System.Drawing.Size(32, 32)
        Me.picSecureUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSecureUpload.TabIndex = 126
        Me.picSecureUpload.TabStop = False
        Me.picSecureUpload.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = My.Resources.Resources.is_SecureFTPupload
        Me.PictureBox4.Location = New System.Drawing.Point(114, 225)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 125
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = My.Resources.Resources.is_FTPupload
        Me.PictureBox3.Location = New System.Drawing.Point(92, 225)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 124
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'picUpload
        '
        Me.picUpload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picUpload.BackColor = System.Drawing.Color.Transparent
        Me.picUpload.Image = My.Resources.Resources.il_FTPupload
        Me.picUpload.Location = New System.Drawing.Point(10, 225)
        Me.picUpload.Name = "picUpload"
        Me.picUpload.Size = New System.Drawing.Size(32, 32)
        Me.picUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUpload.TabIndex = 123
        Me.picUpload.TabStop = False
        Me.picUpload.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.is_SecureFTPdownload
        Me.PictureBox2.Location = New System.Drawing.Point(70, 225)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 122
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picSecure
        '
        Me.picSecure.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picSecure.BackColor = System.Drawing.Color.Transparent
        Me.picSecure.Image = My.Resources.Resources.il_SecureFTPdownload
        Me.picSecure.Location = New System.Drawing.Point(10, 225)
        Me.picSecure.Name = "picSecure"
        Me.picSecure.Size = New System.Drawing.Size(32, 32)
        Me.picSecure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSecure.TabIndex = 121
        Me.picSecure.TabStop = False
        Me.picSecure.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_FTPdownload
        Me.PictureBox1.Location = New System.Drawing.Point(48, 225)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 120
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(402, 232)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 38
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 232)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(348, 25)
        Me.cmdOk.TabIndex = 37
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_FTPdownload
        Me.picIcon.Location = New System.Drawing.Point(10, 225)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 117
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandsFTP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 271)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandsFTP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Commands FTP"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconRename, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.pageSourceUpload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSourceUpload.ResumeLayout(False)
        Me.pageSourceUpload.PerformLayout()
        CType(Me.picUploadMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSourceUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRename, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRename.ResumeLayout(False)
        Me.pageRename.PerformLayout()
        CType(Me.picRenameDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRenameSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDestination, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDestination.ResumeLayout(False)
        Me.pageDestination.PerformLayout()
        CType(Me.navOverwrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navOverwrite.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDestinationFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDestinationUpload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDestinationUpload.ResumeLayout(False)
        Me.pageDestinationUpload.PerformLayout()
        CType(Me.picTempfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.picDestinationFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDestinationUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOptions.ResumeLayout(False)
        Me.pageOptions.PerformLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.cmbTransferMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picThrottle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRetries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSecurity.ResumeLayout(False)
        Me.pageSecurity.PerformLayout()
        CType(Me.cmbAuthenticationType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassphrase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrivateKeyFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSecureUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
