Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveOptions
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.panelBMP = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkBMPcompression = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panelJPEG = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.JPEGquality = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSaveOptions = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panelTIFF = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmbTIFFcompression = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.udTIFFquality = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.lblTiffJpeg = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.panelBMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelBMP.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelJPEG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelJPEG.SuspendLayout()
        CType(Me.panelTIFF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelTIFF.SuspendLayout()
        CType(Me.cmbTIFFcompression, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(414, 167)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.panelTIFF)
        Me.KryptonGroup1.Panel.Controls.Add(Me.panelJPEG)
        Me.KryptonGroup1.Panel.Controls.Add(Me.panelBMP)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblSaveOptions)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(414, 167)
        Me.KryptonGroup1.TabIndex = 0
        '
        'panelBMP
        '
        Me.panelBMP.Controls.Add(Me.chkBMPcompression)
        Me.panelBMP.Location = New System.Drawing.Point(3, 43)
        Me.panelBMP.Name = "panelBMP"
        Me.panelBMP.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelBMP.Size = New System.Drawing.Size(406, 78)
        Me.panelBMP.TabIndex = 134
        '
        'chkBMPcompression
        '
        Me.chkBMPcompression.Location = New System.Drawing.Point(8, 5)
        Me.chkBMPcompression.Name = "chkBMPcompression"
        Me.chkBMPcompression.Size = New System.Drawing.Size(118, 20)
        Me.chkBMPcompression.TabIndex = 0
        Me.chkBMPcompression.Values.Text = "Use compression?"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Location = New System.Drawing.Point(273, 8)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(406, 78)
        Me.KryptonPanel1.TabIndex = 133
        '
        'panelJPEG
        '
        Me.panelJPEG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelJPEG.Controls.Add(Me.JPEGquality)
        Me.panelJPEG.Controls.Add(Me.KryptonLabel2)
        Me.panelJPEG.Location = New System.Drawing.Point(3, 43)
        Me.panelJPEG.Name = "panelJPEG"
        Me.panelJPEG.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelJPEG.Size = New System.Drawing.Size(406, 78)
        Me.panelJPEG.TabIndex = 132
        '
        'JPEGquality
        '
        Me.JPEGquality.Location = New System.Drawing.Point(69, 3)
        Me.JPEGquality.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.JPEGquality.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.JPEGquality.Name = "JPEGquality"
        Me.JPEGquality.Size = New System.Drawing.Size(38, 22)
        Me.JPEGquality.TabIndex = 146
        Me.JPEGquality.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel2.TabIndex = 145
        Me.KryptonLabel2.Values.Text = "quality:"
        '
        'lblSaveOptions
        '
        Me.lblSaveOptions.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblSaveOptions.Location = New System.Drawing.Point(11, 11)
        Me.lblSaveOptions.Name = "lblSaveOptions"
        Me.lblSaveOptions.Size = New System.Drawing.Size(58, 26)
        Me.lblSaveOptions.TabIndex = 131
        Me.lblSaveOptions.Values.Text = "Label"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(290, 129)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 130
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(11, 129)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(273, 25)
        Me.cmdOk.TabIndex = 129
        Me.cmdOk.Values.Text = "Save"
        '
        'panelTIFF
        '
        Me.panelTIFF.Controls.Add(Me.udTIFFquality)
        Me.panelTIFF.Controls.Add(Me.lblTiffJpeg)
        Me.panelTIFF.Controls.Add(Me.KryptonLabel1)
        Me.panelTIFF.Controls.Add(Me.cmbTIFFcompression)
        Me.panelTIFF.Location = New System.Drawing.Point(3, 43)
        Me.panelTIFF.Name = "panelTIFF"
        Me.panelTIFF.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelTIFF.Size = New System.Drawing.Size(406, 78)
        Me.panelTIFF.TabIndex = 135
        '
        'cmbTIFFcompression
        '
        Me.cmbTIFFcompression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTIFFcompression.DropDownWidth = 121
        Me.cmbTIFFcompression.Items.AddRange(New Object() {"None", "LZW", "ZIP (slow)", "RLE"})
        Me.cmbTIFFcompression.Location = New System.Drawing.Point(102, 4)
        Me.cmbTIFFcompression.Name = "cmbTIFFcompression"
        Me.cmbTIFFcompression.Size = New System.Drawing.Size(121, 21)
        Me.cmbTIFFcompression.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 5)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel1.TabIndex = 1
        Me.KryptonLabel1.Values.Text = "compression:"
        '
        'udTIFFquality
        '
        Me.udTIFFquality.Location = New System.Drawing.Point(297, 3)
        Me.udTIFFquality.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.udTIFFquality.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udTIFFquality.Name = "udTIFFquality"
        Me.udTIFFquality.Size = New System.Drawing.Size(38, 22)
        Me.udTIFFquality.TabIndex = 148
        Me.udTIFFquality.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.udTIFFquality.Visible = False
        '
        'lblTiffJpeg
        '
        Me.lblTiffJpeg.Location = New System.Drawing.Point(236, 5)
        Me.lblTiffJpeg.Name = "lblTiffJpeg"
        Me.lblTiffJpeg.Size = New System.Drawing.Size(55, 20)
        Me.lblTiffJpeg.TabIndex = 147
        Me.lblTiffJpeg.Values.Text = "quality:"
        Me.lblTiffJpeg.Visible = False
        '
        'frmSaveOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 167)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSaveOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Options"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.panelBMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelBMP.ResumeLayout(False)
        Me.panelBMP.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelJPEG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelJPEG.ResumeLayout(False)
        Me.panelJPEG.PerformLayout()
        CType(Me.panelTIFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelTIFF.ResumeLayout(False)
        Me.panelTIFF.PerformLayout()
        CType(Me.cmbTIFFcompression, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents panelJPEG As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblSaveOptions As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents JPEGquality As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panelBMP As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkBMPcompression As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents panelTIFF As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTIFFcompression As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents udTIFFquality As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblTiffJpeg As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
