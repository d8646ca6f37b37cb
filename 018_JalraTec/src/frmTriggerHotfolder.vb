Partial Public Class frmTriggerHotfolder
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTriggerHotfolder))
		Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
		Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
		Me.txtDOSfilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picDOSfilter = New System.Windows.Forms.PictureBox()
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.cmdREReject = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdREfilter = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.KryptonNavigator6 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
		Me.KryptonPage11 = New ComponentFactory.Krypton.Navigator.KryptonPage()
		Me.optSortBiggestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optSortZA = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optSortAZ = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optSortSmallesFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optSortNewestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optSortOldestFirst = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.grReject = New System.Windows.Forms.GroupBox()
		Me.cmdBrowseRejectDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.txtRejectDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picRejectMove = New System.Windows.Forms.PictureBox()
		Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.optRejectMove = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optRejectDelete = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optRejectSkip = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.txtRejectFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picFilterReject = New System.Windows.Forms.PictureBox()
		Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.txtFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picFilter = New System.Windows.Forms.PictureBox()
		Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.grArchive = New System.Windows.Forms.GroupBox()
		Me.optArchiveOff = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.optArchiveOn = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
		Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.chkAllowLockedFiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
		Me.chkUseArchiveBit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkSingleFileHandling = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkDirTrigger = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkIncludeHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.chkIncludeSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
		Me.cmdHotfolderRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdHotfolderAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.kbBrowseLogdir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.txtStabletimer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
		Me.picPopupStabletimer = New System.Windows.Forms.PictureBox()
		Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.picPopupHotfolder = New System.Windows.Forms.PictureBox()
		Me.cmbHotfolder = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
		Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
		Me.picIcon = New System.Windows.Forms.PictureBox()
		Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
		Me.cmStabletimer = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuStabletimerDefault = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuStabletimerDisable = New System.Windows.Forms.ToolStripMenuItem()
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPanel.SuspendLayout()
		CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonGroup1.Panel.SuspendLayout()
		Me.KryptonGroup1.SuspendLayout()
		CType(Me.picDOSfilter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonNavigator6.SuspendLayout()
		CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPage11.SuspendLayout()
		Me.grReject.SuspendLayout()
		CType(Me.picRejectMove, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picFilterReject, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picFilter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grArchive.SuspendLayout()
		CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonGroup2.SuspendLayout()
		CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.cmStabletimer.SuspendLayout()
		Me.SuspendLayout()
		'
		'KryptonPanel
		'
		Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
		Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
		Me.KryptonPanel.Name = "KryptonPanel"
		Me.KryptonPanel.Size = New System.Drawing.Size(707, 234)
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
		Me.KryptonGroup1.Panel.Controls.Add(Me.txtDOSfilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picDOSfilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdREReject)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdREfilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator6)
		Me.KryptonGroup1.Panel.Controls.Add(Me.grReject)
		Me.KryptonGroup1.Panel.Controls.Add(Me.txtRejectFilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picFilterReject)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel8)
		Me.KryptonGroup1.Panel.Controls.Add(Me.txtFilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picFilter)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
		Me.KryptonGroup1.Panel.Controls.Add(Me.grArchive)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkAllowLockedFiles)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroup2)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkUseArchiveBit)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkSingleFileHandling)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkDirTrigger)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkIncludeHidden)
		Me.KryptonGroup1.Panel.Controls.Add(Me.chkIncludeSubdir)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdHotfolderRemove)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdHotfolderAdd)
		Me.KryptonGroup1.Panel.Controls.Add(Me.kbBrowseLogdir)
		Me.KryptonGroup1.Panel.Controls.Add(Me.txtStabletimer)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picPopupStabletimer)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picPopupHotfolder)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmbHotfolder)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
		Me.KryptonGroup1.Size = New System.Drawing.Size(707, 234)
		Me.KryptonGroup1.TabIndex = 0
		'
		'txtDOSfilter
		'
		Me.txtDOSfilter.Location = New System.Drawing.Point(527, 108)
		Me.txtDOSfilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
		Me.txtDOSfilter.Name = "txtDOSfilter"
		Me.txtDOSfilter.Size = New System.Drawing.Size(167, 18)
		Me.txtDOSfilter.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDOSfilter.TabIndex = 22
		Me.ToolTip1.SetToolTip(Me.txtDOSfilter, "Separate filters by semicolon, i.e. *.pdf;*.ps (MS-DOS syntax)")
		'
		'picDOSfilter
		'
		Me.picDOSfilter.BackColor = System.Drawing.Color.Transparent
		Me.picDOSfilter.Image = CType(resources.GetObject("picDOSfilter.Image"), System.Drawing.Image)
		Me.picDOSfilter.Location = New System.Drawing.Point(505, 109)
		Me.picDOSfilter.Name = "picDOSfilter"
		Me.picDOSfilter.Size = New System.Drawing.Size(16, 16)
		Me.picDOSfilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picDOSfilter.TabIndex = 152
		Me.picDOSfilter.TabStop = False
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.Location = New System.Drawing.Point(523, 87)
		Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(0, 10, 3, 0)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(154, 20)
		Me.KryptonLabel1.TabIndex = 151
		Me.KryptonLabel1.Values.Text = "Include files that are..."
		'
		'cmdREReject
		'
		Me.cmdREReject.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
		Me.cmdREReject.Location = New System.Drawing.Point(476, 164)
		Me.cmdREReject.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
		Me.cmdREReject.Name = "cmdREReject"
		Me.cmdREReject.Size = New System.Drawing.Size(23, 22)
		Me.cmdREReject.TabIndex = 24
		Me.cmdREReject.Values.Image = CType(resources.GetObject("cmdREReject.Values.Image"), System.Drawing.Image)
		Me.cmdREReject.Values.Text = ""
		'
		'cmdREfilter
		'
		Me.cmdREfilter.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
		Me.cmdREfilter.Location = New System.Drawing.Point(476, 108)
		Me.cmdREfilter.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
		Me.cmdREfilter.Name = "cmdREfilter"
		Me.cmdREfilter.Size = New System.Drawing.Size(23, 22)
		Me.cmdREfilter.TabIndex = 21
		Me.cmdREfilter.Values.Image = CType(resources.GetObject("cmdREfilter.Values.Image"), System.Drawing.Image)
		Me.cmdREfilter.Values.Text = ""
		'
		'KryptonNavigator6
		'
		Me.KryptonNavigator6.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
		Me.KryptonNavigator6.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
		Me.KryptonNavigator6.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
		Me.KryptonNavigator6.Group.Border.Style = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
		Me.KryptonNavigator6.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
		Me.KryptonNavigator6.Header.HeaderVisibleSecondary = False
		Me.KryptonNavigator6.Location = New System.Drawing.Point(10, 83)
		Me.KryptonNavigator6.Name = "KryptonNavigator6"
		Me.KryptonNavigator6.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
		Me.KryptonNavigator6.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage11})
		Me.KryptonNavigator6.SelectedIndex = 0
		Me.KryptonNavigator6.Size = New System.Drawing.Size(211, 101)
		Me.KryptonNavigator6.TabIndex = 148
		Me.KryptonNavigator6.Text = "KryptonNavigator6"
		'
		'KryptonPage11
		'
		Me.KryptonPage11.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.KryptonPage11.Controls.Add(Me.optSortBiggestFirst)
		Me.KryptonPage11.Controls.Add(Me.optSortZA)
		Me.KryptonPage11.Controls.Add(Me.optSortAZ)
		Me.KryptonPage11.Controls.Add(Me.optSortSmallesFirst)
		Me.KryptonPage11.Controls.Add(Me.optSortNewestFirst)
		Me.KryptonPage11.Controls.Add(Me.optSortOldestFirst)
		Me.KryptonPage11.Flags = 65535
		Me.KryptonPage11.LastVisibleSet = True
		Me.KryptonPage11.MinimumSize = New System.Drawing.Size(50, 50)
		Me.KryptonPage11.Name = "KryptonPage11"
		Me.KryptonPage11.Size = New System.Drawing.Size(207, 77)
		Me.KryptonPage11.Text = "Sort walk direction"
		Me.KryptonPage11.TextTitle = "Sort walk direction"
		Me.KryptonPage11.ToolTipTitle = "Page ToolTip"
		Me.KryptonPage11.UniqueName = "KryptonPage11"
		'
		'optSortBiggestFirst
		'
		Me.optSortBiggestFirst.Location = New System.Drawing.Point(110, 29)
		Me.optSortBiggestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortBiggestFirst.Name = "optSortBiggestFirst"
		Me.optSortBiggestFirst.Size = New System.Drawing.Size(89, 20)
		Me.optSortBiggestFirst.TabIndex = 17
		Me.optSortBiggestFirst.Values.Text = "Biggest first"
		'
		'optSortZA
		'
		Me.optSortZA.Location = New System.Drawing.Point(110, 52)
		Me.optSortZA.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortZA.Name = "optSortZA"
		Me.optSortZA.Size = New System.Drawing.Size(95, 20)
		Me.optSortZA.TabIndex = 19
		Me.optSortZA.Values.Text = "Z - A"
		'
		'optSortAZ
		'
		Me.optSortAZ.Location = New System.Drawing.Point(7, 52)
		Me.optSortAZ.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortAZ.Name = "optSortAZ"
		Me.optSortAZ.Size = New System.Drawing.Size(95, 20)
		Me.optSortAZ.TabIndex = 18
		Me.optSortAZ.Values.Text = "A - Z"
		'
		'optSortSmallesFirst
		'
		Me.optSortSmallesFirst.Location = New System.Drawing.Point(7, 29)
		Me.optSortSmallesFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortSmallesFirst.Name = "optSortSmallesFirst"
		Me.optSortSmallesFirst.Size = New System.Drawing.Size(94, 20)
		Me.optSortSmallesFirst.TabIndex = 16
		Me.optSortSmallesFirst.Values.Text = "Smallest first"
		'
		'optSortNewestFirst
		'
		Me.optSortNewestFirst.Location = New System.Drawing.Point(110, 6)
		Me.optSortNewestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortNewestFirst.Name = "optSortNewestFirst"
		Me.optSortNewestFirst.Size = New System.Drawing.Size(89, 20)
		Me.optSortNewestFirst.TabIndex = 15
		Me.optSortNewestFirst.Values.Text = "Newest first"
		'
		'optSortOldestFirst
		'
		Me.optSortOldestFirst.Checked = True
		Me.optSortOldestFirst.Location = New System.Drawing.Point(7, 6)
		Me.optSortOldestFirst.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optSortOldestFirst.Name = "optSortOldestFirst"
		Me.optSortOldestFirst.Size = New System.Drawing.Size(84, 20)
		Me.optSortOldestFirst.TabIndex = 14
		Me.optSortOldestFirst.Values.Text = "Oldest first"
		'
		'grReject
		'
		Me.grReject.BackColor = System.Drawing.Color.Transparent
		Me.grReject.Controls.Add(Me.cmdBrowseRejectDir)
		Me.grReject.Controls.Add(Me.txtRejectDir)
		Me.grReject.Controls.Add(Me.picRejectMove)
		Me.grReject.Controls.Add(Me.KryptonLabel22)
		Me.grReject.Controls.Add(Me.optRejectMove)
		Me.grReject.Controls.Add(Me.optRejectDelete)
		Me.grReject.Controls.Add(Me.optRejectSkip)
		Me.grReject.Enabled = False
		Me.grReject.Location = New System.Drawing.Point(499, 126)
		Me.grReject.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
		Me.grReject.Name = "grReject"
		Me.grReject.Size = New System.Drawing.Size(200, 58)
		Me.grReject.TabIndex = 147
		Me.grReject.TabStop = False
		'
		'cmdBrowseRejectDir
		'
		Me.cmdBrowseRejectDir.AutoSize = True
		Me.cmdBrowseRejectDir.Location = New System.Drawing.Point(170, 26)
		Me.cmdBrowseRejectDir.Name = "cmdBrowseRejectDir"
		Me.cmdBrowseRejectDir.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseRejectDir.TabIndex = 29
		Me.cmdBrowseRejectDir.Values.Image = CType(resources.GetObject("cmdBrowseRejectDir.Values.Image"), System.Drawing.Image)
		Me.cmdBrowseRejectDir.Values.Text = ""
		'
		'txtRejectDir
		'
		Me.txtRejectDir.Location = New System.Drawing.Point(63, 31)
		Me.txtRejectDir.Name = "txtRejectDir"
		Me.txtRejectDir.Size = New System.Drawing.Size(100, 20)
		Me.txtRejectDir.TabIndex = 28
		'
		'picRejectMove
		'
		Me.picRejectMove.BackColor = System.Drawing.Color.Transparent
		Me.picRejectMove.Image = CType(resources.GetObject("picRejectMove.Image"), System.Drawing.Image)
		Me.picRejectMove.Location = New System.Drawing.Point(41, 34)
		Me.picRejectMove.Name = "picRejectMove"
		Me.picRejectMove.Size = New System.Drawing.Size(16, 16)
		Me.picRejectMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picRejectMove.TabIndex = 12
		Me.picRejectMove.TabStop = False
		'
		'KryptonLabel22
		'
		Me.KryptonLabel22.Location = New System.Drawing.Point(8, 31)
		Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
		Me.KryptonLabel22.Name = "KryptonLabel22"
		Me.KryptonLabel22.Size = New System.Drawing.Size(33, 20)
		Me.KryptonLabel22.TabIndex = 11
		Me.KryptonLabel22.Values.Text = "move:"
		'
		'optRejectMove
		'
		Me.optRejectMove.Location = New System.Drawing.Point(127, 8)
		Me.optRejectMove.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optRejectMove.Name = "optRejectMove"
		Me.optRejectMove.Size = New System.Drawing.Size(53, 20)
		Me.optRejectMove.TabIndex = 27
		Me.optRejectMove.Values.Text = "Move"
		'
		'optRejectDelete
		'
		Me.optRejectDelete.Location = New System.Drawing.Point(61, 8)
		Me.optRejectDelete.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optRejectDelete.Name = "optRejectDelete"
		Me.optRejectDelete.Size = New System.Drawing.Size(58, 20)
		Me.optRejectDelete.TabIndex = 26
		Me.optRejectDelete.Values.Text = "Delete"
		'
		'optRejectSkip
		'
		Me.optRejectSkip.Checked = True
		Me.optRejectSkip.Location = New System.Drawing.Point(8, 8)
		Me.optRejectSkip.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optRejectSkip.Name = "optRejectSkip"
		Me.optRejectSkip.Size = New System.Drawing.Size(45, 20)
		Me.optRejectSkip.TabIndex = 25
		Me.optRejectSkip.Values.Text = "Skip"
		'
		'txtRejectFilter
		'
		Me.txtRejectFilter.Location = New System.Drawing.Point(251, 164)
		Me.txtRejectFilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
		Me.txtRejectFilter.Name = "txtRejectFilter"
		Me.txtRejectFilter.Size = New System.Drawing.Size(224, 22)
		Me.txtRejectFilter.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 9.75!)
		Me.txtRejectFilter.TabIndex = 23
		Me.ToolTip1.SetToolTip(Me.txtRejectFilter, "Separate filters by semicolon, i.e. *.pdf;*.ps (MS-DOS syntax)")
		'
		'picFilterReject
		'
		Me.picFilterReject.BackColor = System.Drawing.Color.Transparent
		Me.picFilterReject.Image = CType(resources.GetObject("picFilterReject.Image"), System.Drawing.Image)
		Me.picFilterReject.Location = New System.Drawing.Point(229, 167)
		Me.picFilterReject.Name = "picFilterReject"
		Me.picFilterReject.Size = New System.Drawing.Size(16, 16)
		Me.picFilterReject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picFilterReject.TabIndex = 145
		Me.picFilterReject.TabStop = False
		'
		'KryptonLabel8
		'
		Me.KryptonLabel8.Location = New System.Drawing.Point(247, 143)
		Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(0, 10, 3, 0)
		Me.KryptonLabel8.Name = "KryptonLabel8"
		Me.KryptonLabel8.Size = New System.Drawing.Size(192, 20)
		Me.KryptonLabel8.TabIndex = 144
		Me.KryptonLabel8.Values.Text = "Reject filter (in case of failure):"
		'
		'txtFilter
		'
		Me.txtFilter.Location = New System.Drawing.Point(251, 108)
		Me.txtFilter.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
		Me.txtFilter.Name = "txtFilter"
		Me.txtFilter.Size = New System.Drawing.Size(224, 22)
		Me.txtFilter.StateCommon.Content.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFilter.TabIndex = 20
		Me.ToolTip1.SetToolTip(Me.txtFilter, "Separate filters by semicolon, i.e. *.pdf;*.ps (MS-DOS syntax)")
		'
		'picFilter
		'
		Me.picFilter.BackColor = System.Drawing.Color.Transparent
		Me.picFilter.Image = CType(resources.GetObject("picFilter.Image"), System.Drawing.Image)
		Me.picFilter.Location = New System.Drawing.Point(229, 111)
		Me.picFilter.Name = "picFilter"
		Me.picFilter.Size = New System.Drawing.Size(16, 16)
		Me.picFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picFilter.TabIndex = 142
		Me.picFilter.TabStop = False
		'
		'KryptonLabel7
		'
		Me.KryptonLabel7.Location = New System.Drawing.Point(247, 87)
		Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(0, 10, 3, 0)
		Me.KryptonLabel7.Name = "KryptonLabel7"
		Me.KryptonLabel7.Size = New System.Drawing.Size(156, 20)
		Me.KryptonLabel7.TabIndex = 141
		Me.KryptonLabel7.Values.Text = "Filter (this must be passed):"
		'
		'grArchive
		'
		Me.grArchive.BackColor = System.Drawing.Color.Transparent
		Me.grArchive.Controls.Add(Me.optArchiveOff)
		Me.grArchive.Controls.Add(Me.optArchiveOn)
		Me.grArchive.Enabled = False
		Me.grArchive.Location = New System.Drawing.Point(649, 32)
		Me.grArchive.Name = "grArchive"
		Me.grArchive.Size = New System.Drawing.Size(50, 51)
		Me.grArchive.TabIndex = 140
		Me.grArchive.TabStop = False
		'
		'optArchiveOff
		'
		Me.optArchiveOff.Location = New System.Drawing.Point(7, 28)
		Me.optArchiveOff.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
		Me.optArchiveOff.Name = "optArchiveOff"
		Me.optArchiveOff.Size = New System.Drawing.Size(40, 20)
		Me.optArchiveOff.TabIndex = 13
		Me.optArchiveOff.Values.Text = "Off"
		'
		'optArchiveOn
		'
		Me.optArchiveOn.Checked = True
		Me.optArchiveOn.Location = New System.Drawing.Point(7, 9)
		Me.optArchiveOn.Margin = New System.Windows.Forms.Padding(5, 3, 3, 0)
		Me.optArchiveOn.Name = "optArchiveOn"
		Me.optArchiveOn.Size = New System.Drawing.Size(39, 20)
		Me.optArchiveOn.TabIndex = 12
		Me.optArchiveOn.Values.Text = "On"
		'
		'KryptonLabel6
		'
		Me.KryptonLabel6.Location = New System.Drawing.Point(184, 36)
		Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.KryptonLabel6.Name = "KryptonLabel6"
		Me.KryptonLabel6.Size = New System.Drawing.Size(31, 20)
		Me.KryptonLabel6.TabIndex = 139
		Me.KryptonLabel6.Values.Text = "age:"
		'
		'chkAllowLockedFiles
		'
		Me.chkAllowLockedFiles.Location = New System.Drawing.Point(375, 36)
		Me.chkAllowLockedFiles.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
		Me.chkAllowLockedFiles.Name = "chkAllowLockedFiles"
		Me.chkAllowLockedFiles.Size = New System.Drawing.Size(123, 20)
		Me.chkAllowLockedFiles.TabIndex = 8
		Me.chkAllowLockedFiles.Values.Text = "Allow to lock files"
		'
		'KryptonGroup2
		'
		Me.KryptonGroup2.GroupBackStyle = CType(49, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
		Me.KryptonGroup2.Location = New System.Drawing.Point(622, 70)
		Me.KryptonGroup2.Name = "KryptonGroup2"
		Me.KryptonGroup2.Size = New System.Drawing.Size(56, 2)
		Me.KryptonGroup2.TabIndex = 137
		'
		'chkUseArchiveBit
		'
		Me.chkUseArchiveBit.Location = New System.Drawing.Point(512, 60)
		Me.chkUseArchiveBit.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
		Me.chkUseArchiveBit.Name = "chkUseArchiveBit"
		Me.chkUseArchiveBit.Size = New System.Drawing.Size(107, 20)
		Me.chkUseArchiveBit.TabIndex = 11
		Me.chkUseArchiveBit.Values.Text = "Use archive bit"
		'
		'chkSingleFileHandling
		'
		Me.chkSingleFileHandling.Location = New System.Drawing.Point(375, 60)
		Me.chkSingleFileHandling.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
		Me.chkSingleFileHandling.Name = "chkSingleFileHandling"
		Me.chkSingleFileHandling.Size = New System.Drawing.Size(132, 20)
		Me.chkSingleFileHandling.TabIndex = 9
		Me.chkSingleFileHandling.Values.Text = "Single file handling"
		'
		'chkDirTrigger
		'
		Me.chkDirTrigger.Location = New System.Drawing.Point(512, 36)
		Me.chkDirTrigger.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
		Me.chkDirTrigger.Name = "chkDirTrigger"
		Me.chkDirTrigger.Size = New System.Drawing.Size(116, 20)
		Me.chkDirTrigger.TabIndex = 10
		Me.chkDirTrigger.Values.Text = "Use dir trigger"
		'
		'chkIncludeHidden
		'
		Me.chkIncludeHidden.Location = New System.Drawing.Point(227, 60)
		Me.chkIncludeHidden.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
		Me.chkIncludeHidden.Name = "chkIncludeHidden"
		Me.chkIncludeHidden.Size = New System.Drawing.Size(134, 20)
		Me.chkIncludeHidden.TabIndex = 7
		Me.chkIncludeHidden.Values.Text = "Include hidden files"
		'
		'chkIncludeSubdir
		'
		Me.chkIncludeSubdir.Location = New System.Drawing.Point(227, 36)
		Me.chkIncludeSubdir.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
		Me.chkIncludeSubdir.Name = "chkIncludeSubdir"
		Me.chkIncludeSubdir.Size = New System.Drawing.Size(145, 20)
		Me.chkIncludeSubdir.TabIndex = 6
		Me.chkIncludeSubdir.Values.Text = "Include subdirectories"
		'
		'cmdHotfolderRemove
		'
		Me.cmdHotfolderRemove.AutoSize = True
		Me.cmdHotfolderRemove.Location = New System.Drawing.Point(643, 6)
		Me.cmdHotfolderRemove.Name = "cmdHotfolderRemove"
		Me.cmdHotfolderRemove.Size = New System.Drawing.Size(25, 24)
		Me.cmdHotfolderRemove.TabIndex = 3
		Me.cmdHotfolderRemove.Values.Text = "–"
		'
		'cmdHotfolderAdd
		'
		Me.cmdHotfolderAdd.AutoSize = True
		Me.cmdHotfolderAdd.Location = New System.Drawing.Point(612, 6)
		Me.cmdHotfolderAdd.Name = "cmdHotfolderAdd"
		Me.cmdHotfolderAdd.Size = New System.Drawing.Size(25, 24)
		Me.cmdHotfolderAdd.TabIndex = 2
		Me.cmdHotfolderAdd.Values.Text = "+"
		'
		'kbBrowseLogdir
		'
		Me.kbBrowseLogdir.AutoSize = True
		Me.kbBrowseLogdir.Location = New System.Drawing.Point(674, 6)
		Me.kbBrowseLogdir.Name = "kbBrowseLogdir"
		Me.kbBrowseLogdir.Size = New System.Drawing.Size(25, 24)
		Me.kbBrowseLogdir.TabIndex = 4
		Me.kbBrowseLogdir.Values.Image = CType(resources.GetObject("kbBrowseLogdir.Values.Image"), System.Drawing.Image)
		Me.kbBrowseLogdir.Values.Text = ""
		'
		'txtStabletimer
		'
		Me.txtStabletimer.Location = New System.Drawing.Point(105, 36)
		Me.txtStabletimer.Name = "txtStabletimer"
		Me.txtStabletimer.Size = New System.Drawing.Size(79, 20)
		Me.txtStabletimer.TabIndex = 5
		Me.txtStabletimer.Text = "0"
		Me.txtStabletimer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'picPopupStabletimer
		'
		Me.picPopupStabletimer.BackColor = System.Drawing.Color.Transparent
		Me.picPopupStabletimer.Image = CType(resources.GetObject("picPopupStabletimer.Image"), System.Drawing.Image)
		Me.picPopupStabletimer.Location = New System.Drawing.Point(83, 39)
		Me.picPopupStabletimer.Name = "picPopupStabletimer"
		Me.picPopupStabletimer.Size = New System.Drawing.Size(16, 16)
		Me.picPopupStabletimer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPopupStabletimer.TabIndex = 127
		Me.picPopupStabletimer.TabStop = False
		'
		'KryptonLabel5
		'
		Me.KryptonLabel5.Location = New System.Drawing.Point(7, 36)
		Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
		Me.KryptonLabel5.Name = "KryptonLabel5"
		Me.KryptonLabel5.Size = New System.Drawing.Size(79, 20)
		Me.KryptonLabel5.TabIndex = 126
		Me.KryptonLabel5.Values.Text = "Stabletimer:"
		'
		'picPopupHotfolder
		'
		Me.picPopupHotfolder.BackColor = System.Drawing.Color.Transparent
		Me.picPopupHotfolder.Image = CType(resources.GetObject("picPopupHotfolder.Image"), System.Drawing.Image)
		Me.picPopupHotfolder.Location = New System.Drawing.Point(83, 12)
		Me.picPopupHotfolder.Name = "picPopupHotfolder"
		Me.picPopupHotfolder.Size = New System.Drawing.Size(16, 16)
		Me.picPopupHotfolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPopupHotfolder.TabIndex = 125
		Me.picPopupHotfolder.TabStop = False
		'
		'cmbHotfolder
		'
		Me.cmbHotfolder.DropDownWidth = 352
		Me.cmbHotfolder.Location = New System.Drawing.Point(105, 9)
		Me.cmbHotfolder.Name = "cmbHotfolder"
		Me.cmbHotfolder.Size = New System.Drawing.Size(501, 21)
		Me.cmbHotfolder.TabIndex = 1
		'
		'KryptonLabel4
		'
		Me.KryptonLabel4.Location = New System.Drawing.Point(17, 10)
		Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(10, 10, 0, 3)
		Me.KryptonLabel4.Name = "KryptonLabel4"
		Me.KryptonLabel4.Size = New System.Drawing.Size(69, 20)
		Me.KryptonLabel4.TabIndex = 123
		Me.KryptonLabel4.Values.Text = "Hot Folder:"
		'
		'picIcon
		'
		Me.picIcon.Anchor = System.Windows.Forms.AnchorStyles.Bottom
		Me.picIcon.BackColor = System.Drawing.Color.Transparent
		Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
		Me.picIcon.Location = New System.Drawing.Point(11, 189)
		Me.picIcon.Name = "picIcon"
		Me.picIcon.Size = New System.Drawing.Size(32, 32)
		Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picIcon.TabIndex = 122
		Me.picIcon.TabStop = False
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
		Me.cmdCancel.Location = New System.Drawing.Point(583, 196)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
		Me.cmdCancel.TabIndex = 31
		Me.cmdCancel.Values.Text = "&Cancel"
		'
		'cmdOk
		'
		Me.cmdOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
		Me.cmdOk.Location = New System.Drawing.Point(49, 196)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(528, 25)
		Me.cmdOk.TabIndex = 30
		Me.cmdOk.Values.Text = "&OK"
		'
		'cmStabletimer
		'
		Me.cmStabletimer.Font = New System.Drawing.Font("Tahoma", 9.0!)
		Me.cmStabletimer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStabletimerDefault, Me.ToolStripSeparator3, Me.mnuStabletimerDisable})
		Me.cmStabletimer.Name = "cmStabletimer"
		Me.cmStabletimer.Size = New System.Drawing.Size(212, 54)
		'
		'mnuStabletimerDefault
		'
		Me.mnuStabletimerDefault.Name = "mnuStabletimerDefault"
		Me.mnuStabletimerDefault.Size = New System.Drawing.Size(211, 22)
		Me.mnuStabletimerDefault.Text = "Set to &Default Value"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(208, 6)
		'
		'mnuStabletimerDisable
		'
		Me.mnuStabletimerDisable.Name = "mnuStabletimerDisable"
		Me.mnuStabletimerDisable.Size = New System.Drawing.Size(211, 22)
		Me.mnuStabletimerDisable.Text = "&Disable Stabletimer"
		'
		'frmTriggerHotfolder
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(707, 234)
		Me.Controls.Add(Me.KryptonPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmTriggerHotfolder"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Hot Folder Trigger"
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPanel.ResumeLayout(False)
		Me.KryptonGroup1.Panel.ResumeLayout(False)
		Me.KryptonGroup1.Panel.PerformLayout()
		CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonGroup1.ResumeLayout(False)
		CType(Me.picDOSfilter, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KryptonNavigator6, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonNavigator6.ResumeLayout(False)
		CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPage11.ResumeLayout(False)
		Me.KryptonPage11.PerformLayout()
		Me.grReject.ResumeLayout(False)
		Me.grReject.PerformLayout()
		CType(Me.picRejectMove, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picFilterReject, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picFilter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grArchive.ResumeLayout(False)
		Me.grArchive.PerformLayout()
		CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonGroup2.ResumeLayout(False)
		CType(Me.picPopupStabletimer, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picPopupHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbHotfolder, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.cmStabletimer.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
