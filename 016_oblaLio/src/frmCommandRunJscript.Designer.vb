<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandRunJscript
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form override dispose per pulire l'elenco dei componenti.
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
        Dim Document1 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.chkShowScript = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picScript = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.chkAllowUI = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.phScript = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.panelScript = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.rtScript = New ActiproSoftware.SyntaxEditor.SyntaxEditor()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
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
        Me.KryptonGroup1.Size = New System.Drawing.Size(901, 412)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkShowScript
        '
        Me.chkShowScript.Location = New System.Drawing.Point(167, 10)
        Me.chkShowScript.Name = "chkShowScript"
        Me.chkShowScript.Size = New System.Drawing.Size(121, 20)
        Me.chkShowScript.TabIndex = 2
        Me.chkShowScript.Values.Text = "Show script code"
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(753, 6)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(134, 24)
        Me.cmdBrowseSource.TabIndex = 4
        Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = "Browse script..."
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
        Me.picScript.TabIndex = 132
        Me.picScript.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(473, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel2.TabIndex = 131
        Me.KryptonLabel2.Values.Text = "sec."
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(307, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel1.TabIndex = 130
        Me.KryptonLabel1.Values.Text = "Time out:"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(393, 10)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(78, 20)
        Me.txtTimeout.TabIndex = 3
        Me.txtTimeout.Text = "5"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(371, 12)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 129
        Me.picTimeout.TabStop = False
        '
        'chkAllowUI
        '
        Me.chkAllowUI.Location = New System.Drawing.Point(27, 10)
        Me.chkAllowUI.Name = "chkAllowUI"
        Me.chkAllowUI.Size = New System.Drawing.Size(134, 20)
        Me.chkAllowUI.TabIndex = 1
        Me.chkAllowUI.Values.Text = "Interact with user"
        '
        'phScript
        '
        Me.phScript.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
        Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.phScript.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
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
        Me.panelScript.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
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
        Me.rtScript.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_RunVBscript
        Me.PictureBox1.Location = New System.Drawing.Point(49, 367)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 127
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(681, 374)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(206, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 374)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(626, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "OK"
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
        Me.picIcon.TabIndex = 126
        Me.picIcon.TabStop = False
        '
        'frmCommandRunJscript
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 412)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRunJscript"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCommandRunJscript"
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
    Friend WithEvents chkShowScript As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picScript As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents chkAllowUI As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents phScript As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents panelScript As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents rtScript As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
End Class
