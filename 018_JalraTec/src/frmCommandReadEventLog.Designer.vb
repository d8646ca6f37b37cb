<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandReadEventLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandReadEventLog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkMessage = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdDefault = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdNone = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkData = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCategory = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkUserName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkComputerName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEventID = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSourceName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTimeWritten = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTimeGenerated = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonNavigator4 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourceName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSourceName = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCategory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picCategory = New System.Windows.Forms.PictureBox()
        Me.chkEnableFilterByDate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navFilterByDate = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkToday = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterTo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFilterTo = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFilterFrom = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkTypeAuditFailure = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTypeAuditSuccess = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTypeError = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTypeWarning = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTypeInformation = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLogName = New System.Windows.Forms.PictureBox()
        Me.cmbLogName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picHandle = New System.Windows.Forms.PictureBox()
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtRemoteMachine = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRemoteMachine = New System.Windows.Forms.PictureBox()
        Me.optRemoteMachine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLocalMachine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator4.SuspendLayout()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.picSourceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navFilterByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFilterByDate.SuspendLayout()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.picFilterTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilterFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.picLogName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLogName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoteMachine, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(467, 585)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picLogName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbLogName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optLocalMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(467, 585)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 118)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(442, 414)
        Me.KryptonNavigator1.TabIndex = 162
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonPage1.Controls.Add(Me.KryptonNavigator4)
        Me.KryptonPage1.Controls.Add(Me.chkEnableFilterByDate)
        Me.KryptonPage1.Controls.Add(Me.navFilterByDate)
        Me.KryptonPage1.Controls.Add(Me.KryptonNavigator3)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(438, 390)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Filters"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "05A7DD8F59E44D82FFA09DAFAAB7DE45"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(10, 225)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(418, 155)
        Me.KryptonNavigator2.TabIndex = 163
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkMessage)
        Me.KryptonPage2.Controls.Add(Me.cmdDefault)
        Me.KryptonPage2.Controls.Add(Me.cmdNone)
        Me.KryptonPage2.Controls.Add(Me.cmdAll)
        Me.KryptonPage2.Controls.Add(Me.chkData)
        Me.KryptonPage2.Controls.Add(Me.chkCategory)
        Me.KryptonPage2.Controls.Add(Me.chkUserName)
        Me.KryptonPage2.Controls.Add(Me.chkComputerName)
        Me.KryptonPage2.Controls.Add(Me.chkEventID)
        Me.KryptonPage2.Controls.Add(Me.chkSourceName)
        Me.KryptonPage2.Controls.Add(Me.chkTimeWritten)
        Me.KryptonPage2.Controls.Add(Me.chkTimeGenerated)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(414, 131)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Select columns to read"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "05A7DD8F59E44D82FFA09DAFAAB7DE45"
        '
        'chkMessage
        '
        Me.chkMessage.Checked = True
        Me.chkMessage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMessage.Location = New System.Drawing.Point(135, 79)
        Me.chkMessage.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkMessage.Name = "chkMessage"
        Me.chkMessage.Size = New System.Drawing.Size(72, 20)
        Me.chkMessage.TabIndex = 25
        Me.chkMessage.Values.Text = "Message"
        '
        'cmdDefault
        '
        Me.cmdDefault.Location = New System.Drawing.Point(314, 72)
        Me.cmdDefault.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.Size = New System.Drawing.Size(90, 25)
        Me.cmdDefault.TabIndex = 28
        Me.cmdDefault.Values.Text = "Default"
        '
        'cmdNone
        '
        Me.cmdNone.Location = New System.Drawing.Point(314, 41)
        Me.cmdNone.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdNone.Name = "cmdNone"
        Me.cmdNone.Size = New System.Drawing.Size(90, 25)
        Me.cmdNone.TabIndex = 27
        Me.cmdNone.Values.Text = "None"
        '
        'cmdAll
        '
        Me.cmdAll.Location = New System.Drawing.Point(314, 10)
        Me.cmdAll.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(90, 25)
        Me.cmdAll.TabIndex = 26
        Me.cmdAll.Values.Text = "All"
        '
        'chkData
        '
        Me.chkData.Location = New System.Drawing.Point(135, 33)
        Me.chkData.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkData.Name = "chkData"
        Me.chkData.Size = New System.Drawing.Size(49, 20)
        Me.chkData.TabIndex = 23
        Me.chkData.Values.Text = "Data"
        '
        'chkCategory
        '
        Me.chkCategory.Location = New System.Drawing.Point(135, 56)
        Me.chkCategory.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkCategory.Name = "chkCategory"
        Me.chkCategory.Size = New System.Drawing.Size(73, 20)
        Me.chkCategory.TabIndex = 24
        Me.chkCategory.Values.Text = "Category"
        '
        'chkUserName
        '
        Me.chkUserName.Location = New System.Drawing.Point(135, 10)
        Me.chkUserName.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkUserName.Name = "chkUserName"
        Me.chkUserName.Size = New System.Drawing.Size(84, 20)
        Me.chkUserName.TabIndex = 22
        Me.chkUserName.Values.Text = "User Name"
        '
        'chkComputerName
        '
        Me.chkComputerName.Location = New System.Drawing.Point(8, 102)
        Me.chkComputerName.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkComputerName.Name = "chkComputerName"
        Me.chkComputerName.Size = New System.Drawing.Size(106, 20)
        Me.chkComputerName.TabIndex = 21
        Me.chkComputerName.Values.Text = "Machine Name"
        '
        'chkEventID
        '
        Me.chkEventID.Checked = True
        Me.chkEventID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEventID.Location = New System.Drawing.Point(8, 79)
        Me.chkEventID.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkEventID.Name = "chkEventID"
        Me.chkEventID.Size = New System.Drawing.Size(69, 20)
        Me.chkEventID.TabIndex = 20
        Me.chkEventID.Values.Text = "Event ID"
        '
        'chkSourceName
        '
        Me.chkSourceName.Checked = True
        Me.chkSourceName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSourceName.Location = New System.Drawing.Point(8, 10)
        Me.chkSourceName.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkSourceName.Name = "chkSourceName"
        Me.chkSourceName.Size = New System.Drawing.Size(97, 20)
        Me.chkSourceName.TabIndex = 17
        Me.chkSourceName.Values.Text = "Source Name"
        '
        'chkTimeWritten
        '
        Me.chkTimeWritten.Location = New System.Drawing.Point(8, 56)
        Me.chkTimeWritten.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkTimeWritten.Name = "chkTimeWritten"
        Me.chkTimeWritten.Size = New System.Drawing.Size(94, 20)
        Me.chkTimeWritten.TabIndex = 19
        Me.chkTimeWritten.Values.Text = "Time Written"
        '
        'chkTimeGenerated
        '
        Me.chkTimeGenerated.Checked = True
        Me.chkTimeGenerated.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTimeGenerated.Location = New System.Drawing.Point(8, 33)
        Me.chkTimeGenerated.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkTimeGenerated.Name = "chkTimeGenerated"
        Me.chkTimeGenerated.Size = New System.Drawing.Size(110, 20)
        Me.chkTimeGenerated.TabIndex = 18
        Me.chkTimeGenerated.Values.Text = "Time Generated"
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator4.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator4.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator4.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator4.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator4.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator4.Location = New System.Drawing.Point(10, 129)
        Me.KryptonNavigator4.Name = "KryptonNavigator4"
        Me.KryptonNavigator4.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.KryptonNavigator4.SelectedIndex = 0
        Me.KryptonNavigator4.Size = New System.Drawing.Size(418, 90)
        Me.KryptonNavigator4.TabIndex = 167
        Me.KryptonNavigator4.Text = "KryptonNavigator4"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage5.Controls.Add(Me.txtSourceName)
        Me.KryptonPage5.Controls.Add(Me.picSourceName)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage5.Controls.Add(Me.txtCategory)
        Me.KryptonPage5.Controls.Add(Me.picCategory)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(414, 66)
        Me.KryptonPage5.Text = "KryptonPage5"
        Me.KryptonPage5.TextTitle = "Specific Category and/or SourceName"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "05A7DD8F59E44D82FFA09DAFAAB7DE45"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(49, 36)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel6.TabIndex = 168
        Me.KryptonLabel6.Values.Text = "Source Name :"
        '
        'txtSourceName
        '
        Me.txtSourceName.Location = New System.Drawing.Point(163, 36)
        Me.txtSourceName.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtSourceName.Name = "txtSourceName"
        Me.txtSourceName.Size = New System.Drawing.Size(162, 20)
        Me.txtSourceName.TabIndex = 16
        '
        'picSourceName
        '
        Me.picSourceName.BackColor = System.Drawing.Color.Transparent
        Me.picSourceName.Image = CType(resources.GetObject("picSourceName.Image"), System.Drawing.Image)
        Me.picSourceName.Location = New System.Drawing.Point(141, 38)
        Me.picSourceName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSourceName.Name = "picSourceName"
        Me.picSourceName.Size = New System.Drawing.Size(16, 16)
        Me.picSourceName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSourceName.TabIndex = 166
        Me.picSourceName.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(73, 10)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(66, 20)
        Me.KryptonLabel5.TabIndex = 165
        Me.KryptonLabel5.Values.Text = "Category :"
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(163, 10)
        Me.txtCategory.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(162, 20)
        Me.txtCategory.TabIndex = 15
        '
        'picCategory
        '
        Me.picCategory.BackColor = System.Drawing.Color.Transparent
        Me.picCategory.Image = CType(resources.GetObject("picCategory.Image"), System.Drawing.Image)
        Me.picCategory.Location = New System.Drawing.Point(141, 12)
        Me.picCategory.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCategory.Name = "picCategory"
        Me.picCategory.Size = New System.Drawing.Size(16, 16)
        Me.picCategory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCategory.TabIndex = 163
        Me.picCategory.TabStop = False
        '
        'chkEnableFilterByDate
        '
        Me.chkEnableFilterByDate.Location = New System.Drawing.Point(236, 12)
        Me.chkEnableFilterByDate.Name = "chkEnableFilterByDate"
        Me.chkEnableFilterByDate.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableFilterByDate.TabIndex = 11
        Me.chkEnableFilterByDate.Values.Text = "Enable"
        '
        'navFilterByDate
        '
        Me.navFilterByDate.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navFilterByDate.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navFilterByDate.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navFilterByDate.Enabled = False
        Me.navFilterByDate.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.navFilterByDate.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navFilterByDate.Header.HeaderVisibleSecondary = False
        Me.navFilterByDate.Location = New System.Drawing.Point(233, 10)
        Me.navFilterByDate.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.navFilterByDate.Name = "navFilterByDate"
        Me.navFilterByDate.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navFilterByDate.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.navFilterByDate.SelectedIndex = 0
        Me.navFilterByDate.Size = New System.Drawing.Size(195, 113)
        Me.navFilterByDate.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navFilterByDate.TabIndex = 165
        Me.navFilterByDate.Text = "KryptonNavigator4"
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.chkToday)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage4.Controls.Add(Me.txtFilterTo)
        Me.KryptonPage4.Controls.Add(Me.picFilterTo)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage4.Controls.Add(Me.txtFilterFrom)
        Me.KryptonPage4.Controls.Add(Me.picFilterFrom)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(191, 89)
        Me.KryptonPage4.Text = "KryptonPage4"
        Me.KryptonPage4.TextTitle = "Filter by Date"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "05A7DD8F59E44D82FFA09DAFAAB7DE45"
        '
        'chkToday
        '
        Me.chkToday.Location = New System.Drawing.Point(74, 62)
        Me.chkToday.Name = "chkToday"
        Me.chkToday.Size = New System.Drawing.Size(57, 20)
        Me.chkToday.TabIndex = 14
        Me.chkToday.Values.Text = "Today"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(20, 36)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(30, 20)
        Me.KryptonLabel4.TabIndex = 165
        Me.KryptonLabel4.Values.Text = "To :"
        '
        'txtFilterTo
        '
        Me.txtFilterTo.Location = New System.Drawing.Point(74, 36)
        Me.txtFilterTo.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtFilterTo.Name = "txtFilterTo"
        Me.txtFilterTo.Size = New System.Drawing.Size(107, 20)
        Me.txtFilterTo.TabIndex = 13
        Me.txtFilterTo.Text = "dd-mmm-yyyy"
        '
        'picFilterTo
        '
        Me.picFilterTo.BackColor = System.Drawing.Color.Transparent
        Me.picFilterTo.Image = CType(resources.GetObject("picFilterTo.Image"), System.Drawing.Image)
        Me.picFilterTo.Location = New System.Drawing.Point(52, 38)
        Me.picFilterTo.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFilterTo.Name = "picFilterTo"
        Me.picFilterTo.Size = New System.Drawing.Size(16, 16)
        Me.picFilterTo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilterTo.TabIndex = 163
        Me.picFilterTo.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(5, 10)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel3.TabIndex = 162
        Me.KryptonLabel3.Values.Text = "From :"
        '
        'txtFilterFrom
        '
        Me.txtFilterFrom.Location = New System.Drawing.Point(74, 10)
        Me.txtFilterFrom.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterFrom.Name = "txtFilterFrom"
        Me.txtFilterFrom.Size = New System.Drawing.Size(107, 20)
        Me.txtFilterFrom.TabIndex = 12
        Me.txtFilterFrom.Text = "dd-mmm-yyyy"
        '
        'picFilterFrom
        '
        Me.picFilterFrom.BackColor = System.Drawing.Color.Transparent
        Me.picFilterFrom.Image = CType(resources.GetObject("picFilterFrom.Image"), System.Drawing.Image)
        Me.picFilterFrom.Location = New System.Drawing.Point(52, 12)
        Me.picFilterFrom.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFilterFrom.Name = "picFilterFrom"
        Me.picFilterFrom.Size = New System.Drawing.Size(16, 16)
        Me.picFilterFrom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilterFrom.TabIndex = 113
        Me.picFilterFrom.TabStop = False
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator3.Name = "KryptonNavigator3"
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(217, 113)
        Me.KryptonNavigator3.TabIndex = 164
        Me.KryptonNavigator3.Text = "KryptonNavigator3"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.chkTypeAuditFailure)
        Me.KryptonPage3.Controls.Add(Me.chkTypeAuditSuccess)
        Me.KryptonPage3.Controls.Add(Me.chkTypeError)
        Me.KryptonPage3.Controls.Add(Me.chkTypeWarning)
        Me.KryptonPage3.Controls.Add(Me.chkTypeInformation)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(213, 89)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.TextTitle = "Event Types"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "05A7DD8F59E44D82FFA09DAFAAB7DE45"
        '
        'chkTypeAuditFailure
        '
        Me.chkTypeAuditFailure.Location = New System.Drawing.Point(104, 36)
        Me.chkTypeAuditFailure.Name = "chkTypeAuditFailure"
        Me.chkTypeAuditFailure.Size = New System.Drawing.Size(92, 20)
        Me.chkTypeAuditFailure.TabIndex = 10
        Me.chkTypeAuditFailure.Values.Text = "Audit Failure"
        '
        'chkTypeAuditSuccess
        '
        Me.chkTypeAuditSuccess.Location = New System.Drawing.Point(104, 10)
        Me.chkTypeAuditSuccess.Name = "chkTypeAuditSuccess"
        Me.chkTypeAuditSuccess.Size = New System.Drawing.Size(98, 20)
        Me.chkTypeAuditSuccess.TabIndex = 9
        Me.chkTypeAuditSuccess.Values.Text = "Audit Success"
        '
        'chkTypeError
        '
        Me.chkTypeError.Location = New System.Drawing.Point(10, 62)
        Me.chkTypeError.Name = "chkTypeError"
        Me.chkTypeError.Size = New System.Drawing.Size(50, 20)
        Me.chkTypeError.TabIndex = 8
        Me.chkTypeError.Values.Text = "Error"
        '
        'chkTypeWarning
        '
        Me.chkTypeWarning.Location = New System.Drawing.Point(10, 36)
        Me.chkTypeWarning.Name = "chkTypeWarning"
        Me.chkTypeWarning.Size = New System.Drawing.Size(70, 20)
        Me.chkTypeWarning.TabIndex = 7
        Me.chkTypeWarning.Values.Text = "Warning"
        '
        'chkTypeInformation
        '
        Me.chkTypeInformation.Location = New System.Drawing.Point(10, 10)
        Me.chkTypeInformation.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkTypeInformation.Name = "chkTypeInformation"
        Me.chkTypeInformation.Size = New System.Drawing.Size(88, 20)
        Me.chkTypeInformation.TabIndex = 6
        Me.chkTypeInformation.Values.Text = "Information"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(66, 60)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel1.TabIndex = 161
        Me.KryptonLabel1.Values.Text = "Log Name :"
        '
        'picLogName
        '
        Me.picLogName.BackColor = System.Drawing.Color.Transparent
        Me.picLogName.Image = CType(resources.GetObject("picLogName.Image"), System.Drawing.Image)
        Me.picLogName.Location = New System.Drawing.Point(141, 62)
        Me.picLogName.Name = "picLogName"
        Me.picLogName.Size = New System.Drawing.Size(16, 16)
        Me.picLogName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogName.TabIndex = 160
        Me.picLogName.TabStop = False
        '
        'cmbLogName
        '
        Me.cmbLogName.DropDownWidth = 207
        Me.cmbLogName.Location = New System.Drawing.Point(163, 59)
        Me.cmbLogName.Name = "cmbLogName"
        Me.cmbLogName.Size = New System.Drawing.Size(248, 21)
        Me.cmbLogName.TabIndex = 4
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(41, 87)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel2.TabIndex = 158
        Me.KryptonLabel2.Values.Text = "Output Handle :"
        '
        'picHandle
        '
        Me.picHandle.BackColor = System.Drawing.Color.Transparent
        Me.picHandle.Image = CType(resources.GetObject("picHandle.Image"), System.Drawing.Image)
        Me.picHandle.Location = New System.Drawing.Point(141, 89)
        Me.picHandle.Name = "picHandle"
        Me.picHandle.Size = New System.Drawing.Size(16, 16)
        Me.picHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandle.TabIndex = 157
        Me.picHandle.TabStop = False
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownWidth = 207
        Me.cmbHandle.Location = New System.Drawing.Point(163, 86)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(248, 21)
        Me.cmbHandle.TabIndex = 5
        '
        'txtRemoteMachine
        '
        Me.txtRemoteMachine.Enabled = False
        Me.txtRemoteMachine.Location = New System.Drawing.Point(163, 33)
        Me.txtRemoteMachine.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtRemoteMachine.Name = "txtRemoteMachine"
        Me.txtRemoteMachine.Size = New System.Drawing.Size(248, 20)
        Me.txtRemoteMachine.TabIndex = 3
        '
        'picRemoteMachine
        '
        Me.picRemoteMachine.BackColor = System.Drawing.Color.Transparent
        Me.picRemoteMachine.Enabled = False
        Me.picRemoteMachine.Image = CType(resources.GetObject("picRemoteMachine.Image"), System.Drawing.Image)
        Me.picRemoteMachine.Location = New System.Drawing.Point(141, 35)
        Me.picRemoteMachine.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRemoteMachine.Name = "picRemoteMachine"
        Me.picRemoteMachine.Size = New System.Drawing.Size(16, 16)
        Me.picRemoteMachine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoteMachine.TabIndex = 111
        Me.picRemoteMachine.TabStop = False
        '
        'optRemoteMachine
        '
        Me.optRemoteMachine.Location = New System.Drawing.Point(17, 33)
        Me.optRemoteMachine.Name = "optRemoteMachine"
        Me.optRemoteMachine.Size = New System.Drawing.Size(121, 20)
        Me.optRemoteMachine.TabIndex = 2
        Me.optRemoteMachine.Values.Text = "Remote Machine :"
        '
        'optLocalMachine
        '
        Me.optLocalMachine.Checked = True
        Me.optLocalMachine.Location = New System.Drawing.Point(17, 7)
        Me.optLocalMachine.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optLocalMachine.Name = "optLocalMachine"
        Me.optLocalMachine.Size = New System.Drawing.Size(100, 20)
        Me.optLocalMachine.TabIndex = 1
        Me.optLocalMachine.Values.Text = "Local Machine"
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = My.Resources.Resources.is_ReadEventLog
        Me.picIconSmall.Location = New System.Drawing.Point(48, 539)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 108
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(342, 546)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 30
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 546)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(289, 25)
        Me.cmdOk.TabIndex = 29
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ReadEventLog
        Me.picIcon.Location = New System.Drawing.Point(10, 539)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 105
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandReadEventLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 585)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandReadEventLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ReadEventLog Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.KryptonNavigator4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator4.ResumeLayout(False)
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.picSourceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navFilterByDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFilterByDate.ResumeLayout(False)
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.picFilterTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilterFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.picLogName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLogName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoteMachine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents optRemoteMachine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLocalMachine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtRemoteMachine As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRemoteMachine As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLogName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbLogName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator3 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkTypeAuditFailure As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTypeAuditSuccess As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTypeError As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTypeWarning As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTypeInformation As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableFilterByDate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navFilterByDate As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterTo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilterTo As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilterFrom As System.Windows.Forms.PictureBox
    Friend WithEvents chkToday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator4 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourceName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSourceName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCategory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCategory As System.Windows.Forms.PictureBox
    Friend WithEvents chkData As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCategory As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkUserName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkComputerName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEventID As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSourceName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTimeWritten As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTimeGenerated As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdNone As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdAll As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkMessage As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
