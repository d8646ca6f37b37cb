<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidate))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdFix = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblProblem = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCommand = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblOption1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblOption2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(504, 209)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupBackAlternate
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBorder
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblOption2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdFix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblProblem)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblCommand)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblWorkflow)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblOption1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(504, 209)
        Me.KryptonGroup1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(433, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 62
        Me.PictureBox1.TabStop = False
        '
        'cmdFix
        '
        Me.cmdFix.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdFix.Location = New System.Drawing.Point(255, 166)
        Me.cmdFix.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmdFix.Name = "cmdFix"
        Me.cmdFix.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmdFix.Size = New System.Drawing.Size(226, 25)
        Me.cmdFix.TabIndex = 61
        Me.cmdFix.Text = "&Fix"
        Me.cmdFix.Values.ExtraText = ""
        Me.cmdFix.Values.Image = Nothing
        Me.cmdFix.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdFix.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdFix.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdFix.Values.Text = "&Fix"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(15, 166)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cmdOk.Size = New System.Drawing.Size(226, 25)
        Me.cmdOk.TabIndex = 60
        Me.cmdOk.Text = "&Ignore"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ignore"
        '
        'lblProblem
        '
        Me.lblProblem.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.lblProblem.Location = New System.Drawing.Point(148, 119)
        Me.lblProblem.Name = "lblProblem"
        Me.lblProblem.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lblProblem.Size = New System.Drawing.Size(62, 26)
        Me.lblProblem.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.WindowText
        Me.lblProblem.TabIndex = 6
        Me.lblProblem.Text = "problem"
        Me.lblProblem.Values.ExtraText = ""
        Me.lblProblem.Values.Image = Nothing
        Me.lblProblem.Values.Text = "problem"
        '
        'lblCommand
        '
        Me.lblCommand.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.lblCommand.Location = New System.Drawing.Point(148, 85)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lblCommand.Size = New System.Drawing.Size(70, 26)
        Me.lblCommand.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.WindowText
        Me.lblCommand.TabIndex = 5
        Me.lblCommand.Text = "command"
        Me.lblCommand.Values.ExtraText = ""
        Me.lblCommand.Values.Image = Nothing
        Me.lblCommand.Values.Text = "command"
        '
        'lblWorkflow
        '
        Me.lblWorkflow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.lblWorkflow.Location = New System.Drawing.Point(148, 51)
        Me.lblWorkflow.Name = "lblWorkflow"
        Me.lblWorkflow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lblWorkflow.Size = New System.Drawing.Size(45, 26)
        Me.lblWorkflow.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.WindowText
        Me.lblWorkflow.TabIndex = 4
        Me.lblWorkflow.Text = "name"
        Me.lblWorkflow.Values.ExtraText = ""
        Me.lblWorkflow.Values.Image = Nothing
        Me.lblWorkflow.Values.Text = "name"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.KryptonLabel4.Location = New System.Drawing.Point(78, 119)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 10)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonLabel4.Size = New System.Drawing.Size(69, 26)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.Highlight
        Me.KryptonLabel4.TabIndex = 3
        Me.KryptonLabel4.Text = "Problem :"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Problem :"
        '
        'lblOption1
        '
        Me.lblOption1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.lblOption1.Location = New System.Drawing.Point(68, 85)
        Me.lblOption1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.lblOption1.Name = "lblOption1"
        Me.lblOption1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lblOption1.Size = New System.Drawing.Size(79, 26)
        Me.lblOption1.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.Highlight
        Me.lblOption1.TabIndex = 2
        Me.lblOption1.Text = "Command :"
        Me.lblOption1.Values.ExtraText = ""
        Me.lblOption1.Values.Image = Nothing
        Me.lblOption1.Values.Text = "Command :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.KryptonLabel2.Location = New System.Drawing.Point(70, 51)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonLabel2.Size = New System.Drawing.Size(77, 26)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.Highlight
        Me.KryptonLabel2.TabIndex = 1
        Me.KryptonLabel2.Text = "Workflow :"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Workflow :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(15, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.KryptonLabel1.Size = New System.Drawing.Size(256, 29)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "Workflow Validation Failed!"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Workflow Validation Failed!"
        '
        'lblOption2
        '
        Me.lblOption2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateNormal
        Me.lblOption2.Location = New System.Drawing.Point(75, 85)
        Me.lblOption2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.lblOption2.Name = "lblOption2"
        Me.lblOption2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.lblOption2.Size = New System.Drawing.Size(70, 26)
        Me.lblOption2.StateCommon.ShortText.Color1 = System.Drawing.SystemColors.Highlight
        Me.lblOption2.TabIndex = 63
        Me.lblOption2.Text = "Property :"
        Me.lblOption2.Values.ExtraText = ""
        Me.lblOption2.Values.Image = Nothing
        Me.lblOption2.Values.Text = "Property :"
        Me.lblOption2.Visible = False
        '
        'frmValidate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 209)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmValidate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Workflow Validation"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblOption1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblWorkflow As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblCommand As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblProblem As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdFix As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOption2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
