<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandTFTPdownload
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandTFTPdownload))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.cmdBrowseLocalFile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtLocalFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picLocalFile = New System.Windows.Forms.PictureBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtRemoteFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picRemoteFile = New System.Windows.Forms.PictureBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTFTPserver = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picTFTPserver = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picLocalFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRemoteFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTFTPserver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(411, 206)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseLocalFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtLocalFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picLocalFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRemoteFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRemoteFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTFTPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTFTPserver)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(411, 206)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdBrowseLocalFile
        '
        Me.cmdBrowseLocalFile.AutoSize = True
        Me.cmdBrowseLocalFile.Location = New System.Drawing.Point(372, 124)
        Me.cmdBrowseLocalFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseLocalFile.Name = "cmdBrowseLocalFile"
        Me.cmdBrowseLocalFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseLocalFile.TabIndex = 5
        Me.cmdBrowseLocalFile.Values.Image = CType(resources.GetObject("cmdBrowseLocalFile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseLocalFile.Values.Text = ""
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 106)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel3.TabIndex = 171
        Me.KryptonLabel3.Values.Text = "LocalFile"
        '
        'txtLocalFile
        '
        Me.txtLocalFile.Location = New System.Drawing.Point(29, 128)
        Me.txtLocalFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtLocalFile.Name = "txtLocalFile"
        Me.txtLocalFile.Size = New System.Drawing.Size(337, 20)
        Me.txtLocalFile.TabIndex = 4
        '
        'picLocalFile
        '
        Me.picLocalFile.BackColor = System.Drawing.Color.Transparent
        Me.picLocalFile.Image = CType(resources.GetObject("picLocalFile.Image"), System.Drawing.Image)
        Me.picLocalFile.Location = New System.Drawing.Point(7, 130)
        Me.picLocalFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picLocalFile.Name = "picLocalFile"
        Me.picLocalFile.Size = New System.Drawing.Size(16, 16)
        Me.picLocalFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLocalFile.TabIndex = 170
        Me.picLocalFile.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 58)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel1.TabIndex = 168
        Me.KryptonLabel1.Values.Text = "RemoteFile"
        '
        'txtRemoteFile
        '
        Me.txtRemoteFile.Location = New System.Drawing.Point(29, 80)
        Me.txtRemoteFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtRemoteFile.Name = "txtRemoteFile"
        Me.txtRemoteFile.Size = New System.Drawing.Size(368, 20)
        Me.txtRemoteFile.TabIndex = 3
        '
        'picRemoteFile
        '
        Me.picRemoteFile.BackColor = System.Drawing.Color.Transparent
        Me.picRemoteFile.Image = CType(resources.GetObject("picRemoteFile.Image"), System.Drawing.Image)
        Me.picRemoteFile.Location = New System.Drawing.Point(7, 82)
        Me.picRemoteFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRemoteFile.Name = "picRemoteFile"
        Me.picRemoteFile.Size = New System.Drawing.Size(16, 16)
        Me.picRemoteFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoteFile.TabIndex = 167
        Me.picRemoteFile.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(366, 32)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(31, 20)
        Me.KryptonLabel8.TabIndex = 165
        Me.KryptonLabel8.Values.Text = "sec."
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(293, 10)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel6.TabIndex = 164
        Me.KryptonLabel6.Values.Text = "Timeout"
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = CType(resources.GetObject("picTimeout.Image"), System.Drawing.Image)
        Me.picTimeout.Location = New System.Drawing.Point(275, 34)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 163
        Me.picTimeout.TabStop = False
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(297, 32)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(66, 20)
        Me.txtTimeout.TabIndex = 2
        Me.txtTimeout.Text = "30"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(25, 10)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel2.TabIndex = 161
        Me.KryptonLabel2.Values.Text = "TFTP server"
        '
        'txtTFTPserver
        '
        Me.txtTFTPserver.Location = New System.Drawing.Point(29, 32)
        Me.txtTFTPserver.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTFTPserver.Name = "txtTFTPserver"
        Me.txtTFTPserver.Size = New System.Drawing.Size(233, 20)
        Me.txtTFTPserver.TabIndex = 1
        '
        'picTFTPserver
        '
        Me.picTFTPserver.BackColor = System.Drawing.Color.Transparent
        Me.picTFTPserver.Image = CType(resources.GetObject("picTFTPserver.Image"), System.Drawing.Image)
        Me.picTFTPserver.Location = New System.Drawing.Point(7, 34)
        Me.picTFTPserver.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTFTPserver.Name = "picTFTPserver"
        Me.picTFTPserver.Size = New System.Drawing.Size(16, 16)
        Me.picTFTPserver.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTFTPserver.TabIndex = 160
        Me.picTFTPserver.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(46, 160)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 156
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(286, 167)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 167)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(234, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_TFTPdownload
        Me.picIcon.Location = New System.Drawing.Point(10, 160)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 155
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandTFTPdownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 206)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandTFTPdownload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command: TFTP file download"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picLocalFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoteFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTFTPserver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTFTPserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTFTPserver As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLocalFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picLocalFile As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRemoteFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRemoteFile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseLocalFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
