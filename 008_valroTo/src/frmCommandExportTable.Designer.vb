Partial Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Document1 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageTable = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.lblDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picDelimiter = New System.Windows.Forms.PictureBox
        Me.chkNativeMode = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAppend = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdBrowseOutputFile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOutputFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOutputFile = New System.Windows.Forms.PictureBox
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.panelODBC = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.navDBtable = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageDBtableODBC = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picODBCdsn = New System.Windows.Forms.PictureBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picODBCusername = New System.Windows.Forms.PictureBox
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.txtODBCusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtODBCdatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picODBCpassword = New System.Windows.Forms.PictureBox
        Me.picODBCdatabase = New System.Windows.Forms.PictureBox
        Me.txtODBCpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.pageDBtableSQL = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkSQLserverPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSQLserverUseLogon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLpassword = New System.Windows.Forms.PictureBox
        Me.lblSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLusername = New System.Windows.Forms.PictureBox
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLcatalog = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLcatalog = New System.Windows.Forms.PictureBox
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLserver = New System.Windows.Forms.PictureBox
        Me.panelBCP = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.chkDisableLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkTrustedConnection = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimeoutBCP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picTimeoutBCP = New System.Windows.Forms.PictureBox
        Me.lblP = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPasswordBCP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPasswordBCP = New System.Windows.Forms.PictureBox
        Me.lblU = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtUsernameBCP = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUsernameBCP = New System.Windows.Forms.PictureBox
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picServer = New System.Windows.Forms.PictureBox
        Me.cmbTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.picQuery = New System.Windows.Forms.PictureBox
        Me.rtQuery = New ActiproSoftware.SyntaxEditor.SyntaxEditor
        Me.chkUseQuery = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdBrowseTables = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkUseBCP = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblTable = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picTable = New System.Windows.Forms.PictureBox
        Me.pageSQL = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonNavigator4 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkEnableIndex = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnableTable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navIndex = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkIncludeIndex = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbVarIndex = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.navTable = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkIncludeTable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbVarTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkIfNotExist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navDBsql = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageSQLodbc = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDatabase2 = New System.Windows.Forms.PictureBox
        Me.txtPassword2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPassword2 = New System.Windows.Forms.PictureBox
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDatabase2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picUsername2 = New System.Windows.Forms.PictureBox
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbDSN2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.txtUsername2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picDSN2 = New System.Windows.Forms.PictureBox
        Me.pageSQLsqlserver = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkSQLexportPersist = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSQLexportTrusted = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.lblSQLexportPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLexportPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLexportPassword = New System.Windows.Forms.PictureBox
        Me.lblSQLexportUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLexportUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLexportUsername = New System.Windows.Forms.PictureBox
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLexportDatabase = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLexportDatabase = New System.Windows.Forms.PictureBox
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSQLexportServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picSQLexportServer = New System.Windows.Forms.PictureBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtIndexFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picIndexFilter = New System.Windows.Forms.PictureBox
        Me.cmdBrowseTable2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picTable2 = New System.Windows.Forms.PictureBox
        Me.cmbTable2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.optBoth = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optExportSQL = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optExportTable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageTable.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.panelODBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelODBC.SuspendLayout()
        CType(Me.navDBtable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDBtable.SuspendLayout()
        CType(Me.pageDBtableODBC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDBtableODBC.SuspendLayout()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageDBtableSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageDBtableSQL.SuspendLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLcatalog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelBCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBCP.SuspendLayout()
        CType(Me.picTimeoutBCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPasswordBCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsernameBCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSQL.SuspendLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator4.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.navIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navIndex.SuspendLayout()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.cmbVarIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navTable.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.cmbVarTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.navDBsql, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navDBsql.SuspendLayout()
        CType(Me.pageSQLodbc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSQLodbc.SuspendLayout()
        CType(Me.picDatabase2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDSN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDSN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSQLsqlserver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSQLsqlserver.SuspendLayout()
        CType(Me.picSQLexportPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSQLexportServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIndexFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTable2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(579, 565)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optBoth)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optExportSQL)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optExportTable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(579, 565)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(10, 43)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageTable, Me.pageSQL})
        Me.navMain.SelectedIndex = 1
        Me.navMain.Size = New System.Drawing.Size(555, 463)
        Me.navMain.TabIndex = 120
        Me.navMain.Text = "Data"
        '
        'pageTable
        '
        Me.pageTable.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageTable.Controls.Add(Me.KryptonNavigator2)
        Me.pageTable.Controls.Add(Me.KryptonNavigator1)
        Me.pageTable.Flags = 65534
        Me.pageTable.LastVisibleSet = True
        Me.pageTable.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageTable.Name = "pageTable"
        Me.pageTable.Size = New System.Drawing.Size(553, 436)
        Me.pageTable.Text = "Table"
        Me.pageTable.ToolTipTitle = "Page ToolTip"
        Me.pageTable.UniqueName = "A7ADDC49437248F24D436791F3E115EB"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(10, 323)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(533, 106)
        Me.KryptonNavigator2.TabIndex = 1
        Me.KryptonNavigator2.Text = "Columns"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.lblDelimiter)
        Me.KryptonPage2.Controls.Add(Me.txtDelimiter)
        Me.KryptonPage2.Controls.Add(Me.picDelimiter)
        Me.KryptonPage2.Controls.Add(Me.chkNativeMode)
        Me.KryptonPage2.Controls.Add(Me.chkAppend)
        Me.KryptonPage2.Controls.Add(Me.cmdBrowseOutputFile)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.txtOutputFile)
        Me.KryptonPage2.Controls.Add(Me.picOutputFile)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(529, 82)
        Me.KryptonPage2.Text = "General"
        Me.KryptonPage2.TextTitle = "Delimited Column Text File"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "F9A1036A6ACA4C3723DA98237DB0D6A3"
        '
        'lblDelimiter
        '
        Me.lblDelimiter.Location = New System.Drawing.Point(245, 54)
        Me.lblDelimiter.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.Size = New System.Drawing.Size(66, 20)
        Me.lblDelimiter.TabIndex = 155
        Me.lblDelimiter.Values.Text = "Delimiter"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(335, 54)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(153, 20)
        Me.txtDelimiter.TabIndex = 20
        Me.txtDelimiter.Text = ","
        '
        'picDelimiter
        '
        Me.picDelimiter.BackColor = System.Drawing.Color.Transparent
        Me.picDelimiter.Image = My.Resources.Resources.pin_blue
        Me.picDelimiter.Location = New System.Drawing.Point(313, 56)
        Me.picDelimiter.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDelimiter.Name = "picDelimiter"
        Me.picDelimiter.Size = New System.Drawing.Size(16, 16)
        Me.picDelimiter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelimiter.TabIndex = 154
        Me.picDelimiter.TabStop = False
        '
        'chkNativeMode
        '
        Me.chkNativeMode.Location = New System.Drawing.Point(29, 54)
        Me.chkNativeMode.Name = "chkNativeMode"
        Me.chkNativeMode.Size = New System.Drawing.Size(94, 20)
        Me.chkNativeMode.TabIndex = 19
        Me.chkNativeMode.Values.Text = "Native Mode"
        Me.chkNativeMode.Visible = False
        '
        'chkAppend
        '
        Me.chkAppend.Location = New System.Drawing.Point(29, 54)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(67, 20)
        Me.chkAppend.TabIndex = 18
        Me.chkAppend.Values.Text = "Append"
        '
        'cmdBrowseOutputFile
        '
        Me.cmdBrowseOutputFile.AutoSize = True
        Me.cmdBrowseOutputFile.Location = New System.Drawing.Point(494, 24)
        Me.cmdBrowseOutputFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutputFile.Name = "cmdBrowseOutputFile"
        Me.cmdBrowseOutputFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutputFile.TabIndex = 17
        Me.cmdBrowseOutputFile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutputFile.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(24, 6)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel7.TabIndex = 89
        Me.KryptonLabel7.Values.Text = "Output File"
        '
        'txtOutputFile
        '
        Me.txtOutputFile.Location = New System.Drawing.Point(29, 28)
        Me.txtOutputFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutputFile.Name = "txtOutputFile"
        Me.txtOutputFile.Size = New System.Drawing.Size(459, 20)
        Me.txtOutputFile.TabIndex = 16
        '
        'picOutputFile
        '
        Me.picOutputFile.BackColor = System.Drawing.Color.Transparent
        Me.picOutputFile.Image = My.Resources.Resources.pin_blue
        Me.picOutputFile.Location = New System.Drawing.Point(7, 30)
        Me.picOutputFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutputFile.Name = "picOutputFile"
        Me.picOutputFile.Size = New System.Drawing.Size(16, 16)
        Me.picOutputFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputFile.TabIndex = 87
        Me.picOutputFile.TabStop = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(533, 307)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "Source"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.panelODBC)
        Me.KryptonPage1.Controls.Add(Me.panelBCP)
        Me.KryptonPage1.Controls.Add(Me.cmbTable)
        Me.KryptonPage1.Controls.Add(Me.picQuery)
        Me.KryptonPage1.Controls.Add(Me.rtQuery)
        Me.KryptonPage1.Controls.Add(Me.chkUseQuery)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseTables)
        Me.KryptonPage1.Controls.Add(Me.chkUseBCP)
        Me.KryptonPage1.Controls.Add(Me.lblTable)
        Me.KryptonPage1.Controls.Add(Me.picTable)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(529, 283)
        Me.KryptonPage1.Text = "Database"
        Me.KryptonPage1.TextTitle = "From Database Table"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "A72FBE9D69AB4705BA90B2EA59FEC8ED"
        '
        'panelODBC
        '
        Me.panelODBC.Controls.Add(Me.navDBtable)
        Me.panelODBC.Location = New System.Drawing.Point(5, 4)
        Me.panelODBC.Margin = New System.Windows.Forms.Padding(5)
        Me.panelODBC.Name = "panelODBC"
        Me.panelODBC.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridHeaderSheet
        Me.panelODBC.Size = New System.Drawing.Size(521, 126)
        Me.panelODBC.TabIndex = 0
        '
        'navDBtable
        '
        Me.navDBtable.AllowPageReorder = False
        Me.navDBtable.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDBtable.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDBtable.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDBtable.Location = New System.Drawing.Point(2, 2)
        Me.navDBtable.Name = "navDBtable"
        Me.navDBtable.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageDBtableODBC, Me.pageDBtableSQL})
        Me.navDBtable.SelectedIndex = 0
        Me.navDBtable.Size = New System.Drawing.Size(517, 120)
        Me.navDBtable.TabIndex = 165
        Me.navDBtable.Text = "Connection"
        '
        'pageDBtableODBC
        '
        Me.pageDBtableODBC.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel1)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel12)
        Me.pageDBtableODBC.Controls.Add(Me.picODBCdsn)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel5)
        Me.pageDBtableODBC.Controls.Add(Me.cmbDSN)
        Me.pageDBtableODBC.Controls.Add(Me.txtTimeout)
        Me.pageDBtableODBC.Controls.Add(Me.picODBCusername)
        Me.pageDBtableODBC.Controls.Add(Me.picTimeout)
        Me.pageDBtableODBC.Controls.Add(Me.txtODBCusername)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel4)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel2)
        Me.pageDBtableODBC.Controls.Add(Me.txtODBCdatabase)
        Me.pageDBtableODBC.Controls.Add(Me.picODBCpassword)
        Me.pageDBtableODBC.Controls.Add(Me.picODBCdatabase)
        Me.pageDBtableODBC.Controls.Add(Me.txtODBCpassword)
        Me.pageDBtableODBC.Controls.Add(Me.KryptonLabel3)
        Me.pageDBtableODBC.Flags = 65534
        Me.pageDBtableODBC.LastVisibleSet = True
        Me.pageDBtableODBC.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDBtableODBC.Name = "pageDBtableODBC"
        Me.pageDBtableODBC.Size = New System.Drawing.Size(515, 93)
        Me.pageDBtableODBC.Text = "ODBC"
        Me.pageDBtableODBC.ToolTipTitle = "Page ToolTip"
        Me.pageDBtableODBC.UniqueName = "B1CFD3FB87B346C459ACAB0E52A25540"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(32, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel1.TabIndex = 134
        Me.KryptonLabel1.Values.Text = "Server"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(447, 64)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel12.TabIndex = 164
        Me.KryptonLabel12.Values.Text = "Time"
        '
        'picODBCdsn
        '
        Me.picODBCdsn.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdsn.Image = My.Resources.Resources.pin_blue
        Me.picODBCdsn.Location = New System.Drawing.Point(75, 12)
        Me.picODBCdsn.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCdsn.Name = "picODBCdsn"
        Me.picODBCdsn.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdsn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdsn.TabIndex = 132
        Me.picODBCdsn.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(258, 64)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel5.TabIndex = 146
        Me.KryptonLabel5.Values.Text = "Password"
        '
        'cmbDSN
        '
        Me.cmbDSN.DropDownWidth = 300
        Me.cmbDSN.Location = New System.Drawing.Point(97, 9)
        Me.cmbDSN.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDSN.Name = "cmbDSN"
        Me.cmbDSN.Size = New System.Drawing.Size(153, 21)
        Me.cmbDSN.TabIndex = 1
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(344, 64)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(101, 20)
        Me.txtTimeout.TabIndex = 5
        Me.txtTimeout.Text = "30"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picODBCusername
        '
        Me.picODBCusername.BackColor = System.Drawing.Color.Transparent
        Me.picODBCusername.Image = My.Resources.Resources.pin_blue
        Me.picODBCusername.Location = New System.Drawing.Point(75, 40)
        Me.picODBCusername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCusername.Name = "picODBCusername"
        Me.picODBCusername.Size = New System.Drawing.Size(16, 16)
        Me.picODBCusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCusername.TabIndex = 135
        Me.picODBCusername.TabStop = False
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(322, 66)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 144
        Me.picTimeout.TabStop = False
        '
        'txtODBCusername
        '
        Me.txtODBCusername.Location = New System.Drawing.Point(97, 38)
        Me.txtODBCusername.Name = "txtODBCusername"
        Me.txtODBCusername.Size = New System.Drawing.Size(153, 20)
        Me.txtODBCusername.TabIndex = 2
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(253, 38)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel4.TabIndex = 143
        Me.KryptonLabel4.Values.Text = "Database"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(2, 38)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel2.TabIndex = 137
        Me.KryptonLabel2.Values.Text = "Username"
        '
        'txtODBCdatabase
        '
        Me.txtODBCdatabase.Location = New System.Drawing.Point(344, 38)
        Me.txtODBCdatabase.Name = "txtODBCdatabase"
        Me.txtODBCdatabase.Size = New System.Drawing.Size(153, 20)
        Me.txtODBCdatabase.TabIndex = 4
        '
        'picODBCpassword
        '
        Me.picODBCpassword.BackColor = System.Drawing.Color.Transparent
        Me.picODBCpassword.Image = My.Resources.Resources.pin_blue
        Me.picODBCpassword.Location = New System.Drawing.Point(75, 66)
        Me.picODBCpassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCpassword.Name = "picODBCpassword"
        Me.picODBCpassword.Size = New System.Drawing.Size(16, 16)
        Me.picODBCpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCpassword.TabIndex = 138
        Me.picODBCpassword.TabStop = False
        '
        'picODBCdatabase
        '
        Me.picODBCdatabase.BackColor = System.Drawing.Color.Transparent
        Me.picODBCdatabase.Image = My.Resources.Resources.pin_blue
        Me.picODBCdatabase.Location = New System.Drawing.Point(322, 40)
        Me.picODBCdatabase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picODBCdatabase.Name = "picODBCdatabase"
        Me.picODBCdatabase.Size = New System.Drawing.Size(16, 16)
        Me.picODBCdatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picODBCdatabase.TabIndex = 141
        Me.picODBCdatabase.TabStop = False
        '
        'txtODBCpassword
        '
        Me.txtODBCpassword.Location = New System.Drawing.Point(97, 64)
        Me.txtODBCpassword.Name = "txtODBCpassword"
        Me.txtODBCpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtODBCpassword.Size = New System.Drawing.Size(153, 20)
        Me.txtODBCpassword.TabIndex = 3
        Me.txtODBCpassword.UseSystemPasswordChar = True
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(5, 64)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel3.TabIndex = 140
        Me.KryptonLabel3.Values.Text = "Password"
        '
        'pageDBtableSQL
        '
        Me.pageDBtableSQL.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageDBtableSQL.Controls.Add(Me.chkSQLserverPersist)
        Me.pageDBtableSQL.Controls.Add(Me.chkSQLserverUseLogon)
        Me.pageDBtableSQL.Controls.Add(Me.lblSQLpassword)
        Me.pageDBtableSQL.Controls.Add(Me.txtSQLpassword)
        Me.pageDBtableSQL.Controls.Add(Me.picSQLpassword)
        Me.pageDBtableSQL.Controls.Add(Me.lblSQLusername)
        Me.pageDBtableSQL.Controls.Add(Me.txtSQLusername)
        Me.pageDBtableSQL.Controls.Add(Me.picSQLusername)
        Me.pageDBtableSQL.Controls.Add(Me.KryptonLabel13)
        Me.pageDBtableSQL.Controls.Add(Me.txtSQLcatalog)
        Me.pageDBtableSQL.Controls.Add(Me.picSQLcatalog)
        Me.pageDBtableSQL.Controls.Add(Me.KryptonLabel21)
        Me.pageDBtableSQL.Controls.Add(Me.txtSQLserver)
        Me.pageDBtableSQL.Controls.Add(Me.picSQLserver)
        Me.pageDBtableSQL.Flags = 65534
        Me.pageDBtableSQL.LastVisibleSet = True
        Me.pageDBtableSQL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageDBtableSQL.Name = "pageDBtableSQL"
        Me.pageDBtableSQL.Size = New System.Drawing.Size(515, 93)
        Me.pageDBtableSQL.Text = "Microsoft SQL Server"
        Me.pageDBtableSQL.ToolTipTitle = "Page ToolTip"
        Me.pageDBtableSQL.UniqueName = "CB47C0D92ECF411106E0A533BB600D64"
        '
        'chkSQLserverPersist
        '
        Me.chkSQLserverPersist.Location = New System.Drawing.Point(351, 64)
        Me.chkSQLserverPersist.Name = "chkSQLserverPersist"
        Me.chkSQLserverPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverPersist.TabIndex = 144
        Me.chkSQLserverPersist.Values.Text = "Persist connection"
        '
        'chkSQLserverUseLogon
        '
        Me.chkSQLserverUseLogon.Checked = True
        Me.chkSQLserverUseLogon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLserverUseLogon.Location = New System.Drawing.Point(97, 64)
        Me.chkSQLserverUseLogon.Name = "chkSQLserverUseLogon"
        Me.chkSQLserverUseLogon.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLserverUseLogon.TabIndex = 143
        Me.chkSQLserverUseLogon.Values.Text = "Use SQL Server Logon"
        '
        'lblSQLpassword
        '
        Me.lblSQLpassword.Enabled = False
        Me.lblSQLpassword.Location = New System.Drawing.Point(256, 35)
        Me.lblSQLpassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLpassword.Name = "lblSQLpassword"
        Me.lblSQLpassword.Size = New System.Drawing.Size(68, 20)
        Me.lblSQLpassword.TabIndex = 149
        Me.lblSQLpassword.Values.Text = "Password"
        '
        'txtSQLpassword
        '
        Me.txtSQLpassword.Enabled = False
        Me.txtSQLpassword.Location = New System.Drawing.Point(351, 35)
        Me.txtSQLpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLpassword.Name = "txtSQLpassword"
        Me.txtSQLpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLpassword.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLpassword.TabIndex = 142
        Me.txtSQLpassword.UseSystemPasswordChar = True
        '
        'picSQLpassword
        '
        Me.picSQLpassword.BackColor = System.Drawing.Color.Transparent
        Me.picSQLpassword.Enabled = False
        Me.picSQLpassword.Image = My.Resources.Resources.pin_blue
        Me.picSQLpassword.Location = New System.Drawing.Point(329, 37)
        Me.picSQLpassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLpassword.Name = "picSQLpassword"
        Me.picSQLpassword.Size = New System.Drawing.Size(16, 16)
        Me.picSQLpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLpassword.TabIndex = 147
        Me.picSQLpassword.TabStop = False
        '
        'lblSQLusername
        '
        Me.lblSQLusername.Enabled = False
        Me.lblSQLusername.Location = New System.Drawing.Point(256, 10)
        Me.lblSQLusername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLusername.Name = "lblSQLusername"
        Me.lblSQLusername.Size = New System.Drawing.Size(71, 20)
        Me.lblSQLusername.TabIndex = 146
        Me.lblSQLusername.Values.Text = "Username"
        '
        'txtSQLusername
        '
        Me.txtSQLusername.Enabled = False
        Me.txtSQLusername.Location = New System.Drawing.Point(351, 10)
        Me.txtSQLusername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLusername.Name = "txtSQLusername"
        Me.txtSQLusername.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLusername.TabIndex = 141
        '
        'picSQLusername
        '
        Me.picSQLusername.BackColor = System.Drawing.Color.Transparent
        Me.picSQLusername.Enabled = False
        Me.picSQLusername.Image = My.Resources.Resources.pin_blue
        Me.picSQLusername.Location = New System.Drawing.Point(329, 12)
        Me.picSQLusername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLusername.Name = "picSQLusername"
        Me.picSQLusername.Size = New System.Drawing.Size(16, 16)
        Me.picSQLusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLusername.TabIndex = 144
        Me.picSQLusername.TabStop = False
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(6, 35)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel13.TabIndex = 143
        Me.KryptonLabel13.Values.Text = "Catalog"
        '
        'txtSQLcatalog
        '
        Me.txtSQLcatalog.Location = New System.Drawing.Point(97, 35)
        Me.txtSQLcatalog.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLcatalog.Name = "txtSQLcatalog"
        Me.txtSQLcatalog.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLcatalog.TabIndex = 140
        '
        'picSQLcatalog
        '
        Me.picSQLcatalog.BackColor = System.Drawing.Color.Transparent
        Me.picSQLcatalog.Image = My.Resources.Resources.pin_blue
        Me.picSQLcatalog.Location = New System.Drawing.Point(75, 37)
        Me.picSQLcatalog.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLcatalog.Name = "picSQLcatalog"
        Me.picSQLcatalog.Size = New System.Drawing.Size(16, 16)
        Me.picSQLcatalog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLcatalog.TabIndex = 141
        Me.picSQLcatalog.TabStop = False
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel21.TabIndex = 140
        Me.KryptonLabel21.Values.Text = "Server"
        '
        'txtSQLserver
        '
        Me.txtSQLserver.Location = New System.Drawing.Point(97, 10)
        Me.txtSQLserver.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtSQLserver.Name = "txtSQLserver"
        Me.txtSQLserver.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLserver.TabIndex = 139
        '
        'picSQLserver
        '
        Me.picSQLserver.BackColor = System.Drawing.Color.Transparent
        Me.picSQLserver.Image = My.Resources.Resources.pin_blue
        Me.picSQLserver.Location = New System.Drawing.Point(75, 12)
        Me.picSQLserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLserver.Name = "picSQLserver"
        Me.picSQLserver.Size = New System.Drawing.Size(16, 16)
        Me.picSQLserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLserver.TabIndex = 138
        Me.picSQLserver.TabStop = False
        '
        'panelBCP
        '
        Me.panelBCP.Controls.Add(Me.chkDisableLogging)
        Me.panelBCP.Controls.Add(Me.chkTrustedConnection)
        Me.panelBCP.Controls.Add(Me.KryptonLabel11)
        Me.panelBCP.Controls.Add(Me.txtServer)
        Me.panelBCP.Controls.Add(Me.KryptonLabel6)
        Me.panelBCP.Controls.Add(Me.txtTimeoutBCP)
        Me.panelBCP.Controls.Add(Me.picTimeoutBCP)
        Me.panelBCP.Controls.Add(Me.lblP)
        Me.panelBCP.Controls.Add(Me.txtPasswordBCP)
        Me.panelBCP.Controls.Add(Me.picPasswordBCP)
        Me.panelBCP.Controls.Add(Me.lblU)
        Me.panelBCP.Controls.Add(Me.txtUsernameBCP)
        Me.panelBCP.Controls.Add(Me.picUsernameBCP)
        Me.panelBCP.Controls.Add(Me.KryptonLabel10)
        Me.panelBCP.Controls.Add(Me.picServer)
        Me.panelBCP.Location = New System.Drawing.Point(7, 6)
        Me.panelBCP.Name = "panelBCP"
        Me.panelBCP.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridHeaderSheet
        Me.panelBCP.Size = New System.Drawing.Size(519, 122)
        Me.panelBCP.TabIndex = 1
        Me.panelBCP.Visible = False
        '
        'chkDisableLogging
        '
        Me.chkDisableLogging.Location = New System.Drawing.Point(343, 30)
        Me.chkDisableLogging.Name = "chkDisableLogging"
        Me.chkDisableLogging.Size = New System.Drawing.Size(112, 20)
        Me.chkDisableLogging.TabIndex = 10
        Me.chkDisableLogging.Values.Text = "Disable Logging"
        '
        'chkTrustedConnection
        '
        Me.chkTrustedConnection.Location = New System.Drawing.Point(343, 2)
        Me.chkTrustedConnection.Name = "chkTrustedConnection"
        Me.chkTrustedConnection.Size = New System.Drawing.Size(130, 20)
        Me.chkTrustedConnection.TabIndex = 9
        Me.chkTrustedConnection.Values.Text = "Trusted Connection"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(446, 56)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel11.TabIndex = 163
        Me.KryptonLabel11.Values.Text = "Time"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(96, 2)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(153, 20)
        Me.txtServer.TabIndex = 6
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(257, 56)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel6.TabIndex = 161
        Me.KryptonLabel6.Values.Text = "Password"
        '
        'txtTimeoutBCP
        '
        Me.txtTimeoutBCP.Location = New System.Drawing.Point(343, 56)
        Me.txtTimeoutBCP.Name = "txtTimeoutBCP"
        Me.txtTimeoutBCP.Size = New System.Drawing.Size(101, 20)
        Me.txtTimeoutBCP.TabIndex = 11
        Me.txtTimeoutBCP.Text = "30"
        Me.txtTimeoutBCP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeoutBCP
        '
        Me.picTimeoutBCP.BackColor = System.Drawing.Color.Transparent
        Me.picTimeoutBCP.Image = My.Resources.Resources.pin_blue
        Me.picTimeoutBCP.Location = New System.Drawing.Point(321, 58)
        Me.picTimeoutBCP.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeoutBCP.Name = "picTimeoutBCP"
        Me.picTimeoutBCP.Size = New System.Drawing.Size(16, 16)
        Me.picTimeoutBCP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeoutBCP.TabIndex = 159
        Me.picTimeoutBCP.TabStop = False
        '
        'lblP
        '
        Me.lblP.Location = New System.Drawing.Point(4, 56)
        Me.lblP.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblP.Name = "lblP"
        Me.lblP.Size = New System.Drawing.Size(68, 20)
        Me.lblP.TabIndex = 155
        Me.lblP.Values.Text = "Password"
        '
        'txtPasswordBCP
        '
        Me.txtPasswordBCP.Location = New System.Drawing.Point(96, 56)
        Me.txtPasswordBCP.Name = "txtPasswordBCP"
        Me.txtPasswordBCP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPasswordBCP.Size = New System.Drawing.Size(153, 20)
        Me.txtPasswordBCP.TabIndex = 8
        Me.txtPasswordBCP.UseSystemPasswordChar = True
        '
        'picPasswordBCP
        '
        Me.picPasswordBCP.BackColor = System.Drawing.Color.Transparent
        Me.picPasswordBCP.Image = My.Resources.Resources.pin_blue
        Me.picPasswordBCP.Location = New System.Drawing.Point(74, 58)
        Me.picPasswordBCP.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPasswordBCP.Name = "picPasswordBCP"
        Me.picPasswordBCP.Size = New System.Drawing.Size(16, 16)
        Me.picPasswordBCP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPasswordBCP.TabIndex = 153
        Me.picPasswordBCP.TabStop = False
        '
        'lblU
        '
        Me.lblU.Location = New System.Drawing.Point(1, 30)
        Me.lblU.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblU.Name = "lblU"
        Me.lblU.Size = New System.Drawing.Size(71, 20)
        Me.lblU.TabIndex = 152
        Me.lblU.Values.Text = "Username"
        '
        'txtUsernameBCP
        '
        Me.txtUsernameBCP.Location = New System.Drawing.Point(96, 30)
        Me.txtUsernameBCP.Name = "txtUsernameBCP"
        Me.txtUsernameBCP.Size = New System.Drawing.Size(153, 20)
        Me.txtUsernameBCP.TabIndex = 7
        '
        'picUsernameBCP
        '
        Me.picUsernameBCP.BackColor = System.Drawing.Color.Transparent
        Me.picUsernameBCP.Image = My.Resources.Resources.pin_blue
        Me.picUsernameBCP.Location = New System.Drawing.Point(74, 32)
        Me.picUsernameBCP.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsernameBCP.Name = "picUsernameBCP"
        Me.picUsernameBCP.Size = New System.Drawing.Size(16, 16)
        Me.picUsernameBCP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsernameBCP.TabIndex = 150
        Me.picUsernameBCP.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(27, 2)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel10.TabIndex = 149
        Me.KryptonLabel10.Values.Text = "Server"
        '
        'picServer
        '
        Me.picServer.BackColor = System.Drawing.Color.Transparent
        Me.picServer.Image = My.Resources.Resources.pin_blue
        Me.picServer.Location = New System.Drawing.Point(74, 4)
        Me.picServer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picServer.Name = "picServer"
        Me.picServer.Size = New System.Drawing.Size(16, 16)
        Me.picServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServer.TabIndex = 147
        Me.picServer.TabStop = False
        '
        'cmbTable
        '
        Me.cmbTable.DropDownWidth = 300
        Me.cmbTable.Location = New System.Drawing.Point(203, 138)
        Me.cmbTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbTable.Name = "cmbTable"
        Me.cmbTable.Size = New System.Drawing.Size(153, 21)
        Me.cmbTable.TabIndex = 12
        '
        'picQuery
        '
        Me.picQuery.BackColor = System.Drawing.Color.Transparent
        Me.picQuery.Enabled = False
        Me.picQuery.Image = My.Resources.Resources.pin_blue
        Me.picQuery.Location = New System.Drawing.Point(9, 183)
        Me.picQuery.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picQuery.Name = "picQuery"
        Me.picQuery.Size = New System.Drawing.Size(16, 16)
        Me.picQuery.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQuery.TabIndex = 162
        Me.picQuery.TabStop = False
        '
        'rtQuery
        '
        Me.rtQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtQuery.CurrentLineHighlightingVisible = True
        Me.rtQuery.Document = Document1
        Me.rtQuery.Enabled = False
        Me.rtQuery.IndicatorMarginVisible = False
        Me.rtQuery.LineNumberMarginVisible = True
        Me.rtQuery.LineNumberMarginWidth = 30
        Me.rtQuery.Location = New System.Drawing.Point(31, 165)
        Me.rtQuery.Name = "rtQuery"
        Me.rtQuery.SelectionMarginWidth = 10
        Me.rtQuery.Size = New System.Drawing.Size(495, 115)
        Me.rtQuery.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.rtQuery.TabIndex = 15
        '
        'chkUseQuery
        '
        Me.chkUseQuery.Location = New System.Drawing.Point(31, 141)
        Me.chkUseQuery.Name = "chkUseQuery"
        Me.chkUseQuery.Size = New System.Drawing.Size(86, 20)
        Me.chkUseQuery.TabIndex = 15
        Me.chkUseQuery.Values.Text = "Use Query"
        '
        'cmdBrowseTables
        '
        Me.cmdBrowseTables.AutoSize = True
        Me.cmdBrowseTables.Location = New System.Drawing.Point(362, 135)
        Me.cmdBrowseTables.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTables.Name = "cmdBrowseTables"
        Me.cmdBrowseTables.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTables.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdBrowseTables, "Browse Tables")
        Me.cmdBrowseTables.Values.Image = My.Resources.Resources.data_connection
        Me.cmdBrowseTables.Values.Text = ""
        '
        'chkUseBCP
        '
        Me.chkUseBCP.Location = New System.Drawing.Point(450, 139)
        Me.chkUseBCP.Name = "chkUseBCP"
        Me.chkUseBCP.Size = New System.Drawing.Size(69, 20)
        Me.chkUseBCP.TabIndex = 14
        Me.chkUseBCP.Values.Text = "Use BCP"
        '
        'lblTable
        '
        Me.lblTable.Location = New System.Drawing.Point(133, 139)
        Me.lblTable.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblTable.Name = "lblTable"
        Me.lblTable.Size = New System.Drawing.Size(46, 20)
        Me.lblTable.TabIndex = 161
        Me.lblTable.Values.Text = "Table"
        '
        'picTable
        '
        Me.picTable.BackColor = System.Drawing.Color.Transparent
        Me.picTable.Image = My.Resources.Resources.pin_blue
        Me.picTable.Location = New System.Drawing.Point(181, 141)
        Me.picTable.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTable.Name = "picTable"
        Me.picTable.Size = New System.Drawing.Size(16, 16)
        Me.picTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTable.TabIndex = 159
        Me.picTable.TabStop = False
        '
        'pageSQL
        '
        Me.pageSQL.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSQL.Controls.Add(Me.KryptonNavigator4)
        Me.pageSQL.Controls.Add(Me.KryptonNavigator3)
        Me.pageSQL.Flags = 65534
        Me.pageSQL.LastVisibleSet = True
        Me.pageSQL.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSQL.Name = "pageSQL"
        Me.pageSQL.Size = New System.Drawing.Size(553, 436)
        Me.pageSQL.Text = "Query"
        Me.pageSQL.ToolTipTitle = "Page ToolTip"
        Me.pageSQL.UniqueName = "473945495ACC47A1713AAD28770C36A2"
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator4.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator4.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator4.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator4.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator4.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator4.Location = New System.Drawing.Point(10, 249)
        Me.KryptonNavigator4.Name = "KryptonNavigator4"
        Me.KryptonNavigator4.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.KryptonNavigator4.SelectedIndex = 0
        Me.KryptonNavigator4.Size = New System.Drawing.Size(533, 155)
        Me.KryptonNavigator4.TabIndex = 182
        Me.KryptonNavigator4.Text = "Indexes"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.chkEnableIndex)
        Me.KryptonPage4.Controls.Add(Me.chkEnableTable)
        Me.KryptonPage4.Controls.Add(Me.navIndex)
        Me.KryptonPage4.Controls.Add(Me.navTable)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(529, 131)
        Me.KryptonPage4.Text = "Table Indexes"
        Me.KryptonPage4.TextTitle = "Table Indexes"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "36E89E4E084A43AD6FFC0B0A88FD7E32"
        '
        'chkEnableIndex
        '
        Me.chkEnableIndex.Location = New System.Drawing.Point(272, 11)
        Me.chkEnableIndex.Name = "chkEnableIndex"
        Me.chkEnableIndex.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableIndex.TabIndex = 11
        Me.chkEnableIndex.Values.Text = "Enable"
        '
        'chkEnableTable
        '
        Me.chkEnableTable.Location = New System.Drawing.Point(12, 11)
        Me.chkEnableTable.Name = "chkEnableTable"
        Me.chkEnableTable.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableTable.TabIndex = 9
        Me.chkEnableTable.Values.Text = "Enable"
        '
        'navIndex
        '
        Me.navIndex.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navIndex.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navIndex.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navIndex.Enabled = False
        Me.navIndex.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.navIndex.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navIndex.Header.HeaderVisibleSecondary = False
        Me.navIndex.Location = New System.Drawing.Point(270, 10)
        Me.navIndex.Margin = New System.Windows.Forms.Padding(3, 10, 10, 10)
        Me.navIndex.Name = "navIndex"
        Me.navIndex.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navIndex.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage6})
        Me.navIndex.SelectedIndex = 0
        Me.navIndex.Size = New System.Drawing.Size(249, 109)
        Me.navIndex.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navIndex.TabIndex = 184
        Me.navIndex.Text = "Index"
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.chkIncludeIndex)
        Me.KryptonPage6.Controls.Add(Me.cmbVarIndex)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage6.Flags = 65534
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = "KryptonPage6"
        Me.KryptonPage6.Size = New System.Drawing.Size(245, 85)
        Me.KryptonPage6.Text = "Page"
        Me.KryptonPage6.TextTitle = "Index"
        Me.KryptonPage6.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage6.UniqueName = "26DCF96EEFC242573745D9FE287869D1"
        '
        'chkIncludeIndex
        '
        Me.chkIncludeIndex.Location = New System.Drawing.Point(10, 56)
        Me.chkIncludeIndex.Name = "chkIncludeIndex"
        Me.chkIncludeIndex.Size = New System.Drawing.Size(163, 20)
        Me.chkIncludeIndex.TabIndex = 13
        Me.chkIncludeIndex.Values.Text = "Include index column"
        '
        'cmbVarIndex
        '
        Me.cmbVarIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarIndex.DropDownWidth = 299
        Me.cmbVarIndex.Location = New System.Drawing.Point(10, 29)
        Me.cmbVarIndex.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarIndex.Name = "cmbVarIndex"
        Me.cmbVarIndex.Size = New System.Drawing.Size(220, 21)
        Me.cmbVarIndex.TabIndex = 12
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(8, 7)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel20.TabIndex = 120
        Me.KryptonLabel20.Values.Text = "Index Variable"
        '
        'navTable
        '
        Me.navTable.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navTable.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navTable.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navTable.Enabled = False
        Me.navTable.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.navTable.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navTable.Header.HeaderVisibleSecondary = False
        Me.navTable.Location = New System.Drawing.Point(10, 10)
        Me.navTable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.navTable.Name = "navTable"
        Me.navTable.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navTable.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.navTable.SelectedIndex = 0
        Me.navTable.Size = New System.Drawing.Size(249, 109)
        Me.navTable.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navTable.TabIndex = 183
        Me.navTable.Text = "Table"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.chkIncludeTable)
        Me.KryptonPage5.Controls.Add(Me.cmbVarTable)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 10)
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(245, 85)
        Me.KryptonPage5.Text = "Page"
        Me.KryptonPage5.TextTitle = "Table"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "A4A66B59C723414554CC02E4E6D29007"
        '
        'chkIncludeTable
        '
        Me.chkIncludeTable.Location = New System.Drawing.Point(10, 56)
        Me.chkIncludeTable.Name = "chkIncludeTable"
        Me.chkIncludeTable.Size = New System.Drawing.Size(163, 20)
        Me.chkIncludeTable.TabIndex = 11
        Me.chkIncludeTable.Values.Text = "Include table drop"
        '
        'cmbVarTable
        '
        Me.cmbVarTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarTable.DropDownWidth = 299
        Me.cmbVarTable.Location = New System.Drawing.Point(10, 29)
        Me.cmbVarTable.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarTable.Name = "cmbVarTable"
        Me.cmbVarTable.Size = New System.Drawing.Size(220, 21)
        Me.cmbVarTable.TabIndex = 10
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(8, 7)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel19.TabIndex = 118
        Me.KryptonLabel19.Values.Text = "Table Variable"
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator3.Name = "KryptonNavigator3"
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(533, 233)
        Me.KryptonNavigator3.TabIndex = 181
        Me.KryptonNavigator3.Text = "Data"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.chkIfNotExist)
        Me.KryptonPage3.Controls.Add(Me.navDBsql)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage3.Controls.Add(Me.txtIndexFilter)
        Me.KryptonPage3.Controls.Add(Me.picIndexFilter)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowseTable2)
        Me.KryptonPage3.Controls.Add(Me.picTable2)
        Me.KryptonPage3.Controls.Add(Me.cmbTable2)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(529, 209)
        Me.KryptonPage3.Text = "Table"
        Me.KryptonPage3.TextTitle = "SQL Table"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "50D72C7865144CEE11AE5B5910D465E9"
        '
        'chkIfNotExist
        '
        Me.chkIfNotExist.Location = New System.Drawing.Point(30, 183)
        Me.chkIfNotExist.Name = "chkIfNotExist"
        Me.chkIfNotExist.Size = New System.Drawing.Size(222, 20)
        Me.chkIfNotExist.TabIndex = 11
        Me.chkIfNotExist.Values.Text = "Add IF NOT EXIST to CREATE TABLE"
        '
        'navDBsql
        '
        Me.navDBsql.AllowPageReorder = False
        Me.navDBsql.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navDBsql.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navDBsql.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navDBsql.Location = New System.Drawing.Point(7, 6)
        Me.navDBsql.Name = "navDBsql"
        Me.navDBsql.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageSQLodbc, Me.pageSQLsqlserver})
        Me.navDBsql.SelectedIndex = 1
        Me.navDBsql.Size = New System.Drawing.Size(517, 120)
        Me.navDBsql.TabIndex = 192
        Me.navDBsql.Text = "Connection"
        '
        'pageSQLodbc
        '
        Me.pageSQLodbc.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSQLodbc.Controls.Add(Me.KryptonLabel17)
        Me.pageSQLodbc.Controls.Add(Me.KryptonLabel15)
        Me.pageSQLodbc.Controls.Add(Me.picDatabase2)
        Me.pageSQLodbc.Controls.Add(Me.txtPassword2)
        Me.pageSQLodbc.Controls.Add(Me.picPassword2)
        Me.pageSQLodbc.Controls.Add(Me.KryptonLabel16)
        Me.pageSQLodbc.Controls.Add(Me.txtDatabase2)
        Me.pageSQLodbc.Controls.Add(Me.picUsername2)
        Me.pageSQLodbc.Controls.Add(Me.KryptonLabel14)
        Me.pageSQLodbc.Controls.Add(Me.cmbDSN2)
        Me.pageSQLodbc.Controls.Add(Me.txtUsername2)
        Me.pageSQLodbc.Controls.Add(Me.picDSN2)
        Me.pageSQLodbc.Flags = 65534
        Me.pageSQLodbc.LastVisibleSet = True
        Me.pageSQLodbc.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSQLodbc.Name = "pageSQLodbc"
        Me.pageSQLodbc.Size = New System.Drawing.Size(515, 93)
        Me.pageSQLodbc.Text = "ODBC"
        Me.pageSQLodbc.ToolTipTitle = "Page ToolTip"
        Me.pageSQLodbc.UniqueName = "F99B50B51CAF4C56704DDB94440C244E"
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(32, 10)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel17.TabIndex = 171
        Me.KryptonLabel17.Values.Text = "Server"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(5, 64)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel15.TabIndex = 175
        Me.KryptonLabel15.Values.Text = "Password"
        '
        'picDatabase2
        '
        Me.picDatabase2.BackColor = System.Drawing.Color.Transparent
        Me.picDatabase2.Image = My.Resources.Resources.pin_blue
        Me.picDatabase2.Location = New System.Drawing.Point(322, 40)
        Me.picDatabase2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDatabase2.Name = "picDatabase2"
        Me.picDatabase2.Size = New System.Drawing.Size(16, 16)
        Me.picDatabase2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDatabase2.TabIndex = 176
        Me.picDatabase2.TabStop = False
        '
        'txtPassword2
        '
        Me.txtPassword2.Location = New System.Drawing.Point(97, 64)
        Me.txtPassword2.Name = "txtPassword2"
        Me.txtPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword2.Size = New System.Drawing.Size(153, 20)
        Me.txtPassword2.TabIndex = 6
        Me.txtPassword2.UseSystemPasswordChar = True
        '
        'picPassword2
        '
        Me.picPassword2.BackColor = System.Drawing.Color.Transparent
        Me.picPassword2.Image = My.Resources.Resources.pin_blue
        Me.picPassword2.Location = New System.Drawing.Point(75, 66)
        Me.picPassword2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword2.Name = "picPassword2"
        Me.picPassword2.Size = New System.Drawing.Size(16, 16)
        Me.picPassword2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword2.TabIndex = 174
        Me.picPassword2.TabStop = False
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(2, 38)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel16.TabIndex = 173
        Me.KryptonLabel16.Values.Text = "Username"
        '
        'txtDatabase2
        '
        Me.txtDatabase2.Location = New System.Drawing.Point(344, 38)
        Me.txtDatabase2.Name = "txtDatabase2"
        Me.txtDatabase2.Size = New System.Drawing.Size(153, 20)
        Me.txtDatabase2.TabIndex = 7
        '
        'picUsername2
        '
        Me.picUsername2.BackColor = System.Drawing.Color.Transparent
        Me.picUsername2.Image = My.Resources.Resources.pin_blue
        Me.picUsername2.Location = New System.Drawing.Point(75, 40)
        Me.picUsername2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername2.Name = "picUsername2"
        Me.picUsername2.Size = New System.Drawing.Size(16, 16)
        Me.picUsername2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername2.TabIndex = 172
        Me.picUsername2.TabStop = False
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(253, 38)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel14.TabIndex = 177
        Me.KryptonLabel14.Values.Text = "Database"
        '
        'cmbDSN2
        '
        Me.cmbDSN2.DropDownWidth = 300
        Me.cmbDSN2.Location = New System.Drawing.Point(97, 9)
        Me.cmbDSN2.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDSN2.Name = "cmbDSN2"
        Me.cmbDSN2.Size = New System.Drawing.Size(153, 21)
        Me.cmbDSN2.TabIndex = 1
        '
        'txtUsername2
        '
        Me.txtUsername2.Location = New System.Drawing.Point(97, 38)
        Me.txtUsername2.Name = "txtUsername2"
        Me.txtUsername2.Size = New System.Drawing.Size(153, 20)
        Me.txtUsername2.TabIndex = 5
        '
        'picDSN2
        '
        Me.picDSN2.BackColor = System.Drawing.Color.Transparent
        Me.picDSN2.Image = My.Resources.Resources.pin_blue
        Me.picDSN2.Location = New System.Drawing.Point(75, 12)
        Me.picDSN2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDSN2.Name = "picDSN2"
        Me.picDSN2.Size = New System.Drawing.Size(16, 16)
        Me.picDSN2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDSN2.TabIndex = 170
        Me.picDSN2.TabStop = False
        '
        'pageSQLsqlserver
        '
        Me.pageSQLsqlserver.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSQLsqlserver.Controls.Add(Me.chkSQLexportPersist)
        Me.pageSQLsqlserver.Controls.Add(Me.chkSQLexportTrusted)
        Me.pageSQLsqlserver.Controls.Add(Me.lblSQLexportPassword)
        Me.pageSQLsqlserver.Controls.Add(Me.txtSQLexportPassword)
        Me.pageSQLsqlserver.Controls.Add(Me.picSQLexportPassword)
        Me.pageSQLsqlserver.Controls.Add(Me.lblSQLexportUsername)
        Me.pageSQLsqlserver.Controls.Add(Me.txtSQLexportUsername)
        Me.pageSQLsqlserver.Controls.Add(Me.picSQLexportUsername)
        Me.pageSQLsqlserver.Controls.Add(Me.KryptonLabel24)
        Me.pageSQLsqlserver.Controls.Add(Me.txtSQLexportDatabase)
        Me.pageSQLsqlserver.Controls.Add(Me.picSQLexportDatabase)
        Me.pageSQLsqlserver.Controls.Add(Me.KryptonLabel25)
        Me.pageSQLsqlserver.Controls.Add(Me.txtSQLexportServer)
        Me.pageSQLsqlserver.Controls.Add(Me.picSQLexportServer)
        Me.pageSQLsqlserver.Flags = 65534
        Me.pageSQLsqlserver.LastVisibleSet = True
        Me.pageSQLsqlserver.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSQLsqlserver.Name = "pageSQLsqlserver"
        Me.pageSQLsqlserver.Size = New System.Drawing.Size(515, 93)
        Me.pageSQLsqlserver.Text = "SQL Server"
        Me.pageSQLsqlserver.ToolTipTitle = "Page ToolTip"
        Me.pageSQLsqlserver.UniqueName = "D95B7C09043E4AEB7A33A657165B4599"
        '
        'chkSQLexportPersist
        '
        Me.chkSQLexportPersist.Location = New System.Drawing.Point(351, 64)
        Me.chkSQLexportPersist.Name = "chkSQLexportPersist"
        Me.chkSQLexportPersist.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLexportPersist.TabIndex = 158
        Me.chkSQLexportPersist.Values.Text = "Persist connection"
        '
        'chkSQLexportTrusted
        '
        Me.chkSQLexportTrusted.Checked = True
        Me.chkSQLexportTrusted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSQLexportTrusted.Location = New System.Drawing.Point(97, 64)
        Me.chkSQLexportTrusted.Name = "chkSQLexportTrusted"
        Me.chkSQLexportTrusted.Size = New System.Drawing.Size(130, 20)
        Me.chkSQLexportTrusted.TabIndex = 157
        Me.chkSQLexportTrusted.Values.Text = "Use SQL Server Logon"
        '
        'lblSQLexportPassword
        '
        Me.lblSQLexportPassword.Enabled = False
        Me.lblSQLexportPassword.Location = New System.Drawing.Point(256, 35)
        Me.lblSQLexportPassword.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLexportPassword.Name = "lblSQLexportPassword"
        Me.lblSQLexportPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblSQLexportPassword.TabIndex = 163
        Me.lblSQLexportPassword.Values.Text = "Password"
        '
        'txtSQLexportPassword
        '
        Me.txtSQLexportPassword.Enabled = False
        Me.txtSQLexportPassword.Location = New System.Drawing.Point(351, 35)
        Me.txtSQLexportPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLexportPassword.Name = "txtSQLexportPassword"
        Me.txtSQLexportPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtSQLexportPassword.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLexportPassword.TabIndex = 156
        Me.txtSQLexportPassword.UseSystemPasswordChar = True
        '
        'picSQLexportPassword
        '
        Me.picSQLexportPassword.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportPassword.Enabled = False
        Me.picSQLexportPassword.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportPassword.Location = New System.Drawing.Point(329, 37)
        Me.picSQLexportPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportPassword.Name = "picSQLexportPassword"
        Me.picSQLexportPassword.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportPassword.TabIndex = 161
        Me.picSQLexportPassword.TabStop = False
        '
        'lblSQLexportUsername
        '
        Me.lblSQLexportUsername.Enabled = False
        Me.lblSQLexportUsername.Location = New System.Drawing.Point(256, 10)
        Me.lblSQLexportUsername.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSQLexportUsername.Name = "lblSQLexportUsername"
        Me.lblSQLexportUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblSQLexportUsername.TabIndex = 160
        Me.lblSQLexportUsername.Values.Text = "Username"
        '
        'txtSQLexportUsername
        '
        Me.txtSQLexportUsername.Enabled = False
        Me.txtSQLexportUsername.Location = New System.Drawing.Point(351, 10)
        Me.txtSQLexportUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLexportUsername.Name = "txtSQLexportUsername"
        Me.txtSQLexportUsername.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLexportUsername.TabIndex = 155
        '
        'picSQLexportUsername
        '
        Me.picSQLexportUsername.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportUsername.Enabled = False
        Me.picSQLexportUsername.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportUsername.Location = New System.Drawing.Point(329, 12)
        Me.picSQLexportUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportUsername.Name = "picSQLexportUsername"
        Me.picSQLexportUsername.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportUsername.TabIndex = 158
        Me.picSQLexportUsername.TabStop = False
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(6, 35)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel24.TabIndex = 157
        Me.KryptonLabel24.Values.Text = "Database"
        '
        'txtSQLexportDatabase
        '
        Me.txtSQLexportDatabase.Location = New System.Drawing.Point(97, 35)
        Me.txtSQLexportDatabase.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSQLexportDatabase.Name = "txtSQLexportDatabase"
        Me.txtSQLexportDatabase.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLexportDatabase.TabIndex = 154
        '
        'picSQLexportDatabase
        '
        Me.picSQLexportDatabase.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportDatabase.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportDatabase.Location = New System.Drawing.Point(75, 37)
        Me.picSQLexportDatabase.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportDatabase.Name = "picSQLexportDatabase"
        Me.picSQLexportDatabase.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportDatabase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportDatabase.TabIndex = 155
        Me.picSQLexportDatabase.TabStop = False
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel25.TabIndex = 154
        Me.KryptonLabel25.Values.Text = "Server"
        '
        'txtSQLexportServer
        '
        Me.txtSQLexportServer.Location = New System.Drawing.Point(97, 10)
        Me.txtSQLexportServer.Margin = New System.Windows.Forms.Padding(3, 15, 15, 3)
        Me.txtSQLexportServer.Name = "txtSQLexportServer"
        Me.txtSQLexportServer.Size = New System.Drawing.Size(150, 20)
        Me.txtSQLexportServer.TabIndex = 153
        '
        'picSQLexportServer
        '
        Me.picSQLexportServer.BackColor = System.Drawing.Color.Transparent
        Me.picSQLexportServer.Image = My.Resources.Resources.pin_blue
        Me.picSQLexportServer.Location = New System.Drawing.Point(75, 12)
        Me.picSQLexportServer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSQLexportServer.Name = "picSQLexportServer"
        Me.picSQLexportServer.Size = New System.Drawing.Size(16, 16)
        Me.picSQLexportServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSQLexportServer.TabIndex = 152
        Me.picSQLexportServer.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(25, 130)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(221, 20)
        Me.KryptonLabel9.TabIndex = 191
        Me.KryptonLabel9.Values.Text = "Table filter on index column (optional)"
        '
        'txtIndexFilter
        '
        Me.txtIndexFilter.Location = New System.Drawing.Point(30, 152)
        Me.txtIndexFilter.Name = "txtIndexFilter"
        Me.txtIndexFilter.Size = New System.Drawing.Size(229, 20)
        Me.txtIndexFilter.TabIndex = 8
        Me.txtIndexFilter.Text = ""
        '
        'picIndexFilter
        '
        Me.picIndexFilter.BackColor = System.Drawing.Color.Transparent
        Me.picIndexFilter.Image = My.Resources.Resources.pin_blue
        Me.picIndexFilter.Location = New System.Drawing.Point(8, 154)
        Me.picIndexFilter.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picIndexFilter.Name = "picIndexFilter"
        Me.picIndexFilter.Size = New System.Drawing.Size(16, 16)
        Me.picIndexFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIndexFilter.TabIndex = 190
        Me.picIndexFilter.TabStop = False
        '
        'cmdBrowseTable2
        '
        Me.cmdBrowseTable2.AutoSize = True
        Me.cmdBrowseTable2.Location = New System.Drawing.Point(493, 148)
        Me.cmdBrowseTable2.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTable2.Name = "cmdBrowseTable2"
        Me.cmdBrowseTable2.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTable2.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmdBrowseTable2, "Browse Existing SQL Server/MySQL Connection & Table")
        Me.cmdBrowseTable2.Values.Image = My.Resources.Resources.data_connection
        Me.cmdBrowseTable2.Values.Text = ""
        '
        'picTable2
        '
        Me.picTable2.BackColor = System.Drawing.Color.Transparent
        Me.picTable2.Image = My.Resources.Resources.pin_blue
        Me.picTable2.Location = New System.Drawing.Point(326, 154)
        Me.picTable2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTable2.Name = "picTable2"
        Me.picTable2.Size = New System.Drawing.Size(16, 16)
        Me.picTable2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTable2.TabIndex = 184
        Me.picTable2.TabStop = False
        '
        'cmbTable2
        '
        Me.cmbTable2.DropDownWidth = 300
        Me.cmbTable2.Location = New System.Drawing.Point(348, 151)
        Me.cmbTable2.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbTable2.Name = "cmbTable2"
        Me.cmbTable2.Size = New System.Drawing.Size(139, 21)
        Me.cmbTable2.TabIndex = 9
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(278, 152)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(46, 20)
        Me.KryptonLabel18.TabIndex = 185
        Me.KryptonLabel18.Values.Text = "Table"
        '
        'optBoth
        '
        Me.optBoth.Location = New System.Drawing.Point(395, 13)
        Me.optBoth.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.optBoth.Name = "optBoth"
        Me.optBoth.Size = New System.Drawing.Size(73, 20)
        Me.optBoth.TabIndex = 119
        Me.optBoth.Values.Text = "Both Both"
        '
        'optExportSQL
        '
        Me.optExportSQL.Location = New System.Drawing.Point(222, 13)
        Me.optExportSQL.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.optExportSQL.Name = "optExportSQL"
        Me.optExportSQL.Size = New System.Drawing.Size(167, 20)
        Me.optExportSQL.TabIndex = 118
        Me.optExportSQL.Values.Text = "Export SQL to file"
        '
        'optExportTable
        '
        Me.optExportTable.Checked = True
        Me.optExportTable.Location = New System.Drawing.Point(101, 13)
        Me.optExportTable.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.optExportTable.Name = "optExportTable"
        Me.optExportTable.Size = New System.Drawing.Size(115, 20)
        Me.optExportTable.TabIndex = 117
        Me.optExportTable.Values.Text = "Export Table"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ExportTable
        Me.PictureBox1.Location = New System.Drawing.Point(48, 519)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(385, 526)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(180, 25)
        Me.cmdCancel.TabIndex = 114
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 526)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(332, 25)
        Me.cmdOk.TabIndex = 113
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.Icon
        Me.picIcon.Location = New System.Drawing.Point(10, 519)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 115
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandExportTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 565)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandExportTable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Table to a Text File"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageTable.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.panelODBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelODBC.ResumeLayout(False)
        CType(Me.navDBtable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDBtable.ResumeLayout(False)
        CType(Me.pageDBtableODBC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDBtableODBC.ResumeLayout(False)
        Me.pageDBtableODBC.PerformLayout()
        CType(Me.picODBCdsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picODBCdatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageDBtableSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageDBtableSQL.ResumeLayout(False)
        Me.pageDBtableSQL.PerformLayout()
        CType(Me.picSQLpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLcatalog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelBCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBCP.ResumeLayout(False)
        Me.panelBCP.PerformLayout()
        CType(Me.picTimeoutBCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPasswordBCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsernameBCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQuery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSQL.ResumeLayout(False)
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator4.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.navIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navIndex.ResumeLayout(False)
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.cmbVarIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navTable.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.cmbVarTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.navDBsql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navDBsql.ResumeLayout(False)
        CType(Me.pageSQLodbc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSQLodbc.ResumeLayout(False)
        Me.pageSQLodbc.PerformLayout()
        CType(Me.picDatabase2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDSN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDSN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSQLsqlserver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSQLsqlserver.ResumeLayout(False)
        Me.pageSQLsqlserver.PerformLayout()
        CType(Me.picSQLexportPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSQLexportServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIndexFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageTable As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents lblDelimiter As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDelimiter As System.Windows.Forms.PictureBox
    Friend WithEvents chkNativeMode As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAppend As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picOutputFile As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents panelODBC As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents navDBtable As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageDBtableODBC As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picODBCdsn As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDSN As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents txtODBCusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCdatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCdatabase As System.Windows.Forms.PictureBox
    Friend WithEvents txtODBCpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pageDBtableSQL As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkSQLserverPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLserverUseLogon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSQLusername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSQLusername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLcatalog As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSQLserver As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeoutBCP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblP As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsernameBCP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsernameBCP As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picQuery As System.Windows.Forms.PictureBox
    Friend WithEvents pageSQL As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator4 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableIndex As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableTable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navIndex As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkIncludeIndex As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbVarIndex As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navTable As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkIncludeTable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbVarTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonNavigator3 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkIfNotExist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navDBsql As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageSQLodbc As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDatabase2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPassword2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDatabase2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDSN2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtUsername2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDSN2 As System.Windows.Forms.PictureBox
    Friend WithEvents pageSQLsqlserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkSQLexportPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLexportTrusted As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSQLexportPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLexportUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportDatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportDatabase As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportServer As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIndexFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picIndexFilter As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseTable2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbTable2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents optBoth As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optExportSQL As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optExportTable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rtQuery As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents chkUseQuery As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
