<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandBase64Decode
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
		Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.chkAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.txtDestinationfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picDestination = New System.Windows.Forms.PictureBox()
		Me.picSource = New System.Windows.Forms.PictureBox()
		Me.PictureBox1 = New System.Windows.Forms.PictureBox()
		Me.picIcon = New System.Windows.Forms.PictureBox()
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPanel.SuspendLayout()
		CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'KryptonPanel
		'
		Me.KryptonPanel.Controls.Add(Me.chkAutoCreate)
		Me.KryptonPanel.Controls.Add(Me.chkOverwrite)
		Me.KryptonPanel.Controls.Add(Me.cmdBrowseDestination)
		Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
		Me.KryptonPanel.Controls.Add(Me.txtDestinationfile)
		Me.KryptonPanel.Controls.Add(Me.picDestination)
		Me.KryptonPanel.Controls.Add(Me.cmdBrowseSource)
		Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
		Me.KryptonPanel.Controls.Add(Me.txtSourcefile)
		Me.KryptonPanel.Controls.Add(Me.picSource)
		Me.KryptonPanel.Controls.Add(Me.PictureBox1)
		Me.KryptonPanel.Controls.Add(Me.cmdCancel)
		Me.KryptonPanel.Controls.Add(Me.cmdOk)
		Me.KryptonPanel.Controls.Add(Me.picIcon)
		Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
		Me.KryptonPanel.Name = "KryptonPanel"
		Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
		Me.KryptonPanel.Size = New System.Drawing.Size(412, 181)
		Me.KryptonPanel.TabIndex = 0
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.Location = New System.Drawing.Point(293, 144)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(107, 25)
		Me.cmdCancel.TabIndex = 8
		Me.cmdCancel.Values.Text = ""
		'
		'cmdOk
		'
		Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdOk.Location = New System.Drawing.Point(50, 144)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(237, 25)
		Me.cmdOk.TabIndex = 7
		Me.cmdOk.Values.Text = ""
		'
		'ErrorProvider1
		'
		Me.ErrorProvider1.ContainerControl = Me
		'
		'chkAutoCreate
		'
		Me.chkAutoCreate.Location = New System.Drawing.Point(111, 108)
		Me.chkAutoCreate.Name = "chkAutoCreate"
		Me.chkAutoCreate.Size = New System.Drawing.Size(151, 20)
		Me.chkAutoCreate.TabIndex = 6
		Me.chkAutoCreate.Values.Text = ""
		'
		'chkOverwrite
		'
		Me.chkOverwrite.Location = New System.Drawing.Point(29, 108)
		Me.chkOverwrite.Name = "chkOverwrite"
		Me.chkOverwrite.Size = New System.Drawing.Size(76, 20)
		Me.chkOverwrite.TabIndex = 5
		Me.chkOverwrite.Values.Text = ""
		'
		'cmdBrowseDestination
		'
		Me.cmdBrowseDestination.AutoSize = True
		Me.cmdBrowseDestination.Location = New System.Drawing.Point(375, 78)
		Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
		Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
		Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseDestination.TabIndex = 4
		Me.cmdBrowseDestination.Values.Image = My.Resources.hotfolder_16xp
		Me.cmdBrowseDestination.Values.Text = ""
		'
		'KryptonLabel2
		'
		Me.KryptonLabel2.Location = New System.Drawing.Point(25, 60)
		Me.KryptonLabel2.Name = "KryptonLabel2"
		Me.KryptonLabel2.Size = New System.Drawing.Size(95, 20)
		Me.KryptonLabel2.TabIndex = 124
		Me.KryptonLabel2.Values.Text = ""
		'
		'txtDestinationfile
		'
		Me.txtDestinationfile.Location = New System.Drawing.Point(29, 82)
		Me.txtDestinationfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtDestinationfile.Name = "txtDestinationfile"
		Me.txtDestinationfile.Size = New System.Drawing.Size(340, 20)
		Me.txtDestinationfile.TabIndex = 3
		'
		'cmdBrowseSource
		'
		Me.cmdBrowseSource.AutoSize = True
		Me.cmdBrowseSource.Location = New System.Drawing.Point(375, 30)
		Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
		Me.cmdBrowseSource.Name = "cmdBrowseSource"
		Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseSource.TabIndex = 2
		Me.cmdBrowseSource.Values.Image = My.Resources.hotfolder_16xp
		Me.cmdBrowseSource.Values.Text = ""
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.Location = New System.Drawing.Point(25, 12)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(116, 20)
		Me.KryptonLabel1.TabIndex = 122
		Me.KryptonLabel1.Values.Text = ""
		'
		'txtSourcefile
		'
		Me.txtSourcefile.Location = New System.Drawing.Point(29, 34)
		Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtSourcefile.Name = "txtSourcefile"
		Me.txtSourcefile.Size = New System.Drawing.Size(340, 20)
		Me.txtSourcefile.TabIndex = 1
		'
		'picDestination
		'
		Me.picDestination.BackColor = System.Drawing.Color.Transparent
		Me.picDestination.Image = My.Resources.pin_blue
		Me.picDestination.Location = New System.Drawing.Point(7, 84)
		Me.picDestination.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picDestination.Name = "picDestination"
		Me.picDestination.Size = New System.Drawing.Size(16, 16)
		Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picDestination.TabIndex = 123
		Me.picDestination.TabStop = False
		'
		'picSource
		'
		Me.picSource.BackColor = System.Drawing.Color.Transparent
		Me.picSource.Image = My.Resources.pin_blue
		Me.picSource.Location = New System.Drawing.Point(7, 36)
		Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picSource.Name = "picSource"
		Me.picSource.Size = New System.Drawing.Size(16, 16)
		Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picSource.TabIndex = 121
		Me.picSource.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.Image = My.Resources.box_out
		Me.PictureBox1.Location = New System.Drawing.Point(50, 137)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 114
		Me.PictureBox1.TabStop = False
		Me.PictureBox1.Visible = False
		'
		'picIcon
		'
		Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.picIcon.BackColor = System.Drawing.Color.Transparent
		Me.picIcon.Image = My.Resources.box_out1
		Me.picIcon.Location = New System.Drawing.Point(12, 137)
		Me.picIcon.Name = "picIcon"
		Me.picIcon.Size = New System.Drawing.Size(32, 32)
		Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picIcon.TabIndex = 113
		Me.picIcon.TabStop = False
		'
		'frmCommandBase64Decode
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(412, 181)
		Me.Controls.Add(Me.KryptonPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmCommandBase64Decode"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = ""
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPanel.ResumeLayout(False)
		Me.KryptonPanel.PerformLayout()
		CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	
	Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents picIcon As System.Windows.Forms.PictureBox
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents chkAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents txtDestinationfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	Friend WithEvents picDestination As System.Windows.Forms.PictureBox
	Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	Friend WithEvents picSource As System.Windows.Forms.PictureBox
End Class
