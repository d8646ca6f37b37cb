<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.picBusy = New System.Windows.Forms.PictureBox
        Me.lblTrial = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LabelCopyright = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblCompany = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblUsername = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblLicLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LabelVersion = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.picBusy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.picBusy)
        Me.KryptonPanel.Controls.Add(Me.lblTrial)
        Me.KryptonPanel.Controls.Add(Me.LabelCopyright)
        Me.KryptonPanel.Controls.Add(Me.lblCompany)
        Me.KryptonPanel.Controls.Add(Me.lblUsername)
        Me.KryptonPanel.Controls.Add(Me.lblLicLabel)
        Me.KryptonPanel.Controls.Add(Me.LabelVersion)
        Me.KryptonPanel.Controls.Add(Me.LogoPictureBox)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(465, 281)
        Me.KryptonPanel.StateCommon.Color1 = System.Drawing.Color.White
        Me.KryptonPanel.TabIndex = 0
        '
        'picBusy
        '
        Me.picBusy.BackColor = System.Drawing.Color.Transparent
        Me.picBusy.Image = CType(resources.GetObject("picBusy.Image"), System.Drawing.Image)
        Me.picBusy.Location = New System.Drawing.Point(7, 259)
        Me.picBusy.Name = "picBusy"
        Me.picBusy.Size = New System.Drawing.Size(16, 16)
        Me.picBusy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBusy.TabIndex = 38
        Me.picBusy.TabStop = False
        '
        'lblTrial
        '
        Me.lblTrial.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblTrial.Location = New System.Drawing.Point(340, 248)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(122, 29)
        Me.lblTrial.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTrial.TabIndex = 1
        Me.lblTrial.Values.Text = "Trial Version"
        Me.lblTrial.Visible = False
        '
        'LabelCopyright
        '
        Me.LabelCopyright.Location = New System.Drawing.Point(27, 257)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(64, 20)
        Me.LabelCopyright.TabIndex = 37
        Me.LabelCopyright.Values.Text = "Copyright"
        '
        'lblCompany
        '
        Me.lblCompany.Location = New System.Drawing.Point(7, 47)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(61, 20)
        Me.lblCompany.TabIndex = 36
        Me.lblCompany.Values.Text = "company"
        '
        'lblUsername
        '
        Me.lblUsername.Location = New System.Drawing.Point(7, 29)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(64, 20)
        Me.lblUsername.TabIndex = 35
        Me.lblUsername.Values.Text = "username"
        '
        'lblLicLabel
        '
        Me.lblLicLabel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblLicLabel.Location = New System.Drawing.Point(5, 5)
        Me.lblLicLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.lblLicLabel.Name = "lblLicLabel"
        Me.lblLicLabel.Size = New System.Drawing.Size(175, 26)
        Me.lblLicLabel.TabIndex = 34
        Me.lblLicLabel.Values.Text = "This program is licensed to :"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = False
        Me.LabelVersion.Location = New System.Drawing.Point(365, 8)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(88, 21)
        Me.LabelVersion.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.LabelVersion.TabIndex = 33
        Me.LabelVersion.Values.Text = "7.0.3.12345"
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = CType(resources.GetObject("LogoPictureBox.Image"), System.Drawing.Image)
        Me.LogoPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(465, 281)
        Me.LogoPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoPictureBox.TabIndex = 30
        Me.LogoPictureBox.TabStop = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 281)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.picBusy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblCompany As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblLicLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelCopyright As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTrial As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBusy As System.Windows.Forms.PictureBox
End Class
