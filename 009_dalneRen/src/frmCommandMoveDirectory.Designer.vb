<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandMoveDirectory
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestinationfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDestination = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkMoveContents = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 179)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkMoveContents)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkOverwrite)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDestinationfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 179)
        Me.KryptonGroup1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.dalneRen.My.Resources.Resources.is_MoveDirectory
        Me.PictureBox1.Location = New System.Drawing.Point(49, 134)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 128
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Location = New System.Drawing.Point(28, 105)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(76, 20)
        Me.chkOverwrite.TabIndex = 5
        Me.chkOverwrite.Values.Text = "Overwrite"
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(374, 75)
        Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 4
        Me.cmdBrowseDestination.Values.Image = Global.dalneRen.My.Resources.Resources.open2_xp
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(24, 57)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(131, 20)
        Me.KryptonLabel2.TabIndex = 127
        Me.KryptonLabel2.Values.Text = "Destination File"
        '
        'txtDestinationfile
        '
        Me.txtDestinationfile.Location = New System.Drawing.Point(28, 79)
        Me.txtDestinationfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDestinationfile.Name = "txtDestinationfile"
        Me.txtDestinationfile.Size = New System.Drawing.Size(340, 20)
        Me.txtDestinationfile.TabIndex = 3
        '
        'picDestination
        '
        Me.picDestination.BackColor = System.Drawing.Color.Transparent
        Me.picDestination.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picDestination.Location = New System.Drawing.Point(6, 81)
        Me.picDestination.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestination.Name = "picDestination"
        Me.picDestination.Size = New System.Drawing.Size(16, 16)
        Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestination.TabIndex = 126
        Me.picDestination.TabStop = False
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(374, 27)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 2
        Me.cmdBrowseSource.Values.Image = Global.dalneRen.My.Resources.Resources.open2_xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(24, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel1.TabIndex = 125
        Me.KryptonLabel1.Values.Text = "Source or Pattern"
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Location = New System.Drawing.Point(28, 31)
        Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(340, 20)
        Me.txtSourcefile.TabIndex = 1
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(6, 33)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 124
        Me.picSource.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(292, 141)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(107, 25)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 141)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(237, 25)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Values.Text = "Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.dalneRen.My.Resources.Resources.il_MoveDirectory
        Me.picIcon.Location = New System.Drawing.Point(11, 134)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 123
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'chkMoveContents
        '
        Me.chkMoveContents.Checked = True
        Me.chkMoveContents.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMoveContents.Location = New System.Drawing.Point(110, 105)
        Me.chkMoveContents.Name = "chkMoveContents"
        Me.chkMoveContents.Size = New System.Drawing.Size(135, 20)
        Me.chkMoveContents.TabIndex = 7
        Me.chkMoveContents.Values.Text = "Move Child Content"
        '
        'frmCommandMoveDirectory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 179)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandMoveDirectory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Move Directory"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestination As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkMoveContents As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
