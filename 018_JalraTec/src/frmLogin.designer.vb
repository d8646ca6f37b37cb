<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picRemote = New System.Windows.Forms.PictureBox()
        Me.headerStatus = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.picLibLocked = New System.Windows.Forms.PictureBox()
        Me.picLocked = New System.Windows.Forms.PictureBox()
        Me.txtUsername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblLogin = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picLibUnlocked = New System.Windows.Forms.PictureBox()
        Me.tmrFade = New System.Windows.Forms.Timer(Me.components)
        Me.cmdNetworkConnect = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.picRemote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLibLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLibUnlocked, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.cmdNetworkConnect)
        Me.KryptonPanel.Controls.Add(Me.picRemote)
        Me.KryptonPanel.Controls.Add(Me.headerStatus)
        Me.KryptonPanel.Controls.Add(Me.picLibLocked)
        Me.KryptonPanel.Controls.Add(Me.picLocked)
        Me.KryptonPanel.Controls.Add(Me.picLibUnlocked)
        Me.KryptonPanel.Controls.Add(Me.txtUsername)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.txtPassword)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.lblLogin)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(371, 239)
        Me.KryptonPanel.StateCommon.Color1 = System.Drawing.Color.White
        Me.KryptonPanel.StateCommon.Image = CType(resources.GetObject("KryptonPanel.StateCommon.Image"), System.Drawing.Image)
        Me.KryptonPanel.TabIndex = 0
        '
        'picRemote
        '
        Me.picRemote.Image = CType(resources.GetObject("picRemote.Image"), System.Drawing.Image)
        Me.picRemote.Location = New System.Drawing.Point(315, -26)
        Me.picRemote.Name = "picRemote"
        Me.picRemote.Size = New System.Drawing.Size(44, 33)
        Me.picRemote.TabIndex = 14
        Me.picRemote.TabStop = False
        Me.picRemote.Visible = False
        '
        'headerStatus
        '
        Me.headerStatus.Values.Description = ""
        Me.headerStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.headerStatus.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.headerStatus.Values.Heading = "Status"
        Me.headerStatus.Values.Image = CType(resources.GetObject("headerStatus.Values.Image"), System.Drawing.Image)
        Me.headerStatus.Location = New System.Drawing.Point(0, 212)
        Me.headerStatus.Name = "headerStatus"
        Me.headerStatus.Size = New System.Drawing.Size(371, 27)
        Me.headerStatus.StateCommon.Back.Color1 = System.Drawing.Color.Silver
        Me.headerStatus.StateCommon.Back.Color2 = System.Drawing.Color.Silver
        Me.headerStatus.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top
        Me.headerStatus.StateCommon.Content.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.headerStatus.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.headerStatus.TabIndex = 13
        '
        'picLibLocked
        '
        Me.picLibLocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLibLocked.BackColor = System.Drawing.Color.White
        Me.picLibLocked.Image = CType(resources.GetObject("picLibLocked.Image"), System.Drawing.Image)
        Me.picLibLocked.Location = New System.Drawing.Point(47, -121)
        Me.picLibLocked.Name = "picLibLocked"
        Me.picLibLocked.Size = New System.Drawing.Size(128, 128)
        Me.picLibLocked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLibLocked.TabIndex = 12
        Me.picLibLocked.TabStop = False
        Me.picLibLocked.Visible = False
        '
        'picLocked
        '
        Me.picLocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLocked.BackColor = System.Drawing.Color.White
        Me.picLocked.Image = CType(resources.GetObject("picLocked.Image"), System.Drawing.Image)
        Me.picLocked.Location = New System.Drawing.Point(231, 22)
        Me.picLocked.Name = "picLocked"
        Me.picLocked.Size = New System.Drawing.Size(128, 128)
        Me.picLocked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLocked.TabIndex = 1
        Me.picLocked.TabStop = False
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(47, 70)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(163, 24)
        Me.txtUsername.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsername.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(41, 41)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(71, 26)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Values.Text = "Username:"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(254, 168)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(105, 34)
        Me.KryptonButton1.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.KryptonButton1.StateCommon.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.KryptonButton1.TabIndex = 3
        Me.KryptonButton1.Values.Image = CType(resources.GetObject("KryptonButton1.Values.Image"), System.Drawing.Image)
        Me.KryptonButton1.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(12, 168)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(236, 34)
        Me.cmdOk.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdOk.StateCommon.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Values.Image = CType(resources.GetObject("cmdOk.Values.Image"), System.Drawing.Image)
        Me.cmdOk.Values.Text = "Login"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(47, 126)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(163, 24)
        Me.txtPassword.StateCommon.Content.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.TabIndex = 1
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(41, 97)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(68, 26)
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Values.Text = "Password:"
        '
        'lblLogin
        '
        Me.lblLogin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.lblLogin.Location = New System.Drawing.Point(12, 12)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.Size = New System.Drawing.Size(121, 29)
        Me.lblLogin.TabIndex = 0
        Me.lblLogin.Values.Text = "Login"
        '
        'picLibUnlocked
        '
        Me.picLibUnlocked.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picLibUnlocked.BackColor = System.Drawing.Color.White
        Me.picLibUnlocked.Image = CType(resources.GetObject("picLibUnlocked.Image"), System.Drawing.Image)
        Me.picLibUnlocked.Location = New System.Drawing.Point(181, -121)
        Me.picLibUnlocked.Name = "picLibUnlocked"
        Me.picLibUnlocked.Size = New System.Drawing.Size(128, 128)
        Me.picLibUnlocked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLibUnlocked.TabIndex = 11
        Me.picLibUnlocked.TabStop = False
        Me.picLibUnlocked.Visible = False
        '
        'tmrFade
        '
        Me.tmrFade.Interval = 10
        '
        'cmdNetworkConnect
        '
        Me.cmdNetworkConnect.Location = New System.Drawing.Point(335, 10)
        Me.cmdNetworkConnect.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.cmdNetworkConnect.Name = "cmdNetworkConnect"
        Me.cmdNetworkConnect.Size = New System.Drawing.Size(26, 22)
        Me.cmdNetworkConnect.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cmdNetworkConnect, "Connect to a ZaldeVo Server.")
        Me.cmdNetworkConnect.Values.Image = CType(resources.GetObject("cmdNetworkConnect.Values.Image"), System.Drawing.Image)
        Me.cmdNetworkConnect.Values.Text = ""
        Me.cmdNetworkConnect.Visible = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 239)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.picRemote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLibLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLocked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLibUnlocked, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLocked As System.Windows.Forms.PictureBox
    Friend WithEvents lblLogin As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLibUnlocked As System.Windows.Forms.PictureBox
    Friend WithEvents tmrFade As System.Windows.Forms.Timer
    Friend WithEvents picLibLocked As System.Windows.Forms.PictureBox
    Friend WithEvents headerStatus As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents picRemote As System.Windows.Forms.PictureBox
    Friend WithEvents cmdNetworkConnect As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
