<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPairing
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblPairedDaemons = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPairedDaemons = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblHashingTable = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHashingTable = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblPartnerTable = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPartnerTable = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblFailOption = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFailOption = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblRestartDelay = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.numRestartDelay = New System.Windows.Forms.NumericUpDown()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblPairedDaemons)
        Me.KryptonPanel.Controls.Add(Me.txtPairedDaemons)
        Me.KryptonPanel.Controls.Add(Me.lblHashingTable)
        Me.KryptonPanel.Controls.Add(Me.txtHashingTable)
        Me.KryptonPanel.Controls.Add(Me.lblPartnerTable)
        Me.KryptonPanel.Controls.Add(Me.txtPartnerTable)
        Me.KryptonPanel.Controls.Add(Me.lblFailOption)
        Me.KryptonPanel.Controls.Add(Me.cmbFailOption)
        Me.KryptonPanel.Controls.Add(Me.lblRestartDelay)
        Me.KryptonPanel.Controls.Add(Me.numRestartDelay)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'lblPairedDaemons
        '
        Me.lblPairedDaemons.Location = New System.Drawing.Point(8, 12)
        Me.lblPairedDaemons.Size = New System.Drawing.Size(120, 20)
        Me.lblPairedDaemons.Values.Text = "Paired daemons :"
        '
        'txtPairedDaemons
        '
        Me.txtPairedDaemons.Location = New System.Drawing.Point(132, 10)
        Me.txtPairedDaemons.Size = New System.Drawing.Size(200, 20)
        Me.txtPairedDaemons.TabIndex = 0
        '
        'lblHashingTable
        '
        Me.lblHashingTable.Location = New System.Drawing.Point(8, 40)
        Me.lblHashingTable.Size = New System.Drawing.Size(120, 20)
        Me.lblHashingTable.Values.Text = "Hashing table :"
        '
        'txtHashingTable
        '
        Me.txtHashingTable.Location = New System.Drawing.Point(132, 38)
        Me.txtHashingTable.Size = New System.Drawing.Size(200, 20)
        Me.txtHashingTable.TabIndex = 1
        '
        'lblPartnerTable
        '
        Me.lblPartnerTable.Location = New System.Drawing.Point(8, 68)
        Me.lblPartnerTable.Size = New System.Drawing.Size(120, 20)
        Me.lblPartnerTable.Values.Text = "Partner table :"
        '
        'txtPartnerTable
        '
        Me.txtPartnerTable.Location = New System.Drawing.Point(132, 66)
        Me.txtPartnerTable.Size = New System.Drawing.Size(200, 20)
        Me.txtPartnerTable.TabIndex = 2
        '
        'lblFailOption
        '
        Me.lblFailOption.Location = New System.Drawing.Point(8, 96)
        Me.lblFailOption.Size = New System.Drawing.Size(120, 20)
        Me.lblFailOption.Values.Text = "When partner fails :"
        '
        'cmbFailOption
        '
        Me.cmbFailOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFailOption.Location = New System.Drawing.Point(132, 94)
        Me.cmbFailOption.Size = New System.Drawing.Size(200, 21)
        Me.cmbFailOption.TabIndex = 3
        '
        'lblRestartDelay
        '
        Me.lblRestartDelay.Location = New System.Drawing.Point(8, 124)
        Me.lblRestartDelay.Size = New System.Drawing.Size(120, 20)
        Me.lblRestartDelay.Values.Text = "Restart delay (s) :"
        '
        'numRestartDelay
        '
        Me.numRestartDelay.Location = New System.Drawing.Point(132, 122)
        Me.numRestartDelay.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.numRestartDelay.Size = New System.Drawing.Size(80, 22)
        Me.numRestartDelay.TabIndex = 4
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(12, 156)
        Me.cmdOk.Size = New System.Drawing.Size(156, 25)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(176, 156)
        Me.cmdCancel.Size = New System.Drawing.Size(156, 25)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'frmPairing
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(344, 192)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPairing"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Pairing"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblPairedDaemons As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPairedDaemons As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblHashingTable As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHashingTable As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblPartnerTable As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPartnerTable As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblFailOption As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFailOption As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblRestartDelay As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents numRestartDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
