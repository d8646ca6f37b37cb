<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTriggerSetup))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.sbStatus = New System.Windows.Forms.StatusStrip()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.lblNumArticles = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtNumArticles = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optFeedHasNoArticles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFeedHasNumArticles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFeedHasNewArticles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optFeedHasArticles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFeedAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFeedAddress = New System.Windows.Forms.PictureBox()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picFeedAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.sbStatus)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(416, 258)
        Me.KryptonPanel.TabIndex = 0
        '
        'sbStatus
        '
        Me.sbStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.sbStatus.Location = New System.Drawing.Point(0, 236)
        Me.sbStatus.Name = "sbStatus"
        Me.sbStatus.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.sbStatus.Size = New System.Drawing.Size(416, 22)
        Me.sbStatus.SizingGrip = False
        Me.sbStatus.TabIndex = 119
        Me.sbStatus.Text = "StatusStrip1"
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblNumArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtNumArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFeedHasNoArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFeedHasNumArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFeedHasNewArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFeedHasArticles)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFeedAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFeedAddress)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdTest)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(416, 234)
        Me.KryptonGroup1.TabIndex = 0
        '
        'lblNumArticles
        '
        Me.lblNumArticles.Enabled = False
        Me.lblNumArticles.Location = New System.Drawing.Point(242, 141)
        Me.lblNumArticles.Name = "lblNumArticles"
        Me.lblNumArticles.Size = New System.Drawing.Size(49, 20)
        Me.lblNumArticles.TabIndex = 131
        Me.lblNumArticles.Values.Text = "Articles"
        '
        'txtNumArticles
        '
        Me.txtNumArticles.Enabled = False
        Me.txtNumArticles.Location = New System.Drawing.Point(192, 141)
        Me.txtNumArticles.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtNumArticles.Name = "txtNumArticles"
        Me.txtNumArticles.Size = New System.Drawing.Size(47, 20)
        Me.txtNumArticles.TabIndex = 5
        Me.txtNumArticles.Text = "999"
        Me.txtNumArticles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optFeedHasNoArticles
        '
        Me.optFeedHasNoArticles.Location = New System.Drawing.Point(72, 167)
        Me.optFeedHasNoArticles.Name = "optFeedHasNoArticles"
        Me.optFeedHasNoArticles.Size = New System.Drawing.Size(130, 20)
        Me.optFeedHasNoArticles.TabIndex = 6
        Me.optFeedHasNoArticles.Values.Text = "Feed Has NO Articles"
        '
        'optFeedHasNumArticles
        '
        Me.optFeedHasNumArticles.Location = New System.Drawing.Point(73, 141)
        Me.optFeedHasNumArticles.Name = "optFeedHasNumArticles"
        Me.optFeedHasNumArticles.Size = New System.Drawing.Size(113, 20)
        Me.optFeedHasNumArticles.TabIndex = 4
        Me.optFeedHasNumArticles.Values.Text = "Feed Has Articles"
        '
        'optFeedHasNewArticles
        '
        Me.optFeedHasNewArticles.Location = New System.Drawing.Point(73, 115)
        Me.optFeedHasNewArticles.Name = "optFeedHasNewArticles"
        Me.optFeedHasNewArticles.Size = New System.Drawing.Size(138, 20)
        Me.optFeedHasNewArticles.TabIndex = 3
        Me.optFeedHasNewArticles.Values.Text = "Feed Has New Articles"
        '
        'optFeedHasArticles
        '
        Me.optFeedHasArticles.Checked = True
        Me.optFeedHasArticles.Location = New System.Drawing.Point(73, 89)
        Me.optFeedHasArticles.Name = "optFeedHasArticles"
        Me.optFeedHasArticles.Size = New System.Drawing.Size(112, 20)
        Me.optFeedHasArticles.TabIndex = 2
        Me.optFeedHasArticles.Values.Text = "Feed Has Articles"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(51, 57)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(116, 26)
        Me.KryptonLabel2.TabIndex = 125
        Me.KryptonLabel2.Values.Text = "Trigger when the feed has"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel1.TabIndex = 124
        Me.KryptonLabel1.Values.Text = "Feed address:"
        '
        'txtFeedAddress
        '
        Me.txtFeedAddress.Location = New System.Drawing.Point(31, 31)
        Me.txtFeedAddress.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtFeedAddress.Name = "txtFeedAddress"
        Me.txtFeedAddress.Size = New System.Drawing.Size(366, 20)
        Me.txtFeedAddress.TabIndex = 1
        '
        'picFeedAddress
        '
        Me.picFeedAddress.BackColor = System.Drawing.Color.Transparent
        Me.picFeedAddress.Image = Global.triggerRSSfeed.My.Resources.Resources.pin_green
        Me.picFeedAddress.Location = New System.Drawing.Point(9, 33)
        Me.picFeedAddress.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFeedAddress.Name = "picFeedAddress"
        Me.picFeedAddress.Size = New System.Drawing.Size(16, 16)
        Me.picFeedAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFeedAddress.TabIndex = 122
        Me.picFeedAddress.TabStop = False
        '
        'cmdTest
        '
        Me.cmdTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdTest.Location = New System.Drawing.Point(337, 202)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(72, 25)
        Me.cmdTest.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdTest.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, -1, -1)
        Me.cmdTest.TabIndex = 9
        Me.cmdTest.Values.Image = CType(resources.GetObject("cmdTest.Values.Image"), System.Drawing.Image)
        Me.cmdTest.Values.Text = "Test"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = Global.triggerRSSfeed.My.Resources.Resources.trigger_rssfeed_48
        Me.PictureBox2.Location = New System.Drawing.Point(70, 179)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 120
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.triggerRSSfeed.My.Resources.Resources.trigger_rssfeed_32
        Me.picIcon.Location = New System.Drawing.Point(3, 195)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 119
        Me.picIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.triggerRSSfeed.My.Resources.Resources.trigger_rssfeed_16
        Me.PictureBox1.Location = New System.Drawing.Point(48, 195)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 118
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(220, 202)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(41, 202)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(173, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "Ok"
        '
        'txtStatusInfo
        '
        Me.txtStatusInfo.Name = "txtStatusInfo"
        Me.txtStatusInfo.Size = New System.Drawing.Size(401, 17)
        Me.txtStatusInfo.Spring = True
        Me.txtStatusInfo.Text = "Status info:"
        Me.txtStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmTriggerSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 258)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTriggerSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picFeedAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFeedAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFeedAddress As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents sbStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents optFeedHasNewArticles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFeedHasArticles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblNumArticles As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNumArticles As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optFeedHasNoArticles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFeedHasNumArticles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
