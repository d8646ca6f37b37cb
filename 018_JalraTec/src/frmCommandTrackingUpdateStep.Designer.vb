<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTrackingUpdateStep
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTrackingUpdateStep))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.cmdInitSteps = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.listSteps = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.cmbFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFlowName = New System.Windows.Forms.PictureBox
        Me.cmbFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFlowGroup = New System.Windows.Forms.PictureBox
        Me.cmbStepStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picStepStatus = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtStepProgress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picStepProgress = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtStepDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picStepDescription = New System.Windows.Forms.PictureBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtQueue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picQueue = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQueue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(440, 455)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtQueue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picQueue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtStepDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picStepDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdInitSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbStepStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picStepStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtStepProgress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picStepProgress)
        Me.KryptonGroup1.Size = New System.Drawing.Size(440, 455)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(49, 410)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 249
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 410)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 248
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
        Me.KryptonLabel2.TabIndex = 247
        Me.KryptonLabel2.Values.Text = "Command Steps:"
        '
        'listSteps
        '
        Me.listSteps.Location = New System.Drawing.Point(30, 127)
        Me.listSteps.Name = "listSteps"
        Me.listSteps.Size = New System.Drawing.Size(390, 140)
        Me.listSteps.TabIndex = 3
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
        Me.KryptonLabel1.TabIndex = 245
        Me.KryptonLabel1.Values.Text = ""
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
        Me.picFlowName.TabIndex = 244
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
        Me.KryptonLabel4.TabIndex = 243
        Me.KryptonLabel4.Values.Text = "FlowGroup:"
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
        Me.picFlowGroup.TabIndex = 242
        Me.picFlowGroup.TabStop = False
        '
        'cmbStepStatus
        '
        Me.cmbStepStatus.DropDownWidth = 385
        Me.cmbStepStatus.Items.AddRange(New Object() {"New Default", "Waiting", "In Progress", "Complete"})
        Me.cmbStepStatus.Location = New System.Drawing.Point(30, 356)
        Me.cmbStepStatus.Name = "cmbStepStatus"
        Me.cmbStepStatus.Size = New System.Drawing.Size(139, 21)
        Me.cmbStepStatus.TabIndex = 6
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(26, 335)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel3.TabIndex = 238
        Me.KryptonLabel3.Values.Text = "OnStep Status:"
        '
        'picStepStatus
        '
        Me.picStepStatus.BackColor = System.Drawing.Color.Transparent
        Me.picStepStatus.Image = CType(resources.GetObject("picStepStatus.Image"), System.Drawing.Image)
        Me.picStepStatus.Location = New System.Drawing.Point(8, 359)
        Me.picStepStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStepStatus.Name = "picStepStatus"
        Me.picStepStatus.Size = New System.Drawing.Size(16, 16)
        Me.picStepStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStepStatus.TabIndex = 237
        Me.picStepStatus.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(300, 417)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(128, 25)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 417)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(245, 25)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Values.Text = "Update"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(393, 357)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel8.TabIndex = 224
        Me.KryptonLabel8.Values.Text = "%"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(181, 357)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel7.TabIndex = 223
        Me.KryptonLabel7.Values.Text = "Percent Completed:"
        '
        'txtStepProgress
        '
        Me.txtStepProgress.Location = New System.Drawing.Point(325, 357)
        Me.txtStepProgress.Name = "txtStepProgress"
        Me.txtStepProgress.Size = New System.Drawing.Size(65, 20)
        Me.txtStepProgress.TabIndex = 7
        Me.txtStepProgress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picStepProgress
        '
        Me.picStepProgress.BackColor = System.Drawing.Color.Transparent
        Me.picStepProgress.Image = CType(resources.GetObject("picStepProgress.Image"), System.Drawing.Image)
        Me.picStepProgress.Location = New System.Drawing.Point(303, 359)
        Me.picStepProgress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStepProgress.Name = "picStepProgress"
        Me.picStepProgress.Size = New System.Drawing.Size(16, 16)
        Me.picStepProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStepProgress.TabIndex = 222
        Me.picStepProgress.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(26, 287)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(163, 20)
        Me.KryptonLabel5.TabIndex = 252
        Me.KryptonLabel5.Values.Text = "OnStep Status Description:"
        '
        'txtStepDescription
        '
        Me.txtStepDescription.Location = New System.Drawing.Point(30, 309)
        Me.txtStepDescription.Name = "txtStepDescription"
        Me.txtStepDescription.Size = New System.Drawing.Size(390, 20)
        Me.txtStepDescription.TabIndex = 5
        '
        'picStepDescription
        '
        Me.picStepDescription.BackColor = System.Drawing.Color.Transparent
        Me.picStepDescription.Image = CType(resources.GetObject("picStepDescription.Image"), System.Drawing.Image)
        Me.picStepDescription.Location = New System.Drawing.Point(8, 311)
        Me.picStepDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStepDescription.Name = "picStepDescription"
        Me.picStepDescription.Size = New System.Drawing.Size(16, 16)
        Me.picStepDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStepDescription.TabIndex = 251
        Me.picStepDescription.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(192, 383)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(109, 20)
        Me.KryptonLabel6.TabIndex = 255
        Me.KryptonLabel6.Values.Text = "Entry Into Queue:"
        '
        'txtQueue
        '
        Me.txtQueue.Location = New System.Drawing.Point(325, 383)
        Me.txtQueue.Name = "txtQueue"
        Me.txtQueue.Size = New System.Drawing.Size(65, 20)
        Me.txtQueue.TabIndex = 8
        Me.txtQueue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picQueue
        '
        Me.picQueue.BackColor = System.Drawing.Color.Transparent
        Me.picQueue.Image = CType(resources.GetObject("picQueue.Image"), System.Drawing.Image)
        Me.picQueue.Location = New System.Drawing.Point(303, 385)
        Me.picQueue.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picQueue.Name = "picQueue"
        Me.picQueue.Size = New System.Drawing.Size(16, 16)
        Me.picQueue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQueue.TabIndex = 254
        Me.picQueue.TabStop = False
        '
        'frmCommandTrackingUpdateStep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 455)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTrackingUpdateStep"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Step Status"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQueue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStepProgress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStepProgress As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbStepStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picStepStatus As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents listSteps As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cmdInitSteps As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtQueue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picQueue As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStepDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStepDescription As System.Windows.Forms.PictureBox
End Class
