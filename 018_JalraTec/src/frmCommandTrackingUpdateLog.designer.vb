<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTrackingUpdateLog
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTrackingUpdateLog))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdInitSteps = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.listSteps = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtJobName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picJobName = New System.Windows.Forms.PictureBox()
        Me.lblMessage = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStepMessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picStepMessage = New System.Windows.Forms.PictureBox()
        Me.cmbStepStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picStepStatus = New System.Windows.Forms.PictureBox()
        Me.cmbFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFlowName = New System.Windows.Forms.PictureBox()
        Me.cmbFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFlowGroup = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJobName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(440, 437)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdInitSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtJobName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picJobName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtStepMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picStepMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbStepStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picStepStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(440, 437)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(49, 392)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 234
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 392)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 233
        Me.picIcon.TabStop = False
        '
        'cmdInitSteps
        '
        Me.cmdInitSteps.Location = New System.Drawing.Point(330, 273)
        Me.cmdInitSteps.Name = "cmdInitSteps"
        Me.cmdInitSteps.Size = New System.Drawing.Size(90, 25)
        Me.cmdInitSteps.TabIndex = 4
        Me.cmdInitSteps.Values.Text = "Init Steps"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 106)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLabel2.TabIndex = 216
        Me.KryptonLabel2.Values.Text = "Current/Last successful Step"
        '
        'listSteps
        '
        Me.listSteps.Location = New System.Drawing.Point(30, 127)
        Me.listSteps.Name = "listSteps"
        Me.listSteps.Size = New System.Drawing.Size(390, 140)
        Me.listSteps.TabIndex = 3
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(26, 289)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel6.TabIndex = 214
        Me.KryptonLabel6.Values.Text = "Job Name"
        '
        'txtJobName
        '
        Me.txtJobName.Location = New System.Drawing.Point(30, 311)
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.Size = New System.Drawing.Size(390, 20)
        Me.txtJobName.TabIndex = 5
        '
        'picJobName
        '
        Me.picJobName.BackColor = System.Drawing.Color.Transparent
        Me.picJobName.Image = CType(resources.GetObject("picJobName.Image"), System.Drawing.Image)
        Me.picJobName.Location = New System.Drawing.Point(8, 313)
        Me.picJobName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picJobName.Name = "picJobName"
        Me.picJobName.Size = New System.Drawing.Size(16, 16)
        Me.picJobName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJobName.TabIndex = 213
        Me.picJobName.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(162, 337)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(113, 20)
        Me.lblMessage.TabIndex = 211
        Me.lblMessage.Values.Text = ""
        '
        'txtStepMessage
        '
        Me.txtStepMessage.Location = New System.Drawing.Point(166, 359)
        Me.txtStepMessage.Name = "txtStepMessage"
        Me.txtStepMessage.Size = New System.Drawing.Size(261, 20)
        Me.txtStepMessage.TabIndex = 7
        '
        'picStepMessage
        '
        Me.picStepMessage.BackColor = System.Drawing.Color.Transparent
        Me.picStepMessage.Image = CType(resources.GetObject("picStepMessage.Image"), System.Drawing.Image)
        Me.picStepMessage.Location = New System.Drawing.Point(144, 361)
        Me.picStepMessage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStepMessage.Name = "picStepMessage"
        Me.picStepMessage.Size = New System.Drawing.Size(16, 16)
        Me.picStepMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStepMessage.TabIndex = 210
        Me.picStepMessage.TabStop = False
        '
        'cmbStepStatus
        '
        Me.cmbStepStatus.DropDownWidth = 385
        Me.cmbStepStatus.Items.AddRange(New Object() {"Started", "Failure", "Success", "Cancel"})
        Me.cmbStepStatus.Location = New System.Drawing.Point(30, 358)
        Me.cmbStepStatus.Name = "cmbStepStatus"
        Me.cmbStepStatus.Size = New System.Drawing.Size(102, 21)
        Me.cmbStepStatus.TabIndex = 6
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(26, 337)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel3.TabIndex = 207
        Me.KryptonLabel3.Values.Text = "Step Status"
        '
        'picStepStatus
        '
        Me.picStepStatus.BackColor = System.Drawing.Color.Transparent
        Me.picStepStatus.Image = CType(resources.GetObject("picStepStatus.Image"), System.Drawing.Image)
        Me.picStepStatus.Location = New System.Drawing.Point(8, 361)
        Me.picStepStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStepStatus.Name = "picStepStatus"
        Me.picStepStatus.Size = New System.Drawing.Size(16, 16)
        Me.picStepStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStepStatus.TabIndex = 206
        Me.picStepStatus.TabStop = False
        '
        'cmbFlowName
        '
        Me.cmbFlowName.DropDownWidth = 385
        Me.cmbFlowName.Location = New System.Drawing.Point(30, 79)
        Me.cmbFlowName.Name = "cmbFlowName"
        Me.cmbFlowName.Size = New System.Drawing.Size(390, 21)
        Me.cmbFlowName.TabIndex = 2
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 58)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel1.TabIndex = 201
        Me.KryptonLabel1.Values.Text = "Flow Name"
        '
        'picFlowName
        '
        Me.picFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picFlowName.Image = CType(resources.GetObject("picFlowName.Image"), System.Drawing.Image)
        Me.picFlowName.Location = New System.Drawing.Point(8, 82)
        Me.picFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowName.Name = "picFlowName"
        Me.picFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowName.TabIndex = 200
        Me.picFlowName.TabStop = False
        '
        'cmbFlowGroup
        '
        Me.cmbFlowGroup.DropDownWidth = 385
        Me.cmbFlowGroup.Location = New System.Drawing.Point(30, 31)
        Me.cmbFlowGroup.Name = "cmbFlowGroup"
        Me.cmbFlowGroup.Size = New System.Drawing.Size(390, 21)
        Me.cmbFlowGroup.TabIndex = 1
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(26, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel4.TabIndex = 198
        Me.KryptonLabel4.Values.Text = "Flow Group"
        '
        'picFlowGroup
        '
        Me.picFlowGroup.BackColor = System.Drawing.Color.Transparent
        Me.picFlowGroup.Image = CType(resources.GetObject("picFlowGroup.Image"), System.Drawing.Image)
        Me.picFlowGroup.Location = New System.Drawing.Point(8, 34)
        Me.picFlowGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowGroup.Name = "picFlowGroup"
        Me.picFlowGroup.Size = New System.Drawing.Size(16, 16)
        Me.picFlowGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowGroup.TabIndex = 197
        Me.picFlowGroup.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(301, 399)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(127, 25)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 399)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(246, 25)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Values.Text = "OK"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandTrackingUpdateLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 437)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTrackingUpdateLog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Command Tracking"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJobName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents cmbStepStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picStepStatus As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStepMessage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStepMessage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtJobName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picJobName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents listSteps As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cmdInitSteps As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
