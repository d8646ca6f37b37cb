<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccounts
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccounts))
		Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.picUser = New System.Windows.Forms.PictureBox()
		Me.chkEnabled = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.cmdChangePassword = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.txtDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.listAccounts = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.frameUserRights = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
		Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
		Me.pageUserRights = New ComponentFactory.Krypton.Navigator.KryptonPage()
		Me.chkEditSharedVariables = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkMultiInstance = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkSave = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkEditVariables = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkServices = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkDeleteWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkBackup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkDatabases = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkCreateWorkflows = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkQueryDatabase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.pageAuthorizedDaemons = New ComponentFactory.Krypton.Navigator.KryptonPage()
		Me.cmdClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdSelectAll = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.listDaemons = New ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox()
		Me.picService = New System.Windows.Forms.PictureBox()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPanel.SuspendLayout()
		CType(Me.picUser, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.frameUserRights, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frameUserRights.Panel.SuspendLayout()
		Me.frameUserRights.SuspendLayout()
		CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonNavigator1.SuspendLayout()
		CType(Me.pageUserRights, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pageUserRights.SuspendLayout()
		CType(Me.pageAuthorizedDaemons, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pageAuthorizedDaemons.SuspendLayout()
		CType(Me.picService, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'KryptonPanel
		'
		Me.KryptonPanel.Controls.Add(Me.picService)
		Me.KryptonPanel.Controls.Add(Me.picUser)
		Me.KryptonPanel.Controls.Add(Me.chkEnabled)
		Me.KryptonPanel.Controls.Add(Me.cmdChangePassword)
		Me.KryptonPanel.Controls.Add(Me.txtDescription)
		Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
		Me.KryptonPanel.Controls.Add(Me.cmdCancel)
		Me.KryptonPanel.Controls.Add(Me.cmdOk)
		Me.KryptonPanel.Controls.Add(Me.cmdRemove)
		Me.KryptonPanel.Controls.Add(Me.cmdAdd)
		Me.KryptonPanel.Controls.Add(Me.listAccounts)
		Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
		Me.KryptonPanel.Controls.Add(Me.frameUserRights)
		Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
		Me.KryptonPanel.Name = "KryptonPanel"
		Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
		Me.KryptonPanel.Size = New System.Drawing.Size(591, 326)
		Me.KryptonPanel.TabIndex = 0
		'
		'picUser
		'
		Me.picUser.Image = CType(resources.GetObject("picUser.Image"), System.Drawing.Image)
		Me.picUser.Location = New System.Drawing.Point(81, 3)
		Me.picUser.Name = "picUser"
		Me.picUser.Size = New System.Drawing.Size(24, 24)
		Me.picUser.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picUser.TabIndex = 21
		Me.picUser.TabStop = False
		Me.picUser.Visible = False
		'
		'chkEnabled
		'
		Me.chkEnabled.Enabled = False
		Me.chkEnabled.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
		Me.chkEnabled.Location = New System.Drawing.Point(495, 7)
		Me.chkEnabled.Name = "chkEnabled"
		Me.chkEnabled.Size = New System.Drawing.Size(72, 26)
		Me.chkEnabled.TabIndex = 5
		Me.chkEnabled.Values.Text = "enabled"
		'
		'cmdChangePassword
		'
		Me.cmdChangePassword.Enabled = False
		Me.cmdChangePassword.Location = New System.Drawing.Point(102, 258)
		Me.cmdChangePassword.Name = "cmdChangePassword"
		Me.cmdChangePassword.Size = New System.Drawing.Size(39, 25)
		Me.cmdChangePassword.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.cmdChangePassword, "change user password")
		Me.cmdChangePassword.Values.Image = CType(resources.GetObject("cmdChangePassword.Values.Image"), System.Drawing.Image)
		Me.cmdChangePassword.Values.Text = ""
		'
		'txtDescription
		'
		Me.txtDescription.Enabled = False
		Me.txtDescription.Location = New System.Drawing.Point(293, 260)
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(286, 20)
		Me.txtDescription.TabIndex = 18
		'
		'KryptonLabel3
		'
		Me.KryptonLabel3.Location = New System.Drawing.Point(162, 260)
		Me.KryptonLabel3.Name = "KryptonLabel3"
		Me.KryptonLabel3.Size = New System.Drawing.Size(125, 20)
		Me.KryptonLabel3.TabIndex = 7
		Me.KryptonLabel3.Values.Text = "description/address"
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.Location = New System.Drawing.Point(398, 289)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(181, 25)
		Me.cmdCancel.TabIndex = 20
		Me.cmdCancel.Values.Text = "cancel"
		'
		'cmdOk
		'
		Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOk.Location = New System.Drawing.Point(12, 289)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(380, 25)
		Me.cmdOk.TabIndex = 19
		Me.cmdOk.Values.Text = "ok"
		'
		'cmdRemove
		'
		Me.cmdRemove.Enabled = False
		Me.cmdRemove.Location = New System.Drawing.Point(57, 258)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.Size = New System.Drawing.Size(39, 25)
		Me.cmdRemove.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmdRemove, "remove")
		Me.cmdRemove.Values.Image = CType(resources.GetObject("cmdRemove.Values.Image"), System.Drawing.Image)
		Me.cmdRemove.Values.Text = ""
		'
		'cmdAdd
		'
		Me.cmdAdd.Location = New System.Drawing.Point(12, 258)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.Size = New System.Drawing.Size(39, 25)
		Me.cmdAdd.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmdAdd, "add")
		Me.cmdAdd.Values.Image = CType(resources.GetObject("cmdAdd.Values.Image"), System.Drawing.Image)
		Me.cmdAdd.Values.Text = ""
		'
		'listAccounts
		'
		Me.listAccounts.Location = New System.Drawing.Point(12, 33)
		Me.listAccounts.Name = "listAccounts"
		Me.listAccounts.Size = New System.Drawing.Size(227, 219)
		Me.listAccounts.Sorted = True
		Me.listAccounts.TabIndex = 1
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
		Me.KryptonLabel1.Location = New System.Drawing.Point(9, 7)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(66, 26)
		Me.KryptonLabel1.TabIndex = 1
		Me.KryptonLabel1.Values.Text = "users"
		'
		'frameUserRights
		'
		Me.frameUserRights.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.frameUserRights.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
		Me.frameUserRights.Enabled = False
		Me.frameUserRights.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
		Me.frameUserRights.Location = New System.Drawing.Point(245, 7)
		Me.frameUserRights.Name = "frameUserRights"
		'
		'frameUserRights.Panel
		'
		Me.frameUserRights.Panel.Controls.Add(Me.KryptonNavigator1)
		Me.frameUserRights.Size = New System.Drawing.Size(334, 245)
		Me.frameUserRights.TabIndex = 0
		Me.frameUserRights.Values.Heading = "user rights"
		'
		'KryptonNavigator1
		'
		Me.KryptonNavigator1.AllowPageReorder = False
		Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
		Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
		Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
		Me.KryptonNavigator1.Name = "KryptonNavigator1"
		Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageUserRights, Me.pageAuthorizedDaemons})
		Me.KryptonNavigator1.SelectedIndex = 0
		Me.KryptonNavigator1.Size = New System.Drawing.Size(330, 217)
		Me.KryptonNavigator1.TabIndex = 15
		Me.KryptonNavigator1.Text = "KryptonNavigator1"
		'
		'pageUserRights
		'
		Me.pageUserRights.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.pageUserRights.Controls.Add(Me.chkEditSharedVariables)
		Me.pageUserRights.Controls.Add(Me.chkMultiInstance)
		Me.pageUserRights.Controls.Add(Me.chkSave)
		Me.pageUserRights.Controls.Add(Me.chkEditVariables)
		Me.pageUserRights.Controls.Add(Me.chkServices)
		Me.pageUserRights.Controls.Add(Me.chkDeleteWorkflows)
		Me.pageUserRights.Controls.Add(Me.chkBackup)
		Me.pageUserRights.Controls.Add(Me.chkDatabases)
		Me.pageUserRights.Controls.Add(Me.chkCreateWorkflows)
		Me.pageUserRights.Controls.Add(Me.chkQueryDatabase)
		Me.pageUserRights.Flags = 65534
		Me.pageUserRights.LastVisibleSet = True
		Me.pageUserRights.MinimumSize = New System.Drawing.Size(50, 50)
		Me.pageUserRights.Name = "pageUserRights"
		Me.pageUserRights.Size = New System.Drawing.Size(328, 190)
		Me.pageUserRights.Text = "user rights"
		Me.pageUserRights.ToolTipTitle = "Page ToolTip"
		Me.pageUserRights.UniqueName = "0A7E683FF47744D28FFE484F3B5A5D56"
		'
		'chkEditSharedVariables
		'
		Me.chkEditSharedVariables.Location = New System.Drawing.Point(187, 92)
		Me.chkEditSharedVariables.Name = "chkEditSharedVariables"
		Me.chkEditSharedVariables.Size = New System.Drawing.Size(138, 20)
		Me.chkEditSharedVariables.TabIndex = 15
		Me.chkEditSharedVariables.Values.Text = "edit shared variables"
		'
		'chkMultiInstance
		'
		Me.chkMultiInstance.Location = New System.Drawing.Point(17, 144)
		Me.chkMultiInstance.Name = "chkMultiInstance"
		Me.chkMultiInstance.Size = New System.Drawing.Size(156, 20)
		Me.chkMultiInstance.TabIndex = 11
		Me.chkMultiInstance.Values.Text = "multiple app instances"
		'
		'chkSave
		'
		Me.chkSave.Location = New System.Drawing.Point(17, 14)
		Me.chkSave.Name = "chkSave"
		Me.chkSave.Size = New System.Drawing.Size(127, 20)
		Me.chkSave.TabIndex = 6
		Me.chkSave.Values.Text = "save configuration"
		'
		'chkEditVariables
		'
		Me.chkEditVariables.Location = New System.Drawing.Point(187, 66)
		Me.chkEditVariables.Name = "chkEditVariables"
		Me.chkEditVariables.Size = New System.Drawing.Size(97, 20)
		Me.chkEditVariables.TabIndex = 14
		Me.chkEditVariables.Values.Text = "edit variables"
		'
		'chkServices
		'
		Me.chkServices.Location = New System.Drawing.Point(17, 40)
		Me.chkServices.Name = "chkServices"
		Me.chkServices.Size = New System.Drawing.Size(123, 20)
		Me.chkServices.TabIndex = 7
		Me.chkServices.Values.Text = "manage services"
		'
		'chkDeleteWorkflows
		'
		Me.chkDeleteWorkflows.Location = New System.Drawing.Point(187, 40)
		Me.chkDeleteWorkflows.Name = "chkDeleteWorkflows"
		Me.chkDeleteWorkflows.Size = New System.Drawing.Size(120, 20)
		Me.chkDeleteWorkflows.TabIndex = 13
		Me.chkDeleteWorkflows.Values.Text = "delete workflows"
		'
		'chkBackup
		'
		Me.chkBackup.Location = New System.Drawing.Point(17, 66)
		Me.chkBackup.Name = "chkBackup"
		Me.chkBackup.Size = New System.Drawing.Size(116, 20)
		Me.chkBackup.TabIndex = 8
		Me.chkBackup.Values.Text = "manage backups"
		'
		'chkDatabases
		'
		Me.chkDatabases.Location = New System.Drawing.Point(17, 92)
		Me.chkDatabases.Name = "chkDatabases"
		Me.chkDatabases.Size = New System.Drawing.Size(127, 20)
		Me.chkDatabases.TabIndex = 9
		Me.chkDatabases.Values.Text = "manage databases"
		'
		'chkCreateWorkflows
		'
		Me.chkCreateWorkflows.Location = New System.Drawing.Point(187, 14)
		Me.chkCreateWorkflows.Name = "chkCreateWorkflows"
		Me.chkCreateWorkflows.Size = New System.Drawing.Size(120, 20)
		Me.chkCreateWorkflows.TabIndex = 12
		Me.chkCreateWorkflows.Values.Text = "create workflows"
		'
		'chkQueryDatabase
		'
		Me.chkQueryDatabase.Location = New System.Drawing.Point(17, 118)
		Me.chkQueryDatabase.Name = "chkQueryDatabase"
		Me.chkQueryDatabase.Size = New System.Drawing.Size(171, 20)
		Me.chkQueryDatabase.TabIndex = 10
		Me.chkQueryDatabase.Values.Text = "query databases"
		'
		'pageAuthorizedDaemons
		'
		Me.pageAuthorizedDaemons.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.pageAuthorizedDaemons.Controls.Add(Me.cmdClear)
		Me.pageAuthorizedDaemons.Controls.Add(Me.cmdSelectAll)
		Me.pageAuthorizedDaemons.Controls.Add(Me.listDaemons)
		Me.pageAuthorizedDaemons.Flags = 65534
		Me.pageAuthorizedDaemons.LastVisibleSet = True
		Me.pageAuthorizedDaemons.MinimumSize = New System.Drawing.Size(50, 50)
		Me.pageAuthorizedDaemons.Name = "pageAuthorizedDaemons"
		Me.pageAuthorizedDaemons.Size = New System.Drawing.Size(328, 190)
		Me.pageAuthorizedDaemons.Text = "authorized daemons"
		Me.pageAuthorizedDaemons.ToolTipTitle = "Page ToolTip"
		Me.pageAuthorizedDaemons.UniqueName = "1CC5070C739A46538F1308A44CFC3FA6"
		'
		'cmdClear
		'
		Me.cmdClear.Location = New System.Drawing.Point(99, 162)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.Size = New System.Drawing.Size(90, 25)
		Me.cmdClear.TabIndex = 17
		Me.cmdClear.Values.Text = "clear all"
		'
		'cmdSelectAll
		'
		Me.cmdSelectAll.Location = New System.Drawing.Point(3, 162)
		Me.cmdSelectAll.Name = "cmdSelectAll"
		Me.cmdSelectAll.Size = New System.Drawing.Size(90, 25)
		Me.cmdSelectAll.TabIndex = 16
		Me.cmdSelectAll.Values.Text = "select all"
		'
		'listDaemons
		'
		Me.listDaemons.Dock = System.Windows.Forms.DockStyle.Top
		Me.listDaemons.Location = New System.Drawing.Point(0, 0)
		Me.listDaemons.Name = "listDaemons"
		Me.listDaemons.Size = New System.Drawing.Size(328, 159)
		Me.listDaemons.TabIndex = 15
		'
		'picService
		'
		Me.picService.Image = CType(resources.GetObject("picService.Image"), System.Drawing.Image)
		Me.picService.Location = New System.Drawing.Point(111, 3)
		Me.picService.Name = "picService"
		Me.picService.Size = New System.Drawing.Size(16, 16)
		Me.picService.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picService.TabIndex = 22
		Me.picService.TabStop = False
		Me.picService.Visible = False
		'
		'frmAccounts
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(591, 326)
		Me.Controls.Add(Me.KryptonPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmAccounts"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "user accounts"
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPanel.ResumeLayout(False)
		Me.KryptonPanel.PerformLayout()
		CType(Me.picUser, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frameUserRights.Panel.ResumeLayout(False)
		CType(Me.frameUserRights, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frameUserRights.ResumeLayout(False)
		CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonNavigator1.ResumeLayout(False)
		CType(Me.pageUserRights, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pageUserRights.ResumeLayout(False)
		Me.pageUserRights.PerformLayout()
		CType(Me.pageAuthorizedDaemons, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pageAuthorizedDaemons.ResumeLayout(False)
		CType(Me.picService, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents listAccounts As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents frameUserRights As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents listDaemons As ComponentFactory.Krypton.Toolkit.KryptonCheckedListBox
    Friend WithEvents chkSave As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEditVariables As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDeleteWorkflows As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateWorkflows As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkQueryDatabase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDatabases As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkBackup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkServices As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdChangePassword As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkEnabled As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageUserRights As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageAuthorizedDaemons As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkMultiInstance As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents cmdClear As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents cmdSelectAll As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents chkEditSharedVariables As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents picUser As System.Windows.Forms.PictureBox
	Friend WithEvents picService As System.Windows.Forms.PictureBox
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
