<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTrackingAddFlow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTrackingAddFlow))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picSteps = New System.Windows.Forms.PictureBox
        Me.cmbFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picFlowGroup = New System.Windows.Forms.PictureBox
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.gridTrackingGroupSteps = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView
        Me.colStep = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.colDescription = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFlowDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFlowDescription = New System.Windows.Forms.PictureBox
        Me.chkDeleteJobs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbSteps = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFlowName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFlowName = New System.Windows.Forms.PictureBox
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdInitSteps = New ComponentFactory.Krypton.Toolkit.KryptonButton
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridTrackingGroupSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSteps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(545, 499)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdInitSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel17)
        Me.KryptonGroup1.Panel.Controls.Add(Me.gridTrackingGroupSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFlowDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkDeleteJobs)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbSteps)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(545, 499)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picSteps
        '
        Me.picSteps.BackColor = System.Drawing.Color.Transparent
        Me.picSteps.Image = CType(resources.GetObject("picSteps.Image"), System.Drawing.Image)
        Me.picSteps.Location = New System.Drawing.Point(319, 164)
        Me.picSteps.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSteps.Name = "picSteps"
        Me.picSteps.Size = New System.Drawing.Size(16, 16)
        Me.picSteps.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSteps.TabIndex = 197
        Me.picSteps.TabStop = False
        '
        'cmbFlowGroup
        '
        Me.cmbFlowGroup.DropDownWidth = 385
        Me.cmbFlowGroup.Location = New System.Drawing.Point(65, 33)
        Me.cmbFlowGroup.Name = "cmbFlowGroup"
        Me.cmbFlowGroup.Size = New System.Drawing.Size(385, 21)
        Me.cmbFlowGroup.TabIndex = 1
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(61, 12)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel4.TabIndex = 195
        Me.KryptonLabel4.Values.Text = "Flow Group"
        '
        'picFlowGroup
        '
        Me.picFlowGroup.BackColor = System.Drawing.Color.Transparent
        Me.picFlowGroup.Image = CType(resources.GetObject("picFlowGroup.Image"), System.Drawing.Image)
        Me.picFlowGroup.Location = New System.Drawing.Point(43, 36)
        Me.picFlowGroup.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowGroup.Name = "picFlowGroup"
        Me.picFlowGroup.Size = New System.Drawing.Size(16, 16)
        Me.picFlowGroup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowGroup.TabIndex = 194
        Me.picFlowGroup.TabStop = False
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel17.Location = New System.Drawing.Point(10, 191)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(128, 26)
        Me.KryptonLabel17.TabIndex = 192
        Me.KryptonLabel17.Values.Text = "Tracking Flow Steps"
        '
        'gridTrackingGroupSteps
        '
        Me.gridTrackingGroupSteps.AllowUserToAddRows = False
        Me.gridTrackingGroupSteps.AllowUserToDeleteRows = False
        Me.gridTrackingGroupSteps.AllowUserToResizeRows = False
        Me.gridTrackingGroupSteps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridTrackingGroupSteps.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridTrackingGroupSteps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStep, Me.colDescription})
        Me.gridTrackingGroupSteps.Location = New System.Drawing.Point(15, 221)
        Me.gridTrackingGroupSteps.Name = "gridTrackingGroupSteps"
        Me.gridTrackingGroupSteps.RowTemplate.Height = 27
        Me.gridTrackingGroupSteps.Size = New System.Drawing.Size(519, 221)
        Me.gridTrackingGroupSteps.TabIndex = 7
        '
        'colStep
        '
        Me.colStep.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colStep.DefaultCellStyle = DataGridViewCellStyle1
        Me.colStep.HeaderText = "Step"
        Me.colStep.Name = "colStep"
        Me.colStep.ReadOnly = True
        Me.colStep.Width = 50
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.Width = 428
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(61, 108)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(107, 20)
        Me.KryptonLabel3.TabIndex = 190
        Me.KryptonLabel3.Values.Text = "Flow Description"
        '
        'txtFlowDescription
        '
        Me.txtFlowDescription.Location = New System.Drawing.Point(65, 130)
        Me.txtFlowDescription.Name = "txtFlowDescription"
        Me.txtFlowDescription.Size = New System.Drawing.Size(385, 20)
        Me.txtFlowDescription.TabIndex = 3
        '
        'picFlowDescription
        '
        Me.picFlowDescription.BackColor = System.Drawing.Color.Transparent
        Me.picFlowDescription.Image = CType(resources.GetObject("picFlowDescription.Image"), System.Drawing.Image)
        Me.picFlowDescription.Location = New System.Drawing.Point(43, 132)
        Me.picFlowDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowDescription.Name = "picFlowDescription"
        Me.picFlowDescription.Size = New System.Drawing.Size(16, 16)
        Me.picFlowDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowDescription.TabIndex = 189
        Me.picFlowDescription.TabStop = False
        '
        'chkDeleteJobs
        '
        Me.chkDeleteJobs.Checked = True
        Me.chkDeleteJobs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDeleteJobs.Location = New System.Drawing.Point(65, 162)
        Me.chkDeleteJobs.Name = "chkDeleteJobs"
        Me.chkDeleteJobs.Size = New System.Drawing.Size(145, 20)
        Me.chkDeleteJobs.TabIndex = 4
        Me.chkDeleteJobs.Values.Text = "Delete Jobs On Empty"
        '
        'cmbSteps
        '
        Me.cmbSteps.DropDownWidth = 73
        Me.cmbSteps.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25"})
        Me.cmbSteps.Location = New System.Drawing.Point(341, 161)
        Me.cmbSteps.Name = "cmbSteps"
        Me.cmbSteps.Size = New System.Drawing.Size(109, 21)
        Me.cmbSteps.TabIndex = 5
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(230, 162)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(86, 20)
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "# of Steps"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(61, 60)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(78, 20)
        Me.KryptonLabel2.TabIndex = 184
        Me.KryptonLabel2.Values.Text = "Flow Name"
        '
        'txtFlowName
        '
        Me.txtFlowName.Location = New System.Drawing.Point(65, 82)
        Me.txtFlowName.Name = "txtFlowName"
        Me.txtFlowName.Size = New System.Drawing.Size(385, 20)
        Me.txtFlowName.TabIndex = 2
        '
        'picFlowName
        '
        Me.picFlowName.BackColor = System.Drawing.Color.Transparent
        Me.picFlowName.Image = CType(resources.GetObject("picFlowName.Image"), System.Drawing.Image)
        Me.picFlowName.Location = New System.Drawing.Point(43, 84)
        Me.picFlowName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowName.Name = "picFlowName"
        Me.picFlowName.Size = New System.Drawing.Size(16, 16)
        Me.picFlowName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowName.TabIndex = 183
        Me.picFlowName.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(49, 454)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 177
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(406, 461)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(128, 25)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 461)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(351, 25)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 454)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 174
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cmdInitSteps
        '
        Me.cmdInitSteps.Location = New System.Drawing.Point(444, 192)
        Me.cmdInitSteps.Name = "cmdInitSteps"
        Me.cmdInitSteps.Size = New System.Drawing.Size(90, 25)
        Me.cmdInitSteps.TabIndex = 6
        Me.cmdInitSteps.Values.Text = "New Steps"
        '
        'frmCommandTrackingAddFlow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 499)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTrackingAddFlow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCommandTrackingAddFlow"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridTrackingGroupSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSteps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFlowName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFlowDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFlowDescription As System.Windows.Forms.PictureBox
    Friend WithEvents chkDeleteJobs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbSteps As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gridTrackingGroupSteps As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents colStep As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents colDescription As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents cmbFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picSteps As PictureBox
    Friend WithEvents cmdInitSteps As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
