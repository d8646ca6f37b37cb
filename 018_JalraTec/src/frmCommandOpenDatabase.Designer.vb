<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandOpenDatabase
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandOpenDatabase))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageMain = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navDatabase = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageDatabaseODBC = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picODBCdatabase = New System.Windows.Forms.PictureBox()
        Me.picODBCpassword = New System.Windows.Forms.PictureBox()
        Me.picODBCusername = New System.Windows.Forms.PictureBox()
        Me.picODBCdsn = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtODBCdatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtODBCpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtODBCusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.pageDatabaseSQLserver = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picSQLpassword = New System.Windows.Forms.PictureBox()
        Me.picSQLusername = New System.Windows.Forms.PictureBox()
        Me.picSQLdatabase = New System.Windows.Forms.PictureBox()
        Me.picSQLserver = New System.Windows.Forms.PictureBox()
        Me.chkSQLserverPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSQLserverUseLogon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLcatalog = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSQLserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.pageDatabaseOracle = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkOracleTrusted = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.picOraclePassword = New System.Windows.Forms.PictureBox()
        Me.picOracleUsername = New System.Windows.Forms.PictureBox()
        Me.picOracleDatasource = New System.Windows.Forms.PictureBox()
        Me.chkMicrosoftOracleODBC = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblOraclePassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOraclePassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblOracleUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOracleUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOracleDatasource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.pageDatabaseMDB = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picMDB = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseMDB = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMDB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panelOptions = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picQueryTimeout = New System.Windows.Forms.PictureBox()
        Me.picConnectionTimeout = New System.Windows.Forms.PictureBox()
        Me.txtQueryTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picDescription = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtConnectionTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picHandle = New System.Windows.Forms.PictureBox()
        Me.pageOther = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.picOther = New System.Windows.Forms.PictureBox()
        Me.lbl2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOther = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageMain.SuspendLayout()
        CType(Me.navDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDatabase.SuspendLayout()
        CType(Me.pageDatabaseODBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseODBC.SuspendLayout()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDatabaseSQLserver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseSQLserver.SuspendLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLdatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDatabaseOracle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseOracle.SuspendLayout()
        CType(Me.picOraclePassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOracleUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOracleDatasource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDatabaseMDB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDatabaseMDB.SuspendLayout()
        CType(Me.picMDB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelOptions.SuspendLayout()
        CType(Me.picQueryTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConnectionTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOther.SuspendLayout()
        CType(Me.picOther, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(394, 445)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(394, 445)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.CloseButton.ExtraText = ""
        Me.navMain.Button.CloseButton.Image = Nothing
        Me.navMain.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.CloseButton.Text = ""
        Me.navMain.Button.CloseButton.UniqueName = "F208B03DB6E94990F208B03DB6E94990"
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.ContextButton.ExtraText = ""
        Me.navMain.Button.ContextButton.Image = Nothing
        Me.navMain.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.ContextButton.Text = ""
        Me.navMain.Button.ContextButton.UniqueName = "0A108D3E2D1D4BEC0A108D3E2D1D4BEC"
        Me.navMain.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.NextButton.ExtraText = ""
        Me.navMain.Button.NextButton.Image = Nothing
        Me.navMain.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.NextButton.Text = ""
        Me.navMain.Button.NextButton.UniqueName = "3397A3D364A6484E3397A3D364A6484E"
        Me.navMain.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.PreviousButton.ExtraText = ""
        Me.navMain.Button.PreviousButton.Image = Nothing
        Me.navMain.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.PreviousButton.Text = ""
        Me.navMain.Button.PreviousButton.UniqueName = "941541A0E6454EC0941541A0E6454EC0"
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navMain.Header.HeaderValuesPrimary.Description = ""
        Me.navMain.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navMain.Header.HeaderValuesPrimary.Image = Nothing
        Me.navMain.Header.HeaderValuesSecondary.Description = ""
        Me.navMain.Header.HeaderValuesSecondary.Heading = " "
        Me.navMain.Header.HeaderValuesSecondary.Image = Nothing
        Me.navMain.Location = New System.Drawing.Point(4, 4)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageMain, Me.pageOther})
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(382, 389)
        Me.navMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navMain.TabIndex = 163
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageMain
        '
        Me.pageMain.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageMain.Controls.Add(Me.KryptonLabel2)
        Me.pageMain.Controls.Add(Me.navDatabase)
        Me.pageMain.Controls.Add(Me.panelOptions)
        Me.pageMain.Controls.Add(Me.cmbHandle)
        Me.pageMain.Controls.Add(Me.picHandle)
        Me.pageMain.Flags = 65535
        Me.pageMain.ImageSmall = CType(resources.GetObject("pageMain.ImageSmall"), System.Drawing.Image)
        Me.pageMain.LastVisibleSet = True
        Me.pageMain.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageMain.Name = "pageMain"
        Me.pageMain.Size = New System.Drawing.Size(378, 358)
        Me.pageMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageMain.Text = "Open Database"
        Me.pageMain.ToolTipTitle = "Page ToolTip"
        Me.pageMain.UniqueName = "D225E9743AB34655D225E9743AB34655"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(35, 11)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel2.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel2.TabIndex = 152
        Me.KryptonLabel2.Text = "Handle :"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Handle :"
        '
        'navDatabase
        '
        Me.navDatabase.AllowPageReorder = False
        Me.navDatabase.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDatabase.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navDatabase.Button.CloseButton.ExtraText = ""
        Me.navDatabase.Button.CloseButton.Image = Nothing
        Me.navDatabase.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navDatabase.Button.CloseButton.Text = ""
        Me.navDatabase.Button.CloseButton.UniqueName = "FF133E7251C44570FF133E7251C44570"
        Me.navDatabase.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDatabase.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDatabase.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navDatabase.Button.ContextButton.ExtraText = ""
        Me.navDatabase.Button.ContextButton.Image = Nothing
        Me.navDatabase.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navDatabase.Button.ContextButton.Text = ""
        Me.navDatabase.Button.ContextButton.UniqueName = "7B9A7F44F13142FC7B9A7F44F13142FC"
        Me.navDatabase.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navDatabase.Button.NextButton.ExtraText = ""
        Me.navDatabase.Button.NextButton.Image = Nothing
        Me.navDatabase.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navDatabase.Button.NextButton.Text = ""
        Me.navDatabase.Button.NextButton.UniqueName = "2ABABAA4B0F440E42ABABAA4B0F440E4"
        Me.navDatabase.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navDatabase.Button.PreviousButton.ExtraText = ""
        Me.navDatabase.Button.PreviousButton.Image = Nothing
        Me.navDatabase.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navDatabase.Button.PreviousButton.Text = ""
        Me.navDatabase.Button.PreviousButton.UniqueName = "C21C89DE22F44A8DC21C89DE22F44A8D"
        Me.navDatabase.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.navDatabase.Header.HeaderValuesPrimary.Description = ""
        Me.navDatabase.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navDatabase.Header.HeaderValuesPrimary.Image = Nothing
        Me.navDatabase.Header.HeaderValuesSecondary.Description = ""
        Me.navDatabase.Header.HeaderValuesSecondary.Heading = " "
        Me.navDatabase.Header.HeaderValuesSecondary.Image = Nothing
        Me.navDatabase.Location = New System.Drawing.Point(12, 127)
        Me.navDatabase.Name = "navDatabase"
        Me.navDatabase.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.navDatabase.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageDatabaseODBC, Me.pageDatabaseSQLserver, Me.pageDatabaseOracle, Me.pageDatabaseMDB})
        Me.navDatabase.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navDatabase.SelectedIndex = 0
        Me.navDatabase.Size = New System.Drawing.Size(354, 219)
        Me.navDatabase.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navDatabase.TabIndex = 151
        Me.navDatabase.Text = "KryptonNavigator1"
        '
        'pageDatabaseODBC
        '
        Me.pageDatabaseODBC.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseODBC.Controls.Add(Me.picODBCdatabase)
        Me.pageDatabaseODBC.Controls.Add(Me.picODBCpassword)
        Me.pageDatabaseODBC.Controls.Add(Me.picODBCusername)
        Me.pageDatabaseODBC.Controls.Add(Me.picODBCdsn)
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
        Me.pageDatabaseODBC.Size = New System.Drawing.Size(350, 185)
        Me.pageDatabaseODBC.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageDatabaseODBC.Text = "ODBC"
        Me.pageDatabaseODBC.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseODBC.UniqueName = "2DADB1E536F941752DADB1E536F94175"
        '
        'picODBCdatabase
        '
        Me.picODBCdatabase.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdatabase.Image = CType(resources.GetObject("picODBCdatabase.Image"), System.Drawing.Image)
        Me.picODBCdatabase.Location = New System.Drawing.Point(81, 111)
        Me.picODBCdatabase.Name = "picODBCdatabase"
        Me.picODBCdatabase.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdatabase.TabIndex = 159
        Me.picODBCdatabase.TabStop = False
        '
        'picODBCpassword
        '
        Me.picODBCpassword.BackColor = System.Drawing.Color.Transparent
        Me.picODBCpassword.Image = CType(resources.GetObject("picODBCpassword.Image"), System.Drawing.Image)
        Me.picODBCpassword.Location = New System.Drawing.Point(81, 78)
        Me.picODBCpassword.Name = "picODBCpassword"
        Me.picODBCpassword.Size = New System.Drawing.Size(16, 16)
        Me.picODBCpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCpassword.TabIndex = 158
        Me.picODBCpassword.TabStop = False
        '
        'picODBCusername
        '
        Me.picODBCusername.BackColor = System.Drawing.Color.Transparent
        Me.picODBCusername.Image = CType(resources.GetObject("picODBCusername.Image"), System.Drawing.Image)
        Me.picODBCusername.Location = New System.Drawing.Point(81, 45)
        Me.picODBCusername.Name = "picODBCusername"
        Me.picODBCusername.Size = New System.Drawing.Size(16, 16)
        Me.picODBCusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCusername.TabIndex = 157
        Me.picODBCusername.TabStop = False
        '
        'picODBCdsn
        '
        Me.picODBCdsn.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdsn.Image = CType(resources.GetObject("picODBCdsn.Image"), System.Drawing.Image)
        Me.picODBCdsn.Location = New System.Drawing.Point(81, 12)
        Me.picODBCdsn.Name = "picODBCdsn"
        Me.picODBCdsn.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdsn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdsn.TabIndex = 156
        Me.picODBCdsn.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(11, 109)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel4.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel4.TabIndex = 155
        Me.KryptonLabel4.Text = "Database :"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Database :"
        '
        'txtODBCdatabase
        '
        Me.txtODBCdatabase.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtODBCdatabase.Location = New System.Drawing.Point(103, 109)
        Me.txtODBCdatabase.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtODBCdatabase.Name = "txtODBCdatabase"
        Me.txtODBCdatabase.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtODBCdatabase.Size = New System.Drawing.Size(239, 20)
        Me.txtODBCdatabase.TabIndex = 154
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 76)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 153
        Me.KryptonLabel3.Text = "Password :"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Password :"
        '
        'txtODBCpassword
        '
        Me.txtODBCpassword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtODBCpassword.Location = New System.Drawing.Point(103, 76)
        Me.txtODBCpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtODBCpassword.Name = "txtODBCpassword"
        Me.txtODBCpassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtODBCpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtODBCpassword.Size = New System.Drawing.Size(239, 20)
        Me.txtODBCpassword.TabIndex = 152
        Me.txtODBCpassword.UseSystemPasswordChar = True
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(7, 43)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel1.TabIndex = 151
        Me.KryptonLabel1.Text = "Username :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Username :"
        '
        'txtODBCusername
        '
        Me.txtODBCusername.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtODBCusername.Location = New System.Drawing.Point(103, 43)
        Me.txtODBCusername.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtODBCusername.Name = "txtODBCusername"
        Me.txtODBCusername.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtODBCusername.Size = New System.Drawing.Size(239, 20)
        Me.txtODBCusername.TabIndex = 150
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(37, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel5.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel5.TabIndex = 149
        Me.KryptonLabel5.Text = "DSN :"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "DSN :"
        '
        'cmbDSN
        '
        Me.cmbDSN.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbDSN.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbDSN.DropDownWidth = 300
        Me.cmbDSN.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbDSN.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbDSN.Location = New System.Drawing.Point(103, 9)
        Me.cmbDSN.Margin = New System.Windows.Forms.Padding(3, 15, 10, 3)
        Me.cmbDSN.Name = "cmbDSN"
        Me.cmbDSN.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbDSN.Size = New System.Drawing.Size(239, 21)
        Me.cmbDSN.TabIndex = 148
        '
        'pageDatabaseSQLserver
        '
        Me.pageDatabaseSQLserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseSQLserver.Controls.Add(Me.picSQLpassword)
        Me.pageDatabaseSQLserver.Controls.Add(Me.picSQLusername)
        Me.pageDatabaseSQLserver.Controls.Add(Me.picSQLdatabase)
        Me.pageDatabaseSQLserver.Controls.Add(Me.picSQLserver)
        Me.pageDatabaseSQLserver.Controls.Add(Me.chkSQLserverPersist)
        Me.pageDatabaseSQLserver.Controls.Add(Me.chkSQLserverUseLogon)
        Me.pageDatabaseSQLserver.Controls.Add(Me.KryptonLabel8)
        Me.pageDatabaseSQLserver.Controls.Add(Me.txtSQLpassword)
        Me.pageDatabaseSQLserver.Controls.Add(Me.KryptonLabel6)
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
        Me.pageDatabaseSQLserver.Size = New System.Drawing.Size(350, 185)
        Me.pageDatabaseSQLserver.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageDatabaseSQLserver.Text = "SQLserver"
        Me.pageDatabaseSQLserver.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseSQLserver.UniqueName = "03CB4F1E8E8D41B203CB4F1E8E8D41B2"
        '
        'picSQLpassword
        '
        Me.picSQLpassword.BackColor = System.Drawing.Color.Transparent
        Me.picSQLpassword.Image = CType(resources.GetObject("picSQLpassword.Image"), System.Drawing.Image)
        Me.picSQLpassword.Location = New System.Drawing.Point(82, 111)
        Me.picSQLpassword.Name = "picSQLpassword"
        Me.picSQLpassword.Size = New System.Drawing.Size(16, 16)
        Me.picSQLpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLpassword.TabIndex = 179
        Me.picSQLpassword.TabStop = False
        '
        'picSQLusername
        '
        Me.picSQLusername.BackColor = System.Drawing.Color.Transparent
        Me.picSQLusername.Image = CType(resources.GetObject("picSQLusername.Image"), System.Drawing.Image)
        Me.picSQLusername.Location = New System.Drawing.Point(82, 78)
        Me.picSQLusername.Name = "picSQLusername"
        Me.picSQLusername.Size = New System.Drawing.Size(16, 16)
        Me.picSQLusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLusername.TabIndex = 178
        Me.picSQLusername.TabStop = False
        '
        'picSQLdatabase
        '
        Me.picSQLdatabase.BackColor = System.Drawing.Color.Transparent
        Me.picSQLdatabase.Image = CType(resources.GetObject("picSQLdatabase.Image"), System.Drawing.Image)
        Me.picSQLdatabase.Location = New System.Drawing.Point(82, 45)
        Me.picSQLdatabase.Name = "picSQLdatabase"
        Me.picSQLdatabase.Size = New System.Drawing.Size(16, 16)
        Me.picSQLdatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLdatabase.TabIndex = 177
        Me.picSQLdatabase.TabStop = False
        '
        'picSQLserver
        '
        Me.picSQLserver.BackColor = System.Drawing.Color.Transparent
        Me.picSQLserver.Image = CType(resources.GetObject("picSQLserver.Image"), System.Drawing.Image)
        Me.picSQLserver.Location = New System.Drawing.Point(82, 12)
        Me.picSQLserver.Name = "picSQLserver"
        Me.picSQLserver.Size = New System.Drawing.Size(16, 16)
        Me.picSQLserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLserver.TabIndex = 176
        Me.picSQLserver.TabStop = False
        '
        'chkSQLserverPersist
        '
        Me.chkSQLserverPersist.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSQLserverPersist.Location = New System.Drawing.Point(104, 161)
        Me.chkSQLserverPersist.Name = "chkSQLserverPersist"
        Me.chkSQLserverPersist.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkSQLserverPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverPersist.TabIndex = 175
        Me.chkSQLserverPersist.Text = "Persist Security Info"
        Me.chkSQLserverPersist.Values.ExtraText = ""
        Me.chkSQLserverPersist.Values.Image = Nothing
        Me.chkSQLserverPersist.Values.Text = "Persist Security Info"
        '
        'chkSQLserverUseLogon
        '
        Me.chkSQLserverUseLogon.Checked = True
        Me.chkSQLserverUseLogon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLserverUseLogon.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkSQLserverUseLogon.Location = New System.Drawing.Point(104, 135)
        Me.chkSQLserverUseLogon.Name = "chkSQLserverUseLogon"
        Me.chkSQLserverUseLogon.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkSQLserverUseLogon.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverUseLogon.TabIndex = 174
        Me.chkSQLserverUseLogon.Text = "Trusted Connection"
        Me.chkSQLserverUseLogon.Values.ExtraText = ""
        Me.chkSQLserverUseLogon.Values.Image = Nothing
        Me.chkSQLserverUseLogon.Values.Text = "Trusted Connection"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel8.Location = New System.Drawing.Point(11, 109)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel8.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel8.TabIndex = 173
        Me.KryptonLabel8.Text = "Password :"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "Password :"
        '
        'txtSQLpassword
        '
        Me.txtSQLpassword.Enabled = False
        Me.txtSQLpassword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSQLpassword.Location = New System.Drawing.Point(104, 109)
        Me.txtSQLpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLpassword.Name = "txtSQLpassword"
        Me.txtSQLpassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSQLpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLpassword.Size = New System.Drawing.Size(238, 20)
        Me.txtSQLpassword.TabIndex = 172
        Me.txtSQLpassword.UseSystemPasswordChar = True
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel6.Location = New System.Drawing.Point(8, 76)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel6.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel6.TabIndex = 171
        Me.KryptonLabel6.Text = "Username :"
        Me.KryptonLabel6.Values.ExtraText = ""
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Username :"
        '
        'txtSQLusername
        '
        Me.txtSQLusername.Enabled = False
        Me.txtSQLusername.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSQLusername.Location = New System.Drawing.Point(104, 76)
        Me.txtSQLusername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLusername.Name = "txtSQLusername"
        Me.txtSQLusername.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSQLusername.Size = New System.Drawing.Size(238, 20)
        Me.txtSQLusername.TabIndex = 170
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel7.Location = New System.Drawing.Point(12, 43)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel7.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel7.TabIndex = 169
        Me.KryptonLabel7.Text = "Database :"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Database :"
        '
        'txtSQLcatalog
        '
        Me.txtSQLcatalog.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSQLcatalog.Location = New System.Drawing.Point(104, 43)
        Me.txtSQLcatalog.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLcatalog.Name = "txtSQLcatalog"
        Me.txtSQLcatalog.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSQLcatalog.Size = New System.Drawing.Size(238, 20)
        Me.txtSQLcatalog.TabIndex = 168
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel9.Location = New System.Drawing.Point(28, 10)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel9.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel9.TabIndex = 167
        Me.KryptonLabel9.Text = "Server :"
        Me.KryptonLabel9.Values.ExtraText = ""
        Me.KryptonLabel9.Values.Image = Nothing
        Me.KryptonLabel9.Values.Text = "Server :"
        '
        'txtSQLserver
        '
        Me.txtSQLserver.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtSQLserver.Location = New System.Drawing.Point(104, 10)
        Me.txtSQLserver.Margin = New System.Windows.Forms.Padding(3, 15, 10, 3)
        Me.txtSQLserver.Name = "txtSQLserver"
        Me.txtSQLserver.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtSQLserver.Size = New System.Drawing.Size(238, 20)
        Me.txtSQLserver.TabIndex = 166
        '
        'pageDatabaseOracle
        '
        Me.pageDatabaseOracle.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseOracle.Controls.Add(Me.chkOracleTrusted)
        Me.pageDatabaseOracle.Controls.Add(Me.picOraclePassword)
        Me.pageDatabaseOracle.Controls.Add(Me.picOracleUsername)
        Me.pageDatabaseOracle.Controls.Add(Me.picOracleDatasource)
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
        Me.pageDatabaseOracle.Size = New System.Drawing.Size(350, 185)
        Me.pageDatabaseOracle.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageDatabaseOracle.Text = "Oracle"
        Me.pageDatabaseOracle.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseOracle.UniqueName = "D203F783C5E443DCD203F783C5E443DC"
        '
        'chkOracleTrusted
        '
        Me.chkOracleTrusted.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkOracleTrusted.Location = New System.Drawing.Point(118, 102)
        Me.chkOracleTrusted.Name = "chkOracleTrusted"
        Me.chkOracleTrusted.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkOracleTrusted.Size = New System.Drawing.Size(130, 20)
        Me.chkOracleTrusted.TabIndex = 181
        Me.chkOracleTrusted.Text = "Trusted Connection"
        Me.chkOracleTrusted.Values.ExtraText = ""
        Me.chkOracleTrusted.Values.Image = Nothing
        Me.chkOracleTrusted.Values.Text = "Trusted Connection"
        '
        'picOraclePassword
        '
        Me.picOraclePassword.BackColor = System.Drawing.Color.Transparent
        Me.picOraclePassword.Image = CType(resources.GetObject("picOraclePassword.Image"), System.Drawing.Image)
        Me.picOraclePassword.Location = New System.Drawing.Point(96, 78)
        Me.picOraclePassword.Name = "picOraclePassword"
        Me.picOraclePassword.Size = New System.Drawing.Size(16, 16)
        Me.picOraclePassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOraclePassword.TabIndex = 180
        Me.picOraclePassword.TabStop = False
        '
        'picOracleUsername
        '
        Me.picOracleUsername.BackColor = System.Drawing.Color.Transparent
        Me.picOracleUsername.Image = CType(resources.GetObject("picOracleUsername.Image"), System.Drawing.Image)
        Me.picOracleUsername.Location = New System.Drawing.Point(96, 45)
        Me.picOracleUsername.Name = "picOracleUsername"
        Me.picOracleUsername.Size = New System.Drawing.Size(16, 16)
        Me.picOracleUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOracleUsername.TabIndex = 179
        Me.picOracleUsername.TabStop = False
        '
        'picOracleDatasource
        '
        Me.picOracleDatasource.BackColor = System.Drawing.Color.Transparent
        Me.picOracleDatasource.Image = CType(resources.GetObject("picOracleDatasource.Image"), System.Drawing.Image)
        Me.picOracleDatasource.Location = New System.Drawing.Point(96, 12)
        Me.picOracleDatasource.Name = "picOracleDatasource"
        Me.picOracleDatasource.Size = New System.Drawing.Size(16, 16)
        Me.picOracleDatasource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOracleDatasource.TabIndex = 178
        Me.picOracleDatasource.TabStop = False
        '
        'chkMicrosoftOracleODBC
        '
        Me.chkMicrosoftOracleODBC.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkMicrosoftOracleODBC.Location = New System.Drawing.Point(118, 128)
        Me.chkMicrosoftOracleODBC.Name = "chkMicrosoftOracleODBC"
        Me.chkMicrosoftOracleODBC.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkMicrosoftOracleODBC.Size = New System.Drawing.Size(135, 20)
        Me.chkMicrosoftOracleODBC.TabIndex = 177
        Me.chkMicrosoftOracleODBC.Text = "Use Microsoft Driver"
        Me.chkMicrosoftOracleODBC.Values.ExtraText = ""
        Me.chkMicrosoftOracleODBC.Values.Image = Nothing
        Me.chkMicrosoftOracleODBC.Values.Text = "Use Microsoft Driver"
        '
        'lblOraclePassword
        '
        Me.lblOraclePassword.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblOraclePassword.Location = New System.Drawing.Point(25, 76)
        Me.lblOraclePassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblOraclePassword.Name = "lblOraclePassword"
        Me.lblOraclePassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblOraclePassword.Size = New System.Drawing.Size(68, 20)
        Me.lblOraclePassword.TabIndex = 176
        Me.lblOraclePassword.Text = "Password :"
        Me.lblOraclePassword.Values.ExtraText = ""
        Me.lblOraclePassword.Values.Image = Nothing
        Me.lblOraclePassword.Values.Text = "Password :"
        '
        'txtOraclePassword
        '
        Me.txtOraclePassword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtOraclePassword.Location = New System.Drawing.Point(118, 76)
        Me.txtOraclePassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOraclePassword.Name = "txtOraclePassword"
        Me.txtOraclePassword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtOraclePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtOraclePassword.Size = New System.Drawing.Size(224, 20)
        Me.txtOraclePassword.TabIndex = 175
        Me.txtOraclePassword.UseSystemPasswordChar = True
        '
        'lblOracleUsername
        '
        Me.lblOracleUsername.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblOracleUsername.Location = New System.Drawing.Point(22, 43)
        Me.lblOracleUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblOracleUsername.Name = "lblOracleUsername"
        Me.lblOracleUsername.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lblOracleUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblOracleUsername.TabIndex = 174
        Me.lblOracleUsername.Text = "Username :"
        Me.lblOracleUsername.Values.ExtraText = ""
        Me.lblOracleUsername.Values.Image = Nothing
        Me.lblOracleUsername.Values.Text = "Username :"
        '
        'txtOracleUsername
        '
        Me.txtOracleUsername.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtOracleUsername.Location = New System.Drawing.Point(118, 43)
        Me.txtOracleUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOracleUsername.Name = "txtOracleUsername"
        Me.txtOracleUsername.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtOracleUsername.Size = New System.Drawing.Size(224, 20)
        Me.txtOracleUsername.TabIndex = 173
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel12.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel12.Size = New System.Drawing.Size(83, 20)
        Me.KryptonLabel12.TabIndex = 172
        Me.KryptonLabel12.Text = "Data Source :"
        Me.KryptonLabel12.Values.ExtraText = ""
        Me.KryptonLabel12.Values.Image = Nothing
        Me.KryptonLabel12.Values.Text = "Data Source :"
        '
        'txtOracleDatasource
        '
        Me.txtOracleDatasource.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtOracleDatasource.Location = New System.Drawing.Point(118, 10)
        Me.txtOracleDatasource.Margin = New System.Windows.Forms.Padding(3, 15, 10, 3)
        Me.txtOracleDatasource.Name = "txtOracleDatasource"
        Me.txtOracleDatasource.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtOracleDatasource.Size = New System.Drawing.Size(224, 20)
        Me.txtOracleDatasource.TabIndex = 171
        '
        'pageDatabaseMDB
        '
        Me.pageDatabaseMDB.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDatabaseMDB.Controls.Add(Me.picMDB)
        Me.pageDatabaseMDB.Controls.Add(Me.cmdBrowseMDB)
        Me.pageDatabaseMDB.Controls.Add(Me.KryptonLabel13)
        Me.pageDatabaseMDB.Controls.Add(Me.txtMDB)
        Me.pageDatabaseMDB.Flags = 65535
        Me.pageDatabaseMDB.ImageSmall = CType(resources.GetObject("pageDatabaseMDB.ImageSmall"), System.Drawing.Image)
        Me.pageDatabaseMDB.LastVisibleSet = True
        Me.pageDatabaseMDB.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDatabaseMDB.Name = "pageDatabaseMDB"
        Me.pageDatabaseMDB.Size = New System.Drawing.Size(350, 185)
        Me.pageDatabaseMDB.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageDatabaseMDB.Text = "MS-Access"
        Me.pageDatabaseMDB.ToolTipTitle = "Page ToolTip"
        Me.pageDatabaseMDB.UniqueName = "049003B24D80476D049003B24D80476D"
        '
        'picMDB
        '
        Me.picMDB.BackColor = System.Drawing.Color.Transparent
        Me.picMDB.Image = CType(resources.GetObject("picMDB.Image"), System.Drawing.Image)
        Me.picMDB.Location = New System.Drawing.Point(54, 12)
        Me.picMDB.Name = "picMDB"
        Me.picMDB.Size = New System.Drawing.Size(16, 16)
        Me.picMDB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMDB.TabIndex = 166
        Me.picMDB.TabStop = False
        '
        'cmdBrowseMDB
        '
        Me.cmdBrowseMDB.AutoSize = True
        Me.cmdBrowseMDB.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseMDB.Location = New System.Drawing.Point(317, 6)
        Me.cmdBrowseMDB.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseMDB.Name = "cmdBrowseMDB"
        Me.cmdBrowseMDB.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdBrowseMDB.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseMDB.TabIndex = 165
        Me.cmdBrowseMDB.Values.ExtraText = ""
        Me.cmdBrowseMDB.Values.Image = Global.JalraTec.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseMDB.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseMDB.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseMDB.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseMDB.Values.Text = ""
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel13.Location = New System.Drawing.Point(8, 10)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel13.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel13.TabIndex = 164
        Me.KryptonLabel13.Text = "MDB :"
        Me.KryptonLabel13.Values.ExtraText = ""
        Me.KryptonLabel13.Values.Image = Nothing
        Me.KryptonLabel13.Values.Text = "MDB :"
        '
        'txtMDB
        '
        Me.txtMDB.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtMDB.Location = New System.Drawing.Point(76, 10)
        Me.txtMDB.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.txtMDB.Name = "txtMDB"
        Me.txtMDB.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtMDB.Size = New System.Drawing.Size(235, 20)
        Me.txtMDB.TabIndex = 163
        '
        'panelOptions
        '
        Me.panelOptions.Controls.Add(Me.picQueryTimeout)
        Me.panelOptions.Controls.Add(Me.picConnectionTimeout)
        Me.panelOptions.Controls.Add(Me.txtQueryTimeout)
        Me.panelOptions.Controls.Add(Me.txtDescription)
        Me.panelOptions.Controls.Add(Me.KryptonLabel14)
        Me.panelOptions.Controls.Add(Me.KryptonLabel16)
        Me.panelOptions.Controls.Add(Me.picDescription)
        Me.panelOptions.Controls.Add(Me.KryptonLabel18)
        Me.panelOptions.Controls.Add(Me.txtConnectionTimeout)
        Me.panelOptions.Controls.Add(Me.KryptonLabel17)
        Me.panelOptions.Controls.Add(Me.KryptonLabel19)
        Me.panelOptions.Location = New System.Drawing.Point(5, 34)
        Me.panelOptions.Name = "panelOptions"
        Me.panelOptions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.panelOptions.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.panelOptions.Size = New System.Drawing.Size(366, 86)
        Me.panelOptions.TabIndex = 162
        '
        'picQueryTimeout
        '
        Me.picQueryTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picQueryTimeout.Image = CType(resources.GetObject("picQueryTimeout.Image"), System.Drawing.Image)
        Me.picQueryTimeout.Location = New System.Drawing.Point(236, 65)
        Me.picQueryTimeout.Name = "picQueryTimeout"
        Me.picQueryTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picQueryTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQueryTimeout.TabIndex = 163
        Me.picQueryTimeout.TabStop = False
        '
        'picConnectionTimeout
        '
        Me.picConnectionTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picConnectionTimeout.Image = CType(resources.GetObject("picConnectionTimeout.Image"), System.Drawing.Image)
        Me.picConnectionTimeout.Location = New System.Drawing.Point(236, 37)
        Me.picConnectionTimeout.Name = "picConnectionTimeout"
        Me.picConnectionTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picConnectionTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConnectionTimeout.TabIndex = 162
        Me.picConnectionTimeout.TabStop = False
        '
        'txtQueryTimeout
        '
        Me.txtQueryTimeout.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtQueryTimeout.Location = New System.Drawing.Point(258, 63)
        Me.txtQueryTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtQueryTimeout.Name = "txtQueryTimeout"
        Me.txtQueryTimeout.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtQueryTimeout.Size = New System.Drawing.Size(65, 20)
        Me.txtQueryTimeout.TabIndex = 156
        Me.txtQueryTimeout.Text = "300"
        Me.txtQueryTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDescription
        '
        Me.txtDescription.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtDescription.Location = New System.Drawing.Point(110, 6)
        Me.txtDescription.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtDescription.Size = New System.Drawing.Size(251, 20)
        Me.txtDescription.TabIndex = 161
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel14.Location = New System.Drawing.Point(6, 6)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel14.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel14.TabIndex = 160
        Me.KryptonLabel14.Text = "Description :"
        Me.KryptonLabel14.Values.ExtraText = ""
        Me.KryptonLabel14.Values.Image = Nothing
        Me.KryptonLabel14.Values.Text = "Description :"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel16.Location = New System.Drawing.Point(106, 35)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(15, 15, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel16.Size = New System.Drawing.Size(127, 20)
        Me.KryptonLabel16.TabIndex = 154
        Me.KryptonLabel16.Text = "Connection Timeout :"
        Me.KryptonLabel16.Values.ExtraText = ""
        Me.KryptonLabel16.Values.Image = Nothing
        Me.KryptonLabel16.Values.Text = "Connection Timeout :"
        '
        'picDescription
        '
        Me.picDescription.BackColor = System.Drawing.Color.Transparent
        Me.picDescription.Image = CType(resources.GetObject("picDescription.Image"), System.Drawing.Image)
        Me.picDescription.Location = New System.Drawing.Point(88, 8)
        Me.picDescription.Name = "picDescription"
        Me.picDescription.Size = New System.Drawing.Size(16, 16)
        Me.picDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDescription.TabIndex = 159
        Me.picDescription.TabStop = False
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel18.Location = New System.Drawing.Point(326, 35)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel18.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel18.TabIndex = 155
        Me.KryptonLabel18.Text = "sec."
        Me.KryptonLabel18.Values.ExtraText = ""
        Me.KryptonLabel18.Values.Image = Nothing
        Me.KryptonLabel18.Values.Text = "sec."
        '
        'txtConnectionTimeout
        '
        Me.txtConnectionTimeout.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtConnectionTimeout.Location = New System.Drawing.Point(258, 35)
        Me.txtConnectionTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtConnectionTimeout.Name = "txtConnectionTimeout"
        Me.txtConnectionTimeout.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtConnectionTimeout.Size = New System.Drawing.Size(65, 20)
        Me.txtConnectionTimeout.TabIndex = 153
        Me.txtConnectionTimeout.Text = "30"
        Me.txtConnectionTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel17.Location = New System.Drawing.Point(326, 63)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel17.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel17.TabIndex = 158
        Me.KryptonLabel17.Text = "sec."
        Me.KryptonLabel17.Values.ExtraText = ""
        Me.KryptonLabel17.Values.Image = Nothing
        Me.KryptonLabel17.Values.Text = "sec."
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel19.Location = New System.Drawing.Point(135, 63)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(15, 15, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel19.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel19.TabIndex = 157
        Me.KryptonLabel19.Text = "Query Timeout :"
        Me.KryptonLabel19.Values.ExtraText = ""
        Me.KryptonLabel19.Values.Image = Nothing
        Me.KryptonLabel19.Values.Text = "Query Timeout :"
        '
        'cmbHandle
        '
        Me.cmbHandle.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbHandle.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbHandle.DropDownWidth = 207
        Me.cmbHandle.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbHandle.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbHandle.Location = New System.Drawing.Point(115, 10)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbHandle.Size = New System.Drawing.Size(251, 21)
        Me.cmbHandle.TabIndex = 85
        '
        'picHandle
        '
        Me.picHandle.BackColor = System.Drawing.Color.Transparent
        Me.picHandle.Image = CType(resources.GetObject("picHandle.Image"), System.Drawing.Image)
        Me.picHandle.Location = New System.Drawing.Point(93, 13)
        Me.picHandle.Name = "picHandle"
        Me.picHandle.Size = New System.Drawing.Size(16, 16)
        Me.picHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandle.TabIndex = 86
        Me.picHandle.TabStop = False
        '
        'pageOther
        '
        Me.pageOther.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOther.Controls.Add(Me.picOther)
        Me.pageOther.Controls.Add(Me.lbl2)
        Me.pageOther.Controls.Add(Me.txtOther)
        Me.pageOther.Flags = 65535
        Me.pageOther.ImageSmall = CType(resources.GetObject("pageOther.ImageSmall"), System.Drawing.Image)
        Me.pageOther.LastVisibleSet = True
        Me.pageOther.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageOther.Name = "pageOther"
        Me.pageOther.Size = New System.Drawing.Size(378, 358)
        Me.pageOther.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageOther.Text = "Open Other Databases"
        Me.pageOther.ToolTipTitle = "Page ToolTip"
        Me.pageOther.UniqueName = "9888C03C72324A6D9888C03C72324A6D"
        '
        'picOther
        '
        Me.picOther.BackColor = System.Drawing.Color.Transparent
        Me.picOther.Image = CType(resources.GetObject("picOther.Image"), System.Drawing.Image)
        Me.picOther.Location = New System.Drawing.Point(13, 36)
        Me.picOther.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOther.Name = "picOther"
        Me.picOther.Size = New System.Drawing.Size(16, 16)
        Me.picOther.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOther.TabIndex = 168
        Me.picOther.TabStop = False
        '
        'lbl2
        '
        Me.lbl2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lbl2.Location = New System.Drawing.Point(30, 12)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lbl2.Size = New System.Drawing.Size(174, 20)
        Me.lbl2.TabIndex = 167
        Me.lbl2.Text = "Additional Database Handles :"
        Me.lbl2.Values.ExtraText = ""
        Me.lbl2.Values.Image = Nothing
        Me.lbl2.Values.Text = "Additional Database Handles :"
        '
        'txtOther
        '
        Me.txtOther.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtOther.Location = New System.Drawing.Point(35, 34)
        Me.txtOther.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.txtOther.Multiline = True
        Me.txtOther.Name = "txtOther"
        Me.txtOther.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtOther.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOther.Size = New System.Drawing.Size(327, 306)
        Me.txtOther.TabIndex = 166
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 399)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 80
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(269, 406)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 79
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(48, 406)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(215, 25)
        Me.cmdOk.TabIndex = 78
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 399)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 77
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandOpenDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 445)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandOpenDatabase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OpenDatabase Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageMain.ResumeLayout(False)
        Me.pageMain.PerformLayout()
        CType(Me.navDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDatabase.ResumeLayout(False)
        CType(Me.pageDatabaseODBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseODBC.ResumeLayout(False)
        Me.pageDatabaseODBC.PerformLayout()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDatabaseSQLserver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseSQLserver.ResumeLayout(False)
        Me.pageDatabaseSQLserver.PerformLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLdatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDatabaseOracle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseOracle.ResumeLayout(False)
        Me.pageDatabaseOracle.PerformLayout()
        CType(Me.picOraclePassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOracleUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOracleDatasource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDatabaseMDB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDatabaseMDB.ResumeLayout(False)
        Me.pageDatabaseMDB.PerformLayout()
        CType(Me.picMDB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelOptions.ResumeLayout(False)
        Me.panelOptions.PerformLayout()
        CType(Me.picQueryTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConnectionTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOther.ResumeLayout(False)
        Me.pageOther.PerformLayout()
        CType(Me.picOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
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
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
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
    Friend WithEvents picODBCdatabase As System.Windows.Forms.PictureBox
    Friend WithEvents picODBCpassword As System.Windows.Forms.PictureBox
    Friend WithEvents picODBCusername As System.Windows.Forms.PictureBox
    Friend WithEvents picODBCdsn As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseMDB As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMDB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLpassword As System.Windows.Forms.PictureBox
    Friend WithEvents picSQLusername As System.Windows.Forms.PictureBox
    Friend WithEvents picSQLdatabase As System.Windows.Forms.PictureBox
    Friend WithEvents picSQLserver As System.Windows.Forms.PictureBox
    Friend WithEvents picOraclePassword As System.Windows.Forms.PictureBox
    Friend WithEvents picOracleUsername As System.Windows.Forms.PictureBox
    Friend WithEvents picOracleDatasource As System.Windows.Forms.PictureBox
    Friend WithEvents picMDB As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtQueryTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtConnectionTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDescription As System.Windows.Forms.PictureBox
    Friend WithEvents panelOptions As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picQueryTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents picConnectionTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageMain As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageOther As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picOther As System.Windows.Forms.PictureBox
    Friend WithEvents lbl2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOther As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkOracleTrusted As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
