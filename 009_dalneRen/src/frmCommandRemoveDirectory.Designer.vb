<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandRemoveDirectory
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
        Me.chkKeepRoot = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkTree = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picDirectory = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 127)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkKeepRoot)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkTree)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 127)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkKeepRoot
        '
        Me.chkKeepRoot.Location = New System.Drawing.Point(235, 56)
        Me.chkKeepRoot.Name = "chkKeepRoot"
        Me.chkKeepRoot.Size = New System.Drawing.Size(160, 20)
        Me.chkKeepRoot.TabIndex = 84
        Me.chkKeepRoot.Values.Text = "Keep The Directory Itself"
        '
        'chkTree
        '
        Me.chkTree.Location = New System.Drawing.Point(27, 56)
        Me.chkTree.Name = "chkTree"
        Me.chkTree.Size = New System.Drawing.Size(200, 20)
        Me.chkTree.TabIndex = 83
        Me.chkTree.Values.Text = "Remove Files And Subdirectories"
        '
        'cmdBrowseDir
        '
        Me.cmdBrowseDir.AutoSize = True
        Me.cmdBrowseDir.Location = New System.Drawing.Point(373, 26)
        Me.cmdBrowseDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDir.Name = "cmdBrowseDir"
        Me.cmdBrowseDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDir.TabIndex = 82
        Me.cmdBrowseDir.Values.Image = Global.dalneRen.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDir.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 8)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel1.TabIndex = 81
        Me.KryptonLabel1.Values.Text = "Directory :"
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(27, 30)
        Me.txtDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(340, 20)
        Me.txtDirectory.TabIndex = 80
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 89)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 69
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(46, 89)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 68
        Me.cmdOk.Values.Text = "&Ok"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.dalneRen.My.Resources.Resources.is_removedirectory
        Me.PictureBox1.Location = New System.Drawing.Point(46, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 96
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picDirectory
        '
        Me.picDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picDirectory.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picDirectory.Location = New System.Drawing.Point(5, 32)
        Me.picDirectory.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDirectory.Name = "picDirectory"
        Me.picDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDirectory.TabIndex = 79
        Me.picDirectory.TabStop = False
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.dalneRen.My.Resources.Resources.il_removedirectory
        Me.picIcon.Location = New System.Drawing.Point(8, 82)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 67
        Me.picIcon.TabStop = False
        '
        'frmCommandRemoveDirectory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 127)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRemoveDirectory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RemoveDirectory Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents chkTree As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkKeepRoot As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
