<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerProcess
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.groupVariables = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbMatchCount = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbRunTime = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdReset = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbID = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbStartTime = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbProcessorTime = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picComputer = New System.Windows.Forms.PictureBox()
        Me.txtComputer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optLocal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optRemote = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.panelMain = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panelOptions = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkProcessorTime = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRuntime = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.panelProcessorTime = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picProcessorTime = New System.Windows.Forms.PictureBox()
        Me.txtProcessorTime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panelRuntime = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRuntime = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picRuntime = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picNumProcesses = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNumProcesses = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optRunning = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optNotRunning = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picProcess = New System.Windows.Forms.PictureBox()
        Me.txtProcess = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.groupVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupVariables.Panel.SuspendLayout()
        Me.groupVariables.SuspendLayout()
        CType(Me.cmbMatchCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStartTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbProcessorTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picComputer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelMain.SuspendLayout()
        CType(Me.panelOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelOptions.SuspendLayout()
        CType(Me.panelProcessorTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelProcessorTime.SuspendLayout()
        CType(Me.picProcessorTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelRuntime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelRuntime.SuspendLayout()
        CType(Me.picRuntime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNumProcesses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.groupVariables)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox2)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(455, 637)
        Me.KryptonPanel.TabIndex = 0
        '
        'groupVariables
        '
        Me.groupVariables.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.groupVariables.Enabled = False
        Me.groupVariables.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.groupVariables.Location = New System.Drawing.Point(13, 366)
        Me.groupVariables.Name = "groupVariables"
        '
        'groupVariables.Panel
        '
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel11)
        Me.groupVariables.Panel.Controls.Add(Me.cmbMatchCount)
        Me.groupVariables.Panel.Controls.Add(Me.cmbRunTime)
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel10)
        Me.groupVariables.Panel.Controls.Add(Me.cmdReset)
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel5)
        Me.groupVariables.Panel.Controls.Add(Me.cmbName)
        Me.groupVariables.Panel.Controls.Add(Me.cmbID)
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel6)
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel8)
        Me.groupVariables.Panel.Controls.Add(Me.cmbStartTime)
        Me.groupVariables.Panel.Controls.Add(Me.cmbProcessorTime)
        Me.groupVariables.Panel.Controls.Add(Me.KryptonLabel7)
        Me.groupVariables.Size = New System.Drawing.Size(429, 231)
        Me.groupVariables.TabIndex = 216
        Me.groupVariables.Values.Heading = "Watched Process"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(21, 145)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(87, 20)
        Me.KryptonLabel11.TabIndex = 209
        Me.KryptonLabel11.Values.Text = "Match Count"
        '
        'cmbMatchCount
        '
        Me.cmbMatchCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMatchCount.DropDownWidth = 299
        Me.cmbMatchCount.Location = New System.Drawing.Point(111, 144)
        Me.cmbMatchCount.Name = "cmbMatchCount"
        Me.cmbMatchCount.Size = New System.Drawing.Size(294, 21)
        Me.cmbMatchCount.TabIndex = 17
        '
        'cmbRunTime
        '
        Me.cmbRunTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRunTime.DropDownWidth = 299
        Me.cmbRunTime.Location = New System.Drawing.Point(111, 90)
        Me.cmbRunTime.Name = "cmbRunTime"
        Me.cmbRunTime.Size = New System.Drawing.Size(294, 21)
        Me.cmbRunTime.TabIndex = 15
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(40, 91)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel10.TabIndex = 207
        Me.KryptonLabel10.Values.Text = "Launch In"
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(111, 171)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(58, 25)
        Me.cmdReset.TabIndex = 18
        Me.cmdReset.Values.Text = "Reset"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(59, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(49, 20)
        Me.KryptonLabel5.TabIndex = 199
        Me.KryptonLabel5.Values.Text = "Name"
        '
        'cmbName
        '
        Me.cmbName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbName.DropDownWidth = 299
        Me.cmbName.Location = New System.Drawing.Point(111, 9)
        Me.cmbName.Name = "cmbName"
        Me.cmbName.Size = New System.Drawing.Size(294, 21)
        Me.cmbName.TabIndex = 12
        '
        'cmbID
        '
        Me.cmbID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID.DropDownWidth = 299
        Me.cmbID.Location = New System.Drawing.Point(111, 36)
        Me.cmbID.Name = "cmbID"
        Me.cmbID.Size = New System.Drawing.Size(294, 21)
        Me.cmbID.TabIndex = 13
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(79, 37)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(29, 20)
        Me.KryptonLabel6.TabIndex = 201
        Me.KryptonLabel6.Values.Text = "Id"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(9, 118)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(99, 20)
        Me.KryptonLabel8.TabIndex = 205
        Me.KryptonLabel8.Values.Text = "Processor Time"
        '
        'cmbStartTime
        '
        Me.cmbStartTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStartTime.DropDownWidth = 299
        Me.cmbStartTime.Location = New System.Drawing.Point(111, 63)
        Me.cmbStartTime.Name = "cmbStartTime"
        Me.cmbStartTime.Size = New System.Drawing.Size(294, 21)
        Me.cmbStartTime.TabIndex = 14
        '
        'cmbProcessorTime
        '
        Me.cmbProcessorTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProcessorTime.DropDownWidth = 299
        Me.cmbProcessorTime.Location = New System.Drawing.Point(111, 117)
        Me.cmbProcessorTime.Name = "cmbProcessorTime"
        Me.cmbProcessorTime.Size = New System.Drawing.Size(294, 21)
        Me.cmbProcessorTime.TabIndex = 16
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(36, 64)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel7.TabIndex = 203
        Me.KryptonLabel7.Values.Text = "Start Time"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonGroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(13, 3)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.panelMain)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optRunning)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optNotRunning)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.picProcess)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txtProcess)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(429, 357)
        Me.KryptonGroupBox1.TabIndex = 215
        Me.KryptonGroupBox1.Values.Heading = "Action"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel16.Location = New System.Drawing.Point(12, 158)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(49, 26)
        Me.KryptonLabel16.TabIndex = 215
        Me.KryptonLabel16.Values.Text = "Process"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel15.Location = New System.Drawing.Point(12, 61)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(71, 26)
        Me.KryptonLabel15.TabIndex = 214
        Me.KryptonLabel15.Values.Text = "Computer"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.picComputer)
        Me.KryptonPanel1.Controls.Add(Me.txtComputer)
        Me.KryptonPanel1.Controls.Add(Me.optLocal)
        Me.KryptonPanel1.Controls.Add(Me.optRemote)
        Me.KryptonPanel1.Location = New System.Drawing.Point(42, 87)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(373, 65)
        Me.KryptonPanel1.TabIndex = 213
        '
        'picComputer
        '
        Me.picComputer.BackColor = System.Drawing.Color.Transparent
        Me.picComputer.Enabled = False
        Me.picComputer.Image = My.Resources.Resources.pin_green
        Me.picComputer.Location = New System.Drawing.Point(160, 40)
        Me.picComputer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picComputer.Name = "picComputer"
        Me.picComputer.Size = New System.Drawing.Size(16, 16)
        Me.picComputer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picComputer.TabIndex = 199
        Me.picComputer.TabStop = False
        '
        'txtComputer
        '
        Me.txtComputer.Enabled = False
        Me.txtComputer.Location = New System.Drawing.Point(182, 38)
        Me.txtComputer.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtComputer.Name = "txtComputer"
        Me.txtComputer.Size = New System.Drawing.Size(181, 20)
        Me.txtComputer.TabIndex = 4
        '
        'optLocal
        '
        Me.optLocal.Checked = True
        Me.optLocal.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.optLocal.Location = New System.Drawing.Point(22, 3)
        Me.optLocal.Name = "optLocal"
        Me.optLocal.Size = New System.Drawing.Size(116, 26)
        Me.optLocal.TabIndex = 2
        Me.optLocal.Values.Text = "On This Computer"
        '
        'optRemote
        '
        Me.optRemote.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.optRemote.Location = New System.Drawing.Point(22, 35)
        Me.optRemote.Name = "optRemote"
        Me.optRemote.Size = New System.Drawing.Size(131, 26)
        Me.optRemote.TabIndex = 3
        Me.optRemote.Values.Text = "On A Other Computer"
        '
        'panelMain
        '
        Me.panelMain.Controls.Add(Me.KryptonLabel12)
        Me.panelMain.Controls.Add(Me.panelOptions)
        Me.panelMain.Controls.Add(Me.picNumProcesses)
        Me.panelMain.Controls.Add(Me.KryptonLabel9)
        Me.panelMain.Controls.Add(Me.txtNumProcesses)
        Me.panelMain.Enabled = False
        Me.panelMain.Location = New System.Drawing.Point(7, 237)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelMain.Size = New System.Drawing.Size(412, 88)
        Me.panelMain.TabIndex = 212
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel12.Location = New System.Drawing.Point(172, 2)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(30, 26)
        Me.KryptonLabel12.TabIndex = 213
        Me.KryptonLabel12.Values.Text = "OR"
        '
        'panelOptions
        '
        Me.panelOptions.Controls.Add(Me.chkProcessorTime)
        Me.panelOptions.Controls.Add(Me.chkRuntime)
        Me.panelOptions.Controls.Add(Me.panelProcessorTime)
        Me.panelOptions.Controls.Add(Me.panelRuntime)
        Me.panelOptions.Location = New System.Drawing.Point(4, 27)
        Me.panelOptions.Name = "panelOptions"
        Me.panelOptions.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelOptions.Size = New System.Drawing.Size(404, 58)
        Me.panelOptions.TabIndex = 212
        '
        'chkProcessorTime
        '
        Me.chkProcessorTime.Location = New System.Drawing.Point(52, 32)
        Me.chkProcessorTime.Name = "chkProcessorTime"
        Me.chkProcessorTime.Size = New System.Drawing.Size(106, 20)
        Me.chkProcessorTime.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.chkProcessorTime, "Enable or disable processor time option. Enable is default.")
        Me.chkProcessorTime.Values.Text = "Processor Time:"
        '
        'chkRuntime
        '
        Me.chkRuntime.Location = New System.Drawing.Point(53, 5)
        Me.chkRuntime.Name = "chkRuntime"
        Me.chkRuntime.Size = New System.Drawing.Size(75, 20)
        Me.chkRuntime.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.chkRuntime, "Enable or disable runtime option. Enable is default.")
        Me.chkRuntime.Values.Text = "Runtime:"
        '
        'panelProcessorTime
        '
        Me.panelProcessorTime.Controls.Add(Me.KryptonLabel14)
        Me.panelProcessorTime.Controls.Add(Me.picProcessorTime)
        Me.panelProcessorTime.Controls.Add(Me.txtProcessorTime)
        Me.panelProcessorTime.Controls.Add(Me.KryptonLabel2)
        Me.panelProcessorTime.Enabled = False
        Me.panelProcessorTime.Location = New System.Drawing.Point(160, 27)
        Me.panelProcessorTime.Name = "panelProcessorTime"
        Me.panelProcessorTime.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelProcessorTime.Size = New System.Drawing.Size(234, 28)
        Me.panelProcessorTime.TabIndex = 206
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel14.Location = New System.Drawing.Point(8, 2)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(30, 26)
        Me.KryptonLabel14.TabIndex = 214
        Me.KryptonLabel14.Values.Text = "AND"
        '
        'picProcessorTime
        '
        Me.picProcessorTime.BackColor = System.Drawing.Color.Transparent
        Me.picProcessorTime.Image = My.Resources.Resources.pin_green
        Me.picProcessorTime.Location = New System.Drawing.Point(38, 7)
        Me.picProcessorTime.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProcessorTime.Name = "picProcessorTime"
        Me.picProcessorTime.Size = New System.Drawing.Size(16, 16)
        Me.picProcessorTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProcessorTime.TabIndex = 202
        Me.picProcessorTime.TabStop = False
        '
        'txtProcessorTime
        '
        Me.txtProcessorTime.Location = New System.Drawing.Point(60, 5)
        Me.txtProcessorTime.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtProcessorTime.Name = "txtProcessorTime"
        Me.txtProcessorTime.Size = New System.Drawing.Size(107, 20)
        Me.txtProcessorTime.TabIndex = 11
        Me.txtProcessorTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(172, 5)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel2.TabIndex = 203
        Me.KryptonLabel2.Values.Text = "Second"
        '
        'panelRuntime
        '
        Me.panelRuntime.Controls.Add(Me.KryptonLabel13)
        Me.panelRuntime.Controls.Add(Me.txtRuntime)
        Me.panelRuntime.Controls.Add(Me.picRuntime)
        Me.panelRuntime.Controls.Add(Me.KryptonLabel4)
        Me.panelRuntime.Enabled = False
        Me.panelRuntime.Location = New System.Drawing.Point(160, 0)
        Me.panelRuntime.Name = "panelRuntime"
        Me.panelRuntime.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.panelRuntime.Size = New System.Drawing.Size(234, 28)
        Me.panelRuntime.TabIndex = 204
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel13.Location = New System.Drawing.Point(8, 2)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(30, 26)
        Me.KryptonLabel13.TabIndex = 214
        Me.KryptonLabel13.Values.Text = "AND"
        '
        'txtRuntime
        '
        Me.txtRuntime.Location = New System.Drawing.Point(60, 5)
        Me.txtRuntime.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtRuntime.Name = "txtRuntime"
        Me.txtRuntime.Size = New System.Drawing.Size(107, 20)
        Me.txtRuntime.TabIndex = 9
        Me.txtRuntime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picRuntime
        '
        Me.picRuntime.BackColor = System.Drawing.Color.Transparent
        Me.picRuntime.Image = My.Resources.Resources.pin_green
        Me.picRuntime.Location = New System.Drawing.Point(38, 7)
        Me.picRuntime.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRuntime.Name = "picRuntime"
        Me.picRuntime.Size = New System.Drawing.Size(16, 16)
        Me.picRuntime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRuntime.TabIndex = 202
        Me.picRuntime.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(172, 5)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel4.TabIndex = 203
        Me.KryptonLabel4.Values.Text = ""
        '
        'picNumProcesses
        '
        Me.picNumProcesses.BackColor = System.Drawing.Color.Transparent
        Me.picNumProcesses.Image = My.Resources.Resources.pin_green
        Me.picNumProcesses.Location = New System.Drawing.Point(202, 7)
        Me.picNumProcesses.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picNumProcesses.Name = "picNumProcesses"
        Me.picNumProcesses.Size = New System.Drawing.Size(16, 16)
        Me.picNumProcesses.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNumProcesses.TabIndex = 210
        Me.picNumProcesses.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(44, 5)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(122, 20)
        Me.KryptonLabel9.TabIndex = 211
        Me.ToolTip1.SetToolTip(Me.KryptonLabel9, "Number of process to match")
        Me.KryptonLabel9.Values.Text = "Number of["" Process:"""
        '
        'txtNumProcesses
        '
        Me.txtNumProcesses.Location = New System.Drawing.Point(224, 5)
        Me.txtNumProcesses.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtNumProcesses.Name = "txtNumProcesses"
        Me.txtNumProcesses.Size = New System.Drawing.Size(107, 20)
        Me.txtNumProcesses.TabIndex = 7
        Me.txtNumProcesses.Text = "0"
        Me.txtNumProcesses.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optRunning
        '
        Me.optRunning.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.optRunning.Location = New System.Drawing.Point(64, 183)
        Me.optRunning.Name = "optRunning"
        Me.optRunning.Size = New System.Drawing.Size(74, 26)
        Me.optRunning.TabIndex = 5
        Me.optRunning.Values.Text = "Running"
        '
        'optNotRunning
        '
        Me.optNotRunning.Checked = True
        Me.optNotRunning.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.optNotRunning.Location = New System.Drawing.Point(144, 183)
        Me.optNotRunning.Name = "optNotRunning"
        Me.optNotRunning.Size = New System.Drawing.Size(99, 26)
        Me.optNotRunning.TabIndex = 6
        Me.optNotRunning.Values.Text = "Not Running"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(308, 26)
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "Process Name"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel3.Location = New System.Drawing.Point(12, 214)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(58, 26)
        Me.KryptonLabel3.TabIndex = 185
        Me.KryptonLabel3.Values.Text = "Runtime"
        '
        'picProcess
        '
        Me.picProcess.BackColor = System.Drawing.Color.Transparent
        Me.picProcess.Image = My.Resources.Resources.pin_green
        Me.picProcess.Location = New System.Drawing.Point(42, 37)
        Me.picProcess.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picProcess.Name = "picProcess"
        Me.picProcess.Size = New System.Drawing.Size(16, 16)
        Me.picProcess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProcess.TabIndex = 197
        Me.picProcess.TabStop = False
        '
        'txtProcess
        '
        Me.txtProcess.Location = New System.Drawing.Point(64, 35)
        Me.txtProcess.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtProcess.Name = "txtProcess"
        Me.txtProcess.Size = New System.Drawing.Size(341, 20)
        Me.txtProcess.TabIndex = 1
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.trigger_process_48
        Me.PictureBox2.Location = New System.Drawing.Point(65, 587)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 214
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.trigger_process_32
        Me.picIcon.Location = New System.Drawing.Point(5, 602)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 213
        Me.picIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.trigger_process_16
        Me.PictureBox1.Location = New System.Drawing.Point(43, 602)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 212
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(336, 609)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(116, 25)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(43, 609)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(287, 25)
        Me.cmdOk.TabIndex = 19
        Me.cmdOk.Values.Text = "Ok"
        '
        'frmTriggerProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 637)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerProcess"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trigger on Process Existance"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.groupVariables.Panel.ResumeLayout(False)
        Me.groupVariables.Panel.PerformLayout()
        CType(Me.groupVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupVariables.ResumeLayout(False)
        CType(Me.cmbMatchCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStartTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbProcessorTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picComputer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        CType(Me.panelOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelOptions.ResumeLayout(False)
        Me.panelOptions.PerformLayout()
        CType(Me.panelProcessorTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelProcessorTime.ResumeLayout(False)
        Me.panelProcessorTime.PerformLayout()
        CType(Me.picProcessorTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelRuntime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelRuntime.ResumeLayout(False)
        Me.panelRuntime.PerformLayout()
        CType(Me.picRuntime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNumProcesses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents groupVariables As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmdReset As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbID As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbStartTime As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbProcessorTime As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picProcess As System.Windows.Forms.PictureBox
    Friend WithEvents txtProcess As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents panelRuntime As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtRuntime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRuntime As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optRunning As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optNotRunning As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkProcessorTime As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRuntime As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelProcessorTime As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtProcessorTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProcessorTime As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNumProcesses As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picNumProcesses As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents panelMain As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbRunTime As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panelOptions As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbMatchCount As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picComputer As System.Windows.Forms.PictureBox
    Friend WithEvents txtComputer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optLocal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRemote As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
