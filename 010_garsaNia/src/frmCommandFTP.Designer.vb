<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandFTP))
    Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
    Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
    Me.picIconCommand = New System.Windows.Forms.PictureBox
    Me.PictureBox6 = New System.Windows.Forms.PictureBox
    Me.PictureBox5 = New System.Windows.Forms.PictureBox
    Me.picIconRename = New System.Windows.Forms.PictureBox
    Me.picSecureUpload = New System.Windows.Forms.PictureBox
    Me.PictureBox4 = New System.Windows.Forms.PictureBox
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
    Me.picUpload = New System.Windows.Forms.PictureBox
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.picSecure = New System.Windows.Forms.PictureBox
    Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
    Me.pageFTPserver = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picPort = New System.Windows.Forms.PictureBox
    Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picPassword = New System.Windows.Forms.PictureBox
    Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picUsername = New System.Windows.Forms.PictureBox
    Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtHostname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picHostname = New System.Windows.Forms.PictureBox
    Me.pageSource = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.chkProcesAllFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtSearchPattern = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picSearchPattern = New System.Windows.Forms.PictureBox
    Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtRootPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picRootPath = New System.Windows.Forms.PictureBox
    Me.pageSourceUpload = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.chkIncludeSubdirUpload = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.lblMask = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtUploadMask = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picUploadMask = New System.Windows.Forms.PictureBox
    Me.chkUploadMulti = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.cmdBrowseSourceUpload = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.lblUpload = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtSourceUpload = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picSourceUpload = New System.Windows.Forms.PictureBox
    Me.pageRename = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtRenameDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picRenameDestination = New System.Windows.Forms.PictureBox
    Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtRenameSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picRenameSource = New System.Windows.Forms.PictureBox
    Me.pageCommand = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.gridCommands = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Me.colCommand = New System.Windows.Forms.DataGridViewComboBoxColumn
    Me.colModifier = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.colVariable = New System.Windows.Forms.DataGridViewComboBoxColumn
    Me.pageDestination = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.navOverwrite = New ComponentFactory.Krypton.Navigator.KryptonNavigator
    Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.optOverwriteOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.optOverwriteSkip = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtDestinationFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picDestinationFolder = New System.Windows.Forms.PictureBox
    Me.pageDestinationUpload = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.chkSkipExisting = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.panelUpload = New ComponentFactory.Krypton.Toolkit.KryptonPanel
    Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.chkGenerateTemp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.picDestinationFilename = New System.Windows.Forms.PictureBox
    Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtDestinationFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.txtTempfilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.chkRename = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.picTempfilename = New System.Windows.Forms.PictureBox
    Me.chkCreateDirUpload = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtDestinationUpload = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picDestinationUpload = New System.Windows.Forms.PictureBox
    Me.pageOptions = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.chkRemoveDir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkSecureMode = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkUseControlAddress = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.lblStableTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtStableTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picStableTime = New System.Windows.Forms.PictureBox
    Me.chkCheckStableTime = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.cmdBrowseLogfile = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.txtLogfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picLogfile = New System.Windows.Forms.PictureBox
    Me.chkCreateLogfile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.lblThrottle2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.lblThrottle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtThrottle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picThrottle = New System.Windows.Forms.PictureBox
    Me.chkKeepDirs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.chkAutoDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtRetries = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picRetries = New System.Windows.Forms.PictureBox
    Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picTimeout = New System.Windows.Forms.PictureBox
    Me.lblBlockSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtBlocksize = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picBlocksize = New System.Windows.Forms.PictureBox
    Me.chkPassive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.cmbTransferMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Me.lblTransferMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.pageSecurity = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.panelSecurity = New ComponentFactory.Krypton.Toolkit.KryptonPanel
    Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.cmdSelectCertificate = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.chkIgnoreCA = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.txtCertificate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.chkIgnoreName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.chkIgnoreDate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.cmbSecurity = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.pageProxy = New ComponentFactory.Krypton.Navigator.KryptonPage
    Me.lblProxyPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtProxyPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picProxyPassword = New System.Windows.Forms.PictureBox
    Me.lblProxyUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtProxyUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picProxyUsername = New System.Windows.Forms.PictureBox
    Me.lblProxyPort = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtProxyPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picProxyPort = New System.Windows.Forms.PictureBox
    Me.lblProxyHost = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtProxyHost = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picProxyHost = New System.Windows.Forms.PictureBox
    Me.cmbProxyType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.picIcon = New System.Windows.Forms.PictureBox
    Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.KryptonPanel.SuspendLayout()
    CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.KryptonGroup1.Panel.SuspendLayout()
    Me.KryptonGroup1.SuspendLayout()
    CType(Me.picIconCommand, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picIconRename, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picSecureUpload, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picUpload, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picSecure, System.ComponentModel.ISupportInitialize).BeginInit()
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
    CType(Me.pageCommand, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pageCommand.SuspendLayout()
    CType(Me.gridCommands, System.ComponentModel.ISupportInitialize).BeginInit()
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
    CType(Me.panelUpload, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.panelUpload.SuspendLayout()
    CType(Me.picDestinationFilename, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picTempfilename, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picDestinationUpload, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pageOptions.SuspendLayout()
    CType(Me.picStableTime, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picLogfile, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picThrottle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picRetries, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picBlocksize, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbTransferMode, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pageSecurity.SuspendLayout()
    CType(Me.panelSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.panelSecurity.SuspendLayout()
    CType(Me.cmbSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pageProxy.SuspendLayout()
    CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.KryptonPanel.Size = New System.Drawing.Size(527, 313)
    Me.KryptonPanel.TabIndex = 0
    '
    'KryptonGroup1
    '
    Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormInactive
    Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
    Me.KryptonGroup1.Name = "KryptonGroup1"
    '
    'KryptonGroup1.Panel
    '
    Me.KryptonGroup1.Panel.Controls.Add(Me.picIconCommand)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox6)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox5)
    Me.KryptonGroup1.Panel.Controls.Add(Me.picIconRename)
    Me.KryptonGroup1.Panel.Controls.Add(Me.picSecureUpload)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox4)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox3)
    Me.KryptonGroup1.Panel.Controls.Add(Me.picUpload)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox2)
    Me.KryptonGroup1.Panel.Controls.Add(Me.picSecure)
    Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
    Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
    Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
    Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
    Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
    Me.KryptonGroup1.Size = New System.Drawing.Size(527, 313)
    Me.KryptonGroup1.TabIndex = 0
    '
    'picIconCommand
    '
    Me.picIconCommand.BackColor = System.Drawing.Color.Transparent
    Me.picIconCommand.Image = My.Resources.Resources.il_FTPcommand
    Me.picIconCommand.Location = New System.Drawing.Point(10, 267)
    Me.picIconCommand.Name = "picIconCommand"
    Me.picIconCommand.Size = New System.Drawing.Size(32, 32)
    Me.picIconCommand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picIconCommand.TabIndex = 120
    Me.picIconCommand.TabStop = False
    Me.picIconCommand.Visible = False
    '
    'PictureBox6
    '
    Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox6.Image = My.Resources.Resources.is_FTPcommand
    Me.PictureBox6.Location = New System.Drawing.Point(158, 267)
    Me.PictureBox6.Name = "PictureBox6"
    Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox6.TabIndex = 119
    Me.PictureBox6.TabStop = False
    Me.PictureBox6.Visible = False
    '
    'PictureBox5
    '
    Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox5.Image = My.Resources.Resources.is_ftprename
    Me.PictureBox5.Location = New System.Drawing.Point(136, 267)
    Me.PictureBox5.Name = "PictureBox5"
    Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox5.TabIndex = 118
    Me.PictureBox5.TabStop = False
    Me.PictureBox5.Visible = False
    '
    'picIconRename
    '
    Me.picIconRename.BackColor = System.Drawing.Color.Transparent
    Me.picIconRename.Image = My.Resources.Resources.il_ftprename
    Me.picIconRename.Location = New System.Drawing.Point(10, 267)
    Me.picIconRename.Name = "picIconRename"
    Me.picIconRename.Size = New System.Drawing.Size(32, 32)
    Me.picIconRename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picIconRename.TabIndex = 117
    Me.picIconRename.TabStop = False
    Me.picIconRename.Visible = False
    '
    'picSecureUpload
    '
    Me.picSecureUpload.BackColor = System.Drawing.Color.Transparent
    Me.picSecureUpload.Image = My.Resources.Resources.il_SecureFTPupload
    Me.picSecureUpload.Location = New System.Drawing.Point(10, 267)
    Me.picSecureUpload.Name = "picSecureUpload"
    Me.picSecureUpload.Size = New System.Drawing.Size(32, 32)
    Me.picSecureUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picSecureUpload.TabIndex = 116
    Me.picSecureUpload.TabStop = False
    Me.picSecureUpload.Visible = False
    '
    'PictureBox4
    '
    Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox4.Image = My.Resources.Resources.is_SecureFTPupload
    Me.PictureBox4.Location = New System.Drawing.Point(114, 267)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox4.TabIndex = 115
    Me.PictureBox4.TabStop = False
    Me.PictureBox4.Visible = False
    '
    'PictureBox3
    '
    Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox3.Image = My.Resources.Resources.is_FTPupload
    Me.PictureBox3.Location = New System.Drawing.Point(92, 267)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox3.TabIndex = 114
    Me.PictureBox3.TabStop = False
    Me.PictureBox3.Visible = False
    '
    'picUpload
    '
    Me.picUpload.BackColor = System.Drawing.Color.Transparent
    Me.picUpload.Image = My.Resources.Resources.il_FTPupload
    Me.picUpload.Location = New System.Drawing.Point(10, 267)
    Me.picUpload.Name = "picUpload"
    Me.picUpload.Size = New System.Drawing.Size(32, 32)
    Me.picUpload.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picUpload.TabIndex = 113
    Me.picUpload.TabStop = False
    Me.picUpload.Visible = False
    '
    'PictureBox2
    '
    Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox2.Image = My.Resources.Resources.is_SecureFTPdownload
    Me.PictureBox2.Location = New System.Drawing.Point(70, 267)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox2.TabIndex = 112
    Me.PictureBox2.TabStop = False
    Me.PictureBox2.Visible = False
    '
    'picSecure
    '
    Me.picSecure.BackColor = System.Drawing.Color.Transparent
    Me.picSecure.Image = My.Resources.Resources.il_SecureFTPdownload
    Me.picSecure.Location = New System.Drawing.Point(10, 267)
    Me.picSecure.Name = "picSecure"
    Me.picSecure.Size = New System.Drawing.Size(32, 32)
    Me.picSecure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picSecure.TabIndex = 111
    Me.picSecure.TabStop = False
    Me.picSecure.Visible = False
    '
    'navMain
    '
    Me.navMain.AllowPageReorder = False
    Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
    Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
    Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
    Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormInactive
    Me.navMain.Location = New System.Drawing.Point(10, 10)
    Me.navMain.Name = "navMain"
    Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
    Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFTPserver, Me.pageSource, Me.pageSourceUpload, Me.pageRename, Me.pageCommand, Me.pageDestination, Me.pageDestinationUpload, Me.pageOptions, Me.pageSecurity, Me.pageProxy})
    Me.navMain.SelectedIndex = 0
    Me.navMain.Size = New System.Drawing.Size(503, 246)
    Me.navMain.TabIndex = 110
    Me.navMain.Text = "KryptonNavigator1"
    '
    'pageFTPserver
    '
    Me.pageFTPserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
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
    Me.pageFTPserver.Size = New System.Drawing.Size(499, 215)
    Me.pageFTPserver.Text = "FTP Server"
    Me.pageFTPserver.TextTitle = "FTP Server"
    Me.pageFTPserver.ToolTipTitle = "Page ToolTip"
    Me.pageFTPserver.UniqueName = "5b1d3d93a52c4b9e814e06467bfe8120"
    '
    'KryptonLabel4
    '
    Me.KryptonLabel4.Location = New System.Drawing.Point(427, 10)
    Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel4.Name = "KryptonLabel4"
    Me.KryptonLabel4.Size = New System.Drawing.Size(39, 20)
    Me.KryptonLabel4.TabIndex = 140
    Me.KryptonLabel4.Values.Text = ""
    '
    'txtPort
    '
    Me.txtPort.Location = New System.Drawing.Point(432, 32)
    Me.txtPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtPort.Name = "txtPort"
    Me.txtPort.Size = New System.Drawing.Size(52, 20)
    Me.txtPort.TabIndex = 139
    Me.txtPort.Text = "21"
    '
    'picPort
    '
    Me.picPort.BackColor = System.Drawing.Color.Transparent
    Me.picPort.Image = My.Resources.Resources.pin_blue
    Me.picPort.Location = New System.Drawing.Point(410, 34)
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
    Me.KryptonLabel3.Values.Text = "Password"
    '
    'txtPassword
    '
    Me.txtPassword.Location = New System.Drawing.Point(27, 135)
    Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtPassword.Name = "txtPassword"
    Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
    Me.txtPassword.Size = New System.Drawing.Size(457, 20)
    Me.txtPassword.TabIndex = 121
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
    Me.KryptonLabel2.Values.Text = "User Name"
    '
    'txtUsername
    '
    Me.txtUsername.Location = New System.Drawing.Point(27, 83)
    Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
    Me.txtUsername.Name = "txtUsername"
    Me.txtUsername.Size = New System.Drawing.Size(457, 20)
    Me.txtUsername.TabIndex = 118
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
    Me.KryptonLabel1.Values.Text = ""
    '
    'txtHostname
    '
    Me.txtHostname.Location = New System.Drawing.Point(27, 32)
    Me.txtHostname.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtHostname.Name = "txtHostname"
    Me.txtHostname.Size = New System.Drawing.Size(368, 20)
    Me.txtHostname.TabIndex = 115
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
    Me.picHostname.TabIndex = 114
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
    Me.pageSource.Size = New System.Drawing.Size(499, 215)
    Me.pageSource.Text = ""
    Me.pageSource.ToolTipTitle = "Page ToolTip"
    Me.pageSource.UniqueName = ""
    '
    'chkProcesAllFiles
    '
    Me.chkProcesAllFiles.Location = New System.Drawing.Point(27, 144)
    Me.chkProcesAllFiles.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkProcesAllFiles.Name = "chkProcesAllFiles"
    Me.chkProcesAllFiles.Size = New System.Drawing.Size(104, 20)
    Me.chkProcesAllFiles.TabIndex = 130
    Me.chkProcesAllFiles.Values.Text = "Process All Files"
    '
    'chkIncludeSubdir
    '
    Me.chkIncludeSubdir.Location = New System.Drawing.Point(27, 60)
    Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
    Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
    Me.chkIncludeSubdir.TabIndex = 129
    Me.chkIncludeSubdir.Values.Text = "Include Subdirs"
    '
    'KryptonLabel12
    '
    Me.KryptonLabel12.Location = New System.Drawing.Point(23, 95)
    Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.KryptonLabel12.Name = "KryptonLabel12"
    Me.KryptonLabel12.Size = New System.Drawing.Size(208, 20)
    Me.KryptonLabel12.TabIndex = 128
    Me.KryptonLabel12.Values.Text = ""
    '
    'txtSearchPattern
    '
    Me.txtSearchPattern.Location = New System.Drawing.Point(27, 117)
    Me.txtSearchPattern.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtSearchPattern.Name = "txtSearchPattern"
    Me.txtSearchPattern.Size = New System.Drawing.Size(457, 22)
    Me.txtSearchPattern.StateCommon.Content.Font = New System.Drawing.Font("", 9.75!)
    Me.txtSearchPattern.TabIndex = 127
    Me.txtSearchPattern.Text = ""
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
    Me.KryptonLabel11.Values.Text = ""
    '
    'txtRootPath
    '
    Me.txtRootPath.Location = New System.Drawing.Point(27, 32)
    Me.txtRootPath.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
    Me.txtRootPath.Name = "txtRootPath"
    Me.txtRootPath.Size = New System.Drawing.Size(457, 20)
    Me.txtRootPath.TabIndex = 124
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
    Me.picRootPath.TabIndex = 123
    Me.picRootPath.TabStop = False
    '
    'pageSourceUpload
    '
    Me.pageSourceUpload.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
    Me.pageSourceUpload.Controls.Add(Me.chkIncludeSubdirUpload)
    Me.pageSourceUpload.Controls.Add(Me.lblMask)
    Me.pageSourceUpload.Controls.Add(Me.txtUploadMask)
    Me.pageSourceUpload.Controls.Add(Me.picUploadMask)
    Me.pageSourceUpload.Controls.Add(Me.chkUploadMulti)
    Me.pageSourceUpload.Controls.Add(Me.cmdBrowseSourceUpload)
    Me.pageSourceUpload.Controls.Add(Me.lblUpload)
    Me.pageSourceUpload.Controls.Add(Me.txtSourceUpload)
    Me.pageSourceUpload.Controls.Add(Me.picSourceUpload)
    Me.pageSourceUpload.Flags = 65535
    Me.pageSourceUpload.ImageSmall = CType(resources.GetObject("pageSourceUpload.ImageSmall"), System.Drawing.Image)
    Me.pageSourceUpload.LastVisibleSet = True
    Me.pageSourceUpload.MinimumSize = New System.Drawing.Size(50, 50)
    Me.pageSourceUpload.Name = "pageSourceUpload"
    Me.pageSourceUpload.Size = New System.Drawing.Size(499, 215)
    Me.pageSourceUpload.Text = "Source"
    Me.pageSourceUpload.ToolTipTitle = "Page ToolTip"
    Me.pageSourceUpload.UniqueName = "d40ae09b76574c5cb415e52a4bf4b089"
    '
    'chkIncludeSubdirUpload
    '
    Me.chkIncludeSubdirUpload.Enabled = False
    Me.chkIncludeSubdirUpload.Location = New System.Drawing.Point(27, 84)
    Me.chkIncludeSubdirUpload.Name = "chkIncludeSubdirUpload"
    Me.chkIncludeSubdirUpload.Size = New System.Drawing.Size(145, 20)
    Me.chkIncludeSubdirUpload.TabIndex = 136
    Me.chkIncludeSubdirUpload.Values.Text = ""
    '
    'lblMask
    '
    Me.lblMask.Enabled = False
    Me.lblMask.Location = New System.Drawing.Point(233, 59)
    Me.lblMask.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.lblMask.Name = "lblMask"
    Me.lblMask.Size = New System.Drawing.Size(63, 20)
    Me.lblMask.TabIndex = 135
    Me.lblMask.Values.Text = ""
    '
    'txtUploadMask
    '
    Me.txtUploadMask.Enabled = False
    Me.txtUploadMask.Location = New System.Drawing.Point(321, 59)
    Me.txtUploadMask.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtUploadMask.Name = "txtUploadMask"
    Me.txtUploadMask.Size = New System.Drawing.Size(132, 20)
    Me.txtUploadMask.TabIndex = 133
    Me.txtUploadMask.Text = ""
    '
    'picUploadMask
    '
    Me.picUploadMask.BackColor = System.Drawing.Color.Transparent
    Me.picUploadMask.Enabled = False
    Me.picUploadMask.Image = My.Resources.Resources.pin_blue
    Me.picUploadMask.Location = New System.Drawing.Point(299, 61)
    Me.picUploadMask.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picUploadMask.Name = "picUploadMask"
    Me.picUploadMask.Size = New System.Drawing.Size(16, 16)
    Me.picUploadMask.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picUploadMask.TabIndex = 134
    Me.picUploadMask.TabStop = False
    '
    'chkUploadMulti
    '
    Me.chkUploadMulti.Location = New System.Drawing.Point(27, 58)
    Me.chkUploadMulti.Name = "chkUploadMulti"
    Me.chkUploadMulti.Size = New System.Drawing.Size(139, 20)
    Me.chkUploadMulti.TabIndex = 132
    Me.chkUploadMulti.Values.Text = "Multiple Destination"
    '
    'cmdBrowseSourceUpload
    '
    Me.cmdBrowseSourceUpload.AutoSize = True
    Me.cmdBrowseSourceUpload.Location = New System.Drawing.Point(459, 28)
    Me.cmdBrowseSourceUpload.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
    Me.cmdBrowseSourceUpload.Name = "cmdBrowseSourceUpload"
    Me.cmdBrowseSourceUpload.Size = New System.Drawing.Size(25, 24)
    Me.cmdBrowseSourceUpload.TabIndex = 122
    Me.cmdBrowseSourceUpload.Values.Image = My.Resources.Resources.hotfolder_16xp
    Me.cmdBrowseSourceUpload.Values.Text = ""
    '
    'lblUpload
    '
    Me.lblUpload.Location = New System.Drawing.Point(22, 10)
    Me.lblUpload.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.lblUpload.Name = "lblUpload"
    Me.lblUpload.Size = New System.Drawing.Size(91, 20)
    Me.lblUpload.TabIndex = 121
    Me.lblUpload.Values.Text = ""
    '
    'txtSourceUpload
    '
    Me.txtSourceUpload.Location = New System.Drawing.Point(27, 32)
    Me.txtSourceUpload.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtSourceUpload.Name = "txtSourceUpload"
    Me.txtSourceUpload.Size = New System.Drawing.Size(426, 20)
    Me.txtSourceUpload.TabIndex = 120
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
    Me.picSourceUpload.TabIndex = 119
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
    Me.pageRename.Size = New System.Drawing.Size(499, 215)
    Me.pageRename.Text = "Rename"
    Me.pageRename.ToolTipTitle = "Page ToolTip"
    Me.pageRename.UniqueName = "a42fb9618cb94427adbf73f2ccf54dea"
    '
    'KryptonLabel22
    '
    Me.KryptonLabel22.Location = New System.Drawing.Point(23, 62)
    Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.KryptonLabel22.Name = "KryptonLabel22"
    Me.KryptonLabel22.Size = New System.Drawing.Size(83, 20)
    Me.KryptonLabel22.TabIndex = 135
    Me.KryptonLabel22.Values.Text = "Destination file"
    '
    'txtRenameDestination
    '
    Me.txtRenameDestination.Location = New System.Drawing.Point(27, 84)
    Me.txtRenameDestination.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtRenameDestination.Name = "txtRenameDestination"
    Me.txtRenameDestination.Size = New System.Drawing.Size(457, 20)
    Me.txtRenameDestination.TabIndex = 134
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
    Me.picRenameDestination.TabIndex = 133
    Me.picRenameDestination.TabStop = False
    '
    'KryptonLabel23
    '
    Me.KryptonLabel23.Location = New System.Drawing.Point(22, 10)
    Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel23.Name = "KryptonLabel23"
    Me.KryptonLabel23.Size = New System.Drawing.Size(97, 20)
    Me.KryptonLabel23.TabIndex = 132
    Me.KryptonLabel23.Values.Text = "Rename source"
    '
    'txtRenameSource
    '
    Me.txtRenameSource.Location = New System.Drawing.Point(27, 32)
    Me.txtRenameSource.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
    Me.txtRenameSource.Name = "txtRenameSource"
    Me.txtRenameSource.Size = New System.Drawing.Size(457, 20)
    Me.txtRenameSource.TabIndex = 131
    '
    'picRenameSource
    '
    Me.picRenameSource.BackColor = System.Drawing.Color.Transparent
    Me.picRenameSource.Image = My.Resources.Resources.blueviolet_small
    Me.picRenameSource.Location = New System.Drawing.Point(5, 34)
    Me.picRenameSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picRenameSource.Name = "picRenameSource"
    Me.picRenameSource.Size = New System.Drawing.Size(16, 16)
    Me.picRenameSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picRenameSource.TabIndex = 130
    Me.picRenameSource.TabStop = False
    '
    'pageCommand
    '
    Me.pageCommand.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
    Me.pageCommand.Controls.Add(Me.gridCommands)
    Me.pageCommand.Flags = 65534
    Me.pageCommand.ImageSmall = My.Resources.Resources.media_play_green
    Me.pageCommand.LastVisibleSet = True
    Me.pageCommand.MinimumSize = New System.Drawing.Size(50, 50)
    Me.pageCommand.Name = "pageCommand"
    Me.pageCommand.Size = New System.Drawing.Size(499, 215)
    Me.pageCommand.Text = "Command"
    Me.pageCommand.ToolTipTitle = "Page ToolTip"
    Me.pageCommand.UniqueName = "4a93b9f59df0494f85d22fe0ed97a877"
    Me.pageCommand.Visible = False
    '
    'gridCommands
    '
    Me.gridCommands.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCommand, Me.colModifier, Me.colVariable})
    Me.gridCommands.Dock = System.Windows.Forms.DockStyle.Fill
    Me.gridCommands.Location = New System.Drawing.Point(0, 0)
    Me.gridCommands.Name = "gridCommands"
    Me.gridCommands.Size = New System.Drawing.Size(499, 215)
    Me.gridCommands.TabIndex = 4
    '
    'colCommand
    '
    Me.colCommand.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    Me.colCommand.HeaderText = "Command"
    Me.colCommand.Name = "colCommand"
    Me.colCommand.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.colCommand.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
    Me.colCommand.Width = 93
    '
    'colModifier
    '
    Me.colModifier.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.colModifier.HeaderText = "Modifier"
    Me.colModifier.Name = "colModifier"
    '
    'colVariable
    '
    Me.colVariable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
    Me.colVariable.HeaderText = "Variable (optional)"
    Me.colVariable.Name = "colVariable"
    Me.colVariable.Width = 105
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
    Me.pageDestination.Size = New System.Drawing.Size(499, 215)
    Me.pageDestination.Text = "Destination"
    Me.pageDestination.ToolTipTitle = "Page ToolTip"
    Me.pageDestination.UniqueName = "26e127fafa774b0c83357430d3dfbc15"
    '
    'navOverwrite
    '
    Me.navOverwrite.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
    Me.navOverwrite.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
    Me.navOverwrite.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
    Me.navOverwrite.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormInactive
    Me.navOverwrite.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
    Me.navOverwrite.Header.HeaderVisiblePrimary = False
    Me.navOverwrite.Location = New System.Drawing.Point(27, 65)
    Me.navOverwrite.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.navOverwrite.Name = "navOverwrite"
    Me.navOverwrite.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.Group
    Me.navOverwrite.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
    Me.navOverwrite.SelectedIndex = 0
    Me.navOverwrite.Size = New System.Drawing.Size(154, 57)
    Me.navOverwrite.TabIndex = 119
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
    Me.KryptonPage1.Text = ""
    Me.KryptonPage1.TextTitle = ""
    Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
    Me.KryptonPage1.UniqueName = ""
    '
    'optOverwriteOverwrite
    '
    Me.optOverwriteOverwrite.Location = New System.Drawing.Point(68, 7)
    Me.optOverwriteOverwrite.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
    Me.optOverwriteOverwrite.Name = "optOverwriteOverwrite"
    Me.optOverwriteOverwrite.Size = New System.Drawing.Size(75, 20)
    Me.optOverwriteOverwrite.TabIndex = 1
    Me.optOverwriteOverwrite.Values.Text = ""
    '
    'optOverwriteSkip
    '
    Me.optOverwriteSkip.Checked = True
    Me.optOverwriteSkip.Location = New System.Drawing.Point(10, 7)
    Me.optOverwriteSkip.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
    Me.optOverwriteSkip.Name = "optOverwriteSkip"
    Me.optOverwriteSkip.Size = New System.Drawing.Size(45, 20)
    Me.optOverwriteSkip.TabIndex = 0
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
    Me.KryptonPage2.Text = "Overwrite"
    Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
    Me.KryptonPage2.UniqueName = "d5228f24516e4f3495a2c308af709ff7"
    '
    'cmdBrowseDestination
    '
    Me.cmdBrowseDestination.AutoSize = True
    Me.cmdBrowseDestination.Location = New System.Drawing.Point(459, 28)
    Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
    Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
    Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
    Me.cmdBrowseDestination.TabIndex = 118
    Me.cmdBrowseDestination.Values.Image = My.Resources.Resources.open2_xp
    Me.cmdBrowseDestination.Values.Text = ""
    '
    'KryptonLabel14
    '
    Me.KryptonLabel14.Location = New System.Drawing.Point(21, 10)
    Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel14.Name = "KryptonLabel14"
    Me.KryptonLabel14.Size = New System.Drawing.Size(117, 20)
    Me.KryptonLabel14.TabIndex = 117
    Me.KryptonLabel14.Values.Text = "Destination Folder"
    '
    'txtDestinationFolder
    '
    Me.txtDestinationFolder.Location = New System.Drawing.Point(27, 32)
    Me.txtDestinationFolder.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtDestinationFolder.Name = "txtDestinationFolder"
    Me.txtDestinationFolder.Size = New System.Drawing.Size(426, 20)
    Me.txtDestinationFolder.TabIndex = 116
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
    Me.picDestinationFolder.TabIndex = 115
    Me.picDestinationFolder.TabStop = False
    '
    'pageDestinationUpload
    '
    Me.pageDestinationUpload.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
    Me.pageDestinationUpload.Controls.Add(Me.chkSkipExisting)
    Me.pageDestinationUpload.Controls.Add(Me.panelUpload)
    Me.pageDestinationUpload.Controls.Add(Me.chkCreateDirUpload)
    Me.pageDestinationUpload.Controls.Add(Me.KryptonLabel20)
    Me.pageDestinationUpload.Controls.Add(Me.txtDestinationUpload)
    Me.pageDestinationUpload.Controls.Add(Me.picDestinationUpload)
    Me.pageDestinationUpload.Flags = 65535
    Me.pageDestinationUpload.ImageSmall = CType(resources.GetObject("pageDestinationUpload.ImageSmall"), System.Drawing.Image)
    Me.pageDestinationUpload.LastVisibleSet = True
    Me.pageDestinationUpload.MinimumSize = New System.Drawing.Size(50, 50)
    Me.pageDestinationUpload.Name = "pageDestinationUpload"
    Me.pageDestinationUpload.Size = New System.Drawing.Size(499, 215)
    Me.pageDestinationUpload.Text = "Upload"
    Me.pageDestinationUpload.ToolTipTitle = "Page ToolTip"
    Me.pageDestinationUpload.UniqueName = "1641e6e2c72b46ed92f139613dbfbcdb"
    '
    'chkSkipExisting
    '
    Me.chkSkipExisting.Checked = True
    Me.chkSkipExisting.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkSkipExisting.Enabled = False
    Me.chkSkipExisting.Location = New System.Drawing.Point(199, 60)
    Me.chkSkipExisting.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkSkipExisting.Name = "chkSkipExisting"
    Me.chkSkipExisting.Size = New System.Drawing.Size(119, 20)
    Me.chkSkipExisting.TabIndex = 129
    Me.chkSkipExisting.Values.Text = "Skip existing files"
    '
    'panelUpload
    '
    Me.panelUpload.Controls.Add(Me.KryptonLabel21)
    Me.panelUpload.Controls.Add(Me.chkGenerateTemp)
    Me.panelUpload.Controls.Add(Me.picDestinationFilename)
    Me.panelUpload.Controls.Add(Me.KryptonLabel5)
    Me.panelUpload.Controls.Add(Me.txtDestinationFilename)
    Me.panelUpload.Controls.Add(Me.txtTempfilename)
    Me.panelUpload.Controls.Add(Me.chkRename)
    Me.panelUpload.Controls.Add(Me.picTempfilename)
    Me.panelUpload.Location = New System.Drawing.Point(3, 95)
    Me.panelUpload.Name = "panelUpload"
    Me.panelUpload.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
    Me.panelUpload.Size = New System.Drawing.Size(493, 78)
    Me.panelUpload.TabIndex = 138
    '
    'KryptonLabel21
    '
    Me.KryptonLabel21.Location = New System.Drawing.Point(20, 3)
    Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel21.Name = "KryptonLabel21"
    Me.KryptonLabel21.Size = New System.Drawing.Size(122, 20)
    Me.KryptonLabel21.TabIndex = 133
    Me.KryptonLabel21.Values.Text = "Destination filename"
    '
    'chkGenerateTemp
    '
    Me.chkGenerateTemp.Location = New System.Drawing.Point(269, 53)
    Me.chkGenerateTemp.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkGenerateTemp.Name = "chkGenerateTemp"
    Me.chkGenerateTemp.Size = New System.Drawing.Size(175, 20)
    Me.chkGenerateTemp.TabIndex = 133
    Me.chkGenerateTemp.Values.Text = "Generate Tempfilename"
    '
    'picDestinationFilename
    '
    Me.picDestinationFilename.BackColor = System.Drawing.Color.Transparent
    Me.picDestinationFilename.Image = My.Resources.Resources.pin_blue
    Me.picDestinationFilename.Location = New System.Drawing.Point(2, 27)
    Me.picDestinationFilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picDestinationFilename.Name = "picDestinationFilename"
    Me.picDestinationFilename.Size = New System.Drawing.Size(16, 16)
    Me.picDestinationFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picDestinationFilename.TabIndex = 131
    Me.picDestinationFilename.TabStop = False
    '
    'KryptonLabel5
    '
    Me.KryptonLabel5.Location = New System.Drawing.Point(265, 3)
    Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel5.Name = "KryptonLabel5"
    Me.KryptonLabel5.Size = New System.Drawing.Size(156, 20)
    Me.KryptonLabel5.TabIndex = 136
    Me.KryptonLabel5.Values.Text = "Temporary destination name"
    '
    'txtDestinationFilename
    '
    Me.txtDestinationFilename.Location = New System.Drawing.Point(24, 25)
    Me.txtDestinationFilename.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtDestinationFilename.Name = "txtDestinationFilename"
    Me.txtDestinationFilename.Size = New System.Drawing.Size(212, 20)
    Me.txtDestinationFilename.TabIndex = 130
    '
    'txtTempfilename
    '
    Me.txtTempfilename.Location = New System.Drawing.Point(269, 25)
    Me.txtTempfilename.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtTempfilename.Name = "txtTempfilename"
    Me.txtTempfilename.Size = New System.Drawing.Size(212, 20)
    Me.txtTempfilename.TabIndex = 132
    '
    'chkRename
    '
    Me.chkRename.Location = New System.Drawing.Point(24, 53)
    Me.chkRename.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkRename.Name = "chkRename"
    Me.chkRename.Size = New System.Drawing.Size(141, 20)
    Me.chkRename.TabIndex = 131
    Me.chkRename.Values.Text = "Rename files during FTP"
    '
    'picTempfilename
    '
    Me.picTempfilename.BackColor = System.Drawing.Color.Transparent
    Me.picTempfilename.Image = My.Resources.Resources.pin_blue
    Me.picTempfilename.Location = New System.Drawing.Point(247, 27)
    Me.picTempfilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picTempfilename.Name = "picTempfilename"
    Me.picTempfilename.Size = New System.Drawing.Size(16, 16)
    Me.picTempfilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picTempfilename.TabIndex = 134
    Me.picTempfilename.TabStop = False
    '
    'chkCreateDirUpload
    '
    Me.chkCreateDirUpload.Checked = True
    Me.chkCreateDirUpload.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkCreateDirUpload.Location = New System.Drawing.Point(27, 60)
    Me.chkCreateDirUpload.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.chkCreateDirUpload.Name = "chkCreateDirUpload"
    Me.chkCreateDirUpload.Size = New System.Drawing.Size(166, 20)
    Me.chkCreateDirUpload.TabIndex = 128
    Me.chkCreateDirUpload.Values.Text = "Create directory if not exist"
    '
    'KryptonLabel20
    '
    Me.KryptonLabel20.Location = New System.Drawing.Point(21, 10)
    Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel20.Name = "KryptonLabel20"
    Me.KryptonLabel20.Size = New System.Drawing.Size(117, 20)
    Me.KryptonLabel20.TabIndex = 128
    Me.KryptonLabel20.Values.Text = "Destination Folder"
    '
    'txtDestinationUpload
    '
    Me.txtDestinationUpload.Location = New System.Drawing.Point(27, 32)
    Me.txtDestinationUpload.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
    Me.txtDestinationUpload.Name = "txtDestinationUpload"
    Me.txtDestinationUpload.Size = New System.Drawing.Size(457, 20)
    Me.txtDestinationUpload.TabIndex = 127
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
    Me.picDestinationUpload.TabIndex = 126
    Me.picDestinationUpload.TabStop = False
    '
    'pageOptions
    '
    Me.pageOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
    Me.pageOptions.Controls.Add(Me.chkRemoveDir)
    Me.pageOptions.Controls.Add(Me.chkSecureMode)
    Me.pageOptions.Controls.Add(Me.chkUseControlAddress)
    Me.pageOptions.Controls.Add(Me.lblStableTime)
    Me.pageOptions.Controls.Add(Me.txtStableTime)
    Me.pageOptions.Controls.Add(Me.picStableTime)
    Me.pageOptions.Controls.Add(Me.chkCheckStableTime)
    Me.pageOptions.Controls.Add(Me.cmdBrowseLogfile)
    Me.pageOptions.Controls.Add(Me.txtLogfile)
    Me.pageOptions.Controls.Add(Me.picLogfile)
    Me.pageOptions.Controls.Add(Me.chkCreateLogfile)
    Me.pageOptions.Controls.Add(Me.lblThrottle2)
    Me.pageOptions.Controls.Add(Me.lblThrottle)
    Me.pageOptions.Controls.Add(Me.txtThrottle)
    Me.pageOptions.Controls.Add(Me.picThrottle)
    Me.pageOptions.Controls.Add(Me.chkKeepDirs)
    Me.pageOptions.Controls.Add(Me.chkAutoDelete)
    Me.pageOptions.Controls.Add(Me.KryptonLabel13)
    Me.pageOptions.Controls.Add(Me.txtRetries)
    Me.pageOptions.Controls.Add(Me.picRetries)
    Me.pageOptions.Controls.Add(Me.KryptonLabel8)
    Me.pageOptions.Controls.Add(Me.KryptonLabel7)
    Me.pageOptions.Controls.Add(Me.txtTimeout)
    Me.pageOptions.Controls.Add(Me.picTimeout)
    Me.pageOptions.Controls.Add(Me.lblBlockSize)
    Me.pageOptions.Controls.Add(Me.txtBlocksize)
    Me.pageOptions.Controls.Add(Me.picBlocksize)
    Me.pageOptions.Controls.Add(Me.chkPassive)
    Me.pageOptions.Controls.Add(Me.cmbTransferMode)
    Me.pageOptions.Controls.Add(Me.lblTransferMode)
    Me.pageOptions.Flags = 65535
    Me.pageOptions.ImageSmall = CType(resources.GetObject("pageOptions.ImageSmall"), System.Drawing.Image)
    Me.pageOptions.LastVisibleSet = True
    Me.pageOptions.MinimumSize = New System.Drawing.Size(50, 50)
    Me.pageOptions.Name = "pageOptions"
    Me.pageOptions.Size = New System.Drawing.Size(499, 215)
    Me.pageOptions.Text = "Options"
    Me.pageOptions.ToolTipTitle = "Page ToolTip"
    Me.pageOptions.UniqueName = "c1a13b7b122b466abe273fc0b9061ecd"
    '
    'chkRemoveDir
    '
    Me.chkRemoveDir.Enabled = False
    Me.chkRemoveDir.Location = New System.Drawing.Point(285, 94)
    Me.chkRemoveDir.Name = "chkRemoveDir"
    Me.chkRemoveDir.Size = New System.Drawing.Size(167, 20)
    Me.chkRemoveDir.TabIndex = 147
    Me.chkRemoveDir.Values.Text = "Remove Directory"
    '
    'chkSecureMode
    '
    Me.chkSecureMode.Location = New System.Drawing.Point(371, 16)
    Me.chkSecureMode.Name = "chkSecureMode"
    Me.chkSecureMode.Size = New System.Drawing.Size(95, 20)
    Me.chkSecureMode.TabIndex = 163
    Me.chkSecureMode.Values.Text = "Secure Mode"
    '
    'chkUseControlAddress
    '
    Me.chkUseControlAddress.Location = New System.Drawing.Point(285, 42)
    Me.chkUseControlAddress.Name = "chkUseControlAddress"
    Me.chkUseControlAddress.Size = New System.Drawing.Size(196, 20)
    Me.chkUseControlAddress.TabIndex = 162
    Me.chkUseControlAddress.Values.Text = "Use Control Address for Data"
    '
    'lblStableTime
    '
    Me.lblStableTime.Enabled = False
    Me.lblStableTime.Location = New System.Drawing.Point(218, 156)
    Me.lblStableTime.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.lblStableTime.Name = "lblStableTime"
    Me.lblStableTime.Size = New System.Drawing.Size(31, 20)
    Me.lblStableTime.TabIndex = 161
    Me.lblStableTime.Values.Text = "min."
    '
    'txtStableTime
    '
    Me.txtStableTime.Enabled = False
    Me.txtStableTime.Location = New System.Drawing.Point(171, 156)
    Me.txtStableTime.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.txtStableTime.Name = "txtStableTime"
    Me.txtStableTime.Size = New System.Drawing.Size(45, 20)
    Me.txtStableTime.TabIndex = 160
    Me.txtStableTime.Text = "0"
    Me.txtStableTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'picStableTime
    '
    Me.picStableTime.BackColor = System.Drawing.Color.Transparent
    Me.picStableTime.Enabled = False
    Me.picStableTime.Image = My.Resources.Resources.blueviolet_small
    Me.picStableTime.Location = New System.Drawing.Point(149, 158)
    Me.picStableTime.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picStableTime.Name = "picStableTime"
    Me.picStableTime.Size = New System.Drawing.Size(16, 16)
    Me.picStableTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picStableTime.TabIndex = 159
    Me.picStableTime.TabStop = False
    '
    'chkCheckStableTime
    '
    Me.chkCheckStableTime.Location = New System.Drawing.Point(27, 156)
    Me.chkCheckStableTime.Name = "chkCheckStableTime"
    Me.chkCheckStableTime.Size = New System.Drawing.Size(124, 20)
    Me.chkCheckStableTime.TabIndex = 158
    Me.chkCheckStableTime.Values.Text = "Check Stabe Time"
    '
    'cmdBrowseLogfile
    '
    Me.cmdBrowseLogfile.AutoSize = True
    Me.cmdBrowseLogfile.Enabled = False
    Me.cmdBrowseLogfile.Location = New System.Drawing.Point(459, 180)
    Me.cmdBrowseLogfile.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
    Me.cmdBrowseLogfile.Name = "cmdBrowseLogfile"
    Me.cmdBrowseLogfile.Size = New System.Drawing.Size(25, 24)
    Me.cmdBrowseLogfile.TabIndex = 157
    Me.cmdBrowseLogfile.Values.Image = My.Resources.Resources.hotfolder_16xp
    Me.cmdBrowseLogfile.Values.Text = ""
    '
    'txtLogfile
    '
    Me.txtLogfile.Enabled = False
    Me.txtLogfile.Location = New System.Drawing.Point(171, 184)
    Me.txtLogfile.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.txtLogfile.Name = "txtLogfile"
    Me.txtLogfile.Size = New System.Drawing.Size(282, 20)
    Me.txtLogfile.TabIndex = 156
    '
    'picLogfile
    '
    Me.picLogfile.BackColor = System.Drawing.Color.Transparent
    Me.picLogfile.Enabled = False
    Me.picLogfile.Image = My.Resources.Resources.pin_blue
    Me.picLogfile.Location = New System.Drawing.Point(149, 186)
    Me.picLogfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picLogfile.Name = "picLogfile"
    Me.picLogfile.Size = New System.Drawing.Size(16, 16)
    Me.picLogfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picLogfile.TabIndex = 155
    Me.picLogfile.TabStop = False
    '
    'chkCreateLogfile
    '
    Me.chkCreateLogfile.Location = New System.Drawing.Point(27, 184)
    Me.chkCreateLogfile.Name = "chkCreateLogfile"
    Me.chkCreateLogfile.Size = New System.Drawing.Size(105, 20)
    Me.chkCreateLogfile.TabIndex = 154
    Me.chkCreateLogfile.Values.Text = "Create Logfile"
    '
    'lblThrottle2
    '
    Me.lblThrottle2.Location = New System.Drawing.Point(204, 83)
    Me.lblThrottle2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.lblThrottle2.Name = "lblThrottle2"
    Me.lblThrottle2.Size = New System.Drawing.Size(35, 20)
    Me.lblThrottle2.TabIndex = 153
    Me.lblThrottle2.Values.Text = "KB/s"
    '
    'lblThrottle
    '
    Me.lblThrottle.Location = New System.Drawing.Point(145, 61)
    Me.lblThrottle.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.lblThrottle.Name = "lblThrottle"
    Me.lblThrottle.Size = New System.Drawing.Size(59, 20)
    Me.lblThrottle.TabIndex = 151
    Me.lblThrottle.Values.Text = "Throttle"
    '
    'txtThrottle
    '
    Me.txtThrottle.Location = New System.Drawing.Point(150, 83)
    Me.txtThrottle.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtThrottle.Name = "txtThrottle"
    Me.txtThrottle.Size = New System.Drawing.Size(52, 20)
    Me.txtThrottle.TabIndex = 150
    Me.txtThrottle.Text = "0"
    Me.txtThrottle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'picThrottle
    '
    Me.picThrottle.BackColor = System.Drawing.Color.Transparent
    Me.picThrottle.Image = My.Resources.Resources.pin_blue
    Me.picThrottle.Location = New System.Drawing.Point(128, 85)
    Me.picThrottle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picThrottle.Name = "picThrottle"
    Me.picThrottle.Size = New System.Drawing.Size(16, 16)
    Me.picThrottle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picThrottle.TabIndex = 149
    Me.picThrottle.TabStop = False
    '
    'chkKeepDirs
    '
    Me.chkKeepDirs.Checked = True
    Me.chkKeepDirs.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkKeepDirs.Enabled = False
    Me.chkKeepDirs.Location = New System.Drawing.Point(285, 120)
    Me.chkKeepDirs.Name = "chkKeepDirs"
    Me.chkKeepDirs.Size = New System.Drawing.Size(157, 20)
    Me.chkKeepDirs.TabIndex = 148
    Me.chkKeepDirs.Values.Text = "Keep Subdirectories"
    '
    'chkAutoDelete
    '
    Me.chkAutoDelete.Location = New System.Drawing.Point(285, 68)
    Me.chkAutoDelete.Name = "chkAutoDelete"
    Me.chkAutoDelete.Size = New System.Drawing.Size(112, 20)
    Me.chkAutoDelete.TabIndex = 146
    Me.chkAutoDelete.Values.Text = "Auto Delete"
    '
    'KryptonLabel13
    '
    Me.KryptonLabel13.Location = New System.Drawing.Point(145, 10)
    Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel13.Name = "KryptonLabel13"
    Me.KryptonLabel13.Size = New System.Drawing.Size(54, 20)
    Me.KryptonLabel13.TabIndex = 145
    Me.KryptonLabel13.Values.Text = ""
    '
    'txtRetries
    '
    Me.txtRetries.Location = New System.Drawing.Point(150, 32)
    Me.txtRetries.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtRetries.Name = "txtRetries"
    Me.txtRetries.Size = New System.Drawing.Size(52, 20)
    Me.txtRetries.TabIndex = 144
    Me.txtRetries.Text = ""
    '
    'picRetries
    '
    Me.picRetries.BackColor = System.Drawing.Color.Transparent
    Me.picRetries.Image = My.Resources.Resources.pin_blue
    Me.picRetries.Location = New System.Drawing.Point(128, 34)
    Me.picRetries.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picRetries.Name = "picRetries"
    Me.picRetries.Size = New System.Drawing.Size(16, 16)
    Me.picRetries.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picRetries.TabIndex = 143
    Me.picRetries.TabStop = False
    '
    'KryptonLabel8
    '
    Me.KryptonLabel8.Location = New System.Drawing.Point(81, 83)
    Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel8.Name = "KryptonLabel8"
    Me.KryptonLabel8.Size = New System.Drawing.Size(31, 20)
    Me.KryptonLabel8.TabIndex = 141
    Me.KryptonLabel8.Values.Text = "Time"
    '
    'KryptonLabel7
    '
    Me.KryptonLabel7.Location = New System.Drawing.Point(21, 61)
    Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.KryptonLabel7.Name = "KryptonLabel7"
    Me.KryptonLabel7.Size = New System.Drawing.Size(62, 20)
    Me.KryptonLabel7.TabIndex = 140
    Me.KryptonLabel7.Values.Text = ""
    '
    'txtTimeout
    '
    Me.txtTimeout.Location = New System.Drawing.Point(27, 83)
    Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtTimeout.Name = "txtTimeout"
    Me.txtTimeout.Size = New System.Drawing.Size(52, 20)
    Me.txtTimeout.TabIndex = 139
    Me.txtTimeout.Text = ""
    Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'picTimeout
    '
    Me.picTimeout.BackColor = System.Drawing.Color.Transparent
    Me.picTimeout.Image = My.Resources.Resources.pin_blue
    Me.picTimeout.Location = New System.Drawing.Point(5, 85)
    Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picTimeout.Name = "picTimeout"
    Me.picTimeout.Size = New System.Drawing.Size(16, 16)
    Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picTimeout.TabIndex = 138
    Me.picTimeout.TabStop = False
    '
    'lblBlockSize
    '
    Me.lblBlockSize.Location = New System.Drawing.Point(22, 10)
    Me.lblBlockSize.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.lblBlockSize.Name = "lblBlockSize"
    Me.lblBlockSize.Size = New System.Drawing.Size(66, 20)
    Me.lblBlockSize.TabIndex = 137
    Me.lblBlockSize.Values.Text = "Block Size"
    '
    'txtBlocksize
    '
    Me.txtBlocksize.Location = New System.Drawing.Point(27, 32)
    Me.txtBlocksize.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtBlocksize.Name = "txtBlocksize"
    Me.txtBlocksize.Size = New System.Drawing.Size(52, 20)
    Me.txtBlocksize.TabIndex = 136
    Me.txtBlocksize.Text = "1000"
    '
    'picBlocksize
    '
    Me.picBlocksize.BackColor = System.Drawing.Color.Transparent
    Me.picBlocksize.Image = My.Resources.Resources.pin_blue
    Me.picBlocksize.Location = New System.Drawing.Point(5, 34)
    Me.picBlocksize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picBlocksize.Name = "picBlocksize"
    Me.picBlocksize.Size = New System.Drawing.Size(16, 16)
    Me.picBlocksize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picBlocksize.TabIndex = 135
    Me.picBlocksize.TabStop = False
    '
    'chkPassive
    '
    Me.chkPassive.Location = New System.Drawing.Point(285, 16)
    Me.chkPassive.Name = "chkPassive"
    Me.chkPassive.Size = New System.Drawing.Size(63, 20)
    Me.chkPassive.TabIndex = 134
    Me.chkPassive.Values.Text = "Passive"
    '
    'cmbTransferMode
    '
    Me.cmbTransferMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbTransferMode.DropDownWidth = 109
    Me.cmbTransferMode.Items.AddRange(New Object() {"ASCI", "Binary"})
    Me.cmbTransferMode.Location = New System.Drawing.Point(171, 127)
    Me.cmbTransferMode.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
    Me.cmbTransferMode.Name = "cmbTransferMode"
    Me.cmbTransferMode.Size = New System.Drawing.Size(91, 21)
    Me.cmbTransferMode.TabIndex = 133
    '
    'lblTransferMode
    '
    Me.lblTransferMode.Location = New System.Drawing.Point(73, 128)
    Me.lblTransferMode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.lblTransferMode.Name = "lblTransferMode"
    Me.lblTransferMode.Size = New System.Drawing.Size(96, 20)
    Me.lblTransferMode.TabIndex = 132
    Me.lblTransferMode.Values.Text = "Transfer Mode"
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
    Me.pageSecurity.Size = New System.Drawing.Size(499, 215)
    Me.pageSecurity.Text = "Security"
    Me.pageSecurity.ToolTipTitle = "Page ToolTip"
    Me.pageSecurity.UniqueName = "5ff8d9e54a5143af8c4bff420046af1f"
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
    Me.panelSecurity.Location = New System.Drawing.Point(5, 58)
    Me.panelSecurity.Name = "panelSecurity"
    Me.panelSecurity.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
    Me.panelSecurity.Size = New System.Drawing.Size(491, 154)
    Me.panelSecurity.TabIndex = 147
    '
    'KryptonLabel10
    '
    Me.KryptonLabel10.Location = New System.Drawing.Point(12, 10)
    Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.KryptonLabel10.Name = "KryptonLabel10"
    Me.KryptonLabel10.Size = New System.Drawing.Size(151, 20)
    Me.KryptonLabel10.TabIndex = 121
    Me.KryptonLabel10.Values.Text = "FTP over SSL with TLS"
    '
    'cmdSelectCertificate
    '
    Me.cmdSelectCertificate.Location = New System.Drawing.Point(363, 109)
    Me.cmdSelectCertificate.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
    Me.cmdSelectCertificate.Name = "cmdSelectCertificate"
    Me.cmdSelectCertificate.Size = New System.Drawing.Size(113, 25)
    Me.cmdSelectCertificate.TabIndex = 146
    Me.cmdSelectCertificate.Values.Text = "Select Certificate"
    '
    'chkIgnoreCA
    '
    Me.chkIgnoreCA.Location = New System.Drawing.Point(28, 36)
    Me.chkIgnoreCA.Name = "chkIgnoreCA"
    Me.chkIgnoreCA.Size = New System.Drawing.Size(78, 20)
    Me.chkIgnoreCA.TabIndex = 122
    Me.chkIgnoreCA.Values.Text = "Certification"
    '
    'txtCertificate
    '
    Me.txtCertificate.Location = New System.Drawing.Point(107, 114)
    Me.txtCertificate.Margin = New System.Windows.Forms.Padding(3, 10, 5, 3)
    Me.txtCertificate.Name = "txtCertificate"
    Me.txtCertificate.Size = New System.Drawing.Size(248, 20)
    Me.txtCertificate.TabIndex = 145
    '
    'chkIgnoreName
    '
    Me.chkIgnoreName.Location = New System.Drawing.Point(28, 62)
    Me.chkIgnoreName.Name = "chkIgnoreName"
    Me.chkIgnoreName.Size = New System.Drawing.Size(95, 20)
    Me.chkIgnoreName.TabIndex = 123
    Me.chkIgnoreName.Values.Text = "Ignore Name"
    '
    'KryptonLabel16
    '
    Me.KryptonLabel16.Location = New System.Drawing.Point(29, 114)
    Me.KryptonLabel16.Name = "KryptonLabel16"
    Me.KryptonLabel16.Size = New System.Drawing.Size(72, 20)
    Me.KryptonLabel16.TabIndex = 138
    Me.KryptonLabel16.Values.Text = "Certificate"
    '
    'chkIgnoreDate
    '
    Me.chkIgnoreDate.Location = New System.Drawing.Point(28, 88)
    Me.chkIgnoreDate.Name = "chkIgnoreDate"
    Me.chkIgnoreDate.Size = New System.Drawing.Size(88, 20)
    Me.chkIgnoreDate.TabIndex = 124
    Me.chkIgnoreDate.Values.Text = "Ignore Date"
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
    Me.KryptonLabel9.Values.Text = "Security Mode"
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
    Me.pageProxy.Size = New System.Drawing.Size(499, 215)
    Me.pageProxy.Text = "Proxy"
    Me.pageProxy.ToolTipTitle = "Page ToolTip"
    Me.pageProxy.UniqueName = "4c43a9de22c14179a023710321bdf44e"
    '
    'lblProxyPassword
    '
    Me.lblProxyPassword.Location = New System.Drawing.Point(23, 160)
    Me.lblProxyPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
    Me.lblProxyPassword.Name = "lblProxyPassword"
    Me.lblProxyPassword.Size = New System.Drawing.Size(68, 20)
    Me.lblProxyPassword.TabIndex = 134
    Me.lblProxyPassword.Values.Text = "Password"
    '
    'txtProxyPassword
    '
    Me.txtProxyPassword.Location = New System.Drawing.Point(27, 182)
    Me.txtProxyPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtProxyPassword.Name = "txtProxyPassword"
    Me.txtProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
    Me.txtProxyPassword.Size = New System.Drawing.Size(235, 20)
    Me.txtProxyPassword.TabIndex = 133
    Me.txtProxyPassword.UseSystemPasswordChar = True
    '
    'picProxyPassword
    '
    Me.picProxyPassword.BackColor = System.Drawing.Color.Transparent
    Me.picProxyPassword.Image = My.Resources.Resources.pin_blue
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
    Me.lblProxyUsername.Values.Text = "User Name"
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
    Me.picProxyUsername.Image = My.Resources.Resources.pin_blue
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
    Me.lblProxyPort.Values.Text = "Port"
    '
    'txtProxyPort
    '
    Me.txtProxyPort.Location = New System.Drawing.Point(292, 82)
    Me.txtProxyPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
    Me.txtProxyPort.Name = "txtProxyPort"
    Me.txtProxyPort.Size = New System.Drawing.Size(68, 20)
    Me.txtProxyPort.TabIndex = 127
    Me.txtProxyPort.Text = "0"
    '
    'picProxyPort
    '
    Me.picProxyPort.BackColor = System.Drawing.Color.Transparent
    Me.picProxyPort.Image = My.Resources.Resources.pin_blue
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
    Me.lblProxyHost.Values.Text = "Host"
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
    Me.picProxyHost.Image = My.Resources.Resources.pin_blue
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
    Me.cmbProxyType.Items.AddRange(New Object() {"FTP", "Socks4", "Socks4a", "Socks5", "HTTP", "Generic", "NONE", ""})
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
    Me.KryptonLabel15.Values.Text = "Proxy type"
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox1.Image = My.Resources.Resources.is_FTPdownload
    Me.PictureBox1.Location = New System.Drawing.Point(48, 267)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox1.TabIndex = 104
    Me.PictureBox1.TabStop = False
    Me.PictureBox1.Visible = False
    '
    'cmdCancel
    '
    Me.cmdCancel.Location = New System.Drawing.Point(402, 274)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
    Me.cmdCancel.TabIndex = 103
    Me.cmdCancel.Values.Text = "Cancel"
    '
    'cmdOk
    '
    Me.cmdOk.Location = New System.Drawing.Point(48, 274)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(348, 25)
    Me.cmdOk.TabIndex = 102
    Me.cmdOk.Values.Text = "OK"
    '
    'picIcon
    '
    Me.picIcon.BackColor = System.Drawing.Color.Transparent
    Me.picIcon.Image = My.Resources.Resources.il_FTPdownload
    Me.picIcon.Location = New System.Drawing.Point(10, 267)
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
    'frmCommandFTP
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(527, 313)
    Me.Controls.Add(Me.KryptonPanel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "frmCommandFTP"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "FTP Command"
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.KryptonPanel.ResumeLayout(False)
    Me.KryptonGroup1.Panel.ResumeLayout(False)
    Me.KryptonGroup1.Panel.PerformLayout()
    CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.KryptonGroup1.ResumeLayout(False)
    CType(Me.picIconCommand, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picIconRename, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picSecureUpload, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picUpload, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picSecure, System.ComponentModel.ISupportInitialize).EndInit()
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
    CType(Me.pageCommand, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pageCommand.ResumeLayout(False)
    CType(Me.gridCommands, System.ComponentModel.ISupportInitialize).EndInit()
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
    CType(Me.panelUpload, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panelUpload.ResumeLayout(False)
    Me.panelUpload.PerformLayout()
    CType(Me.picDestinationFilename, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picTempfilename, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picDestinationUpload, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pageOptions.ResumeLayout(False)
    Me.pageOptions.PerformLayout()
    CType(Me.picStableTime, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picLogfile, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picThrottle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picRetries, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picBlocksize, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbTransferMode, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pageSecurity.ResumeLayout(False)
    Me.pageSecurity.PerformLayout()
    CType(Me.panelSecurity, System.ComponentModel.ISupportInitialize).EndInit()
    Me.panelSecurity.ResumeLayout(False)
    Me.panelSecurity.PerformLayout()
    CType(Me.cmbSecurity, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pageProxy.ResumeLayout(False)
    Me.pageProxy.PerformLayout()
    CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

    End Sub

End Class
