<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandFTPdelete
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Select Case (True)
            Case Not disposing
                MyBase.Dispose(disposing)
                Exit Select

            Case components Is Nothing
                MyBase.Dispose(disposing)
                Exit Select

            Case Else
                components.Dispose()
                MyBase.Dispose(disposing)
                Exit Select
        End Select
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandFTPdelete))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageFTPserver = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPort = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPort = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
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
        Me.chkUseControlAddress = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.chkPassive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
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
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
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
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageProxy.SuspendLayout()
        CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(411, 312)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(411, 312)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.navMain.Location = New System.Drawing.Point(11, 10)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFTPserver, Me.pageSource, Me.pageOptions, Me.pageProxy})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(387, 246)
        Me.navMain.TabIndex = 169
        Me.navMain.Text = ""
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
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel1)
        Me.pageFTPserver.Controls.Add(Me.txtUsername)
        Me.pageFTPserver.Controls.Add(Me.picUsername)
        Me.pageFTPserver.Controls.Add(Me.KryptonLabel5)
        Me.pageFTPserver.Controls.Add(Me.txtHostname)
        Me.pageFTPserver.Controls.Add(Me.picHostname)
        Me.pageFTPserver.Flags = 65535
        Me.pageFTPserver.ImageSmall = CType(resources.GetObject("pageFTPserver.ImageSmall"), System.Drawing.Image)
        Me.pageFTPserver.LastVisibleSet = True
        Me.pageFTPserver.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFTPserver.Name = "pageFTPserver"
        Me.pageFTPserver.Size = New System.Drawing.Size(383, 215)
        Me.pageFTPserver.Text = ""
        Me.pageFTPserver.TextTitle = ""
        Me.pageFTPserver.ToolTipTitle = ""
        Me.pageFTPserver.UniqueName = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(311, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel4.TabIndex = 152
        Me.KryptonLabel4.Values.Text = ""
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(316, 32)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(52, 20)
        Me.txtPort.TabIndex = 3
        Me.txtPort.Text = ""
        '
        'picPort
        '
        Me.picPort.BackColor = System.Drawing.Color.Transparent
        Me.picPort.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picPort.Location = New System.Drawing.Point(294, 34)
        Me.picPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPort.Name = "picPort"
        Me.picPort.Size = New System.Drawing.Size(16, 16)
        Me.picPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPort.TabIndex = 150
        Me.picPort.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 113)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 149
        Me.KryptonLabel3.Values.Text = ""
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(30, 135)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(338, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(8, 137)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 147
        Me.picPassword.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 61)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel1.TabIndex = 146
        Me.KryptonLabel1.Values.Text = ""
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(30, 83)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(338, 20)
        Me.txtUsername.TabIndex = 4
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(8, 85)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 144
        Me.picUsername.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(26, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel5.TabIndex = 143
        Me.KryptonLabel5.Values.Text = ""
        '
        'txtHostname
        '
        Me.txtHostname.Location = New System.Drawing.Point(30, 32)
        Me.txtHostname.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtHostname.Name = "txtHostname"
        Me.txtHostname.Size = New System.Drawing.Size(249, 20)
        Me.txtHostname.TabIndex = 2
        '
        'picHostname
        '
        Me.picHostname.BackColor = System.Drawing.Color.Transparent
        Me.picHostname.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picHostname.Location = New System.Drawing.Point(8, 34)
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
        Me.pageSource.Size = New System.Drawing.Size(383, 215)
        Me.pageSource.Text = ""
        Me.pageSource.ToolTipTitle = ""
        Me.pageSource.UniqueName = ""
        '
        'chkIncludeSubdir
        '
        Me.chkIncludeSubdir.Location = New System.Drawing.Point(30, 60)
        Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
        Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
        Me.chkIncludeSubdir.TabIndex = 7
        Me.chkIncludeSubdir.Values.Text = ""
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(26, 95)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(208, 20)
        Me.KryptonLabel12.TabIndex = 136
        Me.KryptonLabel12.Values.Text = ""
        '
        'txtSearchPattern
        '
        Me.txtSearchPattern.Location = New System.Drawing.Point(30, 117)
        Me.txtSearchPattern.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtSearchPattern.Name = "txtSearchPattern"
        Me.txtSearchPattern.Size = New System.Drawing.Size(338, 22)
        Me.txtSearchPattern.StateCommon.Content.Font = New System.Drawing.Font("", 9.75!)
        Me.txtSearchPattern.TabIndex = 8
        Me.txtSearchPattern.Text = ""
        '
        'picSearchPattern
        '
        Me.picSearchPattern.BackColor = System.Drawing.Color.Transparent
        Me.picSearchPattern.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picSearchPattern.Location = New System.Drawing.Point(8, 120)
        Me.picSearchPattern.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSearchPattern.Name = "picSearchPattern"
        Me.picSearchPattern.Size = New System.Drawing.Size(16, 16)
        Me.picSearchPattern.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearchPattern.TabIndex = 134
        Me.picSearchPattern.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(25, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel11.TabIndex = 133
        Me.KryptonLabel11.Values.Text = ""
        '
        'txtRootPath
        '
        Me.txtRootPath.Location = New System.Drawing.Point(30, 32)
        Me.txtRootPath.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtRootPath.Name = "txtRootPath"
        Me.txtRootPath.Size = New System.Drawing.Size(338, 20)
        Me.txtRootPath.TabIndex = 6
        '
        'picRootPath
        '
        Me.picRootPath.BackColor = System.Drawing.Color.Transparent
        Me.picRootPath.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picRootPath.Location = New System.Drawing.Point(8, 34)
        Me.picRootPath.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRootPath.Name = "picRootPath"
        Me.picRootPath.Size = New System.Drawing.Size(16, 16)
        Me.picRootPath.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRootPath.TabIndex = 131
        Me.picRootPath.TabStop = False
        '
        'pageOptions
        '
        Me.pageOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOptions.Controls.Add(Me.chkUseControlAddress)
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
        Me.pageOptions.Size = New System.Drawing.Size(383, 215)
        Me.pageOptions.Text = ""
        Me.pageOptions.ToolTipTitle = ""
        Me.pageOptions.UniqueName = ""
        '
        'chkUseControlAddress
        '
        Me.chkUseControlAddress.Location = New System.Drawing.Point(41, 82)
        Me.chkUseControlAddress.Name = "chkUseControlAddress"
        Me.chkUseControlAddress.Size = New System.Drawing.Size(196, 20)
        Me.chkUseControlAddress.TabIndex = 11
        Me.chkUseControlAddress.Values.Text = ""
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(95, 30)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel8.TabIndex = 172
        Me.KryptonLabel8.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(35, 8)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel7.TabIndex = 171
        Me.KryptonLabel7.Values.Text = ""
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(41, 30)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(52, 20)
        Me.txtTimeout.TabIndex = 9
        Me.txtTimeout.Text = ""
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(19, 32)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 169
        Me.picTimeout.TabStop = False
        '
        'chkPassive
        '
        Me.chkPassive.Location = New System.Drawing.Point(41, 56)
        Me.chkPassive.Name = "chkPassive"
        Me.chkPassive.Size = New System.Drawing.Size(63, 20)
        Me.chkPassive.TabIndex = 10
        Me.chkPassive.Values.Text = ""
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
        Me.pageProxy.Size = New System.Drawing.Size(383, 215)
        Me.pageProxy.Text = ""
        Me.pageProxy.ToolTipTitle = ""
        Me.pageProxy.UniqueName = ""
        '
        'lblProxyPassword
        '
        Me.lblProxyPassword.Location = New System.Drawing.Point(27, 160)
        Me.lblProxyPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyPassword.Name = "lblProxyPassword"
        Me.lblProxyPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblProxyPassword.TabIndex = 148
        Me.lblProxyPassword.Values.Text = ""
        '
        'txtProxyPassword
        '
        Me.txtProxyPassword.Location = New System.Drawing.Point(31, 182)
        Me.txtProxyPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyPassword.Name = "txtProxyPassword"
        Me.txtProxyPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtProxyPassword.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyPassword.TabIndex = 16
        Me.txtProxyPassword.UseSystemPasswordChar = True
        '
        'picProxyPassword
        '
        Me.picProxyPassword.BackColor = System.Drawing.Color.Transparent
        Me.picProxyPassword.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picProxyPassword.Location = New System.Drawing.Point(9, 184)
        Me.picProxyPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyPassword.Name = "picProxyPassword"
        Me.picProxyPassword.Size = New System.Drawing.Size(16, 16)
        Me.picProxyPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyPassword.TabIndex = 146
        Me.picProxyPassword.TabStop = False
        '
        'lblProxyUsername
        '
        Me.lblProxyUsername.Location = New System.Drawing.Point(27, 110)
        Me.lblProxyUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyUsername.Name = "lblProxyUsername"
        Me.lblProxyUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblProxyUsername.TabIndex = 145
        Me.lblProxyUsername.Values.Text = ""
        '
        'txtProxyUsername
        '
        Me.txtProxyUsername.Location = New System.Drawing.Point(31, 132)
        Me.txtProxyUsername.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyUsername.Name = "txtProxyUsername"
        Me.txtProxyUsername.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyUsername.TabIndex = 15
        '
        'picProxyUsername
        '
        Me.picProxyUsername.BackColor = System.Drawing.Color.Transparent
        Me.picProxyUsername.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picProxyUsername.Location = New System.Drawing.Point(9, 134)
        Me.picProxyUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyUsername.Name = "picProxyUsername"
        Me.picProxyUsername.Size = New System.Drawing.Size(16, 16)
        Me.picProxyUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyUsername.TabIndex = 143
        Me.picProxyUsername.TabStop = False
        '
        'lblProxyPort
        '
        Me.lblProxyPort.Location = New System.Drawing.Point(291, 60)
        Me.lblProxyPort.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyPort.Name = "lblProxyPort"
        Me.lblProxyPort.Size = New System.Drawing.Size(39, 20)
        Me.lblProxyPort.TabIndex = 142
        Me.lblProxyPort.Values.Text = ""
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Location = New System.Drawing.Point(296, 82)
        Me.txtProxyPort.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(68, 20)
        Me.txtProxyPort.TabIndex = 14
        Me.txtProxyPort.Text = ""
        '
        'picProxyPort
        '
        Me.picProxyPort.BackColor = System.Drawing.Color.Transparent
        Me.picProxyPort.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picProxyPort.Location = New System.Drawing.Point(274, 84)
        Me.picProxyPort.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyPort.Name = "picProxyPort"
        Me.picProxyPort.Size = New System.Drawing.Size(16, 16)
        Me.picProxyPort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyPort.TabIndex = 140
        Me.picProxyPort.TabStop = False
        '
        'lblProxyHost
        '
        Me.lblProxyHost.Location = New System.Drawing.Point(26, 60)
        Me.lblProxyHost.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblProxyHost.Name = "lblProxyHost"
        Me.lblProxyHost.Size = New System.Drawing.Size(42, 20)
        Me.lblProxyHost.TabIndex = 139
        Me.lblProxyHost.Values.Text = ""
        '
        'txtProxyHost
        '
        Me.txtProxyHost.Location = New System.Drawing.Point(31, 82)
        Me.txtProxyHost.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtProxyHost.Name = "txtProxyHost"
        Me.txtProxyHost.Size = New System.Drawing.Size(235, 20)
        Me.txtProxyHost.TabIndex = 13
        '
        'picProxyHost
        '
        Me.picProxyHost.BackColor = System.Drawing.Color.Transparent
        Me.picProxyHost.Image = Global.garsaNia.My.Resources.Resources.pin_blue
        Me.picProxyHost.Location = New System.Drawing.Point(9, 84)
        Me.picProxyHost.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProxyHost.Name = "picProxyHost"
        Me.picProxyHost.Size = New System.Drawing.Size(16, 16)
        Me.picProxyHost.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProxyHost.TabIndex = 137
        Me.picProxyHost.TabStop = False
        '
        'cmbProxyType
        '
        Me.cmbProxyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProxyType.DropDownWidth = 109
        Me.cmbProxyType.Items.AddRange(New Object() {"", "", "", "", "", "", "", ""})
        Me.cmbProxyType.Location = New System.Drawing.Point(31, 31)
        Me.cmbProxyType.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbProxyType.Name = "cmbProxyType"
        Me.cmbProxyType.Size = New System.Drawing.Size(144, 21)
        Me.cmbProxyType.TabIndex = 12
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(26, 10)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel15.TabIndex = 135
        Me.KryptonLabel15.Values.Text = ""
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = Global.garsaNia.My.Resources.Resources.is_FTPdelete
        Me.picIconSmall.Location = New System.Drawing.Point(49, 265)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 167
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(275, 272)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(125, 25)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Values.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 272)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(220, 25)
        Me.cmdOk.TabIndex = 17
        Me.cmdOk.Values.Text = ""
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.garsaNia.My.Resources.Resources.il_FTPdelete
        Me.picIcon.Location = New System.Drawing.Point(11, 265)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 166
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandFTPdelete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 312)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandFTPdelete"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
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
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageProxy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageProxy.ResumeLayout(False)
        Me.pageProxy.PerformLayout()
        CType(Me.picProxyPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProxyHost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProxyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFTPserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHostname As System.Windows.Forms.PictureBox
    Friend WithEvents pageSource As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSearchPattern As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSearchPattern As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRootPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRootPath As System.Windows.Forms.PictureBox
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageProxy As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkUseControlAddress As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents chkPassive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyUsername As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPort As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyHost As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyHost As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyHost As System.Windows.Forms.PictureBox
    Friend WithEvents cmbProxyType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
