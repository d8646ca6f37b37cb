<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandSimpleImageConvert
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
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSource = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.picDestination = New System.Windows.Forms.PictureBox()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseDestination)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.txtDestination)
        Me.KryptonPanel.Controls.Add(Me.picDestination)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.txtSource)
        Me.KryptonPanel.Controls.Add(Me.picSource)
        Me.KryptonPanel.Controls.Add(Me.picIconSmall)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 157)
        Me.KryptonPanel.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(289, 120)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(50, 120)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Values.Text = "OK"
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(375, 31)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 1
        Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(28, 13)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel1.TabIndex = 172
        Me.KryptonLabel1.Values.Text = "Source File:"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(33, 35)
        Me.txtSource.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(336, 20)
        Me.txtSource.TabIndex = 0
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(375, 79)
        Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 3
        Me.cmdBrowseDestination.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(28, 61)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(99, 20)
        Me.KryptonLabel2.TabIndex = 176
        Me.KryptonLabel2.Values.Text = "Destination File:"
        '
        'txtDestination
        '
        Me.txtDestination.Location = New System.Drawing.Point(33, 83)
        Me.txtDestination.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(336, 20)
        Me.txtDestination.TabIndex = 2
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'picDestination
        '
        Me.picDestination.BackColor = System.Drawing.Color.Transparent
        Me.picDestination.Image = My.Resources.Resources.pin_blue
        Me.picDestination.Location = New System.Drawing.Point(11, 85)
        Me.picDestination.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDestination.Name = "picDestination"
        Me.picDestination.Size = New System.Drawing.Size(16, 16)
        Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestination.TabIndex = 175
        Me.picDestination.TabStop = False
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = My.Resources.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(11, 37)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 171
        Me.picSource.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = My.Resources.Resources.is_SimpleImageConvert
        Me.picIconSmall.Location = New System.Drawing.Point(50, 113)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 168
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_SimpleImageConvert
        Me.picIcon.Location = New System.Drawing.Point(12, 113)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 167
        Me.picIcon.TabStop = False
        '
        'frmCommandSimpleImageConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 157)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSimpleImageConvert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simple Image Convert"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestination As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
