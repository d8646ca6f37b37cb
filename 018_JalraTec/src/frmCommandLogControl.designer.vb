<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandLogControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandLogControl))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optAutoLogEnable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optAutoLogDisable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageLog2Disk = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optLog2DiskEnable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLog2DiskDisable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator3 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optDatabaseEnable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optDatabaseDisable = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.pageLog2Disk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageLog2Disk.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator3.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(223, 273)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HighInternalProfile
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(223, 273)
        Me.KryptonGroup1.TabIndex = 1
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HighInternalProfile
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(17, 85)
        Me.KryptonNavigator2.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookDayView
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(185, 62)
        Me.KryptonNavigator2.TabIndex = 77
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optAutoLogEnable)
        Me.KryptonPage1.Controls.Add(Me.optAutoLogDisable)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(181, 50)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Plugin Internal Logging"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "B52173CB2D2D4A9BB52173CB2D2D4A9B"
        '
        'optAutoLogEnable
        '
        Me.optAutoLogEnable.Checked = True
        Me.optAutoLogEnable.Location = New System.Drawing.Point(20, 10)
        Me.optAutoLogEnable.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optAutoLogEnable.Name = "optAutoLogEnable"
        Me.optAutoLogEnable.Size = New System.Drawing.Size(59, 20)
        Me.optAutoLogEnable.TabIndex = 3
        Me.optAutoLogEnable.Values.Text = "Enable"
        '
        'optAutoLogDisable
        '
        Me.optAutoLogDisable.Location = New System.Drawing.Point(92, 10)
        Me.optAutoLogDisable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optAutoLogDisable.Name = "optAutoLogDisable"
        Me.optAutoLogDisable.Size = New System.Drawing.Size(62, 20)
        Me.optAutoLogDisable.TabIndex = 4
        Me.optAutoLogDisable.Values.Text = "Disable"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HighInternalProfile
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(17, 15)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookDayView
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageLog2Disk})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(185, 62)
        Me.KryptonNavigator1.TabIndex = 76
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'pageLog2Disk
        '
        Me.pageLog2Disk.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageLog2Disk.Controls.Add(Me.optLog2DiskEnable)
        Me.pageLog2Disk.Controls.Add(Me.optLog2DiskDisable)
        Me.pageLog2Disk.Flags = 65535
        Me.pageLog2Disk.LastVisibleSet = True
        Me.pageLog2Disk.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageLog2Disk.Name = "pageLog2Disk"
        Me.pageLog2Disk.Size = New System.Drawing.Size(181, 50)
        Me.pageLog2Disk.Text = "KryptonPage1"
        Me.pageLog2Disk.TextTitle = "Log to Disk"
        Me.pageLog2Disk.ToolTipTitle = "Page ToolTip"
        Me.pageLog2Disk.UniqueName = "4632E8BFC678472D4632E8BFC678472D"
        '
        'optLog2DiskEnable
        '
        Me.optLog2DiskEnable.Checked = True
        Me.optLog2DiskEnable.Location = New System.Drawing.Point(20, 10)
        Me.optLog2DiskEnable.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optLog2DiskEnable.Name = "optLog2DiskEnable"
        Me.optLog2DiskEnable.Size = New System.Drawing.Size(59, 20)
        Me.optLog2DiskEnable.TabIndex = 1
        Me.optLog2DiskEnable.Values.Text = "Enable"
        '
        'optLog2DiskDisable
        '
        Me.optLog2DiskDisable.Location = New System.Drawing.Point(92, 10)
        Me.optLog2DiskDisable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optLog2DiskDisable.Name = "optLog2DiskDisable"
        Me.optLog2DiskDisable.Size = New System.Drawing.Size(62, 20)
        Me.optLog2DiskDisable.TabIndex = 2
        Me.optLog2DiskDisable.Values.Text = "Disable"
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 227)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 75
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(140, 234)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(69, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 234)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(86, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 227)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 72
        Me.picIcon.TabStop = False
        '
        'KryptonNavigator3
        '
        Me.KryptonNavigator3.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator3.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator3.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator3.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HighInternalProfile
        Me.KryptonNavigator3.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator3.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator3.Location = New System.Drawing.Point(17, 155)
        Me.KryptonNavigator3.Margin = New System.Windows.Forms.Padding(5, 5, 20, 3)
        Me.KryptonNavigator3.Name = "KryptonNavigator3"
        Me.KryptonNavigator3.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookDayView
        Me.KryptonNavigator3.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator3.SelectedIndex = 0
        Me.KryptonNavigator3.Size = New System.Drawing.Size(185, 62)
        Me.KryptonNavigator3.TabIndex = 78
        Me.KryptonNavigator3.Text = "KryptonNavigator3"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.optDatabaseEnable)
        Me.KryptonPage2.Controls.Add(Me.optDatabaseDisable)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(181, 50)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Log to Database"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "B52173CB2D2D4A9BB52173CB2D2D4A9B"
        '
        'optDatabaseEnable
        '
        Me.optDatabaseEnable.Checked = True
        Me.optDatabaseEnable.Location = New System.Drawing.Point(20, 10)
        Me.optDatabaseEnable.Margin = New System.Windows.Forms.Padding(20, 10, 3, 3)
        Me.optDatabaseEnable.Name = "optDatabaseEnable"
        Me.optDatabaseEnable.Size = New System.Drawing.Size(59, 20)
        Me.optDatabaseEnable.TabIndex = 5
        Me.optDatabaseEnable.Values.Text = "Enable"
        '
        'optDatabaseDisable
        '
        Me.optDatabaseDisable.Location = New System.Drawing.Point(92, 10)
        Me.optDatabaseDisable.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optDatabaseDisable.Name = "optDatabaseDisable"
        Me.optDatabaseDisable.Size = New System.Drawing.Size(62, 20)
        Me.optDatabaseDisable.TabIndex = 6
        Me.optDatabaseDisable.Values.Text = "Disable"
        '
        'frmCommandLogControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(223, 273)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandLogControl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LogControl Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.pageLog2Disk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageLog2Disk.ResumeLayout(False)
        Me.pageLog2Disk.PerformLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator3.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optAutoLogEnable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optAutoLogDisable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageLog2Disk As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optLog2DiskEnable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLog2DiskDisable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonNavigator3 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optDatabaseEnable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDatabaseDisable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
