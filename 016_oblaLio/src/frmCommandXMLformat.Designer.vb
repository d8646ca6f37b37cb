<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandXMLformat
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

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXML = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXML = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseXML = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtXMLoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picXMLoutput = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.chkAppend = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.picXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picXMLoutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.chkAppend)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.txtXML)
        Me.KryptonPanel.Controls.Add(Me.picXML)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseXML)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.txtXMLoutput)
        Me.KryptonPanel.Controls.Add(Me.picXMLoutput)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(472, 299)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 13)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel2.TabIndex = 127
        Me.KryptonLabel2.Values.Text = "input XML file:"
        '
        'txtXML
        '
        Me.txtXML.Location = New System.Drawing.Point(31, 35)
        Me.txtXML.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtXML.Multiline = True
        Me.txtXML.Name = "txtXML"
        Me.txtXML.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtXML.Size = New System.Drawing.Size(429, 137)
        Me.txtXML.TabIndex = 0
        '
        'picXML
        '
        Me.picXML.BackColor = System.Drawing.Color.Transparent
        Me.picXML.Image = Global.oblaLio.My.Resources.Resources.pin_blue
        Me.picXML.Location = New System.Drawing.Point(9, 37)
        Me.picXML.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXML.Name = "picXML"
        Me.picXML.Size = New System.Drawing.Size(16, 16)
        Me.picXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXML.TabIndex = 126
        Me.picXML.TabStop = False
        '
        'cmdBrowseXML
        '
        Me.cmdBrowseXML.AutoSize = True
        Me.cmdBrowseXML.Location = New System.Drawing.Point(435, 196)
        Me.cmdBrowseXML.Name = "cmdBrowseXML"
        Me.cmdBrowseXML.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseXML.TabIndex = 2
        Me.cmdBrowseXML.Values.Image = Global.oblaLio.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseXML.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 178)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel1.TabIndex = 124
        Me.KryptonLabel1.Values.Text = "output XML file:"
        '
        'txtXMLoutput
        '
        Me.txtXMLoutput.Location = New System.Drawing.Point(36, 200)
        Me.txtXMLoutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtXMLoutput.Name = "txtXMLoutput"
        Me.txtXMLoutput.Size = New System.Drawing.Size(393, 20)
        Me.txtXMLoutput.TabIndex = 1
        '
        'picXMLoutput
        '
        Me.picXMLoutput.BackColor = System.Drawing.Color.Transparent
        Me.picXMLoutput.Image = Global.oblaLio.My.Resources.Resources.pin_blue
        Me.picXMLoutput.Location = New System.Drawing.Point(14, 202)
        Me.picXMLoutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picXMLoutput.Name = "picXMLoutput"
        Me.picXMLoutput.Size = New System.Drawing.Size(16, 16)
        Me.picXMLoutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picXMLoutput.TabIndex = 123
        Me.picXMLoutput.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.oblaLio.My.Resources.Resources.is_xml
        Me.PictureBox1.Location = New System.Drawing.Point(48, 255)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 120
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(349, 262)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 262)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(294, 25)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.oblaLio.My.Resources.Resources.il_xml
        Me.picIcon.Location = New System.Drawing.Point(12, 255)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'chkAppend
        '
        Me.chkAppend.Location = New System.Drawing.Point(36, 226)
        Me.chkAppend.Name = "chkAppend"
        Me.chkAppend.Size = New System.Drawing.Size(67, 20)
        Me.chkAppend.TabIndex = 3
        Me.chkAppend.Values.Text = "append"
        '
        'frmCommandXMLformat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 299)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandXMLformat"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Format XML files"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.picXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picXMLoutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXML As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXML As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseXML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXMLoutput As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkAppend As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
