<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandIMAPreceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandIMAPreceiveMail))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMessageBodyFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picMessageFilename = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDirectory = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMailbox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picMailbox = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSubject = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAddress = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSenderName = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkSave2File = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSaveAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCreateSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkFetchUnreadOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.txtIMAPserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picIMAPserver = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picMessageFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMailbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIMAPserver, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Name = ""
        Me.KryptonPanel.Size = New System.Drawing.Size(771, 350)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = ""
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMessageBodyFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMessageFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMailbox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMailbox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtIMAPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIMAPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(771, 350)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(25, 250)
        Me.KryptonLabel9.Name = ""
        Me.KryptonLabel9.Size = New System.Drawing.Size(146, 20)
        Me.KryptonLabel9.TabIndex = 140
        Me.KryptonLabel9.Values.Text = ""
        '
        'txtMessageBodyFilename
        '
        Me.txtMessageBodyFilename.Location = New System.Drawing.Point(30, 272)
        Me.txtMessageBodyFilename.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtMessageBodyFilename.Name = ""
        Me.txtMessageBodyFilename.Size = New System.Drawing.Size(330, 20)
        Me.txtMessageBodyFilename.TabIndex = 7
        Me.txtMessageBodyFilename.Text = ""
        '
        'picMessageFilename
        '
        Me.picMessageFilename.BackColor = System.Drawing.Color.Transparent
        Me.picMessageFilename.Image = My.Resources.pin_blue
        Me.picMessageFilename.Location = New System.Drawing.Point(8, 274)
        Me.picMessageFilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMessageFilename.Name = ""
        Me.picMessageFilename.Size = New System.Drawing.Size(16, 16)
        Me.picMessageFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessageFilename.TabIndex = 139
        Me.picMessageFilename.TabStop = False
        '
        'cmdBrowseDir
        '
        Me.cmdBrowseDir.AutoSize = True
        Me.cmdBrowseDir.Location = New System.Drawing.Point(471, 220)
        Me.cmdBrowseDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDir.Name = ""
        Me.cmdBrowseDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDir.TabIndex = 6
        Me.cmdBrowseDir.Values.Image = My.Resources.open2_xp
        Me.cmdBrowseDir.Values.Text = ""
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(25, 202)
        Me.KryptonLabel10.Name = ""
        Me.KryptonLabel10.Size = New System.Drawing.Size(107, 20)
        Me.KryptonLabel10.TabIndex = 138
        Me.KryptonLabel10.Values.Text = ""
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(30, 224)
        Me.txtDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDirectory.Name = ""
        Me.txtDirectory.Size = New System.Drawing.Size(435, 20)
        Me.txtDirectory.TabIndex = 5
        '
        'picDirectory
        '
        Me.picDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picDirectory.Image = My.Resources.pin_blue
        Me.picDirectory.Location = New System.Drawing.Point(8, 226)
        Me.picDirectory.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDirectory.Name = ""
        Me.picDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDirectory.TabIndex = 137
        Me.picDirectory.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(25, 154)
        Me.KryptonLabel8.Name = ""
        Me.KryptonLabel8.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel8.TabIndex = 132
        Me.KryptonLabel8.Values.Text = ""
        '
        'txtMailbox
        '
        Me.txtMailbox.Location = New System.Drawing.Point(30, 176)
        Me.txtMailbox.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtMailbox.Name = ""
        Me.txtMailbox.Size = New System.Drawing.Size(207, 20)
        Me.txtMailbox.TabIndex = 4
        '
        'picMailbox
        '
        Me.picMailbox.BackColor = System.Drawing.Color.Transparent
        Me.picMailbox.Image = My.Resources.pin_blue
        Me.picMailbox.Location = New System.Drawing.Point(8, 178)
        Me.picMailbox.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMailbox.Name = ""
        Me.picMailbox.Size = New System.Drawing.Size(16, 16)
        Me.picMailbox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMailbox.TabIndex = 131
        Me.picMailbox.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 10)
        Me.KryptonLabel3.Name = ""
        Me.KryptonLabel3.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel3.TabIndex = 121
        Me.KryptonLabel3.Values.Text = ""
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(504, 17)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(5, 5, 10, 5)
        Me.KryptonNavigator2.Name = ""
        Me.KryptonNavigator2.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(247, 191)
        Me.KryptonNavigator2.TabIndex = 129
        Me.KryptonNavigator2.Text = ""
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSubject)
        Me.KryptonPage2.Controls.Add(Me.picSubject)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSenderAddress)
        Me.KryptonPage2.Controls.Add(Me.picAddress)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSenderName)
        Me.KryptonPage2.Controls.Add(Me.picSenderName)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = ""
        Me.KryptonPage2.Size = New System.Drawing.Size(243, 167)
        Me.KryptonPage2.Text = ""
        Me.KryptonPage2.TextTitle = ""
        Me.KryptonPage2.ToolTipTitle = ""
        Me.KryptonPage2.UniqueName = ""
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel6.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel6.Location = New System.Drawing.Point(0, 148)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(0)
        Me.KryptonLabel6.Name = ""
        Me.KryptonLabel6.Size = New System.Drawing.Size(243, 19)
        Me.KryptonLabel6.StateCommon.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel6.TabIndex = 131
        Me.KryptonLabel6.Values.Text = ""
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(24, 93)
        Me.KryptonLabel5.Name = ""
        Me.KryptonLabel5.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel5.TabIndex = 134
        Me.KryptonLabel5.Values.Text = ""
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Location = New System.Drawing.Point(29, 115)
        Me.txtFilterSubject.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSubject.Name = ""
        Me.txtFilterSubject.Size = New System.Drawing.Size(207, 20)
        Me.txtFilterSubject.TabIndex = 16
        Me.txtFilterSubject.Text = ""
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = My.Resources.pin_blue
        Me.picSubject.Location = New System.Drawing.Point(7, 117)
        Me.picSubject.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubject.Name = ""
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabIndex = 133
        Me.picSubject.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(24, 48)
        Me.KryptonLabel4.Name = ""
        Me.KryptonLabel4.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel4.TabIndex = 132
        Me.KryptonLabel4.Values.Text = ""
        '
        'txtFilterSenderAddress
        '
        Me.txtFilterSenderAddress.Location = New System.Drawing.Point(29, 70)
        Me.txtFilterSenderAddress.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSenderAddress.Name = ""
        Me.txtFilterSenderAddress.Size = New System.Drawing.Size(207, 20)
        Me.txtFilterSenderAddress.TabIndex = 15
        '
        'picAddress
        '
        Me.picAddress.BackColor = System.Drawing.Color.Transparent
        Me.picAddress.Image = My.Resources.pin_blue
        Me.picAddress.Location = New System.Drawing.Point(7, 72)
        Me.picAddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddress.Name = ""
        Me.picAddress.Size = New System.Drawing.Size(16, 16)
        Me.picAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddress.TabIndex = 130
        Me.picAddress.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(24, 3)
        Me.KryptonLabel7.Name = ""
        Me.KryptonLabel7.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel7.TabIndex = 129
        Me.KryptonLabel7.Values.Text = ""
        '
        'txtFilterSenderName
        '
        Me.txtFilterSenderName.Location = New System.Drawing.Point(29, 25)
        Me.txtFilterSenderName.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSenderName.Name = ""
        Me.txtFilterSenderName.Size = New System.Drawing.Size(207, 20)
        Me.txtFilterSenderName.TabIndex = 14
        '
        'picSenderName
        '
        Me.picSenderName.BackColor = System.Drawing.Color.Transparent
        Me.picSenderName.Image = My.Resources.pin_blue
        Me.picSenderName.Location = New System.Drawing.Point(7, 27)
        Me.picSenderName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSenderName.Name = ""
        Me.picSenderName.Size = New System.Drawing.Size(16, 16)
        Me.picSenderName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSenderName.TabIndex = 128
        Me.picSenderName.TabStop = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(250, 17)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonNavigator1.Name = ""
        Me.KryptonNavigator1.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(246, 191)
        Me.KryptonNavigator1.TabIndex = 128
        Me.KryptonNavigator1.Text = ""
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Controls.Add(Me.chkSave2File)
        Me.KryptonPage1.Controls.Add(Me.chkAutoDelete)
        Me.KryptonPage1.Controls.Add(Me.chkSaveAttachments)
        Me.KryptonPage1.Controls.Add(Me.chkCreateSubdir)
        Me.KryptonPage1.Controls.Add(Me.chkFetchUnreadOnly)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = ""
        Me.KryptonPage1.Size = New System.Drawing.Size(242, 167)
        Me.KryptonPage1.Text = ""
        Me.KryptonPage1.TextTitle = ""
        Me.KryptonPage1.ToolTipTitle = ""
        Me.KryptonPage1.UniqueName = ""
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(206, 142)
        Me.KryptonLabel11.Name = ""
        Me.KryptonLabel11.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel11.TabIndex = 171
        Me.KryptonLabel11.Values.Text = ""
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(49, 142)
        Me.KryptonLabel12.Name = ""
        Me.KryptonLabel12.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel12.TabIndex = 170
        Me.KryptonLabel12.Values.Text = ""
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.picTimeout.Location = New System.Drawing.Point(114, 144)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = ""
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 169
        Me.picTimeout.TabStop = False
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(136, 142)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = ""
        Me.txtTimeout.Size = New System.Drawing.Size(67, 20)
        Me.txtTimeout.TabIndex = 13
        Me.txtTimeout.Text = ""
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSave2File
        '
        Me.chkSave2File.Checked = True
        Me.chkSave2File.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSave2File.Location = New System.Drawing.Point(7, 7)
        Me.chkSave2File.Name = ""
        Me.chkSave2File.Size = New System.Drawing.Size(134, 20)
        Me.chkSave2File.TabIndex = 8
        Me.chkSave2File.Values.Text = ""
        '
        'chkAutoDelete
        '
        Me.chkAutoDelete.Location = New System.Drawing.Point(7, 111)
        Me.chkAutoDelete.Name = ""
        Me.chkAutoDelete.Size = New System.Drawing.Size(110, 20)
        Me.chkAutoDelete.TabIndex = 12
        Me.chkAutoDelete.Values.Text = ""
        '
        'chkSaveAttachments
        '
        Me.chkSaveAttachments.Checked = True
        Me.chkSaveAttachments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveAttachments.Location = New System.Drawing.Point(7, 85)
        Me.chkSaveAttachments.Name = ""
        Me.chkSaveAttachments.Size = New System.Drawing.Size(119, 20)
        Me.chkSaveAttachments.TabIndex = 11
        Me.chkSaveAttachments.Values.Text = ""
        '
        'chkCreateSubdir
        '
        Me.chkCreateSubdir.Checked = True
        Me.chkCreateSubdir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateSubdir.Location = New System.Drawing.Point(7, 59)
        Me.chkCreateSubdir.Name = ""
        Me.chkCreateSubdir.Size = New System.Drawing.Size(229, 20)
        Me.chkCreateSubdir.TabIndex = 10
        Me.chkCreateSubdir.Values.Text = ""
        '
        'chkFetchUnreadOnly
        '
        Me.chkFetchUnreadOnly.Location = New System.Drawing.Point(7, 33)
        Me.chkFetchUnreadOnly.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkFetchUnreadOnly.Name = ""
        Me.chkFetchUnreadOnly.Size = New System.Drawing.Size(177, 20)
        Me.chkFetchUnreadOnly.TabIndex = 9
        Me.chkFetchUnreadOnly.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(25, 106)
        Me.KryptonLabel2.Name = ""
        Me.KryptonLabel2.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel2.TabIndex = 127
        Me.KryptonLabel2.Values.Text = ""
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(30, 128)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPassword.Name = ""
        Me.txtPassword.PasswordChar = "●"c
        Me.txtPassword.Size = New System.Drawing.Size(207, 20)
        Me.txtPassword.TabIndex = 3
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = My.Resources.pin_blue
        Me.picPassword.Location = New System.Drawing.Point(8, 130)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = ""
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 126
        Me.picPassword.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 58)
        Me.KryptonLabel1.Name = ""
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel1.TabIndex = 124
        Me.KryptonLabel1.Values.Text = ""
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(30, 80)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtUsername.Name = ""
        Me.txtUsername.Size = New System.Drawing.Size(207, 20)
        Me.txtUsername.TabIndex = 2
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = My.Resources.pin_blue
        Me.picUsername.Location = New System.Drawing.Point(8, 82)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = ""
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 123
        Me.picUsername.TabStop = False
        '
        'txtIMAPserver
        '
        Me.txtIMAPserver.Location = New System.Drawing.Point(30, 32)
        Me.txtIMAPserver.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtIMAPserver.Name = ""
        Me.txtIMAPserver.Size = New System.Drawing.Size(207, 20)
        Me.txtIMAPserver.TabIndex = 1
        '
        'picIMAPserver
        '
        Me.picIMAPserver.BackColor = System.Drawing.Color.Transparent
        Me.picIMAPserver.Image = My.Resources.pin_blue
        Me.picIMAPserver.Location = New System.Drawing.Point(8, 34)
        Me.picIMAPserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picIMAPserver.Name = ""
        Me.picIMAPserver.Size = New System.Drawing.Size(16, 16)
        Me.picIMAPserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIMAPserver.TabIndex = 120
        Me.picIMAPserver.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.is_ImapReceiveMail
        Me.PictureBox1.Location = New System.Drawing.Point(46, 304)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(535, 311)
        Me.cmdCancel.Name = ""
        Me.cmdCancel.Size = New System.Drawing.Size(222, 25)
        Me.cmdCancel.TabIndex = 18
        Me.cmdCancel.Values.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 311)
        Me.cmdOk.Name = ""
        Me.cmdOk.Size = New System.Drawing.Size(483, 25)
        Me.cmdOk.TabIndex = 17
        Me.cmdOk.Values.Text = ""
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.il_ImapReceiveMail
        Me.picIcon.Location = New System.Drawing.Point(10, 304)
        Me.picIcon.Name = ""
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 115
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandIMAPreceiveMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 350)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = ""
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
        CType(Me.picMessageFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMailbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIMAPserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtIMAPserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picIMAPserver As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFetchUnreadOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddress As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSenderName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMailbox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMailbox As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessageBodyFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMessageFilename As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
