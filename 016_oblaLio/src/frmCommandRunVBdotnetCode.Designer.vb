<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandRunVBdotnetCode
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
        Dim Document1 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkShowScript = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.phScript = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.panelScript = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.rtScript = New ActiproSoftware.SyntaxEditor.SyntaxEditor
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.picScript = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.phScript, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phScript.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.phScript.Panel.SuspendLayout()
        Me.phScript.SuspendLayout()
        CType(Me.panelScript, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelScript.SuspendLayout()
        CType(Me.picScript, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(901, 412)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkShowScript)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picScript)
        Me.KryptonGroup1.Panel.Controls.Add(Me.phScript)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(901, 412)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkShowScript
        '
        Me.chkShowScript.Location = New System.Drawing.Point(27, 10)
        Me.chkShowScript.Name = "chkShowScript"
        Me.chkShowScript.Size = New System.Drawing.Size(121, 20)
        Me.chkShowScript.TabIndex = 1
        Me.chkShowScript.Values.Text = "Show script"
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(753, 6)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(134, 24)
        Me.cmdBrowseSource.TabIndex = 3
        Me.cmdBrowseSource.Values.Image = Global.oblaLio.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = "Browse file ..."
        '
        'phScript
        '
        Me.phScript.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.phScript.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.phScript.Location = New System.Drawing.Point(27, 36)
        Me.phScript.Name = "phScript"
        '
        'phScript.Panel
        '
        Me.phScript.Panel.Controls.Add(Me.panelScript)
        Me.phScript.Size = New System.Drawing.Size(860, 325)
        Me.phScript.TabIndex = 128
        '
        'panelScript
        '
        Me.panelScript.Controls.Add(Me.rtScript)
        Me.panelScript.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelScript.Location = New System.Drawing.Point(0, 0)
        Me.panelScript.Name = "panelScript"
        Me.panelScript.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelScript.Size = New System.Drawing.Size(856, 321)
        Me.panelScript.TabIndex = 0
        '
        'rtScript
        '
        Me.rtScript.CurrentLineHighlightingVisible = True
        Me.rtScript.Dock = System.Windows.Forms.DockStyle.Fill
        Document1.FooterText = Nothing
        Document1.HeaderText = Nothing
        Me.rtScript.Document = Document1
        Me.rtScript.IndicatorMarginVisible = False
        Me.rtScript.LineNumberMarginVisible = True
        Me.rtScript.LineNumberMarginWidth = 30
        Me.rtScript.Location = New System.Drawing.Point(0, 0)
        Me.rtScript.Name = "rtScript"
        Me.rtScript.SelectionMarginWidth = 10
        Me.rtScript.Size = New System.Drawing.Size(856, 321)
        Me.rtScript.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.rtScript.TabIndex = 4
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(681, 374)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(206, 25)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 374)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(626, 25)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picScript
        '
        Me.picScript.BackColor = System.Drawing.Color.Transparent
        Me.picScript.Image = Global.oblaLio.My.Resources.Resources.pin_blue
        Me.picScript.Location = New System.Drawing.Point(5, 40)
        Me.picScript.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picScript.Name = "picScript"
        Me.picScript.Size = New System.Drawing.Size(16, 16)
        Me.picScript.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picScript.TabIndex = 132
        Me.picScript.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.oblaLio.My.Resources.Resources.is_RunVBscriptVB
        Me.PictureBox1.Location = New System.Drawing.Point(49, 367)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 127
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.oblaLio.My.Resources.Resources.il_RunVBscriptVB
        Me.picIcon.Location = New System.Drawing.Point(11, 367)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 126
        Me.picIcon.TabStop = False
        '
        'frmCommandRunVBdotnetCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 412)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRunVBdotnetCode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.phScript.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.phScript.Panel.ResumeLayout(False)
        CType(Me.phScript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.phScript.ResumeLayout(False)
        CType(Me.panelScript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelScript.ResumeLayout(False)
        CType(Me.picScript, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents chkShowScript As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picScript As System.Windows.Forms.PictureBox
    Friend WithEvents phScript As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents panelScript As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rtScript As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
