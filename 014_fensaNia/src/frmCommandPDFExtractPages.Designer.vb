<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFExtractPages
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPageNumber = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picNumPages = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picNumPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 186)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPageNumber)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picNumPages)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 186)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(37, 112)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(217, 20)
        Me.KryptonLabel3.TabIndex = 138
        Me.KryptonLabel3.Values.Text = "Extract just this page:"
        '
        'txtPageNumber
        '
        Me.txtPageNumber.Location = New System.Drawing.Point(279, 112)
        Me.txtPageNumber.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPageNumber.Name = "txtPageNumber"
        Me.txtPageNumber.Size = New System.Drawing.Size(120, 20)
        Me.txtPageNumber.TabIndex = 5
        Me.txtPageNumber.Text = "1"
        '
        'picNumPages
        '
        Me.picNumPages.BackColor = System.Drawing.Color.Transparent
        Me.picNumPages.Image = My.Resources.Resources.pin_blue
        Me.picNumPages.Location = New System.Drawing.Point(257, 114)
        Me.picNumPages.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picNumPages.Name = "picNumPages"
        Me.picNumPages.Size = New System.Drawing.Size(16, 16)
        Me.picNumPages.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNumPages.TabIndex = 137
        Me.picNumPages.TabStop = False
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(374, 75)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 4
        Me.cmdBrowseOutput.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel2.TabIndex = 135
        Me.KryptonLabel2.Values.Text = "Output sub-file"
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(35, 79)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(333, 20)
        Me.txtOutput.TabIndex = 3
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(13, 81)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 134
        Me.picOutput.TabStop = False
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(374, 27)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 2
        Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLabel1.TabIndex = 131
        Me.KryptonLabel1.Values.Text = "Source File"
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Location = New System.Drawing.Point(35, 31)
        Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(333, 20)
        Me.txtSourcefile.TabIndex = 1
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = My.Resources.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(13, 33)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 130
        Me.picSource.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(288, 148)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 148)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "Commit change"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(11, 141)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picIcon, "System check as of last start-up")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'OpenFileDialog1
        '
        '
        'frmCommandPDFExtractPages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 186)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFExtractPages"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command: Extract pages"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picNumPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPageNumber As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picNumPages As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
