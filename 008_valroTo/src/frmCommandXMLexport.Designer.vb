Partial Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.navOutputConfiguration = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdXMLconfig = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdConfigDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCondigRename = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdConfigCopy = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdConfigSwitch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbOutputConfiguration = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseOutputFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXMLOutputFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXMLOutputFile = New System.Windows.Forms.PictureBox()
        Me.navSource = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navDataSource = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageODBC = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picODBCdsn = New System.Windows.Forms.PictureBox()
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picODBCusername = New System.Windows.Forms.PictureBox()
        Me.txtODBCusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtODBCdatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picODBCpassword = New System.Windows.Forms.PictureBox()
        Me.picODBCdatabase = New System.Windows.Forms.PictureBox()
        Me.txtODBCpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageSQL = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkSQLserverPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSQLserverUseLogon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLpassword = New System.Windows.Forms.PictureBox()
        Me.lblSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLusername = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLcatalog = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLcatalog = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSQLserver = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navOutputConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navOutputConfiguration.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbOutputConfiguration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLOutputFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navSource.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.navDataSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDataSource.SuspendLayout()
        CType(Me.pageODBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageODBC.SuspendLayout()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSQL.SuspendLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLcatalog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(541, 453)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navOutputConfiguration)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseOutputFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtXMLOutputFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picXMLOutputFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(541, 453)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navOutputConfiguration
        '
        Me.navOutputConfiguration.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navOutputConfiguration.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navOutputConfiguration.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navOutputConfiguration.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navOutputConfiguration.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navOutputConfiguration.Header.HeaderVisibleSecondary = False
        Me.navOutputConfiguration.Location = New System.Drawing.Point(10, 246)
        Me.navOutputConfiguration.Name = "navOutputConfiguration"
        Me.navOutputConfiguration.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navOutputConfiguration.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navOutputConfiguration.SelectedIndex = 0
        Me.navOutputConfiguration.Size = New System.Drawing.Size(517, 153)
        Me.navOutputConfiguration.TabIndex = 126
        Me.navOutputConfiguration.Text = ""
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmdXMLconfig)
        Me.KryptonPage2.Controls.Add(Me.cmdConfigDelete)
        Me.KryptonPage2.Controls.Add(Me.cmdCondigRename)
        Me.KryptonPage2.Controls.Add(Me.cmdConfigCopy)
        Me.KryptonPage2.Controls.Add(Me.cmdConfigSwitch)
        Me.KryptonPage2.Controls.Add(Me.cmbOutputConfiguration)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(513, 129)
        Me.KryptonPage2.Text = "Kết nối đến cơ sở dữ liệu:"
        Me.KryptonPage2.TextTitle = "Kiểu kết nối"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "02F1EC54CAD64F0D9AD20CA72AA01506"
        '
        'cmdXMLconfig
        '
        Me.cmdXMLconfig.Location = New System.Drawing.Point(14, 96)
        Me.cmdXMLconfig.Name = "cmdXMLconfig"
        Me.cmdXMLconfig.Size = New System.Drawing.Size(157, 25)
        Me.cmdXMLconfig.TabIndex = 19
        Me.cmdXMLconfig.Values.Text = ""
        '
        'cmdConfigDelete
        '
        Me.cmdConfigDelete.Location = New System.Drawing.Point(259, 65)
        Me.cmdConfigDelete.Name = "cmdConfigDelete"
        Me.cmdConfigDelete.Size = New System.Drawing.Size(75, 25)
        Me.cmdConfigDelete.TabIndex = 18
        Me.cmdConfigDelete.Values.Text = ""
        '
        'cmdCondigRename
        '
        Me.cmdCondigRename.Location = New System.Drawing.Point(178, 65)
        Me.cmdCondigRename.Name = "cmdCondigRename"
        Me.cmdCondigRename.Size = New System.Drawing.Size(75, 25)
        Me.cmdCondigRename.TabIndex = 17
        Me.cmdCondigRename.Values.Text = ""
        '
        'cmdConfigCopy
        '
        Me.cmdConfigCopy.Location = New System.Drawing.Point(95, 65)
        Me.cmdConfigCopy.Name = "cmdConfigCopy"
        Me.cmdConfigCopy.Size = New System.Drawing.Size(76, 25)
        Me.cmdConfigCopy.TabIndex = 16
        Me.cmdConfigCopy.Values.Text = ""
        '
        'cmdConfigSwitch
        '
        Me.cmdConfigSwitch.Location = New System.Drawing.Point(13, 65)
        Me.cmdConfigSwitch.Name = "cmdConfigSwitch"
        Me.cmdConfigSwitch.Size = New System.Drawing.Size(75, 25)
        Me.cmdConfigSwitch.TabIndex = 15
        Me.cmdConfigSwitch.Values.Text = ""
        '
        'cmbOutputConfiguration
        '
        Me.cmbOutputConfiguration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOutputConfiguration.DropDownWidth = 239
        Me.cmbOutputConfiguration.Enabled = False
        Me.cmbOutputConfiguration.Location = New System.Drawing.Point(14, 38)
        Me.cmbOutputConfiguration.Name = "cmbOutputConfiguration"
        Me.cmbOutputConfiguration.Size = New System.Drawing.Size(484, 21)
        Me.cmbOutputConfiguration.TabIndex = 14
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(9, 12)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLabel6.TabIndex = 126
        Me.KryptonLabel6.Values.Text = "Nhóm lựa chọn:"
        '
        'cmdBrowseOutputFile
        '
        Me.cmdBrowseOutputFile.AutoSize = True
        Me.cmdBrowseOutputFile.Location = New System.Drawing.Point(502, 204)
        Me.cmdBrowseOutputFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutputFile.Name = "cmdBrowseOutputFile"
        Me.cmdBrowseOutputFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutputFile.TabIndex = 12
        Me.cmdBrowseOutputFile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutputFile.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(27, 186)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(103, 20)
        Me.KryptonLabel7.TabIndex = 125
        Me.KryptonLabel7.Values.Text = ""
        '
        'txtXMLOutputFile
        '
        Me.txtXMLOutputFile.Location = New System.Drawing.Point(32, 208)
        Me.txtXMLOutputFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtXMLOutputFile.Name = "txtXMLOutputFile"
        Me.txtXMLOutputFile.Size = New System.Drawing.Size(464, 20)
        Me.txtXMLOutputFile.TabIndex = 11
        '
        'picXMLOutputFile
        '
        Me.picXMLOutputFile.BackColor = System.Drawing.Color.Transparent
        Me.picXMLOutputFile.Image = My.Resources.Resources.pin_blue
        Me.picXMLOutputFile.Location = New System.Drawing.Point(10, 210)
        Me.picXMLOutputFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLOutputFile.Name = "picXMLOutputFile"
        Me.picXMLOutputFile.Size = New System.Drawing.Size(16, 16)
        Me.picXMLOutputFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLOutputFile.TabIndex = 124
        Me.picXMLOutputFile.TabStop = False
        '
        'navSource
        '
        Me.navSource.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navSource.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navSource.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navSource.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navSource.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navSource.Header.HeaderVisibleSecondary = False
        Me.navSource.Location = New System.Drawing.Point(10, 10)
        Me.navSource.Name = "navSource"
        Me.navSource.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navSource.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navSource.SelectedIndex = 0
        Me.navSource.Size = New System.Drawing.Size(517, 169)
        Me.navSource.TabIndex = 121
        Me.navSource.Text = "KryptonNavigator2"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.navDataSource)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(513, 145)
        Me.KryptonPage1.Text = ""
        Me.KryptonPage1.TextTitle = ""
        Me.KryptonPage1.ToolTipTitle = ""
        Me.KryptonPage1.UniqueName = ""
        '
        'navDataSource
        '
        Me.navDataSource.AllowTabFocus = False
        Me.navDataSource.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDataSource.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDataSource.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDataSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navDataSource.Location = New System.Drawing.Point(0, 0)
        Me.navDataSource.Name = "navDataSource"
        Me.navDataSource.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageODBC, Me.pageSQL})
        Me.navDataSource.SelectedIndex = 0
        Me.navDataSource.Size = New System.Drawing.Size(513, 145)
        Me.navDataSource.TabIndex = 166
        Me.navDataSource.Text = "KryptonNavigator1"
        '
        'pageODBC
        '
        Me.pageODBC.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageODBC.Controls.Add(Me.KryptonLabel1)
        Me.pageODBC.Controls.Add(Me.picODBCdsn)
        Me.pageODBC.Controls.Add(Me.cmbDSN)
        Me.pageODBC.Controls.Add(Me.picODBCusername)
        Me.pageODBC.Controls.Add(Me.txtODBCusername)
        Me.pageODBC.Controls.Add(Me.KryptonLabel4)
        Me.pageODBC.Controls.Add(Me.KryptonLabel2)
        Me.pageODBC.Controls.Add(Me.txtODBCdatabase)
        Me.pageODBC.Controls.Add(Me.picODBCpassword)
        Me.pageODBC.Controls.Add(Me.picODBCdatabase)
        Me.pageODBC.Controls.Add(Me.txtODBCpassword)
        Me.pageODBC.Controls.Add(Me.KryptonLabel3)
        Me.pageODBC.Flags = 65534
        Me.pageODBC.LastVisibleSet = True
        Me.pageODBC.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageODBC.Name = "pageODBC"
        Me.pageODBC.Size = New System.Drawing.Size(511, 118)
        Me.pageODBC.Text = "Database source:"
        Me.pageODBC.ToolTipTitle = "Page ToolTip"
        Me.pageODBC.UniqueName = "23C50CBBFBCF434B99FABBDEAB0A19EA"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(43, 11)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel1.TabIndex = 171
        Me.KryptonLabel1.Values.Text = "DSN:"
        '
        'picODBCdsn
        '
        Me.picODBCdsn.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdsn.Image = My.Resources.Resources.pin_blue
        Me.picODBCdsn.Location = New System.Drawing.Point(86, 13)
        Me.picODBCdsn.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCdsn.Name = "picODBCdsn"
        Me.picODBCdsn.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdsn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdsn.TabIndex = 170
        Me.picODBCdsn.TabStop = False
        '
        'cmbDSN
        '
        Me.cmbDSN.DropDownWidth = 300
        Me.cmbDSN.Location = New System.Drawing.Point(108, 10)
        Me.cmbDSN.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDSN.Name = "cmbDSN"
        Me.cmbDSN.Size = New System.Drawing.Size(186, 21)
        Me.cmbDSN.TabIndex = 1
        '
        'picODBCusername
        '
        Me.picODBCusername.BackColor = System.Drawing.Color.Transparent
        Me.picODBCusername.Image = My.Resources.Resources.pin_blue
        Me.picODBCusername.Location = New System.Drawing.Point(86, 65)
        Me.picODBCusername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCusername.Name = "picODBCusername"
        Me.picODBCusername.Size = New System.Drawing.Size(16, 16)
        Me.picODBCusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCusername.TabIndex = 172
        Me.picODBCusername.TabStop = False
        '
        'txtODBCusername
        '
        Me.txtODBCusername.Location = New System.Drawing.Point(108, 63)
        Me.txtODBCusername.Name = "txtODBCusername"
        Me.txtODBCusername.Size = New System.Drawing.Size(186, 20)
        Me.txtODBCusername.TabIndex = 3
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(17, 37)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel4.TabIndex = 177
        Me.KryptonLabel4.Values.Text = "Database:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(13, 63)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel2.TabIndex = 173
        Me.KryptonLabel2.Values.Text = "Username:"
        '
        'txtODBCdatabase
        '
        Me.txtODBCdatabase.Location = New System.Drawing.Point(108, 37)
        Me.txtODBCdatabase.Name = "txtODBCdatabase"
        Me.txtODBCdatabase.Size = New System.Drawing.Size(186, 20)
        Me.txtODBCdatabase.TabIndex = 2
        '
        'picODBCpassword
        '
        Me.picODBCpassword.BackColor = System.Drawing.Color.Transparent
        Me.picODBCpassword.Image = My.Resources.Resources.pin_blue
        Me.picODBCpassword.Location = New System.Drawing.Point(86, 91)
        Me.picODBCpassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCpassword.Name = "picODBCpassword"
        Me.picODBCpassword.Size = New System.Drawing.Size(16, 16)
        Me.picODBCpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCpassword.TabIndex = 174
        Me.picODBCpassword.TabStop = False
        '
        'picODBCdatabase
        '
        Me.picODBCdatabase.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdatabase.Image = My.Resources.Resources.pin_blue
        Me.picODBCdatabase.Location = New System.Drawing.Point(86, 39)
        Me.picODBCdatabase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCdatabase.Name = "picODBCdatabase"
        Me.picODBCdatabase.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdatabase.TabIndex = 176
        Me.picODBCdatabase.TabStop = False
        '
        'txtODBCpassword
        '
        Me.txtODBCpassword.Location = New System.Drawing.Point(108, 89)
        Me.txtODBCpassword.Name = "txtODBCpassword"
        Me.txtODBCpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtODBCpassword.Size = New System.Drawing.Size(186, 20)
        Me.txtODBCpassword.TabIndex = 4
        Me.txtODBCpassword.UseSystemPasswordChar = True
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(16, 89)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 175
        Me.KryptonLabel3.Values.Text = "Password:"
        '
        'pageSQL
        '
        Me.pageSQL.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSQL.Controls.Add(Me.chkSQLserverPersist)
        Me.pageSQL.Controls.Add(Me.chkSQLserverUseLogon)
        Me.pageSQL.Controls.Add(Me.lblSQLpassword)
        Me.pageSQL.Controls.Add(Me.txtSQLpassword)
        Me.pageSQL.Controls.Add(Me.picSQLpassword)
        Me.pageSQL.Controls.Add(Me.lblSQLusername)
        Me.pageSQL.Controls.Add(Me.txtSQLusername)
        Me.pageSQL.Controls.Add(Me.picSQLusername)
        Me.pageSQL.Controls.Add(Me.KryptonLabel13)
        Me.pageSQL.Controls.Add(Me.txtSQLcatalog)
        Me.pageSQL.Controls.Add(Me.picSQLcatalog)
        Me.pageSQL.Controls.Add(Me.KryptonLabel21)
        Me.pageSQL.Controls.Add(Me.txtSQLserver)
        Me.pageSQL.Controls.Add(Me.picSQLserver)
        Me.pageSQL.Flags = 65534
        Me.pageSQL.LastVisibleSet = True
        Me.pageSQL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSQL.Name = "pageSQL"
        Me.pageSQL.Size = New System.Drawing.Size(511, 118)
        Me.pageSQL.Text = "SQL source:"
        Me.pageSQL.ToolTipTitle = "Page ToolTip"
        Me.pageSQL.UniqueName = "E4FCCA3CD6064A68A6EB8B4F120E93DB"
        '
        'chkSQLserverPersist
        '
        Me.chkSQLserverPersist.Location = New System.Drawing.Point(97, 90)
        Me.chkSQLserverPersist.Name = "chkSQLserverPersist"
        Me.chkSQLserverPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverPersist.TabIndex = 8
        Me.chkSQLserverPersist.Values.Text = "Save password"
        '
        'chkSQLserverUseLogon
        '
        Me.chkSQLserverUseLogon.Checked = True
        Me.chkSQLserverUseLogon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLserverUseLogon.Location = New System.Drawing.Point(97, 69)
        Me.chkSQLserverUseLogon.Name = "chkSQLserverUseLogon"
        Me.chkSQLserverUseLogon.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverUseLogon.TabIndex = 7
        Me.chkSQLserverUseLogon.Values.Text = "Use Windows logon"
        '
        'lblSQLpassword
        '
        Me.lblSQLpassword.Enabled = False
        Me.lblSQLpassword.Location = New System.Drawing.Point(252, 40)
        Me.lblSQLpassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLpassword.Name = "lblSQLpassword"
        Me.lblSQLpassword.Size = New System.Drawing.Size(68, 20)
        Me.lblSQLpassword.TabIndex = 163
        Me.lblSQLpassword.Values.Text = "Password:"
        '
        'txtSQLpassword
        '
        Me.txtSQLpassword.Enabled = False
        Me.txtSQLpassword.Location = New System.Drawing.Point(347, 40)
        Me.txtSQLpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLpassword.Name = "txtSQLpassword"
        Me.txtSQLpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLpassword.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLpassword.TabIndex = 10
        Me.txtSQLpassword.UseSystemPasswordChar = True
        '
        'picSQLpassword
        '
        Me.picSQLpassword.BackColor = System.Drawing.Color.Transparent
        Me.picSQLpassword.Enabled = False
        Me.picSQLpassword.Image = My.Resources.Resources.pin_blue
        Me.picSQLpassword.Location = New System.Drawing.Point(325, 42)
        Me.picSQLpassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLpassword.Name = "picSQLpassword"
        Me.picSQLpassword.Size = New System.Drawing.Size(16, 16)
        Me.picSQLpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLpassword.TabIndex = 162
        Me.picSQLpassword.TabStop = False
        '
        'lblSQLusername
        '
        Me.lblSQLusername.Enabled = False
        Me.lblSQLusername.Location = New System.Drawing.Point(252, 15)
        Me.lblSQLusername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLusername.Name = "lblSQLusername"
        Me.lblSQLusername.Size = New System.Drawing.Size(71, 20)
        Me.lblSQLusername.TabIndex = 161
        Me.lblSQLusername.Values.Text = "Username:"
        '
        'txtSQLusername
        '
        Me.txtSQLusername.Enabled = False
        Me.txtSQLusername.Location = New System.Drawing.Point(347, 15)
        Me.txtSQLusername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLusername.Name = "txtSQLusername"
        Me.txtSQLusername.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLusername.TabIndex = 9
        '
        'picSQLusername
        '
        Me.picSQLusername.BackColor = System.Drawing.Color.Transparent
        Me.picSQLusername.Enabled = False
        Me.picSQLusername.Image = My.Resources.Resources.pin_blue
        Me.picSQLusername.Location = New System.Drawing.Point(325, 17)
        Me.picSQLusername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLusername.Name = "picSQLusername"
        Me.picSQLusername.Size = New System.Drawing.Size(16, 16)
        Me.picSQLusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLusername.TabIndex = 160
        Me.picSQLusername.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(6, 40)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel13.TabIndex = 158
        Me.KryptonLabel13.Values.Text = "Database:"
        '
        'txtSQLcatalog
        '
        Me.txtSQLcatalog.Location = New System.Drawing.Point(97, 40)
        Me.txtSQLcatalog.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLcatalog.Name = "txtSQLcatalog"
        Me.txtSQLcatalog.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLcatalog.TabIndex = 6
        '
        'picSQLcatalog
        '
        Me.picSQLcatalog.BackColor = System.Drawing.Color.Transparent
        Me.picSQLcatalog.Image = My.Resources.Resources.pin_blue
        Me.picSQLcatalog.Location = New System.Drawing.Point(75, 42)
        Me.picSQLcatalog.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLcatalog.Name = "picSQLcatalog"
        Me.picSQLcatalog.Size = New System.Drawing.Size(16, 16)
        Me.picSQLcatalog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLcatalog.TabIndex = 155
        Me.picSQLcatalog.TabStop = False
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(22, 15)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel21.TabIndex = 153
        Me.KryptonLabel21.Values.Text = "Server:"
        '
        'txtSQLserver
        '
        Me.txtSQLserver.Location = New System.Drawing.Point(97, 15)
        Me.txtSQLserver.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtSQLserver.Name = "txtSQLserver"
        Me.txtSQLserver.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLserver.TabIndex = 5
        '
        'picSQLserver
        '
        Me.picSQLserver.BackColor = System.Drawing.Color.Transparent
        Me.picSQLserver.Image = My.Resources.Resources.pin_blue
        Me.picSQLserver.Location = New System.Drawing.Point(75, 17)
        Me.picSQLserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLserver.Name = "picSQLserver"
        Me.picSQLserver.Size = New System.Drawing.Size(16, 16)
        Me.picSQLserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLserver.TabIndex = 150
        Me.picSQLserver.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_XMLexport
        Me.PictureBox1.Location = New System.Drawing.Point(48, 407)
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
        Me.cmdCancel.Location = New System.Drawing.Point(347, 414)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(180, 25)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Values.Text = "Thoát"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 414)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(294, 25)
        Me.cmdOk.TabIndex = 19
        Me.cmdOk.Values.Text = "Lưu cấu hình xuất"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_XMLexport
        Me.picIcon.Location = New System.Drawing.Point(10, 407)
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
        'frmCommandXMLexport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 453)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandXMLexport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XML export settings"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navOutputConfiguration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navOutputConfiguration.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbOutputConfiguration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLOutputFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navSource.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.navDataSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDataSource.ResumeLayout(False)
        CType(Me.pageODBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageODBC.ResumeLayout(False)
        Me.pageODBC.PerformLayout()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSQL.ResumeLayout(False)
        Me.pageSQL.PerformLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLcatalog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
