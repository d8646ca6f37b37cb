<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandBulkImport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCodePageSpecifier = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picCodepage = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkNative = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseInput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtInputFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picInputFile = New System.Windows.Forms.PictureBox()
        Me.lblDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDelimiter = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTableName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTableName = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.chkDisableLogging = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTrustedConnection = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.lblUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picServer = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picCodepage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInputFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTableName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(646, 261)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderPrimary
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(646, 261)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderPrimary
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(324, 10)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroupOnly
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(308, 196)
        Me.KryptonNavigator2.TabIndex = 114
        Me.KryptonNavigator2.Text = "Name"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage2.Controls.Add(Me.txtCodePageSpecifier)
        Me.KryptonPage2.Controls.Add(Me.picCodepage)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.chkNative)
        Me.KryptonPage2.Controls.Add(Me.cmdBrowseInput)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Controls.Add(Me.txtInputFile)
        Me.KryptonPage2.Controls.Add(Me.picInputFile)
        Me.KryptonPage2.Controls.Add(Me.lblDelimiter)
        Me.KryptonPage2.Controls.Add(Me.txtDelimiter)
        Me.KryptonPage2.Controls.Add(Me.picDelimiter)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage2.Controls.Add(Me.txtTableName)
        Me.KryptonPage2.Controls.Add(Me.picTableName)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(304, 172)
        Me.KryptonPage2.Text = "Page 1 Text"
        Me.KryptonPage2.TextTitle = "Page 1"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "CBD or Input options"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(78, 62)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(125, 20)
        Me.KryptonLabel3.TabIndex = 129
        Me.KryptonLabel3.Values.Text = "Codepage Specifier"
        '
        'txtCodePageSpecifier
        '
        Me.txtCodePageSpecifier.Location = New System.Drawing.Point(228, 62)
        Me.txtCodePageSpecifier.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCodePageSpecifier.Name = "txtCodePageSpecifier"
        Me.txtCodePageSpecifier.Size = New System.Drawing.Size(66, 20)
        Me.txtCodePageSpecifier.TabIndex = 127
        '
        'picCodepage
        '
        Me.picCodepage.BackColor = System.Drawing.Color.Transparent
        Me.picCodepage.Image = My.Resources.Resources.pin_blue
        Me.picCodepage.Location = New System.Drawing.Point(206, 64)
        Me.picCodepage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCodepage.Name = "picCodepage"
        Me.picCodepage.Size = New System.Drawing.Size(16, 16)
        Me.picCodepage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCodepage.TabIndex = 128
        Me.picCodepage.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel7.Location = New System.Drawing.Point(0, 146)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(304, 26)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.DarkRed
        Me.KryptonLabel7.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel7.TabIndex = 126
        Me.KryptonLabel7.Values.Text = ""
        '
        'chkNative
        '
        Me.chkNative.Location = New System.Drawing.Point(29, 128)
        Me.chkNative.Name = "chkNative"
        Me.chkNative.Size = New System.Drawing.Size(59, 20)
        Me.chkNative.TabIndex = 11
        Me.chkNative.Values.Text = "Native"
        '
        'cmdBrowseInput
        '
        Me.cmdBrowseInput.AutoSize = True
        Me.cmdBrowseInput.Location = New System.Drawing.Point(269, 98)
        Me.cmdBrowseInput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseInput.Name = "cmdBrowseInput"
        Me.cmdBrowseInput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseInput.TabIndex = 10
        Me.cmdBrowseInput.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseInput.Values.Text = ""
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(24, 80)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel6.TabIndex = 123
        Me.KryptonLabel6.Values.Text = "Input File"
        '
        'txtInputFile
        '
        Me.txtInputFile.Location = New System.Drawing.Point(29, 102)
        Me.txtInputFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtInputFile.Name = "txtInputFile"
        Me.txtInputFile.Size = New System.Drawing.Size(234, 20)
        Me.txtInputFile.TabIndex = 9
        '
        'picInputFile
        '
        Me.picInputFile.BackColor = System.Drawing.Color.Transparent
        Me.picInputFile.Image = My.Resources.Resources.pin_blue
        Me.picInputFile.Location = New System.Drawing.Point(7, 104)
        Me.picInputFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picInputFile.Name = "picInputFile"
        Me.picInputFile.Size = New System.Drawing.Size(16, 16)
        Me.picInputFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputFile.TabIndex = 122
        Me.picInputFile.TabStop = False
        '
        'lblDelimiter
        '
        Me.lblDelimiter.Location = New System.Drawing.Point(23, 36)
        Me.lblDelimiter.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.Size = New System.Drawing.Size(66, 20)
        Me.lblDelimiter.TabIndex = 120
        Me.lblDelimiter.Values.Text = "Delimiter "
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(113, 36)
        Me.txtDelimiter.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(181, 20)
        Me.txtDelimiter.TabIndex = 8
        '
        'picDelimiter
        '
        Me.picDelimiter.BackColor = System.Drawing.Color.Transparent
        Me.picDelimiter.Image = My.Resources.Resources.pin_blue
        Me.picDelimiter.Location = New System.Drawing.Point(91, 38)
        Me.picDelimiter.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDelimiter.Name = "picDelimiter"
        Me.picDelimiter.Size = New System.Drawing.Size(16, 16)
        Me.picDelimiter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelimiter.TabIndex = 119
        Me.picDelimiter.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(9, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel1.TabIndex = 117
        Me.KryptonLabel1.Values.Text = "Table Name"
        '
        'txtTableName
        '
        Me.txtTableName.Location = New System.Drawing.Point(113, 10)
        Me.txtTableName.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtTableName.Name = "txtTableName"
        Me.txtTableName.Size = New System.Drawing.Size(181, 20)
        Me.txtTableName.TabIndex = 7
        '
        'picTableName
        '
        Me.picTableName.BackColor = System.Drawing.Color.Transparent
        Me.picTableName.Image = My.Resources.Resources.pin_blue
        Me.picTableName.Location = New System.Drawing.Point(91, 12)
        Me.picTableName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTableName.Name = "picTableName"
        Me.picTableName.Size = New System.Drawing.Size(16, 16)
        Me.picTableName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTableName.TabIndex = 116
        Me.picTableName.TabStop = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderPrimary
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Primary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroupOnly
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(308, 196)
        Me.KryptonNavigator1.TabIndex = 113
        Me.KryptonNavigator1.Text = "Name"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.chkDisableLogging)
        Me.KryptonPage1.Controls.Add(Me.chkTrustedConnection)
        Me.KryptonPage1.Controls.Add(Me.lblPassword)
        Me.KryptonPage1.Controls.Add(Me.txtPassword)
        Me.KryptonPage1.Controls.Add(Me.picPassword)
        Me.KryptonPage1.Controls.Add(Me.lblUsername)
        Me.KryptonPage1.Controls.Add(Me.txtUsername)
        Me.KryptonPage1.Controls.Add(Me.picUsername)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.txtServer)
        Me.KryptonPage1.Controls.Add(Me.picServer)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(304, 172)
        Me.KryptonPage1.Text = "Page 1 Text"
        Me.KryptonPage1.TextTitle = "Page 1"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "Database Connection details"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(190, 140)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel5.TabIndex = 126
        Me.KryptonLabel5.Values.Text = "SQL"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(14, 140)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel4.TabIndex = 125
        Me.KryptonLabel4.Values.Text = "Timeout"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(100, 140)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(88, 20)
        Me.txtTimeout.TabIndex = 6
        Me.txtTimeout.Text = "30"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(78, 142)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 124
        Me.picTimeout.TabStop = False
        '
        'chkDisableLogging
        '
        Me.chkDisableLogging.Location = New System.Drawing.Point(100, 114)
        Me.chkDisableLogging.Name = "chkDisableLogging"
        Me.chkDisableLogging.Size = New System.Drawing.Size(112, 20)
        Me.chkDisableLogging.TabIndex = 5
        Me.chkDisableLogging.Values.Text = "Disable logging"
        '
        'chkTrustedConnection
        '
        Me.chkTrustedConnection.Location = New System.Drawing.Point(100, 88)
        Me.chkTrustedConnection.Name = "chkTrustedConnection"
        Me.chkTrustedConnection.Size = New System.Drawing.Size(130, 20)
        Me.chkTrustedConnection.TabIndex = 4
        Me.chkTrustedConnection.Values.Text = "Trusted connection "
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(8, 62)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(68, 20)
        Me.lblPassword.TabIndex = 120
        Me.lblPassword.Values.Text = "Password "
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(100, 62)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(194, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(78, 64)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 119
        Me.picPassword.TabStop = False
        '
        'lblUsername
        '
        Me.lblUsername.Location = New System.Drawing.Point(5, 36)
        Me.lblUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(71, 20)
        Me.lblUsername.TabIndex = 117
        Me.lblUsername.Values.Text = "Username "
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(100, 36)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(194, 20)
        Me.txtUsername.TabIndex = 2
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(78, 38)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 116
        Me.picUsername.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(25, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel2.TabIndex = 114
        Me.KryptonLabel2.Values.Text = "Server "
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(100, 10)
        Me.txtServer.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(194, 20)
        Me.txtServer.TabIndex = 1
        '
        'picServer
        '
        Me.picServer.BackColor = System.Drawing.Color.Transparent
        Me.picServer.Image = My.Resources.Resources.pin_blue
        Me.picServer.Location = New System.Drawing.Point(78, 12)
        Me.picServer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picServer.Name = "picServer"
        Me.picServer.Size = New System.Drawing.Size(16, 16)
        Me.picServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServer.TabIndex = 113
        Me.picServer.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_BulkImport
        Me.PictureBox1.Location = New System.Drawing.Point(48, 215)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 112
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(452, 222)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(180, 25)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 222)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(399, 25)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_BulkImport
        Me.picIcon.Location = New System.Drawing.Point(10, 215)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 111
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmCommandBulkImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 261)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandBulkImport"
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
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picCodepage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInputFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTableName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picServer As System.Windows.Forms.PictureBox
    Friend WithEvents lblPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents chkDisableLogging As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTrustedConnection As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtInputFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picInputFile As System.Windows.Forms.PictureBox
    Friend WithEvents lblDelimiter As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDelimiter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTableName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTableName As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseInput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkNative As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCodePageSpecifier As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCodepage As System.Windows.Forms.PictureBox
End Class
