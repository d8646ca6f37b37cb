<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTrackingUpdateFlow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTrackingUpdateFlow))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmbFlowStatus = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFlowStatus = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFlowProgress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFlowProgress = New System.Windows.Forms.PictureBox()
        Me.cmbFlowName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFlowName = New System.Windows.Forms.PictureBox()
        Me.cmbFlowGroup = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFlowGroup = New System.Windows.Forms.PictureBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFlowDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFlowDescription = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.cmbFlowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFlowDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(440, 254)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFlowDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFlowProgress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowProgress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFlowGroup)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(440, 254)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmbFlowStatus
        '
        Me.cmbFlowStatus.DropDownWidth = 385
        Me.cmbFlowStatus.Items.AddRange(New Object() {"Work in progress", "Wait", "To be done", "Done"})
        Me.cmbFlowStatus.Location = New System.Drawing.Point(30, 175)
        Me.cmbFlowStatus.Name = "cmbFlowStatus"
        Me.cmbFlowStatus.Size = New System.Drawing.Size(146, 21)
        Me.cmbFlowStatus.TabIndex = 4
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(26, 154)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel3.TabIndex = 245
        Me.KryptonLabel3.Values.Text = "Flow status"
        '
        'picFlowStatus
        '
        Me.picFlowStatus.BackColor = System.Drawing.Color.Transparent
        Me.picFlowStatus.Image = CType(resources.GetObject("picFlowStatus.Image"), System.Drawing.Image)
        Me.picFlowStatus.Location = New System.Drawing.Point(8, 178)
        Me.picFlowStatus.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowStatus.Name = "picFlowStatus"
        Me.picFlowStatus.Size = New System.Drawing.Size(16, 16)
        Me.picFlowStatus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowStatus.TabIndex = 244
        Me.picFlowStatus.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(396, 175)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel8.TabIndex = 243
        Me.KryptonLabel8.Values.Text = "%"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(184, 175)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(120, 20)
        Me.KryptonLabel7.TabIndex = 242
        Me.KryptonLabel7.Values.Text = "Flow progress"
        '
        'txtFlowProgress
        '
        Me.txtFlowProgress.Location = New System.Drawing.Point(328, 175)
        Me.txtFlowProgress.Name = "txtFlowProgress"
        Me.txtFlowProgress.Size = New System.Drawing.Size(65, 20)
        Me.txtFlowProgress.TabIndex = 5
        Me.txtFlowProgress.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picFlowProgress
        '
        Me.picFlowProgress.BackColor = System.Drawing.Color.Transparent
        Me.picFlowProgress.Image = CType(resources.GetObject("picFlowProgress.Image"), System.Drawing.Image)
        Me.picFlowProgress.Location = New System.Drawing.Point(306, 177)
        Me.picFlowProgress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowProgress.Name = "picFlowProgress"
        Me.picFlowProgress.Size = New System.Drawing.Size(16, 16)
        Me.picFlowProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowProgress.TabIndex = 241
        Me.picFlowProgress.TabStop = False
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
        Me.KryptonLabel1.TabIndex = 238
        Me.KryptonLabel1.Values.Text = "Flow name"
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
        Me.picFlowName.TabIndex = 237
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
        Me.KryptonLabel4.TabIndex = 236
        Me.KryptonLabel4.Values.Text = "Flow group"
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
        Me.picFlowGroup.TabIndex = 235
        Me.picFlowGroup.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(49, 209)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 232
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(300, 216)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(128, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "Annuler"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 216)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(245, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "Modifier le flux sélectionné"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 209)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 229
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 106)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(163, 20)
        Me.KryptonLabel2.TabIndex = 248
        Me.KryptonLabel2.Values.Text = "Description of flow:"
        '
        'txtFlowDescription
        '
        Me.txtFlowDescription.Location = New System.Drawing.Point(30, 128)
        Me.txtFlowDescription.Name = "txtFlowDescription"
        Me.txtFlowDescription.Size = New System.Drawing.Size(390, 20)
        Me.txtFlowDescription.TabIndex = 3
        '
        'picFlowDescription
        '
        Me.picFlowDescription.BackColor = System.Drawing.Color.Transparent
        Me.picFlowDescription.Image = CType(resources.GetObject("picFlowDescription.Image"), System.Drawing.Image)
        Me.picFlowDescription.Location = New System.Drawing.Point(8, 130)
        Me.picFlowDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFlowDescription.Name = "picFlowDescription"
        Me.picFlowDescription.Size = New System.Drawing.Size(16, 16)
        Me.picFlowDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFlowDescription.TabIndex = 247
        Me.picFlowDescription.TabStop = False
        '
        'frmCommandTrackingUpdateFlow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 254)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTrackingUpdateFlow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Créer un nouveau flux"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.cmbFlowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFlowDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowGroup As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowGroup As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFlowStatus As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFlowStatus As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFlowProgress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFlowProgress As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFlowDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFlowDescription As System.Windows.Forms.PictureBox
End Class
