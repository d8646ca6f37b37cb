<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandLoadConfig
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandLoadConfig))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.lblConfigFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtConfigFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.picIconSmall)
        Me.KryptonPanel.Controls.Add(Me.lblConfigFile)
        Me.KryptonPanel.Controls.Add(Me.txtConfigFile)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowse)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(20, 52)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.Visible = False
        '
        'lblConfigFile
        '
        Me.lblConfigFile.Location = New System.Drawing.Point(60, 12)
        Me.lblConfigFile.Size = New System.Drawing.Size(200, 20)
        Me.lblConfigFile.Values.Text = "Configuration file to load :"
        '
        'txtConfigFile
        '
        Me.txtConfigFile.Location = New System.Drawing.Point(60, 36)
        Me.txtConfigFile.Size = New System.Drawing.Size(268, 20)
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(332, 34)
        Me.cmdBrowse.Size = New System.Drawing.Size(30, 24)
        Me.cmdBrowse.Values.Text = "..."
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(60, 70)
        Me.cmdOk.Size = New System.Drawing.Size(148, 25)
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(214, 70)
        Me.cmdCancel.Size = New System.Drawing.Size(148, 25)
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'frmCommandLoadConfig
        '
        Me.ClientSize = New System.Drawing.Size(374, 106)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandLoadConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LoadConfig"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents lblConfigFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtConfigFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
