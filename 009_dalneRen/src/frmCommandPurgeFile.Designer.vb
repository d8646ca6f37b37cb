<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPurgeFile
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDays = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.optFile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optDir = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEmpty = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkMove = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.picDestination = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 272)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDays)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optDir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSubdir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkHidden)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEmpty)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkMove)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAutoCreate)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 272)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Purge files that are older than"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(210, 8)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(50, 20)
        Me.txtDays.TabIndex = 1
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(265, 10)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Values.Text = "day(s)"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 34)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel3.TabIndex = 3
        Me.KryptonLabel3.Values.Text = "Source :"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(27, 56)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(340, 20)
        Me.txtSource.TabIndex = 4
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(373, 52)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 5
        Me.cmdBrowseSource.Values.Image = Global.dalneRen.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'optFile
        '
        Me.optFile.Location = New System.Drawing.Point(27, 82)
        Me.optFile.Name = "optFile"
        Me.optFile.Size = New System.Drawing.Size(90, 20)
        Me.optFile.TabIndex = 6
        Me.optFile.Values.Text = "Single File"
        '
        'optDir
        '
        Me.optDir.Location = New System.Drawing.Point(140, 82)
        Me.optDir.Name = "optDir"
        Me.optDir.Size = New System.Drawing.Size(110, 20)
        Me.optDir.TabIndex = 7
        Me.optDir.Values.Text = "Directory Tree"
        '
        'chkSubdir
        '
        Me.chkSubdir.Location = New System.Drawing.Point(27, 106)
        Me.chkSubdir.Name = "chkSubdir"
        Me.chkSubdir.Size = New System.Drawing.Size(160, 20)
        Me.chkSubdir.TabIndex = 8
        Me.chkSubdir.Values.Text = "Include Subdirectories"
        '
        'chkHidden
        '
        Me.chkHidden.Location = New System.Drawing.Point(200, 106)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(150, 20)
        Me.chkHidden.TabIndex = 9
        Me.chkHidden.Values.Text = "Include Hidden Files"
        '
        'chkEmpty
        '
        Me.chkEmpty.Location = New System.Drawing.Point(27, 128)
        Me.chkEmpty.Name = "chkEmpty"
        Me.chkEmpty.Size = New System.Drawing.Size(180, 20)
        Me.chkEmpty.TabIndex = 10
        Me.chkEmpty.Values.Text = "Remove Empty Directories"
        '
        'chkMove
        '
        Me.chkMove.Location = New System.Drawing.Point(23, 152)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.Size = New System.Drawing.Size(120, 20)
        Me.chkMove.TabIndex = 11
        Me.chkMove.Values.Text = "Move Files To :"
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(27, 174)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(340, 20)
        Me.txtDestination.TabIndex = 12
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(373, 170)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 13
        Me.cmdBrowseDestination.Values.Image = Global.dalneRen.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'chkAutoCreate
        '
        Me.chkAutoCreate.Location = New System.Drawing.Point(27, 200)
        Me.chkAutoCreate.Name = "chkAutoCreate"
        Me.chkAutoCreate.Size = New System.Drawing.Size(280, 20)
        Me.chkAutoCreate.TabIndex = 14
        Me.chkAutoCreate.Values.Text = "Automatically Create Missing Subdirectories"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(46, 234)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 15
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 234)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 16
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(5, 58)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 90
        Me.picSource.TabStop = False
        '
        'picDestination
        '
        Me.picDestination.BackColor = System.Drawing.Color.Transparent
        Me.picDestination.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picDestination.Location = New System.Drawing.Point(5, 176)
        Me.picDestination.Name = "picDestination"
        Me.picDestination.Size = New System.Drawing.Size(16, 16)
        Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestination.TabIndex = 91
        Me.picDestination.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.dalneRen.My.Resources.Resources.is_PurgeFile
        Me.PictureBox1.Location = New System.Drawing.Point(46, 227)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.dalneRen.My.Resources.Resources.il_PurgeFile
        Me.picIcon.Location = New System.Drawing.Point(8, 227)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 93
        Me.picIcon.TabStop = False
        '
        'frmCommandPurgeFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 272)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPurgeFile"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PurgeFile Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDays As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents optFile As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDir As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEmpty As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMove As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents picDestination As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
