<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandServicesControl
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then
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
        components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkEnable2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEnable1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navStatus = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmbVarname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.navControl = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.optRestart = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optPause = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optStart = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optStop = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtServiceName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picServiceName = New System.Windows.Forms.PictureBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtComputername = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picComputername = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navStatus.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navControl.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picServiceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picComputername, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(309, 337)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnable2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnable1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navStatus)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navControl)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtServiceName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picServiceName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtComputername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picComputername)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(309, 337)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkEnable2
        '
        Me.chkEnable2.Location = New System.Drawing.Point(227, 191)
        Me.chkEnable2.Name = "chkEnable2"
        Me.chkEnable2.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable2.TabIndex = 8
        Me.chkEnable2.Values.Text = "Enable"
        '
        'chkEnable1
        '
        Me.chkEnable1.Location = New System.Drawing.Point(227, 113)
        Me.chkEnable1.Name = "chkEnable1"
        Me.chkEnable1.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable1.TabIndex = 3
        Me.chkEnable1.Values.Text = "Enable"
        '
        'navStatus
        '
        Me.navStatus.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navStatus.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navStatus.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navStatus.Enabled = False
        Me.navStatus.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.navStatus.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navStatus.Header.HeaderVisibleSecondary = False
        Me.navStatus.Location = New System.Drawing.Point(30, 190)
        Me.navStatus.Name = "navStatus"
        Me.navStatus.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navStatus.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navStatus.SelectedIndex = 0
        Me.navStatus.Size = New System.Drawing.Size(258, 90)
        Me.navStatus.TabIndex = 120
        Me.navStatus.Text = "KryptonNavigator1"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmbVarname)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(254, 66)
        Me.KryptonPage2.Text = "Variabel status"
        Me.KryptonPage2.TextTitle = "Variabel status"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "31FCB0C94B5624C680A4580EF5078331"
        '
        'cmbVarname
        '
        Me.cmbVarname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarname.DropDownWidth = 202
        Me.cmbVarname.Location = New System.Drawing.Point(10, 35)
        Me.cmbVarname.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbVarname.Name = "cmbVarname"
        Me.cmbVarname.Size = New System.Drawing.Size(234, 21)
        Me.cmbVarname.TabIndex = 9
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 13)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(138, 20)
        Me.KryptonLabel3.TabIndex = 119
        Me.KryptonLabel3.Values.Text = "Computer login variable"
        '
        'navControl
        '
        Me.navControl.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navControl.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navControl.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navControl.Enabled = False
        Me.navControl.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.navControl.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navControl.Header.HeaderVisibleSecondary = False
        Me.navControl.Location = New System.Drawing.Point(30, 112)
        Me.navControl.Name = "navControl"
        Me.navControl.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navControl.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navControl.SelectedIndex = 0
        Me.navControl.Size = New System.Drawing.Size(258, 69)
        Me.navControl.TabIndex = 119
        Me.navControl.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optRestart)
        Me.KryptonPage1.Controls.Add(Me.optPause)
        Me.KryptonPage1.Controls.Add(Me.optStart)
        Me.KryptonPage1.Controls.Add(Me.optStop)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(254, 50)
        Me.KryptonPage1.Text = "Control command"
        Me.KryptonPage1.TextTitle = "Control command"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "AC670A1BB1AE482FED18C028EDEAA183"
        '
        'optRestart
        '
        Me.optRestart.Location = New System.Drawing.Point(183, 14)
        Me.optRestart.Name = "optRestart"
        Me.optRestart.Size = New System.Drawing.Size(61, 20)
        Me.optRestart.TabIndex = 7
        Me.optRestart.Values.Text = "Restart"
        '
        'optPause
        '
        Me.optPause.Location = New System.Drawing.Point(123, 14)
        Me.optPause.Name = "optPause"
        Me.optPause.Size = New System.Drawing.Size(54, 20)
        Me.optPause.TabIndex = 6
        Me.optPause.Values.Text = "Pause"
        '
        'optStart
        '
        Me.optStart.Location = New System.Drawing.Point(69, 14)
        Me.optStart.Name = "optStart"
        Me.optStart.Size = New System.Drawing.Size(48, 20)
        Me.optStart.TabIndex = 5
        Me.optStart.Values.Text = "Start"
        '
        'optStop
        '
        Me.optStop.Checked = True
        Me.optStop.Location = New System.Drawing.Point(15, 14)
        Me.optStop.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.optStop.Name = "optStop"
        Me.optStop.Size = New System.Drawing.Size(48, 20)
        Me.optStop.TabIndex = 4
        Me.optStop.Values.Text = "Stop"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 57)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(89, 20)
        Me.KryptonLabel2.TabIndex = 118
        Me.KryptonLabel2.Values.Text = "Service name"
        '
        'txtServiceName
        '
        Me.txtServiceName.Location = New System.Drawing.Point(30, 79)
        Me.txtServiceName.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(258, 20)
        Me.txtServiceName.TabIndex = 2
        '
        'picServiceName
        '
        Me.picServiceName.BackColor = System.Drawing.Color.Transparent
        Me.picServiceName.Image = My.Resources.Resources.pin_blue
        Me.picServiceName.Location = New System.Drawing.Point(8, 81)
        Me.picServiceName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picServiceName.Name = "picServiceName"
        Me.picServiceName.Size = New System.Drawing.Size(16, 16)
        Me.picServiceName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picServiceName.TabIndex = 116
        Me.picServiceName.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel1.TabIndex = 115
        Me.KryptonLabel1.Values.Text = "Computername"
        '
        'txtComputername
        '
        Me.txtComputername.Location = New System.Drawing.Point(30, 31)
        Me.txtComputername.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtComputername.Name = "txtComputername"
        Me.txtComputername.Size = New System.Drawing.Size(258, 20)
        Me.txtComputername.TabIndex = 1
        '
        'picComputername
        '
        Me.picComputername.BackColor = System.Drawing.Color.Transparent
        Me.picComputername.Image = My.Resources.Resources.pin_blue
        Me.picComputername.Location = New System.Drawing.Point(8, 33)
        Me.picComputername.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picComputername.Name = "picComputername"
        Me.picComputername.Size = New System.Drawing.Size(16, 16)
        Me.picComputername.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picComputername.TabIndex = 113
        Me.picComputername.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ServicesControl
        Me.PictureBox1.Location = New System.Drawing.Point(46, 291)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 112
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(204, 298)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(91, 25)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Values.Text = "Avbryt"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 298)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(152, 25)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ServicesControl
        Me.picIcon.Location = New System.Drawing.Point(10, 291)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 111
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandServicesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 337)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandServicesControl"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Innstillinger"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navStatus.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navControl.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picServiceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picComputername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtComputername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picComputername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtServiceName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picServiceName As System.Windows.Forms.PictureBox
    Friend WithEvents navControl As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnable2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navStatus As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optPause As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optStart As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optStop As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbVarname As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optRestart As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
