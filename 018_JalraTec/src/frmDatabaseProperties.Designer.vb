<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseProperties))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.navProperties = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.sbInfo = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.navDatabase = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageDatabaseODBC = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtODBCdatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtODBCpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtODBCusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.pageDatabaseSQLserver = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkSQLserverPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSQLserverUseLogon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLcatalog = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.pageDatabaseOracle = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkOracleTrusted = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMicrosoftOracleODBC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblOraclePassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOraclePassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblOracleUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOracleUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOracleDatasource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.pageDatabaseMDB = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdBrowseMDB = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtMDB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtHandle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtQueryTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtConnectionTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navProperties.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.navDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDatabase.SuspendLayout()
        CType(Me.pageDatabaseODBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseODBC.SuspendLayout()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDatabaseSQLserver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseSQLserver.SuspendLayout()
        CType(Me.pageDatabaseOracle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseOracle.SuspendLayout()
        CType(Me.pageDatabaseMDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseMDB.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(368, 448)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navProperties)
        Me.KryptonGroup1.Size = New System.Drawing.Size(368, 448)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navProperties
        '
        Me.navProperties.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navProperties.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navProperties.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navProperties.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBox
        Me.navProperties.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navProperties.Header.HeaderVisiblePrimary = False
        Me.navProperties.Header.HeaderVisibleSecondary = False
        Me.navProperties.Location = New System.Drawing.Point(0, 0)
        Me.navProperties.Margin = New System.Windows.Forms.Padding(10)
        Me.navProperties.Name = "navProperties"
        Me.navProperties.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupOnly
        Me.navProperties.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navProperties.SelectedIndex = 0
        Me.navProperties.Size = New System.Drawing.Size(364, 444)
        Me.navProperties.TabIndex = 2
        Me.navProperties.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.StatusStrip1)
        Me.KryptonPage1.Controls.Add(Me.cmdTest)
        Me.KryptonPage1.Controls.Add(Me.cmdCancel)
        Me.KryptonPage1.Controls.Add(Me.cmdOk)
        Me.KryptonPage1.Controls.Add(Me.navDatabase)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage1.Controls.Add(Me.txtDescription)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.txtHandle)
        Me.KryptonPage1.Controls.Add(Me.txtQueryTimeout)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage1.Controls.Add(Me.txtConnectionTimeout)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(360, 440)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Properties :"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "C965F262ED484C5DC965F262ED484C5D"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 418)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(360, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 154
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'sbInfo
        '
        Me.sbInfo.Name = "sbInfo"
        Me.sbInfo.Size = New System.Drawing.Size(345, 17)
        Me.sbInfo.Spring = True
        Me.sbInfo.Text = "Database Properties"
        Me.sbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(8, 332)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(344, 48)
        Me.cmdTest.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTest.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.cmdTest.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTest.TabIndex = 153
        Me.cmdTest.Values.Image = CType(resources.GetObject("cmdTest.Values.Image"), System.Drawing.Image)
        Me.cmdTest.Values.Text = "Test Connection"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(241, 386)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 152
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(8, 386)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(227, 25)
        Me.cmdOk.TabIndex = 151
        Me.cmdOk.Values.Text = "&Ok"
        '
        'navDatabase
        '
        Me.navDatabase.AllowPageReorder = False
        Me.navDatabase.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDatabase.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDatabase.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDatabase.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBox
        Me.navDatabase.Location = New System.Drawing.Point(3, 130)
        Me.navDatabase.Name = "navDatabase"
        Me.navDatabase.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navDatabase.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageDatabaseODBC, Me.pageDatabaseSQLserver, Me.pageDatabaseOracle, Me.pageDatabaseMDB})
        Me.navDatabase.SelectedIndex = 0
        Me.navDatabase.Size = New System.Drawing.Size(354, 196)
        Me.navDatabase.TabIndex = 150
        Me.navDatabase.Text = "KryptonNavigator1"
        '
        'pageDatabaseODBC
        '
        Me.pageDatabaseODBC.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseODBC.Controls.Add(Me.KryptonLabel4)
        Me.pageDatabaseODBC.Controls.Add(Me.txtODBCdatabase)
        Me.pageDatabaseODBC.Controls.Add(Me.KryptonLabel3)
        Me.pageDatabaseODBC.Controls.Add(Me.txtODBCpassword)
        Me.pageDatabaseODBC.Controls.Add(Me.KryptonLabel1)
        Me.pageDatabaseODBC.Controls.Add(Me.txtODBCusername)
        Me.pageDatabaseODBC.Controls.Add(Me.KryptonLabel5)
        Me.pageDatabaseODBC.Controls.Add(Me.cmbDSN)
        Me.pageDatabaseODBC.Flags = 65535
        Me.pageDatabaseODBC.ImageSmall = CType(resources.GetObject("pageDatabaseODBC.ImageSmall"), System.Drawing.Image)
        Me.pageDatabaseODBC.LastVisibleSet = True
        Me.pageDatabaseODBC.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDatabaseODBC.Name = "pageDatabaseODBC"
        Me.pageDatabaseODBC.Size = New System.Drawing.Size(350, 162)
        Me.pageDatabaseODBC.Text = "ODBC"
        Me.pageDatabaseODBC.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseODBC.UniqueName = "2DADB1E536F941752DADB1E536F94175"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(9, 109)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(67, 22)
        Me.KryptonLabel4.TabIndex = 147
        Me.KryptonLabel4.Values.Text = "Database :"
        '
        'txtODBCdatabase
        '
        Me.txtODBCdatabase.Location = New System.Drawing.Point(79, 109)
        Me.txtODBCdatabase.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtODBCdatabase.Name = "txtODBCdatabase"
        Me.txtODBCdatabase.Size = New System.Drawing.Size(265, 20)
        Me.txtODBCdatabase.TabIndex = 146
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 76)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 22)
        Me.KryptonLabel3.TabIndex = 145
        Me.KryptonLabel3.Values.Text = "Password :"
        '
        'txtODBCpassword
        '
        Me.txtODBCpassword.Location = New System.Drawing.Point(79, 76)
        Me.txtODBCpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtODBCpassword.Name = "txtODBCpassword"
        Me.txtODBCpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtODBCpassword.Size = New System.Drawing.Size(265, 20)
        Me.txtODBCpassword.TabIndex = 144
        Me.txtODBCpassword.UseSystemPasswordChar = True
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(5, 43)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 22)
        Me.KryptonLabel1.TabIndex = 143
        Me.KryptonLabel1.Values.Text = "Username :"
        '
        'txtODBCusername
        '
        Me.txtODBCusername.Location = New System.Drawing.Point(79, 43)
        Me.txtODBCusername.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtODBCusername.Name = "txtODBCusername"
        Me.txtODBCusername.Size = New System.Drawing.Size(265, 20)
        Me.txtODBCusername.TabIndex = 142
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(35, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(41, 22)
        Me.KryptonLabel5.TabIndex = 141
        Me.KryptonLabel5.Values.Text = "DSN :"
        '
        'cmbDSN
        '
        Me.cmbDSN.DropDownWidth = 300
        Me.cmbDSN.Location = New System.Drawing.Point(79, 9)
        Me.cmbDSN.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDSN.Name = "cmbDSN"
        Me.cmbDSN.Size = New System.Drawing.Size(265, 21)
        Me.cmbDSN.TabIndex = 140
        '
        'pageDatabaseSQLserver
        '
        Me.pageDatabaseSQLserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseSQLserver.Controls.Add(Me.chkSQLserverPersist)
        Me.pageDatabaseSQLserver.Controls.Add(Me.chkSQLserverUseLogon)
        Me.pageDatabaseSQLserver.Controls.Add(Me.lblSQLpassword)
        Me.pageDatabaseSQLserver.Controls.Add(Me.txtSQLpassword)
        Me.pageDatabaseSQLserver.Controls.Add(Me.lblSQLusername)
        Me.pageDatabaseSQLserver.Controls.Add(Me.txtSQLusername)
        Me.pageDatabaseSQLserver.Controls.Add(Me.KryptonLabel7)
        Me.pageDatabaseSQLserver.Controls.Add(Me.txtSQLcatalog)
        Me.pageDatabaseSQLserver.Controls.Add(Me.KryptonLabel9)
        Me.pageDatabaseSQLserver.Controls.Add(Me.txtSQLserver)
        Me.pageDatabaseSQLserver.Flags = 65535
        Me.pageDatabaseSQLserver.ImageSmall = CType(resources.GetObject("pageDatabaseSQLserver.ImageSmall"), System.Drawing.Image)
        Me.pageDatabaseSQLserver.LastVisibleSet = True
        Me.pageDatabaseSQLserver.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDatabaseSQLserver.Name = "pageDatabaseSQLserver"
        Me.pageDatabaseSQLserver.Size = New System.Drawing.Size(350, 162)
        Me.pageDatabaseSQLserver.Text = "SQLserver"
        Me.pageDatabaseSQLserver.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseSQLserver.UniqueName = "03CB4F1E8E8D41B203CB4F1E8E8D41B2"
        '
        'chkSQLserverPersist
        '
        Me.chkSQLserverPersist.Location = New System.Drawing.Point(214, 135)
        Me.chkSQLserverPersist.Name = "chkSQLserverPersist"
        Me.chkSQLserverPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverPersist.TabIndex = 165
        Me.chkSQLserverPersist.Values.Text = "Persist Security Info"
        '
        'chkSQLserverUseLogon
        '
        Me.chkSQLserverUseLogon.Checked = True
        Me.chkSQLserverUseLogon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLserverUseLogon.Location = New System.Drawing.Point(82, 135)
        Me.chkSQLserverUseLogon.Name = "chkSQLserverUseLogon"
        Me.chkSQLserverUseLogon.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverUseLogon.TabIndex = 164
        Me.chkSQLserverUseLogon.Values.Text = "Trusted Connection"
        '
        'lblSQLpassword
        '
        Me.lblSQLpassword.Enabled = False
        Me.lblSQLpassword.Location = New System.Drawing.Point(11, 109)
        Me.lblSQLpassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLpassword.Name = "lblSQLpassword"
        Me.lblSQLpassword.Size = New System.Drawing.Size(68, 20)
        Me.lblSQLpassword.TabIndex = 163
        Me.lblSQLpassword.Values.Text = "Password :"
        '
        'txtSQLpassword
        '
        Me.txtSQLpassword.Enabled = False
        Me.txtSQLpassword.Location = New System.Drawing.Point(82, 109)
        Me.txtSQLpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLpassword.Name = "txtSQLpassword"
        Me.txtSQLpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLpassword.Size = New System.Drawing.Size(262, 20)
        Me.txtSQLpassword.TabIndex = 162
        Me.txtSQLpassword.UseSystemPasswordChar = True
        '
        'lblSQLusername
        '
        Me.lblSQLusername.Enabled = False
        Me.lblSQLusername.Location = New System.Drawing.Point(8, 76)
        Me.lblSQLusername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLusername.Name = "lblSQLusername"
        Me.lblSQLusername.Size = New System.Drawing.Size(71, 20)
        Me.lblSQLusername.TabIndex = 161
        Me.lblSQLusername.Values.Text = "Username :"
        '
        'txtSQLusername
        '
        Me.txtSQLusername.Enabled = False
        Me.txtSQLusername.Location = New System.Drawing.Point(82, 76)
        Me.txtSQLusername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLusername.Name = "txtSQLusername"
        Me.txtSQLusername.Size = New System.Drawing.Size(262, 20)
        Me.txtSQLusername.TabIndex = 160
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(12, 43)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel7.TabIndex = 159
        Me.KryptonLabel7.Values.Text = "Database :"
        '
        'txtSQLcatalog
        '
        Me.txtSQLcatalog.Location = New System.Drawing.Point(82, 43)
        Me.txtSQLcatalog.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLcatalog.Name = "txtSQLcatalog"
        Me.txtSQLcatalog.Size = New System.Drawing.Size(262, 20)
        Me.txtSQLcatalog.TabIndex = 158
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(28, 10)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel9.TabIndex = 157
        Me.KryptonLabel9.Values.Text = "Server :"
        '
        'txtSQLserver
        '
        Me.txtSQLserver.Location = New System.Drawing.Point(82, 10)
        Me.txtSQLserver.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtSQLserver.Name = "txtSQLserver"
        Me.txtSQLserver.Size = New System.Drawing.Size(262, 20)
        Me.txtSQLserver.TabIndex = 156
        '
        'pageDatabaseOracle
        '
        Me.pageDatabaseOracle.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseOracle.Controls.Add(Me.chkOracleTrusted)
        Me.pageDatabaseOracle.Controls.Add(Me.chkMicrosoftOracleODBC)
        Me.pageDatabaseOracle.Controls.Add(Me.lblOraclePassword)
        Me.pageDatabaseOracle.Controls.Add(Me.txtOraclePassword)
        Me.pageDatabaseOracle.Controls.Add(Me.lblOracleUsername)
        Me.pageDatabaseOracle.Controls.Add(Me.txtOracleUsername)
        Me.pageDatabaseOracle.Controls.Add(Me.KryptonLabel12)
        Me.pageDatabaseOracle.Controls.Add(Me.txtOracleDatasource)
        Me.pageDatabaseOracle.Flags = 65535
        Me.pageDatabaseOracle.ImageSmall = CType(resources.GetObject("pageDatabaseOracle.ImageSmall"), System.Drawing.Image)
        Me.pageDatabaseOracle.LastVisibleSet = True
        Me.pageDatabaseOracle.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDatabaseOracle.Name = "pageDatabaseOracle"
        Me.pageDatabaseOracle.Size = New System.Drawing.Size(350, 162)
        Me.pageDatabaseOracle.Text = "Oracle"
        Me.pageDatabaseOracle.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseOracle.UniqueName = "D203F783C5E443DCD203F783C5E443DC"
        '
        'chkOracleTrusted
        '
        Me.chkOracleTrusted.Location = New System.Drawing.Point(97, 102)
        Me.chkOracleTrusted.Name = "chkOracleTrusted"
        Me.chkOracleTrusted.Size = New System.Drawing.Size(130, 20)
        Me.chkOracleTrusted.TabIndex = 171
        Me.chkOracleTrusted.Values.Text = "Trusted Connection"
        '
        'chkMicrosoftOracleODBC
        '
        Me.chkMicrosoftOracleODBC.Location = New System.Drawing.Point(97, 128)
        Me.chkMicrosoftOracleODBC.Name = "chkMicrosoftOracleODBC"
        Me.chkMicrosoftOracleODBC.Size = New System.Drawing.Size(135, 20)
        Me.chkMicrosoftOracleODBC.TabIndex = 170
        Me.chkMicrosoftOracleODBC.Values.Text = "Use Microsoft Driver"
        '
        'lblOraclePassword
        '
        Me.lblOraclePassword.Location = New System.Drawing.Point(26, 76)
        Me.lblOraclePassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblOraclePassword.Name = "lblOraclePassword"
        Me.lblOraclePassword.Size = New System.Drawing.Size(68, 20)
        Me.lblOraclePassword.TabIndex = 169
        Me.lblOraclePassword.Values.Text = "Password :"
        '
        'txtOraclePassword
        '
        Me.txtOraclePassword.Location = New System.Drawing.Point(97, 76)
        Me.txtOraclePassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOraclePassword.Name = "txtOraclePassword"
        Me.txtOraclePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtOraclePassword.Size = New System.Drawing.Size(247, 20)
        Me.txtOraclePassword.TabIndex = 168
        Me.txtOraclePassword.UseSystemPasswordChar = True
        '
        'lblOracleUsername
        '
        Me.lblOracleUsername.Location = New System.Drawing.Point(23, 43)
        Me.lblOracleUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblOracleUsername.Name = "lblOracleUsername"
        Me.lblOracleUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblOracleUsername.TabIndex = 167
        Me.lblOracleUsername.Values.Text = "Username :"
        '
        'txtOracleUsername
        '
        Me.txtOracleUsername.Location = New System.Drawing.Point(97, 43)
        Me.txtOracleUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOracleUsername.Name = "txtOracleUsername"
        Me.txtOracleUsername.Size = New System.Drawing.Size(247, 20)
        Me.txtOracleUsername.TabIndex = 166
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(11, 10)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(83, 20)
        Me.KryptonLabel12.TabIndex = 165
        Me.KryptonLabel12.Values.Text = "Data Source :"
        '
        'txtOracleDatasource
        '
        Me.txtOracleDatasource.Location = New System.Drawing.Point(97, 10)
        Me.txtOracleDatasource.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtOracleDatasource.Name = "txtOracleDatasource"
        Me.txtOracleDatasource.Size = New System.Drawing.Size(247, 20)
        Me.txtOracleDatasource.TabIndex = 164
        '
        'pageDatabaseMDB
        '
        Me.pageDatabaseMDB.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseMDB.Controls.Add(Me.cmdBrowseMDB)
        Me.pageDatabaseMDB.Controls.Add(Me.KryptonLabel13)
        Me.pageDatabaseMDB.Controls.Add(Me.txtMDB)
        Me.pageDatabaseMDB.Flags = 65535
        Me.pageDatabaseMDB.ImageSmall = CType(resources.GetObject("pageDatabaseMDB.ImageSmall"), System.Drawing.Image)
        Me.pageDatabaseMDB.LastVisibleSet = True
        Me.pageDatabaseMDB.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDatabaseMDB.Name = "pageDatabaseMDB"
        Me.pageDatabaseMDB.Size = New System.Drawing.Size(350, 162)
        Me.pageDatabaseMDB.Text = "MS-Access"
        Me.pageDatabaseMDB.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseMDB.UniqueName = "049003B24D80476D049003B24D80476D"
        '
        'cmdBrowseMDB
        '
        Me.cmdBrowseMDB.AutoSize = True
        Me.cmdBrowseMDB.Location = New System.Drawing.Point(319, 6)
        Me.cmdBrowseMDB.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmdBrowseMDB.Name = "cmdBrowseMDB"
        Me.cmdBrowseMDB.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseMDB.TabIndex = 162
        Me.cmdBrowseMDB.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseMDB.Values.Text = ""
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(8, 10)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel13.TabIndex = 161
        Me.KryptonLabel13.Values.Text = "MDB :"
        '
        'txtMDB
        '
        Me.txtMDB.Location = New System.Drawing.Point(54, 10)
        Me.txtMDB.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.txtMDB.Name = "txtMDB"
        Me.txtMDB.Size = New System.Drawing.Size(259, 20)
        Me.txtMDB.TabIndex = 160
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(11, 37)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(79, 22)
        Me.KryptonLabel14.TabIndex = 149
        Me.KryptonLabel14.Values.Text = "Description :"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(93, 37)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 10, 15, 5)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(252, 20)
        Me.txtDescription.TabIndex = 148
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(310, 100)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(31, 22)
        Me.KryptonLabel17.TabIndex = 147
        Me.KryptonLabel17.Values.Text = "sec."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(35, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(55, 22)
        Me.KryptonLabel2.TabIndex = 141
        Me.KryptonLabel2.Values.Text = "Handle :"
        '
        'txtHandle
        '
        Me.txtHandle.Location = New System.Drawing.Point(93, 10)
        Me.txtHandle.Margin = New System.Windows.Forms.Padding(3, 10, 15, 5)
        Me.txtHandle.Name = "txtHandle"
        Me.txtHandle.Size = New System.Drawing.Size(252, 20)
        Me.txtHandle.TabIndex = 140
        '
        'txtQueryTimeout
        '
        Me.txtQueryTimeout.Location = New System.Drawing.Point(256, 100)
        Me.txtQueryTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtQueryTimeout.Name = "txtQueryTimeout"
        Me.txtQueryTimeout.Size = New System.Drawing.Size(52, 20)
        Me.txtQueryTimeout.TabIndex = 145
        Me.txtQueryTimeout.Text = "300"
        Me.txtQueryTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(155, 100)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(15, 15, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(98, 22)
        Me.KryptonLabel19.TabIndex = 146
        Me.KryptonLabel19.Values.Text = "Query Timeout :"
        '
        'txtConnectionTimeout
        '
        Me.txtConnectionTimeout.Location = New System.Drawing.Point(256, 69)
        Me.txtConnectionTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtConnectionTimeout.Name = "txtConnectionTimeout"
        Me.txtConnectionTimeout.Size = New System.Drawing.Size(52, 20)
        Me.txtConnectionTimeout.TabIndex = 142
        Me.txtConnectionTimeout.Text = "30"
        Me.txtConnectionTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(310, 69)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(31, 22)
        Me.KryptonLabel18.TabIndex = 144
        Me.KryptonLabel18.Values.Text = "sec."
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(126, 69)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(15, 15, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(127, 22)
        Me.KryptonLabel16.TabIndex = 143
        Me.KryptonLabel16.Values.Text = "Connection Timeout :"
        '
        'frmDatabaseProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 448)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDatabaseProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preset Database Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navProperties.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.navDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDatabase.ResumeLayout(False)
        CType(Me.pageDatabaseODBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseODBC.ResumeLayout(False)
        Me.pageDatabaseODBC.PerformLayout()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDatabaseSQLserver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseSQLserver.ResumeLayout(False)
        Me.pageDatabaseSQLserver.PerformLayout()
        CType(Me.pageDatabaseOracle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseOracle.ResumeLayout(False)
        Me.pageDatabaseOracle.PerformLayout()
        CType(Me.pageDatabaseMDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseMDB.ResumeLayout(False)
        Me.pageDatabaseMDB.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents navProperties As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHandle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtQueryTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtConnectionTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navDatabase As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageDatabaseODBC As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseSQLserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseOracle As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseMDB As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCdatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDSN As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkSQLserverPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLserverUseLogon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSQLusername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLcatalog As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkMicrosoftOracleODBC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblOraclePassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOraclePassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblOracleUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOracleUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOracleDatasource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseMDB As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMDB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents sbInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkOracleTrusted As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
