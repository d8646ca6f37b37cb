<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTriggerJobTicket))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panelFILE = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmbVarname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picValue = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picVarname = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.gbCondition = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.optTriggerVariable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optTriggerTicket = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.optDATABASE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFILE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmbTicketID = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblTicketID = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbJobTicket = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picJobticket = New System.Windows.Forms.PictureBox()
        Me.sbStatus = New System.Windows.Forms.StatusStrip()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdBrowseJobticket = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdImportJobticket = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.panelFILE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFILE.SuspendLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picVarname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCondition.Panel.SuspendLayout()
        Me.gbCondition.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTicketID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbJobTicket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picJobticket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.panelFILE)
        Me.KryptonPanel.Controls.Add(Me.gbCondition)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.PictureBox2)
        Me.KryptonPanel.Controls.Add(Me.cmbTicketID)
        Me.KryptonPanel.Controls.Add(Me.lblTicketID)
        Me.KryptonPanel.Controls.Add(Me.cmbJobTicket)
        Me.KryptonPanel.Controls.Add(Me.picJobticket)
        Me.KryptonPanel.Controls.Add(Me.sbStatus)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseJobticket)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdImportJobticket)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.cmdTest)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(416, 425)
        Me.KryptonPanel.TabIndex = 0
        '
        'panelFILE
        '
        Me.panelFILE.Controls.Add(Me.txtValue)
        Me.panelFILE.Controls.Add(Me.cmbVarname)
        Me.panelFILE.Controls.Add(Me.picValue)
        Me.panelFILE.Controls.Add(Me.KryptonLabel12)
        Me.panelFILE.Controls.Add(Me.picVarname)
        Me.panelFILE.Controls.Add(Me.KryptonLabel3)
        Me.panelFILE.Location = New System.Drawing.Point(5, 257)
        Me.panelFILE.Name = "panelFILE"
        Me.panelFILE.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelFILE.Size = New System.Drawing.Size(408, 100)
        Me.panelFILE.TabIndex = 142
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(29, 77)
        Me.txtValue.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(366, 20)
        Me.txtValue.TabIndex = 10
        '
        'cmbVarname
        '
        Me.cmbVarname.DropDownWidth = 299
        Me.cmbVarname.Location = New System.Drawing.Point(29, 26)
        Me.cmbVarname.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbVarname.Name = "cmbVarname"
        Me.cmbVarname.Size = New System.Drawing.Size(366, 21)
        Me.cmbVarname.TabIndex = 9
        '
        'picValue
        '
        Me.picValue.BackColor = System.Drawing.Color.Transparent
        Me.picValue.Image = My.Resources.Resources.pin_green
        Me.picValue.Location = New System.Drawing.Point(7, 79)
        Me.picValue.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picValue.Name = "picValue"
        Me.picValue.Size = New System.Drawing.Size(16, 16)
        Me.picValue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picValue.TabIndex = 135
        Me.picValue.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(24, 55)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel12.TabIndex = 134
        Me.KryptonLabel12.Values.Text = ""
        '
        'picVarname
        '
        Me.picVarname.BackColor = System.Drawing.Color.Transparent
        Me.picVarname.Image = My.Resources.Resources.pin_green
        Me.picVarname.Location = New System.Drawing.Point(7, 29)
        Me.picVarname.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picVarname.Name = "picVarname"
        Me.picVarname.Size = New System.Drawing.Size(16, 16)
        Me.picVarname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVarname.TabIndex = 129
        Me.picVarname.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(24, 4)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel3.TabIndex = 127
        Me.KryptonLabel3.Values.Text = ""
        '
        'gbCondition
        '
        Me.gbCondition.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.gbCondition.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.gbCondition.Location = New System.Drawing.Point(34, 81)
        Me.gbCondition.Margin = New System.Windows.Forms.Padding(15, 3, 15, 3)
        Me.gbCondition.Name = "gbCondition"
        '
        'gbCondition.Panel
        '
        Me.gbCondition.Panel.Controls.Add(Me.optTriggerVariable)
        Me.gbCondition.Panel.Controls.Add(Me.optTriggerTicket)
        Me.gbCondition.Size = New System.Drawing.Size(366, 65)
        Me.gbCondition.TabIndex = 141
        Me.gbCondition.Values.Heading = ""
        '
        'optTriggerVariable
        '
        Me.optTriggerVariable.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optTriggerVariable.Location = New System.Drawing.Point(175, 3)
        Me.optTriggerVariable.Name = "optTriggerVariable"
        Me.optTriggerVariable.Size = New System.Drawing.Size(170, 26)
        Me.optTriggerVariable.TabIndex = 4
        Me.optTriggerVariable.Values.Text = ""
        '
        'optTriggerTicket
        '
        Me.optTriggerTicket.Checked = True
        Me.optTriggerTicket.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optTriggerTicket.Location = New System.Drawing.Point(20, 3)
        Me.optTriggerTicket.Name = "optTriggerTicket"
        Me.optTriggerTicket.Size = New System.Drawing.Size(149, 26)
        Me.optTriggerTicket.TabIndex = 3
        Me.optTriggerTicket.Values.Text = ""
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.CaptionStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonGroupBox1.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(34, 8)
        Me.KryptonGroupBox1.Margin = New System.Windows.Forms.Padding(15, 3, 15, 3)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optDATABASE)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optFILE)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(366, 65)
        Me.KryptonGroupBox1.TabIndex = 140
        Me.KryptonGroupBox1.Values.Heading = ""
        '
        'optDATABASE
        '
        Me.optDATABASE.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optDATABASE.Location = New System.Drawing.Point(190, 1)
        Me.optDATABASE.Name = "optDATABASE"
        Me.optDATABASE.Size = New System.Drawing.Size(65, 29)
        Me.optDATABASE.TabIndex = 2
        Me.optDATABASE.Values.Text = ""
        '
        'optFILE
        '
        Me.optFILE.Checked = True
        Me.optFILE.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.optFILE.Location = New System.Drawing.Point(120, 1)
        Me.optFILE.Name = "optFILE"
        Me.optFILE.Size = New System.Drawing.Size(55, 29)
        Me.optFILE.TabIndex = 1
        Me.optFILE.Values.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.trigger_jobticket_16xp
        Me.PictureBox1.Location = New System.Drawing.Point(50, 365)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 118
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resources.trigger_jobticket_48
        Me.PictureBox2.Location = New System.Drawing.Point(72, 349)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 120
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'cmbTicketID
        '
        Me.cmbTicketID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTicketID.DropDownWidth = 299
        Me.cmbTicketID.Enabled = False
        Me.cmbTicketID.Location = New System.Drawing.Point(34, 229)
        Me.cmbTicketID.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbTicketID.Name = "cmbTicketID"
        Me.cmbTicketID.Size = New System.Drawing.Size(366, 21)
        Me.cmbTicketID.TabIndex = 8
        '
        'lblTicketID
        '
        Me.lblTicketID.Enabled = False
        Me.lblTicketID.Location = New System.Drawing.Point(29, 207)
        Me.lblTicketID.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.lblTicketID.Name = "lblTicketID"
        Me.lblTicketID.Size = New System.Drawing.Size(150, 20)
        Me.lblTicketID.TabIndex = 138
        Me.lblTicketID.Values.Text = ""
        '
        'cmbJobTicket
        '
        Me.cmbJobTicket.DropDownWidth = 299
        Me.cmbJobTicket.Location = New System.Drawing.Point(34, 177)
        Me.cmbJobTicket.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbJobTicket.Name = "cmbJobTicket"
        Me.cmbJobTicket.Size = New System.Drawing.Size(304, 21)
        Me.cmbJobTicket.TabIndex = 5
        '
        'picJobticket
        '
        Me.picJobticket.BackColor = System.Drawing.Color.Transparent
        Me.picJobticket.Image = My.Resources.Resources.pin_green
        Me.picJobticket.Location = New System.Drawing.Point(12, 180)
        Me.picJobticket.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picJobticket.Name = "picJobticket"
        Me.picJobticket.Size = New System.Drawing.Size(16, 16)
        Me.picJobticket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJobticket.TabIndex = 122
        Me.picJobticket.TabStop = False
        '
        'sbStatus
        '
        Me.sbStatus.Font = New System.Drawing.Font("", 9.0!)
        Me.sbStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatusInfo})
        Me.sbStatus.Location = New System.Drawing.Point(0, 403)
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.sbStatus.Size = New System.Drawing.Size(416, 22)
        Me.sbStatus.SizingGrip = False
        Me.sbStatus.TabIndex = 119
        Me.sbStatus.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(43, 372)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(173, 25)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Values.Text = ""
        '
        'cmdBrowseJobticket
        '
        Me.cmdBrowseJobticket.AutoSize = True
        Me.cmdBrowseJobticket.Location = New System.Drawing.Point(344, 174)
        Me.cmdBrowseJobticket.Name = "cmdBrowseJobticket"
        Me.cmdBrowseJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseJobticket.TabIndex = 6
        Me.cmdBrowseJobticket.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseJobticket.Values.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(222, 372)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Values.Text = ""
        '
        'cmdImportJobticket
        '
        Me.cmdImportJobticket.AutoSize = True
        Me.cmdImportJobticket.Location = New System.Drawing.Point(375, 174)
        Me.cmdImportJobticket.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdImportJobticket.Name = "cmdImportJobticket"
        Me.cmdImportJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdImportJobticket.TabIndex = 7
        Me.cmdImportJobticket.Values.Image = CType(resources.GetObject("cmdImportJobticket.Values.Image"), System.Drawing.Image)
        Me.cmdImportJobticket.Values.Text = ""
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.trigger_jobticket_32xp
        Me.picIcon.Location = New System.Drawing.Point(5, 365)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(339, 372)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(72, 25)
        Me.cmdTest.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTest.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, -1, -1)
        Me.cmdTest.TabIndex = 11
        Me.cmdTest.Values.Image = CType(resources.GetObject("cmdTest.Values.Image"), System.Drawing.Image)
        Me.cmdTest.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(29, 155)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel1.TabIndex = 124
        Me.KryptonLabel1.Values.Text = ""
        '
        'txtStatusInfo
        '
        Me.txtStatusInfo.Name = "txtStatusInfo"
        Me.txtStatusInfo.Size = New System.Drawing.Size(401, 17)
        Me.txtStatusInfo.Spring = True
        Me.txtStatusInfo.Text = ""
        Me.txtStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTriggerJobTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 425)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerJobTicket"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.panelFILE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFILE.ResumeLayout(False)
        Me.panelFILE.PerformLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picVarname, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCondition.Panel.ResumeLayout(False)
        Me.gbCondition.Panel.PerformLayout()
        CType(Me.gbCondition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCondition.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTicketID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbJobTicket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJobticket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdImportJobticket As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdBrowseJobticket As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picJobticket As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picVarname As System.Windows.Forms.PictureBox
    Friend WithEvents cmbVarname As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picValue As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents sbStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents optDATABASE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFILE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbJobTicket As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbTicketID As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblTicketID As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optTriggerVariable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optTriggerTicket As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents gbCondition As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents panelFILE As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
