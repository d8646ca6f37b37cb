<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandForNext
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandForNext))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtStep = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picStep = New System.Windows.Forms.PictureBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtTo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picTo = New System.Windows.Forms.PictureBox
        Me.txtFrom = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picFrom = New System.Windows.Forms.PictureBox
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbVarname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.cmdSetupPlugin = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbPlugins = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optRunPlugin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.chkCommandsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.optWorkflow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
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
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(392, 342)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(392, 342)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(45, 296)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 71
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(372, 84)
        Me.KryptonNavigator1.TabIndex = 65
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.txtStep)
        Me.KryptonPage1.Controls.Add(Me.picStep)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.txtTo)
        Me.KryptonPage1.Controls.Add(Me.picTo)
        Me.KryptonPage1.Controls.Add(Me.txtFrom)
        Me.KryptonPage1.Controls.Add(Me.picFrom)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(368, 60)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "For n To n Step n"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "14B3F93A7B6A473E14B3F93A7B6A473E"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(269, 10)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel3.TabIndex = 41
        Me.KryptonLabel3.Values.Text = "Step :"
        '
        'txtStep
        '
        Me.txtStep.Location = New System.Drawing.Point(269, 32)
        Me.txtStep.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtStep.Name = "txtStep"
        Me.txtStep.Size = New System.Drawing.Size(87, 20)
        Me.txtStep.TabIndex = 40
        '
        'picStep
        '
        Me.picStep.BackColor = System.Drawing.Color.Transparent
        Me.picStep.Image = CType(resources.GetObject("picStep.Image"), System.Drawing.Image)
        Me.picStep.Location = New System.Drawing.Point(247, 34)
        Me.picStep.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStep.Name = "picStep"
        Me.picStep.Size = New System.Drawing.Size(16, 16)
        Me.picStep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStep.TabIndex = 39
        Me.picStep.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(145, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(30, 20)
        Me.KryptonLabel2.TabIndex = 38
        Me.KryptonLabel2.Values.Text = "To :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(27, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel1.TabIndex = 37
        Me.KryptonLabel1.Values.Text = "From :"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(150, 32)
        Me.txtTo.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(87, 20)
        Me.txtTo.TabIndex = 36
        '
        'picTo
        '
        Me.picTo.BackColor = System.Drawing.Color.Transparent
        Me.picTo.Image = CType(resources.GetObject("picTo.Image"), System.Drawing.Image)
        Me.picTo.Location = New System.Drawing.Point(128, 34)
        Me.picTo.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTo.Name = "picTo"
        Me.picTo.Size = New System.Drawing.Size(16, 16)
        Me.picTo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTo.TabIndex = 35
        Me.picTo.TabStop = False
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(32, 32)
        Me.txtFrom.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(87, 20)
        Me.txtFrom.TabIndex = 34
        '
        'picFrom
        '
        Me.picFrom.BackColor = System.Drawing.Color.Transparent
        Me.picFrom.Image = CType(resources.GetObject("picFrom.Image"), System.Drawing.Image)
        Me.picFrom.Location = New System.Drawing.Point(10, 34)
        Me.picFrom.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFrom.Name = "picFrom"
        Me.picFrom.Size = New System.Drawing.Size(16, 16)
        Me.picFrom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFrom.TabIndex = 33
        Me.picFrom.TabStop = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(8, 98)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(372, 189)
        Me.KryptonNavigator2.TabIndex = 64
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.cmbVarname)
        Me.KryptonPage2.Controls.Add(Me.cmdSetupPlugin)
        Me.KryptonPage2.Controls.Add(Me.cmbPlugins)
        Me.KryptonPage2.Controls.Add(Me.optRunPlugin)
        Me.KryptonPage2.Controls.Add(Me.chkCommandsOnly)
        Me.KryptonPage2.Controls.Add(Me.cmbWorkflows)
        Me.KryptonPage2.Controls.Add(Me.optWorkflow)
        Me.KryptonPage2.Controls.Add(Me.PictureBox1)
        Me.KryptonPage2.Controls.Add(Me.GroupBox2)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(368, 165)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Execute While True"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "98DB6EFE8D054DFB98DB6EFE8D054DFB"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(22, 113)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(181, 20)
        Me.KryptonLabel7.TabIndex = 74
        Me.KryptonLabel7.Values.Text = "Save ForNext value to variable :"
        '
        'cmbVarname
        '
        Me.cmbVarname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarname.DropDownWidth = 202
        Me.cmbVarname.Location = New System.Drawing.Point(27, 135)
        Me.cmbVarname.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbVarname.Name = "cmbVarname"
        Me.cmbVarname.Size = New System.Drawing.Size(324, 21)
        Me.cmbVarname.TabIndex = 68
        '
        'cmdSetupPlugin
        '
        Me.cmdSetupPlugin.Enabled = False
        Me.cmdSetupPlugin.Location = New System.Drawing.Point(302, 66)
        Me.cmdSetupPlugin.Name = "cmdSetupPlugin"
        Me.cmdSetupPlugin.Size = New System.Drawing.Size(49, 24)
        Me.cmdSetupPlugin.TabIndex = 67
        Me.cmdSetupPlugin.Values.Text = "setup"
        '
        'cmbPlugins
        '
        Me.cmbPlugins.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlugins.DropDownWidth = 244
        Me.cmbPlugins.Enabled = False
        Me.cmbPlugins.Location = New System.Drawing.Point(134, 69)
        Me.cmbPlugins.Name = "cmbPlugins"
        Me.cmbPlugins.Size = New System.Drawing.Size(162, 21)
        Me.cmbPlugins.TabIndex = 66
        '
        'optRunPlugin
        '
        Me.optRunPlugin.Location = New System.Drawing.Point(10, 70)
        Me.optRunPlugin.Margin = New System.Windows.Forms.Padding(3, 3, 3, 5)
        Me.optRunPlugin.Name = "optRunPlugin"
        Me.optRunPlugin.Size = New System.Drawing.Size(81, 20)
        Me.optRunPlugin.TabIndex = 65
        Me.optRunPlugin.Values.Text = "Run Plugin"
        '
        'chkCommandsOnly
        '
        Me.chkCommandsOnly.Checked = True
        Me.chkCommandsOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCommandsOnly.Location = New System.Drawing.Point(244, 36)
        Me.chkCommandsOnly.Name = "chkCommandsOnly"
        Me.chkCommandsOnly.Size = New System.Drawing.Size(114, 20)
        Me.chkCommandsOnly.TabIndex = 64
        Me.chkCommandsOnly.Values.Text = "Commands Only"
        '
        'cmbWorkflows
        '
        Me.cmbWorkflows.DropDownWidth = 244
        Me.cmbWorkflows.Location = New System.Drawing.Point(134, 9)
        Me.cmbWorkflows.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmbWorkflows.Name = "cmbWorkflows"
        Me.cmbWorkflows.Size = New System.Drawing.Size(217, 21)
        Me.cmbWorkflows.TabIndex = 63
        '
        'optWorkflow
        '
        Me.optWorkflow.Checked = True
        Me.optWorkflow.Location = New System.Drawing.Point(10, 10)
        Me.optWorkflow.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optWorkflow.Name = "optWorkflow"
        Me.optWorkflow.Size = New System.Drawing.Size(100, 20)
        Me.optWorkflow.TabIndex = 62
        Me.optWorkflow.Values.Text = "Run Workflow"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(112, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 60
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(250, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(2, 31)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(269, 303)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 63
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 303)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(217, 25)
        Me.cmdOk.TabIndex = 62
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(8, 296)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 61
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandForNext
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 342)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandForNext"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ForNext Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbVarname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPlugins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWorkflows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCommandsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSetupPlugin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optRunPlugin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTo As System.Windows.Forms.PictureBox
    Friend WithEvents txtFrom As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFrom As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStep As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStep As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVarname As ComponentFactory.Krypton.Toolkit.KryptonComboBox

End Class
