<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandForEach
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandForEach))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVarname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbPlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.optWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageLineInFile = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkIgnore = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFile = New System.Windows.Forms.PictureBox()
        Me.pagePartInString = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSeparator = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSeparator = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picString = New System.Windows.Forms.PictureBox()
        Me.pageRecordInRecordset = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtColName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout
        Me.KryptonGroup1.SuspendLayout
        CType(Me.picIconSmall,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit
        Me.KryptonNavigator2.SuspendLayout
        CType(Me.KryptonPage2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.KryptonPage2.SuspendLayout
        CType(Me.cmbVarname,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cmbPlugins,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cmbWorkflows,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.navMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.navMain.SuspendLayout
        CType(Me.pageLineInFile,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pageLineInFile.SuspendLayout
        CType(Me.picFile,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pagePartInString,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pagePartInString.SuspendLayout
        CType(Me.picSeparator,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picString,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pageRecordInRecordset,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pageRecordInRecordset.SuspendLayout
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.cmbHandle,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picIcon,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(399, 443)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(399, 443)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"),System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(46, 398)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 76
        Me.picIconSmall.TabStop = false
        Me.picIconSmall.Visible = false
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = false
        Me.KryptonNavigator2.Location = New System.Drawing.Point(10, 197)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(374, 192)
        Me.KryptonNavigator2.TabIndex = 66
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.cmbVarname)
        Me.KryptonPage2.Controls.Add(Me.cmdSetupPlugin)
        Me.KryptonPage2.Controls.Add(Me.cmbPlugins)
        Me.KryptonPage2.Controls.Add(Me.optRunPlugin)
        Me.KryptonPage2.Controls.Add(Me.chkCommandsOnly)
        Me.KryptonPage2.Controls.Add(Me.cmbWorkflows)
        Me.KryptonPage2.Controls.Add(Me.optWorkflow)
        Me.KryptonPage2.Controls.Add(Me.PictureBox1)
        Me.KryptonPage2.Controls.Add(Me.GroupBox2)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = true
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(370, 168)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Execute For Each Step"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "98DB6EFE8D054DFB98DB6EFE8D054DFB"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(22, 112)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(181, 20)
        Me.KryptonLabel7.TabIndex = 72
        Me.KryptonLabel7.Values.Text = "Save ForEach value to variable :"
        '
        'cmbVarname
        '
        Me.cmbVarname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarname.DropDownWidth = 202
        Me.cmbVarname.Location = New System.Drawing.Point(27, 134)
        Me.cmbVarname.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbVarname.Name = "cmbVarname"
        Me.cmbVarname.Size = New System.Drawing.Size(325, 21)
        Me.cmbVarname.TabIndex = 71
        '
        'cmdSetupPlugin
        '
        Me.cmdSetupPlugin.Enabled = false
        Me.cmdSetupPlugin.Location = New System.Drawing.Point(303, 69)
        Me.cmdSetupPlugin.Name = "cmdSetupPlugin"
        Me.cmdSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetupPlugin.TabIndex = 70
        Me.cmdSetupPlugin.Values.Text = "setup"
        '
        'cmbPlugins
        '
        Me.cmbPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins.DropDownWidth = 244
        Me.cmbPlugins.Enabled = false
        Me.cmbPlugins.Location = New System.Drawing.Point(137, 72)
        Me.cmbPlugins.Name = "cmbPlugins"
        Me.cmbPlugins.Size = New System.Drawing.Size(160, 21)
        Me.cmbPlugins.TabIndex = 69
        '
        'optRunPlugin
        '
        Me.optRunPlugin.Location = New System.Drawing.Point(12, 73)
        Me.optRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optRunPlugin.Name = "optRunPlugin"
        Me.optRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optRunPlugin.TabIndex = 68
        Me.optRunPlugin.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly
        '
        Me.chkCommandsOnly.Checked = true
        Me.chkCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly.Location = New System.Drawing.Point(246, 37)
        Me.chkCommandsOnly.Name = "chkCommandsOnly"
        Me.chkCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly.TabIndex = 67
        Me.chkCommandsOnly.Values.Text = "Commands Only"
        '
        'cmbWorkflows
        '
        Me.cmbWorkflows.DropDownWidth = 244
        Me.cmbWorkflows.Location = New System.Drawing.Point(137, 10)
        Me.cmbWorkflows.Margin = New System.Windows.Forms.Padding(3, 3, 20, 3)
        Me.cmbWorkflows.Name = "cmbWorkflows"
        Me.cmbWorkflows.Size = New System.Drawing.Size(215, 21)
        Me.cmbWorkflows.TabIndex = 66
        '
        'optWorkflow
        '
        Me.optWorkflow.Checked = true
        Me.optWorkflow.Location = New System.Drawing.Point(12, 11)
        Me.optWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflow.Name = "optWorkflow"
        Me.optWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflow.TabIndex = 65
        Me.optWorkflow.Values.Text = "Run Workflow"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"),System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(115, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 63
        Me.PictureBox1.TabStop = false
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(252, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = false
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = false
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.navMain.Location = New System.Drawing.Point(10, 39)
        Me.navMain.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageLineInFile, Me.pagePartInString, Me.pageRecordInRecordset})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(374, 152)
        Me.navMain.TabIndex = 65
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageLineInFile
        '
        Me.pageLineInFile.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageLineInFile.Controls.Add(Me.chkIgnore)
        Me.pageLineInFile.Controls.Add(Me.cmdBrowseFile)
        Me.pageLineInFile.Controls.Add(Me.KryptonLabel2)
        Me.pageLineInFile.Controls.Add(Me.txtFile)
        Me.pageLineInFile.Controls.Add(Me.picFile)
        Me.pageLineInFile.Flags = 65535
        Me.pageLineInFile.LastVisibleSet = true
        Me.pageLineInFile.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageLineInFile.Name = "pageLineInFile"
        Me.pageLineInFile.Size = New System.Drawing.Size(370, 118)
        Me.pageLineInFile.Text = "Line In File"
        Me.pageLineInFile.ToolTipTitle = "Page ToolTip"
        Me.pageLineInFile.UniqueName = "E324CDAFEB20410EE324CDAFEB20410E"
        '
        'chkIgnore
        '
        Me.chkIgnore.Location = New System.Drawing.Point(27, 58)
        Me.chkIgnore.Name = "chkIgnore"
        Me.chkIgnore.Size = New System.Drawing.Size(128, 20)
        Me.chkIgnore.TabIndex = 69
        Me.chkIgnore.Values.Text = "Ignore Empty Lines"
        '
        'cmdBrowseFile
        '
        Me.cmdBrowseFile.AutoSize = true
        Me.cmdBrowseFile.Location = New System.Drawing.Point(337, 28)
        Me.cmdBrowseFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseFile.Name = "cmdBrowseFile"
        Me.cmdBrowseFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseFile.TabIndex = 68
        Me.cmdBrowseFile.Values.Image = CType(resources.GetObject("cmdBrowseFile.Values.Image"),System.Drawing.Image)
        Me.cmdBrowseFile.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(35, 20)
        Me.KryptonLabel2.TabIndex = 33
        Me.KryptonLabel2.Values.Text = "File :"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(27, 32)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(304, 20)
        Me.txtFile.TabIndex = 32
        '
        'picFile
        '
        Me.picFile.BackColor = System.Drawing.Color.Transparent
        Me.picFile.Image = CType(resources.GetObject("picFile.Image"),System.Drawing.Image)
        Me.picFile.Location = New System.Drawing.Point(5, 34)
        Me.picFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFile.Name = "picFile"
        Me.picFile.Size = New System.Drawing.Size(16, 16)
        Me.picFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile.TabIndex = 31
        Me.picFile.TabStop = false
        '
        'pagePartInString
        '
        Me.pagePartInString.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pagePartInString.Controls.Add(Me.KryptonLabel6)
        Me.pagePartInString.Controls.Add(Me.txtSeparator)
        Me.pagePartInString.Controls.Add(Me.picSeparator)
        Me.pagePartInString.Controls.Add(Me.KryptonLabel5)
        Me.pagePartInString.Controls.Add(Me.txtString)
        Me.pagePartInString.Controls.Add(Me.picString)
        Me.pagePartInString.Flags = 65535
        Me.pagePartInString.LastVisibleSet = true
        Me.pagePartInString.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pagePartInString.Name = "pagePartInString"
        Me.pagePartInString.Size = New System.Drawing.Size(370, 118)
        Me.pagePartInString.Text = "Part In String"
        Me.pagePartInString.TextTitle = "Part In String"
        Me.pagePartInString.ToolTipTitle = "Page ToolTip"
        Me.pagePartInString.UniqueName = "CDE3B82A6AA746EDCDE3B82A6AA746ED"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(22, 66)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel6.TabIndex = 44
        Me.KryptonLabel6.Values.Text = "Separator String :"
        '
        'txtSeparator
        '
        Me.txtSeparator.Location = New System.Drawing.Point(27, 88)
        Me.txtSeparator.Name = "txtSeparator"
        Me.txtSeparator.Size = New System.Drawing.Size(335, 20)
        Me.txtSeparator.TabIndex = 43
        '
        'picSeparator
        '
        Me.picSeparator.BackColor = System.Drawing.Color.Transparent
        Me.picSeparator.Image = CType(resources.GetObject("picSeparator.Image"),System.Drawing.Image)
        Me.picSeparator.Location = New System.Drawing.Point(5, 90)
        Me.picSeparator.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSeparator.Name = "picSeparator"
        Me.picSeparator.Size = New System.Drawing.Size(16, 16)
        Me.picSeparator.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSeparator.TabIndex = 42
        Me.picSeparator.TabStop = false
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(22, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(49, 20)
        Me.KryptonLabel5.TabIndex = 41
        Me.KryptonLabel5.Values.Text = "String :"
        '
        'txtString
        '
        Me.txtString.Location = New System.Drawing.Point(27, 32)
        Me.txtString.Name = "txtString"
        Me.txtString.Size = New System.Drawing.Size(335, 20)
        Me.txtString.TabIndex = 40
        '
        'picString
        '
        Me.picString.BackColor = System.Drawing.Color.Transparent
        Me.picString.Image = CType(resources.GetObject("picString.Image"),System.Drawing.Image)
        Me.picString.Location = New System.Drawing.Point(5, 34)
        Me.picString.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picString.Name = "picString"
        Me.picString.Size = New System.Drawing.Size(16, 16)
        Me.picString.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picString.TabIndex = 39
        Me.picString.TabStop = false
        '
        'pageRecordInRecordset
        '
        Me.pageRecordInRecordset.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRecordInRecordset.Controls.Add(Me.PictureBox3)
        Me.pageRecordInRecordset.Controls.Add(Me.KryptonLabel4)
        Me.pageRecordInRecordset.Controls.Add(Me.txtColName)
        Me.pageRecordInRecordset.Controls.Add(Me.PictureBox2)
        Me.pageRecordInRecordset.Controls.Add(Me.cmbHandle)
        Me.pageRecordInRecordset.Controls.Add(Me.KryptonLabel3)
        Me.pageRecordInRecordset.Enabled = false
        Me.pageRecordInRecordset.Flags = 65535
        Me.pageRecordInRecordset.LastVisibleSet = true
        Me.pageRecordInRecordset.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRecordInRecordset.Name = "pageRecordInRecordset"
        Me.pageRecordInRecordset.Size = New System.Drawing.Size(370, 118)
        Me.pageRecordInRecordset.Text = "Record In Recordset"
        Me.pageRecordInRecordset.ToolTipTitle = "Page ToolTip"
        Me.pageRecordInRecordset.UniqueName = "EC71B50466C5422BEC71B50466C5422B"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"),System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 35)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 39
        Me.PictureBox3.TabStop = false
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(22, 66)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel4.TabIndex = 38
        Me.KryptonLabel4.Values.Text = "Column Name :"
        '
        'txtColName
        '
        Me.txtColName.Location = New System.Drawing.Point(27, 88)
        Me.txtColName.Name = "txtColName"
        Me.txtColName.Size = New System.Drawing.Size(335, 20)
        Me.txtColName.TabIndex = 37
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"),System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 90)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = false
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownWidth = 335
        Me.cmbHandle.Location = New System.Drawing.Point(27, 32)
        Me.cmbHandle.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(335, 21)
        Me.cmbHandle.TabIndex = 35
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(21, 10)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel3.TabIndex = 34
        Me.KryptonLabel3.Values.Text = "Handle :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(5, 4)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(86, 29)
        Me.KryptonLabel1.TabIndex = 64
        Me.KryptonLabel1.Values.Text = "For Each"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(273, 405)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 63
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 405)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(221, 25)
        Me.cmdOk.TabIndex = 62
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"),System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(8, 398)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 61
        Me.picIcon.TabStop = false
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandForEach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(399, 443)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandForEach"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ForEach Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(false)
        CType(Me.KryptonGroup1.Panel,System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(false)
        Me.KryptonGroup1.Panel.PerformLayout
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(false)
        CType(Me.picIconSmall,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonNavigator2.ResumeLayout(false)
        CType(Me.KryptonPage2,System.ComponentModel.ISupportInitialize).EndInit
        Me.KryptonPage2.ResumeLayout(false)
        Me.KryptonPage2.PerformLayout
        CType(Me.cmbVarname,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbPlugins,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbWorkflows,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.navMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.navMain.ResumeLayout(false)
        CType(Me.pageLineInFile,System.ComponentModel.ISupportInitialize).EndInit
        Me.pageLineInFile.ResumeLayout(false)
        Me.pageLineInFile.PerformLayout
        CType(Me.picFile,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pagePartInString,System.ComponentModel.ISupportInitialize).EndInit
        Me.pagePartInString.ResumeLayout(false)
        Me.pagePartInString.PerformLayout
        CType(Me.picSeparator,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picString,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pageRecordInRecordset,System.ComponentModel.ISupportInitialize).EndInit
        Me.pageRecordInRecordset.ResumeLayout(false)
        Me.pageRecordInRecordset.PerformLayout
        CType(Me.PictureBox3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.cmbHandle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picIcon,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ErrorProvider1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageLineInFile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pageRecordInRecordset As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtColName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIgnore As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents pagePartInString As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picString As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSeparator As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSeparator As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVarname As ComponentFactory.Krypton.Toolkit.KryptonComboBox

End Class
