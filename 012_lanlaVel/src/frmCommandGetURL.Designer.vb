<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandGetURL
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandGetURL))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTimeout = New System.Windows.Forms.PictureBox()
        Me.cmbVariable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chkSave2Variable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdBrowseFilename = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFilename = New System.Windows.Forms.PictureBox()
        Me.chkSave2File = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtURL = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picURL = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFilename, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picURL, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(411, 214)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimeout)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbVariable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSave2Variable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSave2File)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtURL)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picURL)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(411, 214)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(221, 138)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLabel3.TabIndex = 163
        Me.KryptonLabel3.Values.Text = "Milliseconds"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(56, 138)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel1.TabIndex = 162
        Me.KryptonLabel1.Values.Text = "Timeout:"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(143, 138)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(76, 20)
        Me.txtTimeout.TabIndex = 7
        Me.txtTimeout.Text = "10.000"
        Me.txtTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = CType(resources.GetObject("picTimeout.Image"), System.Drawing.Image)
        Me.picTimeout.Location = New System.Drawing.Point(121, 140)
        Me.picTimeout.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabIndex = 161
        Me.picTimeout.TabStop = False
        '
        'cmbVariable
        '
        Me.cmbVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable.DropDownWidth = 223
        Me.cmbVariable.Enabled = False
        Me.cmbVariable.Location = New System.Drawing.Point(143, 103)
        Me.cmbVariable.Name = "cmbVariable"
        Me.cmbVariable.Size = New System.Drawing.Size(223, 21)
        Me.cmbVariable.TabIndex = 6
        '
        'chkSave2Variable
        '
        Me.chkSave2Variable.Location = New System.Drawing.Point(32, 105)
        Me.chkSave2Variable.Name = "chkSave2Variable"
        Me.chkSave2Variable.Size = New System.Drawing.Size(116, 20)
        Me.chkSave2Variable.TabIndex = 5
        Me.chkSave2Variable.Values.Text = ""
        '
        'cmdBrowseFilename
        '
        Me.cmdBrowseFilename.AutoSize = True
        Me.cmdBrowseFilename.Enabled = False
        Me.cmdBrowseFilename.Location = New System.Drawing.Point(372, 64)
        Me.cmdBrowseFilename.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseFilename.Name = "cmdBrowseFilename"
        Me.cmdBrowseFilename.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseFilename.TabIndex = 4
        Me.cmdBrowseFilename.Values.Image = CType(resources.GetObject("cmdBrowseFilename.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseFilename.Values.Text = ""
        '
        'txtFilename
        '
        Me.txtFilename.Enabled = False
        Me.txtFilename.Location = New System.Drawing.Point(143, 68)
        Me.txtFilename.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(223, 20)
        Me.txtFilename.TabIndex = 3
        '
        'picFilename
        '
        Me.picFilename.BackColor = System.Drawing.Color.Transparent
        Me.picFilename.Enabled = False
        Me.picFilename.Image = CType(resources.GetObject("picFilename.Image"), System.Drawing.Image)
        Me.picFilename.Location = New System.Drawing.Point(121, 70)
        Me.picFilename.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFilename.Name = "picFilename"
        Me.picFilename.Size = New System.Drawing.Size(16, 16)
        Me.picFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFilename.TabIndex = 159
        Me.picFilename.TabStop = False
        '
        'chkSave2File
        '
        Me.chkSave2File.Location = New System.Drawing.Point(32, 68)
        Me.chkSave2File.Name = "chkSave2File"
        Me.chkSave2File.Size = New System.Drawing.Size(89, 20)
        Me.chkSave2File.TabIndex = 2
        Me.chkSave2File.Values.Text = "Save to file"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(28, 10)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel2.TabIndex = 156
        Me.KryptonLabel2.Values.Text = "URL: "
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(32, 32)
        Me.txtURL.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(365, 20)
        Me.txtURL.TabIndex = 1
        Me.txtURL.Text = "http://"
        '
        'picURL
        '
        Me.picURL.BackColor = System.Drawing.Color.Transparent
        Me.picURL.Image = CType(resources.GetObject("picURL.Image"), System.Drawing.Image)
        Me.picURL.Location = New System.Drawing.Point(10, 34)
        Me.picURL.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picURL.Name = "picURL"
        Me.picURL.Size = New System.Drawing.Size(16, 16)
        Me.picURL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picURL.TabIndex = 155
        Me.picURL.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.lanlaVel.My.Resources.Resources.is_GetURL
        Me.PictureBox1.Location = New System.Drawing.Point(46, 168)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(286, 175)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 175)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(234, 25)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.lanlaVel.My.Resources.Resources.il_GetURL
        Me.picIcon.Location = New System.Drawing.Point(10, 168)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 115
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandGetURL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 214)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandGetURL"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command 14: Get URL"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFilename, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtURL As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picURL As System.Windows.Forms.PictureBox
    Friend WithEvents txtFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilename As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseFilename As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbVariable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkSave2Variable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
End Class
