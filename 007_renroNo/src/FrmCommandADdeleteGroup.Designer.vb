<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCommandADdeleteGroup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.chkLocalMachine = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtGroupName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picGroupName = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOU = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOU = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDomain = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDomain = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.chkRemoveUsers = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(449, 227)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkRemoveUsers)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkLocalMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtGroupName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picGroupName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(449, 227)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkLocalMachine
        '
        Me.chkLocalMachine.Location = New System.Drawing.Point(340, 32)
        Me.chkLocalMachine.Name = "chkLocalMachine"
        Me.chkLocalMachine.Size = New System.Drawing.Size(98, 20)
        Me.chkLocalMachine.TabIndex = 2
        Me.chkLocalMachine.Values.Text = "Locale"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 105)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel3.TabIndex = 130
        Me.KryptonLabel3.Values.Text = "Nome Gruppo"
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(28, 127)
        Me.txtGroupName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(402, 20)
        Me.txtGroupName.TabIndex = 4
        '
        'picGroupName
        '
        Me.picGroupName.BackColor = System.Drawing.Color.Transparent
        Me.picGroupName.Image = My.Resources.Resources.pin_blue
        Me.picGroupName.Location = New System.Drawing.Point(6, 129)
        Me.picGroupName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroupName.Name = "picGroupName"
        Me.picGroupName.Size = New System.Drawing.Size(16, 16)
        Me.picGroupName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroupName.TabIndex = 129
        Me.picGroupName.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(177, 20)
        Me.KryptonLabel1.TabIndex = 128
        Me.KryptonLabel1.Values.Text = "GalvaNo path"
        '
        'txtOU
        '
        Me.txtOU.Location = New System.Drawing.Point(28, 79)
        Me.txtOU.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtOU.Name = "txtOU"
        Me.txtOU.Size = New System.Drawing.Size(402, 20)
        Me.txtOU.TabIndex = 3
        '
        'picOU
        '
        Me.picOU.BackColor = System.Drawing.Color.Transparent
        Me.picOU.Image = My.Resources.Resources.pin_blue
        Me.picOU.Location = New System.Drawing.Point(6, 81)
        Me.picOU.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOU.Name = "picOU"
        Me.picOU.Size = New System.Drawing.Size(16, 16)
        Me.picOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOU.TabIndex = 127
        Me.picOU.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(23, 9)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel2.TabIndex = 126
        Me.KryptonLabel2.Values.Text = "Dominio"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(28, 31)
        Me.txtDomain.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(306, 20)
        Me.txtDomain.TabIndex = 1
        '
        'picDomain
        '
        Me.picDomain.BackColor = System.Drawing.Color.Transparent
        Me.picDomain.Image = My.Resources.Resources.pin_blue
        Me.picDomain.Location = New System.Drawing.Point(6, 33)
        Me.picDomain.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDomain.Name = "picDomain"
        Me.picDomain.Size = New System.Drawing.Size(16, 16)
        Me.picDomain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDomain.TabIndex = 125
        Me.picDomain.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ADdeleteGroup
        Me.PictureBox1.Location = New System.Drawing.Point(48, 181)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 112
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(324, 188)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "Annulla"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 188)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(271, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ADdeleteGroup
        Me.picIcon.Location = New System.Drawing.Point(10, 181)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 111
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'chkRemoveUsers
        '
        Me.chkRemoveUsers.Location = New System.Drawing.Point(28, 153)
        Me.chkRemoveUsers.Name = "chkRemoveUsers"
        Me.chkRemoveUsers.Size = New System.Drawing.Size(239, 20)
        Me.chkRemoveUsers.TabIndex = 5
        Me.chkRemoveUsers.Values.Text = "Rimuovi tutti gli utenti contenuti nel gruppo prima della eliminazione"
        '
        'FrmCommandADdeleteGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 227)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmCommandADdeleteGroup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elimina Gruppo"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents chkLocalMachine As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroupName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroupName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOU As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOU As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDomain As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDomain As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkRemoveUsers As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
