<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandClearEventLog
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmbLogName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblLog = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRemoteMachine = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optRemoteMachine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLocalMachine = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.picRemoteMachine = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.cmbLogName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoteMachine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(345, 150)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbLogName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblLog)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optRemoteMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optLocalMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(345, 150)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmbLogName
        '
        Me.cmbLogName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLogName.DropDownWidth = 166
        Me.cmbLogName.Items.AddRange(New Object() {"Application", "System", "Security"})
        Me.cmbLogName.Location = New System.Drawing.Point(159, 74)
        Me.cmbLogName.Name = "cmbLogName"
        Me.cmbLogName.Size = New System.Drawing.Size(166, 21)
        Me.cmbLogName.TabIndex = 4
        '
        'lblLog
        '
        Me.lblLog.Location = New System.Drawing.Point(85, 75)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(71, 20)
        Me.lblLog.TabIndex = 134
        Me.lblLog.Values.Text = "Log name :"
        '
        'txtRemoteMachine
        '
        Me.txtRemoteMachine.Enabled = False
        Me.txtRemoteMachine.Location = New System.Drawing.Point(159, 43)
        Me.txtRemoteMachine.Name = "txtRemoteMachine"
        Me.txtRemoteMachine.Size = New System.Drawing.Size(166, 20)
        Me.txtRemoteMachine.TabIndex = 3
        '
        'optRemoteMachine
        '
        Me.optRemoteMachine.Location = New System.Drawing.Point(17, 43)
        Me.optRemoteMachine.Name = "optRemoteMachine"
        Me.optRemoteMachine.Size = New System.Drawing.Size(121, 20)
        Me.optRemoteMachine.TabIndex = 2
        Me.optRemoteMachine.Values.Text = "Remote Machine :"
        '
        'optLocalMachine
        '
        Me.optLocalMachine.Checked = True
        Me.optLocalMachine.Location = New System.Drawing.Point(17, 17)
        Me.optLocalMachine.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optLocalMachine.Name = "optLocalMachine"
        Me.optLocalMachine.Size = New System.Drawing.Size(100, 20)
        Me.optLocalMachine.TabIndex = 1
        Me.optLocalMachine.Values.Text = "Local Machine"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(219, 111)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 111)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(166, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "&Ok"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'picRemoteMachine
        '
        Me.picRemoteMachine.BackColor = System.Drawing.Color.Transparent
        Me.picRemoteMachine.Enabled = False
        Me.picRemoteMachine.Image = Global.obnoRio.My.Resources.Resources.pin_blue
        Me.picRemoteMachine.Location = New System.Drawing.Point(137, 45)
        Me.picRemoteMachine.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRemoteMachine.Name = "picRemoteMachine"
        Me.picRemoteMachine.Size = New System.Drawing.Size(16, 16)
        Me.picRemoteMachine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoteMachine.TabIndex = 132
        Me.picRemoteMachine.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.obnoRio.My.Resources.Resources.is_ClearEventlog
        Me.PictureBox1.Location = New System.Drawing.Point(48, 104)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 131
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.obnoRio.My.Resources.Resources.il_ClearEventlog
        Me.picIcon.Location = New System.Drawing.Point(10, 104)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 130
        Me.picIcon.TabStop = False
        '
        'frmCommandClearEventLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 150)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandClearEventLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ClearEventLog Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.cmbLogName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoteMachine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmbLogName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picRemoteMachine As System.Windows.Forms.PictureBox
    Friend WithEvents txtRemoteMachine As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optRemoteMachine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLocalMachine As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
