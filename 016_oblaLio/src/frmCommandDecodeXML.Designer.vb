<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandDecodeXML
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandDecodeXML))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdRefreshXMLinfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbBase64Filename = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picBase64Filename = New System.Windows.Forms.PictureBox()
        Me.cmbBase64data = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picBase64data = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXMLfilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXMLfilename = New System.Windows.Forms.PictureBox()
        Me.cmbXMLtag = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picXMLtag = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutoutDirectory = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutputDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutputDirectory = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseXML = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXMLfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXMLfile = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.cmbBase64Filename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBase64Filename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBase64data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBase64data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLfilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbXMLtag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLtag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.cmdRefreshXMLinfo)
        Me.KryptonPanel.Controls.Add(Me.cmbBase64Filename)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel.Controls.Add(Me.picBase64Filename)
        Me.KryptonPanel.Controls.Add(Me.cmbBase64data)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.picBase64data)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.txtXMLfilename)
        Me.KryptonPanel.Controls.Add(Me.picXMLfilename)
        Me.KryptonPanel.Controls.Add(Me.cmbXMLtag)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.picXMLtag)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseOutoutDirectory)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.txtOutputDirectory)
        Me.KryptonPanel.Controls.Add(Me.picOutputDirectory)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseXML)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.txtXMLfile)
        Me.KryptonPanel.Controls.Add(Me.picXMLfile)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(472, 396)
        Me.KryptonPanel.TabIndex = 0
        '
        'cmdRefreshXMLinfo
        '
        Me.cmdRefreshXMLinfo.AutoSize = True
        Me.cmdRefreshXMLinfo.Location = New System.Drawing.Point(435, 30)
        Me.cmdRefreshXMLinfo.Name = "cmdRefreshXMLinfo"
        Me.cmdRefreshXMLinfo.Size = New System.Drawing.Size(25, 24)
        Me.cmdRefreshXMLinfo.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdRefreshXMLinfo, "Refresh XML fields")
        Me.cmdRefreshXMLinfo.Values.Image = CType(resources.GetObject("cmdRefreshXMLinfo.Values.Image"), System.Drawing.Image)
        Me.cmdRefreshXMLinfo.Values.Text = ""
        '
        'cmbBase64Filename
        '
        Me.cmbBase64Filename.DropDownWidth = 393
        Me.cmbBase64Filename.Location = New System.Drawing.Point(36, 313)
        Me.cmbBase64Filename.Name = "cmbBase64Filename"
        Me.cmbBase64Filename.Size = New System.Drawing.Size(393, 21)
        Me.cmbBase64Filename.Sorted = True
        Me.cmbBase64Filename.TabIndex = 8
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(31, 292)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(298, 20)
        Me.KryptonLabel6.TabIndex = 144
        Me.KryptonLabel6.Values.Text = "Filename of Base64 component"
        '
        'picBase64Filename
        '
        Me.picBase64Filename.BackColor = System.Drawing.Color.Transparent
        Me.picBase64Filename.Image = My.Resources.Resources.pin_blue
        Me.picBase64Filename.Location = New System.Drawing.Point(14, 316)
        Me.picBase64Filename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBase64Filename.Name = "picBase64Filename"
        Me.picBase64Filename.Size = New System.Drawing.Size(16, 16)
        Me.picBase64Filename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBase64Filename.TabIndex = 143
        Me.picBase64Filename.TabStop = False
        '
        'cmbBase64data
        '
        Me.cmbBase64data.DropDownWidth = 393
        Me.cmbBase64data.Location = New System.Drawing.Point(36, 265)
        Me.cmbBase64data.Name = "cmbBase64data"
        Me.cmbBase64data.Size = New System.Drawing.Size(393, 21)
        Me.cmbBase64data.Sorted = True
        Me.cmbBase64data.TabIndex = 7
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(31, 244)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(248, 20)
        Me.KryptonLabel5.TabIndex = 141
        Me.KryptonLabel5.Values.Text = "Base64 data"
        '
        'picBase64data
        '
        Me.picBase64data.BackColor = System.Drawing.Color.Transparent
        Me.picBase64data.Image = My.Resources.Resources.pin_blue
        Me.picBase64data.Location = New System.Drawing.Point(14, 268)
        Me.picBase64data.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBase64data.Name = "picBase64data"
        Me.picBase64data.Size = New System.Drawing.Size(16, 16)
        Me.picBase64data.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBase64data.TabIndex = 140
        Me.picBase64data.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(31, 176)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(188, 20)
        Me.KryptonLabel4.TabIndex = 139
        Me.KryptonLabel4.Values.Text = "xmlfilename"
        '
        'txtXMLfilename
        '
        Me.txtXMLfilename.Location = New System.Drawing.Point(36, 198)
        Me.txtXMLfilename.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtXMLfilename.Name = "txtXMLfilename"
        Me.txtXMLfilename.Size = New System.Drawing.Size(393, 20)
        Me.txtXMLfilename.TabIndex = 6
        '
        'picXMLfilename
        '
        Me.picXMLfilename.BackColor = System.Drawing.Color.Transparent
        Me.picXMLfilename.Image = My.Resources.Resources.pin_blue
        Me.picXMLfilename.Location = New System.Drawing.Point(14, 200)
        Me.picXMLfilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLfilename.Name = "picXMLfilename"
        Me.picXMLfilename.Size = New System.Drawing.Size(16, 16)
        Me.picXMLfilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLfilename.TabIndex = 138
        Me.picXMLfilename.TabStop = False
        '
        'cmbXMLtag
        '
        Me.cmbXMLtag.DropDownWidth = 393
        Me.cmbXMLtag.Location = New System.Drawing.Point(36, 149)
        Me.cmbXMLtag.Name = "cmbXMLtag"
        Me.cmbXMLtag.Size = New System.Drawing.Size(393, 21)
        Me.cmbXMLtag.Sorted = True
        Me.cmbXMLtag.TabIndex = 5
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(31, 128)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(226, 20)
        Me.KryptonLabel3.TabIndex = 135
        Me.KryptonLabel3.Values.Text = "XML Tag"
        '
        'picXMLtag
        '
        Me.picXMLtag.BackColor = System.Drawing.Color.Transparent
        Me.picXMLtag.Image = My.Resources.Resources.pin_blue
        Me.picXMLtag.Location = New System.Drawing.Point(14, 152)
        Me.picXMLtag.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLtag.Name = "picXMLtag"
        Me.picXMLtag.Size = New System.Drawing.Size(16, 16)
        Me.picXMLtag.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLtag.TabIndex = 134
        Me.picXMLtag.TabStop = False
        '
        'cmdBrowseOutoutDirectory
        '
        Me.cmdBrowseOutoutDirectory.AutoSize = True
        Me.cmdBrowseOutoutDirectory.Location = New System.Drawing.Point(435, 78)
        Me.cmdBrowseOutoutDirectory.Name = "cmdBrowseOutoutDirectory"
        Me.cmdBrowseOutoutDirectory.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutoutDirectory.TabIndex = 4
        Me.cmdBrowseOutoutDirectory.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowseOutoutDirectory.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(31, 60)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(107, 20)
        Me.KryptonLabel2.TabIndex = 132
        Me.KryptonLabel2.Values.Text = "Output directory"
        '
        'txtOutputDirectory
        '
        Me.txtOutputDirectory.Location = New System.Drawing.Point(36, 82)
        Me.txtOutputDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutputDirectory.Name = "txtOutputDirectory"
        Me.txtOutputDirectory.Size = New System.Drawing.Size(393, 20)
        Me.txtOutputDirectory.TabIndex = 3
        '
        'picOutputDirectory
        '
        Me.picOutputDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picOutputDirectory.Image = My.Resources.Resources.pin_blue
        Me.picOutputDirectory.Location = New System.Drawing.Point(14, 84)
        Me.picOutputDirectory.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutputDirectory.Name = "picOutputDirectory"
        Me.picOutputDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picOutputDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputDirectory.TabIndex = 131
        Me.picOutputDirectory.TabStop = False
        '
        'cmdBrowseXML
        '
        Me.cmdBrowseXML.AutoSize = True
        Me.cmdBrowseXML.Location = New System.Drawing.Point(404, 30)
        Me.cmdBrowseXML.Name = "cmdBrowseXML"
        Me.cmdBrowseXML.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseXML.TabIndex = 1
        Me.cmdBrowseXML.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseXML.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel1.TabIndex = 128
        Me.KryptonLabel1.Values.Text = "XML file"
        '
        'txtXMLfile
        '
        Me.txtXMLfile.Location = New System.Drawing.Point(36, 34)
        Me.txtXMLfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtXMLfile.Name = "txtXMLfile"
        Me.txtXMLfile.Size = New System.Drawing.Size(362, 20)
        Me.txtXMLfile.TabIndex = 0
        '
        'picXMLfile
        '
        Me.picXMLfile.BackColor = System.Drawing.Color.Transparent
        Me.picXMLfile.Image = My.Resources.Resources.pin_blue
        Me.picXMLfile.Location = New System.Drawing.Point(14, 36)
        Me.picXMLfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLfile.Name = "picXMLfile"
        Me.picXMLfile.Size = New System.Drawing.Size(16, 16)
        Me.picXMLfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLfile.TabIndex = 127
        Me.picXMLfile.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_DecodeXML
        Me.PictureBox1.Location = New System.Drawing.Point(48, 352)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 124
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(349, 359)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 359)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(294, 25)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Values.Text = "Decode now"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_DecodeXML
        Me.picIcon.Location = New System.Drawing.Point(12, 352)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 123
        Me.picIcon.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandDecodeXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 396)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandDecodeXML"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Decode XML"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.cmbBase64Filename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBase64Filename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBase64data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBase64data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLfilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbXMLtag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLtag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseXML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXMLfile As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdBrowseOutoutDirectory As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutputDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutputDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbXMLtag As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picXMLtag As System.Windows.Forms.PictureBox
    Friend WithEvents cmbBase64Filename As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBase64Filename As System.Windows.Forms.PictureBox
    Friend WithEvents cmbBase64data As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBase64data As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLfilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXMLfilename As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRefreshXMLinfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
