<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandReadRSS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandReadRSS))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.cmdBrowseFile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtRSSoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picRSSoutput = New System.Windows.Forms.PictureBox
        Me.chkSave2File = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSave2Handle = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.picHandle = New System.Windows.Forms.PictureBox
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtFeedAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFeedAddress = New System.Windows.Forms.PictureBox
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIconLarge = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picRSSoutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFeedAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(411, 182)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtRSSoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picRSSoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSave2File)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSave2Handle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFeedAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFeedAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconLarge)
        Me.KryptonGroup1.Size = New System.Drawing.Size(411, 182)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdBrowseFile
        '
        Me.cmdBrowseFile.AutoSize = True
        Me.cmdBrowseFile.Enabled = False
        Me.cmdBrowseFile.Location = New System.Drawing.Point(372, 100)
        Me.cmdBrowseFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseFile.Name = "cmdBrowseFile"
        Me.cmdBrowseFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseFile.TabIndex = 6
        Me.cmdBrowseFile.Values.Image = CType(resources.GetObject("cmdBrowseFile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseFile.Values.Text = ""
        '
        'txtRSSoutput
        '
        Me.txtRSSoutput.Enabled = False
        Me.txtRSSoutput.Location = New System.Drawing.Point(166, 104)
        Me.txtRSSoutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtRSSoutput.Name = "txtRSSoutput"
        Me.txtRSSoutput.Size = New System.Drawing.Size(200, 20)
        Me.txtRSSoutput.TabIndex = 5
        '
        'picRSSoutput
        '
        Me.picRSSoutput.BackColor = System.Drawing.Color.Transparent
        Me.picRSSoutput.Enabled = False
        Me.picRSSoutput.Image = CType(resources.GetObject("picRSSoutput.Image"), System.Drawing.Image)
        Me.picRSSoutput.Location = New System.Drawing.Point(144, 106)
        Me.picRSSoutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRSSoutput.Name = "picRSSoutput"
        Me.picRSSoutput.Size = New System.Drawing.Size(16, 16)
        Me.picRSSoutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRSSoutput.TabIndex = 169
        Me.picRSSoutput.TabStop = False
        '
        'chkSave2File
        '
        Me.chkSave2File.Location = New System.Drawing.Point(31, 104)
        Me.chkSave2File.Name = "chkSave2File"
        Me.chkSave2File.Size = New System.Drawing.Size(89, 20)
        Me.chkSave2File.TabIndex = 4
        Me.chkSave2File.Values.Text = "Save to File"
        '
        'chkSave2Handle
        '
        Me.chkSave2Handle.Location = New System.Drawing.Point(31, 71)
        Me.chkSave2Handle.Name = "chkSave2Handle"
        Me.chkSave2Handle.Size = New System.Drawing.Size(110, 20)
        Me.chkSave2Handle.TabIndex = 2
        Me.chkSave2Handle.Values.Text = "Save to Handle"
        '
        'picHandle
        '
        Me.picHandle.BackColor = System.Drawing.Color.Transparent
        Me.picHandle.Enabled = False
        Me.picHandle.Image = CType(resources.GetObject("picHandle.Image"), System.Drawing.Image)
        Me.picHandle.Location = New System.Drawing.Point(144, 73)
        Me.picHandle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHandle.Name = "picHandle"
        Me.picHandle.Size = New System.Drawing.Size(16, 16)
        Me.picHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandle.TabIndex = 165
        Me.picHandle.TabStop = False
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownWidth = 207
        Me.cmbHandle.Enabled = False
        Me.cmbHandle.Location = New System.Drawing.Point(166, 70)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(231, 21)
        Me.cmbHandle.Sorted = True
        Me.cmbHandle.TabIndex = 3
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 13)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel2.TabIndex = 136
        Me.KryptonLabel2.Values.Text = "RSS Feed Address"
        '
        'txtFeedAddress
        '
        Me.txtFeedAddress.Location = New System.Drawing.Point(31, 35)
        Me.txtFeedAddress.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFeedAddress.Name = "txtFeedAddress"
        Me.txtFeedAddress.Size = New System.Drawing.Size(366, 20)
        Me.txtFeedAddress.TabIndex = 1
        '
        'picFeedAddress
        '
        Me.picFeedAddress.BackColor = System.Drawing.Color.Transparent
        Me.picFeedAddress.Image = CType(resources.GetObject("picFeedAddress.Image"), System.Drawing.Image)
        Me.picFeedAddress.Location = New System.Drawing.Point(9, 37)
        Me.picFeedAddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFeedAddress.Name = "picFeedAddress"
        Me.picFeedAddress.Size = New System.Drawing.Size(16, 16)
        Me.picFeedAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFeedAddress.TabIndex = 135
        Me.picFeedAddress.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = My.Resources.Resources.is_ReadRSS
        Me.picIconSmall.Location = New System.Drawing.Point(46, 136)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 133
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(286, 143)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 143)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(234, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIconLarge
        '
        Me.picIconLarge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconLarge.BackColor = System.Drawing.Color.Transparent
        Me.picIconLarge.Image = My.Resources.Resources.il_ReadRSS
        Me.picIconLarge.Location = New System.Drawing.Point(10, 136)
        Me.picIconLarge.Name = "picIconLarge"
        Me.picIconLarge.Size = New System.Drawing.Size(32, 32)
        Me.picIconLarge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconLarge.TabIndex = 132
        Me.picIconLarge.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandReadRSS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 182)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandReadRSS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Read RSS Feed"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picRSSoutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFeedAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconLarge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFeedAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFeedAddress As System.Windows.Forms.PictureBox
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIconLarge As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picHandle As System.Windows.Forms.PictureBox
    Friend WithEvents txtRSSoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRSSoutput As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSave2Handle As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
