<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerSetup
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

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTriggerSetup))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.sbStatus = New System.Windows.Forms.StatusStrip()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picMatchCount = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMatchCount = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkUnread = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSubject = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFilterFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFrom = New System.Windows.Forms.PictureBox()
        Me.lblMailbox = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtMailbox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picMailbox = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPassword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picUsername = New System.Windows.Forms.PictureBox()
        Me.txtServer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picServer = New System.Windows.Forms.PictureBox()
        Me.optPOP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optIMAP = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picMatchCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMailbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.sbStatus)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(512, 311)
        Me.KryptonPanel.TabIndex = 0
        '
        'sbStatus
        '
        Me.sbStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.sbStatus.Location = New System.Drawing.Point(0, 289)
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.sbStatus.Size = New System.Drawing.Size(512, 22)
        Me.sbStatus.SizingGrip = False
        Me.sbStatus.TabIndex = 119
        Me.sbStatus.Text = "StatusStrip1"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMatchCount)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMatchCount)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkUnread)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFilterSubject)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSubject)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFilterFrom)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFrom)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblMailbox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMailbox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMailbox)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPassword)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picUsername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtServer)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picServer)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPOP)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optIMAP)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdTest)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(512, 287)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picMatchCount
        '
        Me.picMatchCount.BackColor = System.Drawing.Color.Transparent
        Me.picMatchCount.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picMatchCount.Location = New System.Drawing.Point(355, 44)
        Me.picMatchCount.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMatchCount.Name = "picMatchCount"
        Me.picMatchCount.Size = New System.Drawing.Size(16, 16)
        Me.picMatchCount.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMatchCount.TabIndex = 179
        Me.picMatchCount.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(431, 42)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel10.TabIndex = 165
        Me.KryptonLabel10.Values.Text = "message(s)"
        '
        'txtMatchCount
        '
        Me.txtMatchCount.Location = New System.Drawing.Point(377, 42)
        Me.txtMatchCount.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtMatchCount.Name = "txtMatchCount"
        Me.txtMatchCount.Size = New System.Drawing.Size(51, 20)
        Me.txtMatchCount.TabIndex = 3
        Me.txtMatchCount.Text = "1"
        Me.txtMatchCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(301, 42)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(51, 20)
        Me.KryptonLabel9.TabIndex = 163
        Me.KryptonLabel9.Values.Text = "At least"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel8.Location = New System.Drawing.Point(284, 10)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(116, 26)
        Me.KryptonLabel8.TabIndex = 178
        Me.KryptonLabel8.Values.Text = "Trigger condition"
        '
        'chkUnread
        '
        Me.chkUnread.Location = New System.Drawing.Point(377, 68)
        Me.chkUnread.Name = "chkUnread"
        Me.chkUnread.Size = New System.Drawing.Size(125, 20)
        Me.chkUnread.TabIndex = 4
        Me.chkUnread.Values.Text = "Unread mails only"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(284, 148)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(169, 20)
        Me.KryptonLabel6.TabIndex = 176
        Me.KryptonLabel6.Values.Text = "Subject contains (* = any)"
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Location = New System.Drawing.Point(289, 170)
        Me.txtFilterSubject.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterSubject.Name = "txtFilterSubject"
        Me.txtFilterSubject.Size = New System.Drawing.Size(204, 20)
        Me.txtFilterSubject.TabIndex = 9
        Me.txtFilterSubject.Text = "*"
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picSubject.Location = New System.Drawing.Point(267, 172)
        Me.picSubject.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubject.Name = "picSubject"
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabIndex = 175
        Me.picSubject.TabStop = False
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(284, 100)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(157, 20)
        Me.KryptonLabel7.TabIndex = 174
        Me.KryptonLabel7.Values.Text = "Sender contains (* = any)"
        '
        'txtFilterFrom
        '
        Me.txtFilterFrom.Location = New System.Drawing.Point(289, 122)
        Me.txtFilterFrom.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtFilterFrom.Name = "txtFilterFrom"
        Me.txtFilterFrom.Size = New System.Drawing.Size(204, 20)
        Me.txtFilterFrom.TabIndex = 8
        '
        'picFrom
        '
        Me.picFrom.BackColor = System.Drawing.Color.Transparent
        Me.picFrom.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picFrom.Location = New System.Drawing.Point(267, 124)
        Me.picFrom.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFrom.Name = "picFrom"
        Me.picFrom.Size = New System.Drawing.Size(16, 16)
        Me.picFrom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFrom.TabIndex = 173
        Me.picFrom.TabStop = False
        '
        'lblMailbox
        '
        Me.lblMailbox.Location = New System.Drawing.Point(284, 196)
        Me.lblMailbox.Name = "lblMailbox"
        Me.lblMailbox.Size = New System.Drawing.Size(54, 20)
        Me.lblMailbox.TabIndex = 170
        Me.lblMailbox.Values.Text = "Mailbox"
        '
        'txtMailbox
        '
        Me.txtMailbox.Location = New System.Drawing.Point(289, 218)
        Me.txtMailbox.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtMailbox.Name = "txtMailbox"
        Me.txtMailbox.Size = New System.Drawing.Size(207, 20)
        Me.txtMailbox.TabIndex = 10
        '
        'picMailbox
        '
        Me.picMailbox.BackColor = System.Drawing.Color.Transparent
        Me.picMailbox.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picMailbox.Location = New System.Drawing.Point(267, 220)
        Me.picMailbox.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMailbox.Name = "picMailbox"
        Me.picMailbox.Size = New System.Drawing.Size(16, 16)
        Me.picMailbox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMailbox.TabIndex = 169
        Me.picMailbox.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 68)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(163, 26)
        Me.KryptonLabel5.TabIndex = 167
        Me.KryptonLabel5.Values.Text = "Server connection"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(43, 100)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel3.TabIndex = 162
        Me.KryptonLabel3.Values.Text = "Server name or IP address"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(43, 196)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel2.TabIndex = 166
        Me.KryptonLabel2.Values.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(48, 218)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = "●"c
        Me.txtPassword.Size = New System.Drawing.Size(207, 20)
        Me.txtPassword.TabIndex = 7
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'picPassword
        '
        Me.picPassword.BackColor = System.Drawing.Color.Transparent
        Me.picPassword.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picPassword.Location = New System.Drawing.Point(26, 220)
        Me.picPassword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPassword.Name = "picPassword"
        Me.picPassword.Size = New System.Drawing.Size(16, 16)
        Me.picPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPassword.TabIndex = 165
        Me.picPassword.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(43, 148)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(71, 20)
        Me.KryptonLabel4.TabIndex = 164
        Me.KryptonLabel4.Values.Text = "Username"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(48, 170)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(207, 20)
        Me.txtUsername.TabIndex = 6
        '
        'picUsername
        '
        Me.picUsername.BackColor = System.Drawing.Color.Transparent
        Me.picUsername.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picUsername.Location = New System.Drawing.Point(26, 172)
        Me.picUsername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picUsername.Name = "picUsername"
        Me.picUsername.Size = New System.Drawing.Size(16, 16)
        Me.picUsername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUsername.TabIndex = 163
        Me.picUsername.TabStop = False
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(48, 122)
        Me.txtServer.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(207, 20)
        Me.txtServer.TabIndex = 5
        '
        'picServer
        '
        Me.picServer.BackColor = System.Drawing.Color.Transparent
        Me.picServer.Image = Global.triggerMailOnServer.My.Resources.Resources.pin_green
        Me.picServer.Location = New System.Drawing.Point(26, 124)
        Me.picServer.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picServer.Name = "picServer"
        Me.picServer.Size = New System.Drawing.Size(16, 16)
        Me.picServer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServer.TabIndex = 161
        Me.picServer.TabStop = False
        '
        'optPOP
        '
        Me.optPOP.Checked = True
        Me.optPOP.Location = New System.Drawing.Point(48, 42)
        Me.optPOP.Name = "optPOP"
        Me.optPOP.Size = New System.Drawing.Size(46, 20)
        Me.optPOP.TabIndex = 1
        Me.optPOP.Values.Text = "POP"
        '
        'optIMAP
        '
        Me.optIMAP.Location = New System.Drawing.Point(100, 42)
        Me.optIMAP.Name = "optIMAP"
        Me.optIMAP.Size = New System.Drawing.Size(52, 20)
        Me.optIMAP.TabIndex = 2
        Me.optIMAP.Values.Text = "IMAP"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(110, 26)
        Me.KryptonLabel1.TabIndex = 121
        Me.KryptonLabel1.Values.Text = "Mail server type"
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(433, 255)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(72, 25)
        Me.cmdTest.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTest.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, -1, -1)
        Me.cmdTest.TabIndex = 13
        Me.cmdTest.Values.Image = CType(resources.GetObject("cmdTest.Values.Image"), System.Drawing.Image)
        Me.cmdTest.Values.Text = "Test"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = Global.triggerMailOnServer.My.Resources.Resources.trigger_mailonserver_48
        Me.PictureBox2.Location = New System.Drawing.Point(70, 232)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 120
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.triggerMailOnServer.My.Resources.Resources.trigger_mailonserver_32
        Me.picIcon.Location = New System.Drawing.Point(3, 248)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.triggerMailOnServer.My.Resources.Resources.trigger_mailonserver_16
        Me.PictureBox1.Location = New System.Drawing.Point(48, 248)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 118
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(316, 255)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(41, 255)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(269, 25)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Values.Text = "OK"
        '
        'txtStatusInfo
        '
        Me.txtStatusInfo.Name = "txtStatusInfo"
        Me.txtStatusInfo.Size = New System.Drawing.Size(497, 17)
        Me.txtStatusInfo.Spring = True
        Me.txtStatusInfo.Text = "Ready"
        Me.txtStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTriggerSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 311)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trigger Setup"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picMatchCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMailbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents sbStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optPOP As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optIMAP As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents txtServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picServer As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFrom As System.Windows.Forms.PictureBox
    Friend WithEvents lblMailbox As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMailbox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMailbox As System.Windows.Forms.PictureBox
    Friend WithEvents chkUnread As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMatchCount As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picMatchCount As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
