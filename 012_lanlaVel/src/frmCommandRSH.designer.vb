<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandRSH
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandRSH))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkSaveStdErr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSaveStdOut = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbStdErr = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmbStdOut = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.picCommand = New System.Windows.Forms.PictureBox
        Me.txtCommand = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picUsername = New System.Windows.Forms.PictureBox
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtHostname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picHostname = New System.Windows.Forms.PictureBox
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFWport = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkFirewallAutodetect = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.picFWport = New System.Windows.Forms.PictureBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFWpassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmbFirewall = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.picFWpassword = New System.Windows.Forms.PictureBox
        Me.picFWhostname = New System.Windows.Forms.PictureBox
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFWhostname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFWusername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFWusername = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.cmbStdErr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStdOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHostname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picFWport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFirewall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFWpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFWhostname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFWusername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(411, 320)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonNavigator1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarTabGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(388, 255)
        Me.KryptonNavigator1.TabIndex = 159
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(288, 283)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 283)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(234, 25)
        Me.cmdOk.TabIndex = 15
        Me.cmdOk.Values.Text = "Ok"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkSaveStdErr)
        Me.KryptonPage1.Controls.Add(Me.chkSaveStdOut)
        Me.KryptonPage1.Controls.Add(Me.cmbStdErr)
        Me.KryptonPage1.Controls.Add(Me.cmbStdOut)
        Me.KryptonPage1.Controls.Add(Me.picCommand)
        Me.KryptonPage1.Controls.Add(Me.txtCommand)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.picUsername)
        Me.KryptonPage1.Controls.Add(Me.txtUsername)
        Me.KryptonPage1.Controls.Add(Me.txtHostname)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.picHostname)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.ImageSmall = My.Resources.Resources.preferences
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(384, 224)
        Me.KryptonPage1.Text = "Preferences"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "5B019EC1169048D4ED959E112F328DHH"
        '
        'chkSaveStdErr
        '
        Me.chkSaveStdErr.Location = New System.Drawing.Point(10, 192)
        Me.chkSaveStdErr.Name = "chkSaveStdErr"
        Me.chkSaveStdErr.Size = New System.Drawing.Size(150, 20)
        Me.chkSaveStdErr.TabIndex = 7
        Me.chkSaveStdErr.Values.Text = "Save StdErr into variable"
        '
        'chkSaveStdOut
        '
        Me.chkSaveStdOut.Location = New System.Drawing.Point(10, 164)
        Me.chkSaveStdOut.Name = "chkSaveStdOut"
        Me.chkSaveStdOut.Size = New System.Drawing.Size(156, 20)
        Me.chkSaveStdOut.TabIndex = 5
        Me.chkSaveStdOut.Values.Text = "Save StdOut into variable"
        '
        'cmbStdErr
        '
        Me.cmbStdErr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStdErr.DropDownWidth = 337
        Me.cmbStdErr.Enabled = False
        Me.cmbStdErr.Location = New System.Drawing.Point(169, 192)
        Me.cmbStdErr.Name = "cmbStdErr"
        Me.cmbStdErr.Size = New System.Drawing.Size(200, 21)
        Me.cmbStdErr.TabIndex = 8
        '
        'cmbStdOut
        '
        Me.cmbStdOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStdOut.DropDownWidth = 337
        Me.cmbStdOut.Enabled = False
        Me.cmbStdOut.Location = New System.Drawing.Point(169, 164)
        Me.cmbStdOut.Name = "cmbStdOut"
        Me.cmbStdOut.Size = New System.Drawing.Size(200, 21)
        Me.cmbStdOut.TabIndex = 6
        '
        'picCommand
        '
        Me.picCommand.BackColor = System.Drawing.Color.Transparent
        Me.picCommand.Image = CType(resources.GetObject("picCommand.Image"), System.Drawing.Image)
        Me.picCommand.Location = New System.Drawing.Point(10, 131)
        Me.picCommand.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCommand.Name = "picCommand"
        Me.picCommand.Size = New System.Drawing.Size(16, 16)
        Me.picCommand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCommand.TabIndex = 182
        Me.picCommand.TabStop = False
        '
        'txtCommand
        '
        Me.txtCommand.Location = New System.Drawing.Point(32, 129)
        Me.txtCommand.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtCommand.Name = "txtCommand"
        Me.txtCommand.Size = New System.Drawing.Size(337, 20)
        Me.txtCommand.TabIndex = 4
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(28, 107)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel4.TabIndex = 183
        Me.KryptonLabel4.Values.Text = "Command"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(338, 33)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel8.TabIndex = 181
        Me.KryptonLabel8.Values.Text = "sec."
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(28, 59)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel2.TabIndex = 175
        Me.KryptonLabel2.Values.Text = "Username"
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = CType(resources.GetObject("picUsername.Image"), System.Drawing.Image)
        Me.picUsername.Location = New System.Drawing.Point(10, 83)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 170
        Me.picUsername.TabStop = False
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(32, 81)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(201, 20)
        Me.txtUsername.TabIndex = 3
        '
        'txtHostname
        '
        Me.txtHostname.Location = New System.Drawing.Point(32, 33)
        Me.txtHostname.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtHostname.Name = "txtHostname"
        Me.txtHostname.Size = New System.Drawing.Size(201, 20)
        Me.txtHostname.TabIndex = 1
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(259, 11)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel6.TabIndex = 180
        Me.KryptonLabel6.Values.Text = "Timeout"
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = CType(resources.GetObject("picTimeout.Image"), System.Drawing.Image)
        Me.picTimeout.Location = New System.Drawing.Point(241, 35)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 179
        Me.picTimeout.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(28, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel1.TabIndex = 172
        Me.KryptonLabel1.Values.Text = "Hostname"
        '
        'picHostname
        '
        Me.picHostname.BackColor = System.Drawing.Color.Transparent
        Me.picHostname.Image = CType(resources.GetObject("picHostname.Image"), System.Drawing.Image)
        Me.picHostname.Location = New System.Drawing.Point(10, 35)
        Me.picHostname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHostname.Name = "picHostname"
        Me.picHostname.Size = New System.Drawing.Size(16, 16)
        Me.picHostname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHostname.TabIndex = 174
        Me.picHostname.TabStop = False
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(263, 33)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(72, 20)
        Me.txtTimeout.TabIndex = 2
        Me.txtTimeout.Text = "15"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage2.Controls.Add(Me.txtFWport)
        Me.KryptonPage2.Controls.Add(Me.chkFirewallAutodetect)
        Me.KryptonPage2.Controls.Add(Me.picFWport)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage2.Controls.Add(Me.txtFWpassword)
        Me.KryptonPage2.Controls.Add(Me.cmbFirewall)
        Me.KryptonPage2.Controls.Add(Me.picFWpassword)
        Me.KryptonPage2.Controls.Add(Me.picFWhostname)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage2.Controls.Add(Me.txtFWhostname)
        Me.KryptonPage2.Controls.Add(Me.txtFWusername)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage2.Controls.Add(Me.picFWusername)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.ImageSmall = My.Resources.Resources.firewall
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(384, 224)
        Me.KryptonPage2.Text = "Firewall"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "4E2C36382E64D04EA8F2B7EF04DED8F7"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(278, 96)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(39, 20)
        Me.KryptonLabel13.TabIndex = 173
        Me.KryptonLabel13.Values.Text = "Port *"
        '
        'txtFWport
        '
        Me.txtFWport.Location = New System.Drawing.Point(282, 118)
        Me.txtFWport.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFWport.Name = "txtFWport"
        Me.txtFWport.Size = New System.Drawing.Size(86, 20)
        Me.txtFWport.TabIndex = 12
        '
        'chkFirewallAutodetect
        '
        Me.chkFirewallAutodetect.Checked = True
        Me.chkFirewallAutodetect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirewallAutodetect.Location = New System.Drawing.Point(28, 11)
        Me.chkFirewallAutodetect.Name = "chkFirewallAutodetect"
        Me.chkFirewallAutodetect.Size = New System.Drawing.Size(86, 20)
        Me.chkFirewallAutodetect.TabIndex = 9
        Me.chkFirewallAutodetect.Values.Text = "Autodetect"
        '
        'picFWport
        '
        Me.picFWport.BackColor = System.Drawing.Color.Transparent
        Me.picFWport.Image = CType(resources.GetObject("picFWport.Image"), System.Drawing.Image)
        Me.picFWport.Location = New System.Drawing.Point(260, 120)
        Me.picFWport.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFWport.Name = "picFWport"
        Me.picFWport.Size = New System.Drawing.Size(16, 16)
        Me.picFWport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFWport.TabIndex = 172
        Me.picFWport.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(24, 38)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel9.TabIndex = 159
        Me.KryptonLabel9.Values.Text = "Firewall type"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(211, 144)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel12.TabIndex = 171
        Me.KryptonLabel12.Values.Text = "Password"
        '
        'txtFWpassword
        '
        Me.txtFWpassword.Location = New System.Drawing.Point(215, 166)
        Me.txtFWpassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFWpassword.Name = "txtFWpassword"
        Me.txtFWpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtFWpassword.Size = New System.Drawing.Size(153, 20)
        Me.txtFWpassword.TabIndex = 14
        Me.txtFWpassword.UseSystemPasswordChar = True
        '
        'cmbFirewall
        '
        Me.cmbFirewall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFirewall.DropDownWidth = 151
        Me.cmbFirewall.Location = New System.Drawing.Point(28, 59)
        Me.cmbFirewall.Name = "cmbFirewall"
        Me.cmbFirewall.Size = New System.Drawing.Size(151, 21)
        Me.cmbFirewall.TabIndex = 10
        '
        'picFWpassword
        '
        Me.picFWpassword.BackColor = System.Drawing.Color.Transparent
        Me.picFWpassword.Image = CType(resources.GetObject("picFWpassword.Image"), System.Drawing.Image)
        Me.picFWpassword.Location = New System.Drawing.Point(193, 168)
        Me.picFWpassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFWpassword.Name = "picFWpassword"
        Me.picFWpassword.Size = New System.Drawing.Size(16, 16)
        Me.picFWpassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFWpassword.TabIndex = 170
        Me.picFWpassword.TabStop = False
        '
        'picFWhostname
        '
        Me.picFWhostname.BackColor = System.Drawing.Color.Transparent
        Me.picFWhostname.Image = CType(resources.GetObject("picFWhostname.Image"), System.Drawing.Image)
        Me.picFWhostname.Location = New System.Drawing.Point(6, 120)
        Me.picFWhostname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFWhostname.Name = "picFWhostname"
        Me.picFWhostname.Size = New System.Drawing.Size(16, 16)
        Me.picFWhostname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFWhostname.TabIndex = 160
        Me.picFWhostname.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(24, 144)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel11.TabIndex = 167
        Me.KryptonLabel11.Values.Text = "Username"
        '
        'txtFWhostname
        '
        Me.txtFWhostname.Location = New System.Drawing.Point(28, 118)
        Me.txtFWhostname.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFWhostname.Name = "txtFWhostname"
        Me.txtFWhostname.Size = New System.Drawing.Size(224, 20)
        Me.txtFWhostname.TabIndex = 11
        '
        'txtFWusername
        '
        Me.txtFWusername.Location = New System.Drawing.Point(28, 166)
        Me.txtFWusername.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFWusername.Name = "txtFWusername"
        Me.txtFWusername.Size = New System.Drawing.Size(153, 20)
        Me.txtFWusername.TabIndex = 13
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(24, 96)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel10.TabIndex = 162
        Me.KryptonLabel10.Values.Text = "Hostname"
        '
        'picFWusername
        '
        Me.picFWusername.BackColor = System.Drawing.Color.Transparent
        Me.picFWusername.Image = CType(resources.GetObject("picFWusername.Image"), System.Drawing.Image)
        Me.picFWusername.Location = New System.Drawing.Point(6, 168)
        Me.picFWusername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFWusername.Name = "picFWusername"
        Me.picFWusername.Size = New System.Drawing.Size(16, 16)
        Me.picFWusername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFWusername.TabIndex = 164
        Me.picFWusername.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_RSH
        Me.PictureBox1.Location = New System.Drawing.Point(48, 276)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 156
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_RSH
        Me.picIcon.Location = New System.Drawing.Point(12, 276)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 155
        Me.picIcon.TabStop = False
        '
        'frmCommandRSH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 320)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRSH"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RSH"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.cmbStdErr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStdOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCommand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHostname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picFWport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFirewall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFWpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFWhostname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFWusername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFWport As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkFirewallAutodetect As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picFWport As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFWpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbFirewall As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picFWpassword As System.Windows.Forms.PictureBox
    Friend WithEvents picFWhostname As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFWhostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFWusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFWusername As System.Windows.Forms.PictureBox
    Friend WithEvents chkSaveStdErr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaveStdOut As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbStdErr As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbStdOut As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picCommand As System.Windows.Forms.PictureBox
    Friend WithEvents txtCommand As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtHostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picHostname As System.Windows.Forms.PictureBox
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
