<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandRunVBscript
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
        Dim Document4 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picScript = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.chkAllowUI = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.phScript = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.panelScript = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rtScript = New ActiproSoftware.SyntaxEditor.SyntaxEditor
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picScript, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phScript, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phScript.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.phScript.Panel.SuspendLayout()
        Me.phScript.SuspendLayout()
        CType(Me.panelScript, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelScript.SuspendLayout()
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
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel.Size = New System.Drawing.Size(556, 412)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupToolPanel
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupToolPanel
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picScript)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAllowUI)
        Me.KryptonGroup1.Panel.Controls.Add(Me.phScript)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(556, 412)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseSource.Location = New System.Drawing.Point(408, 6)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdBrowseSource.Size = New System.Drawing.Size(134, 24)
        Me.cmdBrowseSource.TabIndex = 120
        Me.cmdBrowseSource.Text = "Import From File"
        Me.cmdBrowseSource.Values.ExtraText = ""
        Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseSource.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseSource.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseSource.Values.Text = "Import From File"
        '
        'picScript
        '
        Me.picScript.BackColor = System.Drawing.Color.Transparent
        Me.picScript.Image = My.Resources.Resources.pin_blue
        Me.picScript.Location = New System.Drawing.Point(5, 40)
        Me.picScript.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picScript.Name = "picScript"
        Me.picScript.Size = New System.Drawing.Size(16, 16)
        Me.picScript.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picScript.TabIndex = 119
        Me.picScript.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(345, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel2.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel2.TabIndex = 118
        Me.KryptonLabel2.Text = "sec."
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "sec."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(179, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel1.TabIndex = 117
        Me.KryptonLabel1.Text = "Timeout :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Timeout :"
        '
        'txtTimeout
        '
        Me.txtTimeout.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtTimeout.Location = New System.Drawing.Point(265, 10)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtTimeout.Size = New System.Drawing.Size(78, 20)
        Me.txtTimeout.TabIndex = 116
        Me.txtTimeout.Text = "60"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(243, 12)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 115
        Me.picTimeout.TabStop = False
        '
        'chkAllowUI
        '
        Me.chkAllowUI.Checked = True
        Me.chkAllowUI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllowUI.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkAllowUI.Location = New System.Drawing.Point(27, 10)
        Me.chkAllowUI.Name = "chkAllowUI"
        Me.chkAllowUI.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.chkAllowUI.Size = New System.Drawing.Size(134, 20)
        Me.chkAllowUI.TabIndex = 114
        Me.chkAllowUI.Text = "Allow User-Interface"
        Me.chkAllowUI.Values.ExtraText = ""
        Me.chkAllowUI.Values.Image = Nothing
        Me.chkAllowUI.Values.Text = "Allow User-Interface"
        '
        'phScript
        '
        Me.phScript.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.phScript.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupToolPanel
        Me.phScript.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupToolPanel
        Me.phScript.Location = New System.Drawing.Point(27, 36)
        Me.phScript.Name = "phScript"
        Me.phScript.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'phScript.Panel
        '
        Me.phScript.Panel.Controls.Add(Me.panelScript)
        Me.phScript.Size = New System.Drawing.Size(515, 325)
        Me.phScript.TabIndex = 113
        '
        'panelScript
        '
        Me.panelScript.Controls.Add(Me.rtScript)
        Me.panelScript.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelScript.Location = New System.Drawing.Point(0, 0)
        Me.panelScript.Name = "panelScript"
        Me.panelScript.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.panelScript.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GroupToolPanel
        Me.panelScript.Size = New System.Drawing.Size(511, 321)
        Me.panelScript.TabIndex = 0
        '
        'rtScript
        '
        Me.rtScript.CurrentLineHighlightingVisible = True
        Me.rtScript.Dock = System.Windows.Forms.DockStyle.Fill
        Document4.FooterText = Nothing
        Document4.HeaderText = Nothing
        Me.rtScript.Document = Document4
        Me.rtScript.IndicatorMarginVisible = False
        Me.rtScript.LineNumberMarginVisible = True
        Me.rtScript.LineNumberMarginWidth = 30
        Me.rtScript.Location = New System.Drawing.Point(0, 0)
        Me.rtScript.Name = "rtScript"
        Me.rtScript.SelectionMarginWidth = 10
        Me.rtScript.Size = New System.Drawing.Size(511, 321)
        Me.rtScript.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.rtScript.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_RunVBscript
        Me.PictureBox1.Location = New System.Drawing.Point(49, 367)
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
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(336, 374)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(206, 25)
        Me.cmdCancel.TabIndex = 111
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(49, 374)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(281, 25)
        Me.cmdOk.TabIndex = 110
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_RunVBscript
        Me.picIcon.Location = New System.Drawing.Point(11, 367)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 109
        Me.picIcon.TabStop = False
        '
        'frmCommandRunVBscript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 412)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRunVBscript"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RunVBscript Properties"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picScript, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phScript.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.phScript.Panel.ResumeLayout(False)
        CType(Me.phScript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.phScript.ResumeLayout(False)
        CType(Me.panelScript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelScript.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents phScript As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents chkAllowUI As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents panelScript As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picScript As System.Windows.Forms.PictureBox
    Friend WithEvents rtScript As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
