<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFAddBookmarks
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
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
    Me.chkExpand = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtBookmarkText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picBookmarkText = New System.Windows.Forms.PictureBox
    Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picOutput = New System.Windows.Forms.PictureBox
    Me.picSource = New System.Windows.Forms.PictureBox
    Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.picIcon = New System.Windows.Forms.PictureBox
    Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
    Me.txtTitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Me.picTitle = New System.Windows.Forms.PictureBox
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.KryptonPanel.SuspendLayout()
    CType(Me.picBookmarkText, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'KryptonPanel
    '
    Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
    Me.KryptonPanel.Controls.Add(Me.txtTitle)
    Me.KryptonPanel.Controls.Add(Me.picTitle)
    Me.KryptonPanel.Controls.Add(Me.chkExpand)
    Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
    Me.KryptonPanel.Controls.Add(Me.txtBookmarkText)
    Me.KryptonPanel.Controls.Add(Me.picBookmarkText)
    Me.KryptonPanel.Controls.Add(Me.cmdBrowseOutput)
    Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
    Me.KryptonPanel.Controls.Add(Me.txtOutput)
    Me.KryptonPanel.Controls.Add(Me.picOutput)
    Me.KryptonPanel.Controls.Add(Me.picSource)
    Me.KryptonPanel.Controls.Add(Me.txtSourcefile)
    Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
    Me.KryptonPanel.Controls.Add(Me.cmdBrowseSource)
    Me.KryptonPanel.Controls.Add(Me.picIcon)
    Me.KryptonPanel.Controls.Add(Me.cmdOk)
    Me.KryptonPanel.Controls.Add(Me.cmdCancel)
    Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
    Me.KryptonPanel.Name = "KryptonPanel"
    Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
    Me.KryptonPanel.Size = New System.Drawing.Size(412, 227)
    Me.KryptonPanel.TabIndex = 0
    '
    'chkExpand
    '
    Me.chkExpand.Checked = True
    Me.chkExpand.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkExpand.Location = New System.Drawing.Point(36, 156)
    Me.chkExpand.Name = "chkExpand"
    Me.chkExpand.Size = New System.Drawing.Size(93, 20)
    Me.chkExpand.TabIndex = 7
    Me.chkExpand.Values.Text = "Expand all"
    '
    'KryptonLabel3
    '
    Me.KryptonLabel3.Location = New System.Drawing.Point(220, 108)
    Me.KryptonLabel3.Name = "KryptonLabel3"
    Me.KryptonLabel3.Size = New System.Drawing.Size(84, 20)
    Me.KryptonLabel3.TabIndex = 149
    Me.KryptonLabel3.Values.Text = "Bookmark text"
    '
    'txtBookmarkText
    '
    Me.txtBookmarkText.Location = New System.Drawing.Point(224, 130)
    Me.txtBookmarkText.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtBookmarkText.Name = "txtBookmarkText"
    Me.txtBookmarkText.Size = New System.Drawing.Size(145, 20)
    Me.txtBookmarkText.TabIndex = 6
    Me.txtBookmarkText.Text = "expand all"
    '
    'picBookmarkText
    '
    Me.picBookmarkText.BackColor = System.Drawing.Color.Transparent
    Me.picBookmarkText.Image = My.Resources.Resources.pin_blue
    Me.picBookmarkText.Location = New System.Drawing.Point(202, 132)
    Me.picBookmarkText.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picBookmarkText.Name = "picBookmarkText"
    Me.picBookmarkText.Size = New System.Drawing.Size(16, 16)
    Me.picBookmarkText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picBookmarkText.TabIndex = 148
    Me.picBookmarkText.TabStop = False
    '
    'cmdBrowseOutput
    '
    Me.cmdBrowseOutput.AutoSize = True
    Me.cmdBrowseOutput.Location = New System.Drawing.Point(375, 78)
    Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
    Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
    Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
    Me.cmdBrowseOutput.TabIndex = 4
    Me.cmdBrowseOutput.Values.Image = My.Resources.Resources.hotfolder_16xp
    Me.cmdBrowseOutput.Values.Text = ""
    '
    'KryptonLabel2
    '
    Me.KryptonLabel2.Location = New System.Drawing.Point(32, 60)
    Me.KryptonLabel2.Name = "KryptonLabel2"
    Me.KryptonLabel2.Size = New System.Drawing.Size(95, 20)
    Me.KryptonLabel2.TabIndex = 146
    Me.KryptonLabel2.Values.Text = "Output filename"
    '
    'txtOutput
    '
    Me.txtOutput.Location = New System.Drawing.Point(36, 82)
    Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtOutput.Name = "txtOutput"
    Me.txtOutput.Size = New System.Drawing.Size(333, 20)
    Me.txtOutput.TabIndex = 3
    '
    'picOutput
    '
    Me.picOutput.BackColor = System.Drawing.Color.Transparent
    Me.picOutput.Image = My.Resources.Resources.pin_blue
    Me.picOutput.Location = New System.Drawing.Point(14, 84)
    Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picOutput.Name = "picOutput"
    Me.picOutput.Size = New System.Drawing.Size(16, 16)
    Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picOutput.TabIndex = 145
    Me.picOutput.TabStop = False
    '
    'picSource
    '
    Me.picSource.BackColor = System.Drawing.Color.Transparent
    Me.picSource.Image = My.Resources.Resources.pin_blue
    Me.picSource.Location = New System.Drawing.Point(14, 36)
    Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picSource.Name = "picSource"
    Me.picSource.Size = New System.Drawing.Size(16, 16)
    Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picSource.TabIndex = 141
    Me.picSource.TabStop = False
    '
    'txtSourcefile
    '
    Me.txtSourcefile.Location = New System.Drawing.Point(36, 34)
    Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtSourcefile.Name = "txtSourcefile"
    Me.txtSourcefile.Size = New System.Drawing.Size(333, 20)
    Me.txtSourcefile.TabIndex = 1
    '
    'KryptonLabel1
    '
    Me.KryptonLabel1.Location = New System.Drawing.Point(32, 12)
    Me.KryptonLabel1.Name = "KryptonLabel1"
    Me.KryptonLabel1.Size = New System.Drawing.Size(94, 20)
    Me.KryptonLabel1.TabIndex = 142
    Me.KryptonLabel1.Values.Text = "Source filename"
    '
    'cmdBrowseSource
    '
    Me.cmdBrowseSource.AutoSize = True
    Me.cmdBrowseSource.Location = New System.Drawing.Point(375, 30)
    Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
    Me.cmdBrowseSource.Name = "cmdBrowseSource"
    Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
    Me.cmdBrowseSource.TabIndex = 2
    Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
    Me.cmdBrowseSource.Values.Text = ""
    '
    'picIcon
    '
    Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.picIcon.BackColor = System.Drawing.Color.Transparent
    Me.picIcon.Image = My.Resources.Resources.il_pdftools
    Me.picIcon.Location = New System.Drawing.Point(12, 183)
    Me.picIcon.Name = "picIcon"
    Me.picIcon.Size = New System.Drawing.Size(32, 32)
    Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picIcon.TabIndex = 138
    Me.picIcon.TabStop = False
    '
    'cmdOk
    '
    Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdOk.Location = New System.Drawing.Point(50, 190)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(233, 25)
    Me.cmdOk.TabIndex = 8
    Me.cmdOk.Values.Text = "OK"
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancel.Location = New System.Drawing.Point(289, 190)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
    Me.cmdCancel.TabIndex = 9
    Me.cmdCancel.Values.Text = "Cancel"
    '
    'ErrorProvider1
    '
    Me.ErrorProvider1.ContainerControl = Me
    '
    'KryptonLabel4
    '
    Me.KryptonLabel4.Location = New System.Drawing.Point(32, 108)
    Me.KryptonLabel4.Name = "KryptonLabel4"
    Me.KryptonLabel4.Size = New System.Drawing.Size(64, 20)
    Me.KryptonLabel4.TabIndex = 152
    Me.KryptonLabel4.Values.Text = "Run image"
    '
    'txtTitle
    '
    Me.txtTitle.Location = New System.Drawing.Point(36, 130)
    Me.txtTitle.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
    Me.txtTitle.Name = "txtTitle"
    Me.txtTitle.Size = New System.Drawing.Size(145, 20)
    Me.txtTitle.TabIndex = 5
    Me.txtTitle.Text = "1"
    '
    'picTitle
    '
    Me.picTitle.BackColor = System.Drawing.Color.Transparent
    Me.picTitle.Image = My.Resources.Resources.pin_blue
    Me.picTitle.Location = New System.Drawing.Point(14, 132)
    Me.picTitle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
    Me.picTitle.Name = "picTitle"
    Me.picTitle.Size = New System.Drawing.Size(16, 16)
    Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.picTitle.TabIndex = 151
    Me.picTitle.TabStop = False
    '
    'frmCommandPDFAddBookmarks
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(412, 227)
    Me.Controls.Add(Me.KryptonPanel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "frmCommandPDFAddBookmarks"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Add bookmarks"
    CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.KryptonPanel.ResumeLayout(False)
    Me.KryptonPanel.PerformLayout()
    CType(Me.picBookmarkText, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
  Friend WithEvents chkExpand As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents txtBookmarkText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picBookmarkText As System.Windows.Forms.PictureBox
  Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
  Friend WithEvents txtTitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
  Friend WithEvents picTitle As System.Windows.Forms.PictureBox
End Class
