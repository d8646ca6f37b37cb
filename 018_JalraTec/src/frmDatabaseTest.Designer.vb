<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseTest))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picTimer4 = New System.Windows.Forms.PictureBox
        Me.picTimer3 = New System.Windows.Forms.PictureBox
        Me.picTimer2 = New System.Windows.Forms.PictureBox
        Me.picTimer1 = New System.Windows.Forms.PictureBox
        Me.lbl1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTime4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTime3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTime2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblTime1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picw4 = New System.Windows.Forms.PictureBox
        Me.picw1 = New System.Windows.Forms.PictureBox
        Me.picw3 = New System.Windows.Forms.PictureBox
        Me.picw2 = New System.Windows.Forms.PictureBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pic1 = New System.Windows.Forms.PictureBox
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.pic2 = New System.Windows.Forms.PictureBox
        Me.pic4 = New System.Windows.Forms.PictureBox
        Me.pic3 = New System.Windows.Forms.PictureBox
        Me.ilIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picTimer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTimer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picw4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picw1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picw3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picw2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(401, 260)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderForm
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimer4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimer3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimer2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTimer1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lbl3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTime4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTime3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTime2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTime1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picw4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picw1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picw3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picw2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdClose)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.pic3)
        Me.KryptonGroup1.Size = New System.Drawing.Size(401, 260)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picTimer4
        '
        Me.picTimer4.BackColor = System.Drawing.Color.Transparent
        Me.picTimer4.Image = CType(resources.GetObject("picTimer4.Image"), System.Drawing.Image)
        Me.picTimer4.Location = New System.Drawing.Point(357, 167)
        Me.picTimer4.Name = "picTimer4"
        Me.picTimer4.Size = New System.Drawing.Size(16, 16)
        Me.picTimer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimer4.TabIndex = 33
        Me.picTimer4.TabStop = False
        Me.picTimer4.Visible = False
        '
        'picTimer3
        '
        Me.picTimer3.BackColor = System.Drawing.Color.Transparent
        Me.picTimer3.Image = CType(resources.GetObject("picTimer3.Image"), System.Drawing.Image)
        Me.picTimer3.Location = New System.Drawing.Point(357, 129)
        Me.picTimer3.Name = "picTimer3"
        Me.picTimer3.Size = New System.Drawing.Size(16, 16)
        Me.picTimer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimer3.TabIndex = 32
        Me.picTimer3.TabStop = False
        Me.picTimer3.Visible = False
        '
        'picTimer2
        '
        Me.picTimer2.BackColor = System.Drawing.Color.Transparent
        Me.picTimer2.Image = CType(resources.GetObject("picTimer2.Image"), System.Drawing.Image)
        Me.picTimer2.Location = New System.Drawing.Point(357, 91)
        Me.picTimer2.Name = "picTimer2"
        Me.picTimer2.Size = New System.Drawing.Size(16, 16)
        Me.picTimer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimer2.TabIndex = 31
        Me.picTimer2.TabStop = False
        Me.picTimer2.Visible = False
        '
        'picTimer1
        '
        Me.picTimer1.BackColor = System.Drawing.Color.Transparent
        Me.picTimer1.Image = CType(resources.GetObject("picTimer1.Image"), System.Drawing.Image)
        Me.picTimer1.Location = New System.Drawing.Point(357, 53)
        Me.picTimer1.Name = "picTimer1"
        Me.picTimer1.Size = New System.Drawing.Size(16, 16)
        Me.picTimer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimer1.TabIndex = 30
        Me.picTimer1.TabStop = False
        Me.picTimer1.Visible = False
        '
        'lbl1
        '
        Me.lbl1.AutoSize = False
        Me.lbl1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl1.Location = New System.Drawing.Point(53, 49)
        Me.lbl1.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(184, 25)
        Me.lbl1.TabIndex = 13
        Me.lbl1.Values.Text = "Connect..."
        Me.lbl1.Visible = False
        '
        'lbl4
        '
        Me.lbl4.AutoSize = False
        Me.lbl4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl4.Location = New System.Drawing.Point(53, 163)
        Me.lbl4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(184, 25)
        Me.lbl4.TabIndex = 19
        Me.lbl4.Values.Text = "DROP"
        Me.lbl4.Visible = False
        '
        'lbl2
        '
        Me.lbl2.AutoSize = False
        Me.lbl2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl2.Location = New System.Drawing.Point(53, 87)
        Me.lbl2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(184, 25)
        Me.lbl2.TabIndex = 15
        Me.lbl2.Values.Text = "CREATE"
        Me.lbl2.Visible = False
        '
        'lbl3
        '
        Me.lbl3.AutoSize = False
        Me.lbl3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl3.Location = New System.Drawing.Point(53, 125)
        Me.lbl3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(184, 25)
        Me.lbl3.TabIndex = 17
        Me.lbl3.Values.Text = "INSERT"
        Me.lbl3.Visible = False
        '
        'lblTime4
        '
        Me.lblTime4.AutoSize = False
        Me.lblTime4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTime4.Location = New System.Drawing.Point(248, 163)
        Me.lblTime4.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lblTime4.Name = "lblTime4"
        Me.lblTime4.Size = New System.Drawing.Size(103, 25)
        Me.lblTime4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTime4.TabIndex = 29
        Me.lblTime4.Values.Text = "0 ms"
        Me.lblTime4.Visible = False
        '
        'lblTime3
        '
        Me.lblTime3.AutoSize = False
        Me.lblTime3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTime3.Location = New System.Drawing.Point(248, 125)
        Me.lblTime3.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lblTime3.Name = "lblTime3"
        Me.lblTime3.Size = New System.Drawing.Size(103, 25)
        Me.lblTime3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTime3.TabIndex = 28
        Me.lblTime3.Values.Text = "0 ms"
        Me.lblTime3.Visible = False
        '
        'lblTime2
        '
        Me.lblTime2.AutoSize = False
        Me.lblTime2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTime2.Location = New System.Drawing.Point(248, 87)
        Me.lblTime2.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lblTime2.Name = "lblTime2"
        Me.lblTime2.Size = New System.Drawing.Size(103, 25)
        Me.lblTime2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTime2.TabIndex = 27
        Me.lblTime2.Values.Text = "0 ms"
        Me.lblTime2.Visible = False
        '
        'lblTime1
        '
        Me.lblTime1.AutoSize = False
        Me.lblTime1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblTime1.Location = New System.Drawing.Point(248, 49)
        Me.lblTime1.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.lblTime1.Name = "lblTime1"
        Me.lblTime1.Size = New System.Drawing.Size(103, 25)
        Me.lblTime1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblTime1.TabIndex = 26
        Me.lblTime1.Values.Text = "0 ms"
        Me.lblTime1.Visible = False
        '
        'picw4
        '
        Me.picw4.BackColor = System.Drawing.Color.Transparent
        Me.picw4.Image = CType(resources.GetObject("picw4.Image"), System.Drawing.Image)
        Me.picw4.Location = New System.Drawing.Point(8, 167)
        Me.picw4.Name = "picw4"
        Me.picw4.Size = New System.Drawing.Size(16, 16)
        Me.picw4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picw4.TabIndex = 25
        Me.picw4.TabStop = False
        Me.picw4.Visible = False
        '
        'picw1
        '
        Me.picw1.BackColor = System.Drawing.Color.Transparent
        Me.picw1.Image = CType(resources.GetObject("picw1.Image"), System.Drawing.Image)
        Me.picw1.Location = New System.Drawing.Point(8, 53)
        Me.picw1.Name = "picw1"
        Me.picw1.Size = New System.Drawing.Size(16, 16)
        Me.picw1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picw1.TabIndex = 24
        Me.picw1.TabStop = False
        Me.picw1.Visible = False
        '
        'picw3
        '
        Me.picw3.BackColor = System.Drawing.Color.Transparent
        Me.picw3.Image = CType(resources.GetObject("picw3.Image"), System.Drawing.Image)
        Me.picw3.Location = New System.Drawing.Point(8, 129)
        Me.picw3.Name = "picw3"
        Me.picw3.Size = New System.Drawing.Size(16, 16)
        Me.picw3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picw3.TabIndex = 23
        Me.picw3.TabStop = False
        Me.picw3.Visible = False
        '
        'picw2
        '
        Me.picw2.BackColor = System.Drawing.Color.Transparent
        Me.picw2.Image = CType(resources.GetObject("picw2.Image"), System.Drawing.Image)
        Me.picw2.Location = New System.Drawing.Point(8, 91)
        Me.picw2.Name = "picw2"
        Me.picw2.Size = New System.Drawing.Size(16, 16)
        Me.picw2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picw2.TabIndex = 22
        Me.picw2.TabStop = False
        Me.picw2.Visible = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(9, 8)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(245, 27)
        Me.KryptonLabel1.TabIndex = 11
        Me.KryptonLabel1.Values.Text = "Database Connection Test"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(337, 198)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'pic1
        '
        Me.pic1.BackColor = System.Drawing.Color.Transparent
        Me.pic1.Image = CType(resources.GetObject("pic1.Image"), System.Drawing.Image)
        Me.pic1.Location = New System.Drawing.Point(30, 53)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(16, 16)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic1.TabIndex = 12
        Me.pic1.TabStop = False
        Me.pic1.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Enabled = False
        Me.cmdClose.Location = New System.Drawing.Point(10, 215)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(321, 31)
        Me.cmdClose.TabIndex = 20
        Me.cmdClose.Values.Text = "&Close"
        '
        'pic2
        '
        Me.pic2.BackColor = System.Drawing.Color.Transparent
        Me.pic2.Image = CType(resources.GetObject("pic2.Image"), System.Drawing.Image)
        Me.pic2.Location = New System.Drawing.Point(30, 91)
        Me.pic2.Name = "pic2"
        Me.pic2.Size = New System.Drawing.Size(16, 16)
        Me.pic2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic2.TabIndex = 14
        Me.pic2.TabStop = False
        Me.pic2.Visible = False
        '
        'pic4
        '
        Me.pic4.BackColor = System.Drawing.Color.Transparent
        Me.pic4.Image = CType(resources.GetObject("pic4.Image"), System.Drawing.Image)
        Me.pic4.Location = New System.Drawing.Point(30, 167)
        Me.pic4.Name = "pic4"
        Me.pic4.Size = New System.Drawing.Size(16, 16)
        Me.pic4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic4.TabIndex = 18
        Me.pic4.TabStop = False
        Me.pic4.Visible = False
        '
        'pic3
        '
        Me.pic3.BackColor = System.Drawing.Color.Transparent
        Me.pic3.Image = CType(resources.GetObject("pic3.Image"), System.Drawing.Image)
        Me.pic3.Location = New System.Drawing.Point(30, 129)
        Me.pic3.Name = "pic3"
        Me.pic3.Size = New System.Drawing.Size(16, 16)
        Me.pic3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic3.TabIndex = 16
        Me.pic3.TabStop = False
        Me.pic3.Visible = False
        '
        'ilIcons
        '
        Me.ilIcons.ImageStream = CType(resources.GetObject("ilIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilIcons.Images.SetKeyName(0, "error")
        Me.ilIcons.Images.SetKeyName(1, "check")
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        '
        'frmDatabaseTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 260)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDatabaseTest"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Connection Test"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picTimer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTimer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picw4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picw3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbl1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pic2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic4 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pic3 As System.Windows.Forms.PictureBox
    Friend WithEvents ilIcons As System.Windows.Forms.ImageList
    Friend WithEvents picw2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picw4 As System.Windows.Forms.PictureBox
    Friend WithEvents picw1 As System.Windows.Forms.PictureBox
    Friend WithEvents picw3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTime4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTime3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTime2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTime1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimer4 As System.Windows.Forms.PictureBox
    Friend WithEvents picTimer3 As System.Windows.Forms.PictureBox
    Friend WithEvents picTimer2 As System.Windows.Forms.PictureBox
    Friend WithEvents picTimer1 As System.Windows.Forms.PictureBox
End Class
