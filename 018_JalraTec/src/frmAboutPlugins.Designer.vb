<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAboutPlugins
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lvPlugins = New System.Windows.Forms.ListView()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lvPlugins)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'lvPlugins
        '
        Me.lvPlugins.Columns.Add("Command", 130)
        Me.lvPlugins.Columns.Add("Category", 90)
        Me.lvPlugins.Columns.Add("Version", 70)
        Me.lvPlugins.Columns.Add("Author", 120)
        Me.lvPlugins.Columns.Add("Info", 160)
        Me.lvPlugins.FullRowSelect = True
        Me.lvPlugins.Location = New System.Drawing.Point(12, 12)
        Me.lvPlugins.Name = "lvPlugins"
        Me.lvPlugins.Size = New System.Drawing.Size(596, 300)
        Me.lvPlugins.View = System.Windows.Forms.View.Details
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(518, 320)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(90, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Values.Text = "&Ok"
        '
        'frmAboutPlugins
        '
        Me.AcceptButton = Me.cmdOk
        Me.ClientSize = New System.Drawing.Size(620, 356)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAboutPlugins"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Plugins"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lvPlugins As System.Windows.Forms.ListView
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
