<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPairingTest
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPairingTest))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pic1 = New System.Windows.Forms.PictureBox
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lbl1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.pic2 = New System.Windows.Forms.PictureBox
        Me.pic4 = New System.Windows.Forms.PictureBox
        Me.lbl2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.pic3 = New System.Windows.Forms.PictureBox
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(401, 248)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdClose)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic3)
        Me.KryptonGroup1.Size = New System.Drawing.Size(401, 248)
        Me.KryptonGroup1.TabIndex = 11
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(367, 29)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "Testing / Configuring Pairing Database..."
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Testing / Configuring Pairing Database..."
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(340, 187)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.Transparent
        Me.pic1.Image = CType(resources.GetObject("pic1.Image"), System.Drawing.Image)
        Me.pic1.Location = New System.Drawing.Point(44, 57)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(16, 16)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic1.TabIndex = 1
        Me.pic1.TabStop = False
        Me.pic1.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClose.Enabled = False
        Me.cmdClose.Location = New System.Drawing.Point(12, 210)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClose.Size = New System.Drawing.Size(322, 25)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.Values.ExtraText = ""
        Me.cmdClose.Values.Image = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClose.Values.Text = "&Close"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = False
        Me.lbl1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl1.Location = New System.Drawing.Point(67, 53)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lbl1.Size = New System.Drawing.Size(319, 25)
        Me.lbl1.TabIndex = 2
        Me.lbl1.Text = "Opening database..."
        Me.lbl1.Values.ExtraText = ""
        Me.lbl1.Values.Image = Nothing
        Me.lbl1.Values.Text = "Opening database..."
        Me.lbl1.Visible = False
        '
        'lbl4
        '
        Me.lbl4.AutoSize = False
        Me.lbl4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl4.Location = New System.Drawing.Point(67, 167)
        Me.lbl4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lbl4.Size = New System.Drawing.Size(319, 25)
        Me.lbl4.TabIndex = 8
        Me.lbl4.Text = "Pass"
        Me.lbl4.Values.ExtraText = ""
        Me.lbl4.Values.Image = Nothing
        Me.lbl4.Values.Text = "Pass"
        Me.lbl4.Visible = False
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.Transparent
        Me.pic2.Image = CType(resources.GetObject("pic2.Image"), System.Drawing.Image)
        Me.pic2.Location = New System.Drawing.Point(44, 95)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(16, 16)
        Me.pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic2.TabIndex = 3
        Me.pic2.TabStop = False
        Me.pic2.Visible = False
        '
        'pic4
        '
        Me.pic4.BackColor = System.Drawing.Color.Transparent
        Me.pic4.Image = CType(resources.GetObject("pic4.Image"), System.Drawing.Image)
        Me.pic4.Location = New System.Drawing.Point(44, 171)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(16, 16)
        Me.pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic4.TabIndex = 7
        Me.pic4.TabStop = False
        Me.pic4.Visible = False
        '
        'lbl2
        '
        Me.lbl2.AutoSize = False
        Me.lbl2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl2.Location = New System.Drawing.Point(67, 91)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lbl2.Size = New System.Drawing.Size(319, 25)
        Me.lbl2.TabIndex = 4
        Me.lbl2.Text = "Checking hashing table..."
        Me.lbl2.Values.ExtraText = ""
        Me.lbl2.Values.Image = Nothing
        Me.lbl2.Values.Text = "Checking hashing table..."
        Me.lbl2.Visible = False
        '
        'lbl3
        '
        Me.lbl3.AutoSize = False
        Me.lbl3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl3.Location = New System.Drawing.Point(67, 129)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.lbl3.Size = New System.Drawing.Size(319, 25)
        Me.lbl3.TabIndex = 6
        Me.lbl3.Text = "Checking partner table..."
        Me.lbl3.Values.ExtraText = ""
        Me.lbl3.Values.Image = Nothing
        Me.lbl3.Values.Text = "Checking partner table..."
        Me.lbl3.Visible = False
        '
        'pic3
        '
        Me.pic3.BackColor = System.Drawing.Color.Transparent
        Me.pic3.Image = CType(resources.GetObject("pic3.Image"), System.Drawing.Image)
        Me.pic3.Location = New System.Drawing.Point(44, 133)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(16, 16)
        Me.pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic3.TabIndex = 5
        Me.pic3.TabStop = False
        Me.pic3.Visible = False
        '
        'ilIcons
        '
        Me.ilIcons.ImageStream = CType(resources.GetObject("ilIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilIcons.Images.SetKeyName(0, "error")
        Me.ilIcons.Images.SetKeyName(1, "check")
        Me.ilIcons.Images.SetKeyName(2, "tablenew")
        '
        'frmPairingTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 248)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPairingTest"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuring Pairing Database"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
End Class
