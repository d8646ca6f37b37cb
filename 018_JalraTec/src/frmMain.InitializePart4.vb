Imports System.ComponentModel
Imports System.ServiceProcess

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Values.Text = "Logging Table Name :"
        '
        'picLog2DatabaseTablename
        '
        Me.picLog2DatabaseTablename.BackColor = System.Drawing.Color.Transparent
        Me.picLog2DatabaseTablename.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picLog2DatabaseTablename.Location = New System.Drawing.Point(228, 32)
        Me.picLog2DatabaseTablename.Name = "picLog2DatabaseTablename"
        Me.picLog2DatabaseTablename.Size = New System.Drawing.Size(16, 16)
        Me.picLog2DatabaseTablename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLog2DatabaseTablename.TabIndex = 34
        Me.picLog2DatabaseTablename.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel12.Location = New System.Drawing.Point(0, 335)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(661, 43)
        Me.KryptonLabel12.StateCommon.Padding = New System.Windows.Forms.Padding(10)
        Me.KryptonLabel12.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel12.TabIndex = 35
        Me.KryptonLabel12.Values.Text = "NOTE: green colored settings are global-settings (not daemon-specific)"
        '
        'panelLog
        '
        Me.panelLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelLog.Controls.Add(Me.kbBrowseLogdir)
        Me.panelLog.Controls.Add(Me.txtLogDirectory)
        Me.panelLog.Controls.Add(Me.KryptonLabel10)
        Me.panelLog.Controls.Add(Me.picLogDirectory)
        Me.panelLog.Enabled = False
        Me.panelLog.Location = New System.Drawing.Point(31, 32)
        Me.panelLog.Name = "panelLog"
        Me.panelLog.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelLog.Size = New System.Drawing.Size(627, 53)
        Me.panelLog.TabIndex = 30
        '
        'kbBrowseLogdir
        '
        Me.kbBrowseLogdir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kbBrowseLogdir.AutoSize = True
        Me.kbBrowseLogdir.Location = New System.Drawing.Point(593, 21)
        Me.kbBrowseLogdir.Name = "kbBrowseLogdir"
        Me.kbBrowseLogdir.Size = New System.Drawing.Size(25, 24)
        Me.kbBrowseLogdir.TabIndex = 3
        Me.kbBrowseLogdir.Values.Image = CType(resources.GetObject("kbBrowseLogdir.Values.Image"), System.Drawing.Image)
        Me.kbBrowseLogdir.Values.Text = ""
        '
        'txtLogDirectory
        '
        Me.txtLogDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogDirectory.Location = New System.Drawing.Point(31, 25)
        Me.txtLogDirectory.Name = "txtLogDirectory"
        Me.txtLogDirectory.Size = New System.Drawing.Size(556, 20)
        Me.txtLogDirectory.TabIndex = 2
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(26, 3)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(90, 22)
        Me.KryptonLabel10.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel10.TabIndex = 30
        Me.KryptonLabel10.Values.Text = "Log Directory :"
        '
        'picLogDirectory
        '
        Me.picLogDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picLogDirectory.Image = Global.JalraTec.My.Resources.Resources.pin_green
        Me.picLogDirectory.Location = New System.Drawing.Point(9, 27)
        Me.picLogDirectory.Name = "picLogDirectory"
        Me.picLogDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picLogDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLogDirectory.TabIndex = 29
        Me.picLogDirectory.TabStop = False
        '
        'chkVerboseLogging
        '
        Me.chkVerboseLogging.Location = New System.Drawing.Point(10, 126)
        Me.chkVerboseLogging.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkVerboseLogging.Name = "chkVerboseLogging"
        Me.chkVerboseLogging.Size = New System.Drawing.Size(116, 22)
        Me.chkVerboseLogging.TabIndex = 5
        Me.chkVerboseLogging.Values.Text = "Verbose Logging"
        '
        'chkAutologInternal
        '
        Me.chkAutologInternal.Location = New System.Drawing.Point(10, 98)
        Me.chkAutologInternal.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkAutologInternal.Name = "chkAutologInternal"
        Me.chkAutologInternal.Size = New System.Drawing.Size(190, 22)
        Me.chkAutologInternal.TabIndex = 4
        Me.chkAutologInternal.Values.Text = "Enable Plugin Internal Logging"
        '
        'chkLog2Disk
        '
        Me.chkLog2Disk.Location = New System.Drawing.Point(10, 10)
        Me.chkLog2Disk.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkLog2Disk.Name = "chkLog2Disk"
        Me.chkLog2Disk.Size = New System.Drawing.Size(85, 22)
        Me.chkLog2Disk.TabIndex = 1
        Me.chkLog2Disk.Values.Text = "Log to Disk"
        '
        'navPrefsAdvanced
        '
        Me.navPrefsAdvanced.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefsAdvanced.Controls.Add(Me.KryptonLabel5)
        Me.navPrefsAdvanced.Controls.Add(Me.cmdConfigurePairing)
        Me.navPrefsAdvanced.Controls.Add(Me.chkEnablePairing)
        Me.navPrefsAdvanced.Controls.Add(Me.chkValidate)
        Me.navPrefsAdvanced.Controls.Add(Me.chkHideUnregistered)
        Me.navPrefsAdvanced.Controls.Add(Me.chkFilterCS)
        Me.navPrefsAdvanced.Controls.Add(Me.chkDisableAllLog)
        Me.navPrefsAdvanced.Controls.Add(Me.chkShowIdent)
        Me.navPrefsAdvanced.Controls.Add(Me.chkShowNotStable)
        Me.navPrefsAdvanced.Controls.Add(Me.chkACR)
        Me.navPrefsAdvanced.Controls.Add(Me.chkProcesReadOnly)
        Me.navPrefsAdvanced.Flags = 65535
        Me.navPrefsAdvanced.LastVisibleSet = True
        Me.navPrefsAdvanced.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefsAdvanced.Name = "navPrefsAdvanced"
        Me.navPrefsAdvanced.Size = New System.Drawing.Size(661, 358)
        Me.navPrefsAdvanced.Text = "Advanced"
        Me.navPrefsAdvanced.ToolTipTitle = "Page ToolTip"
        Me.navPrefsAdvanced.UniqueName = "78DA3F2361D345D378DA3F2361D345D3"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(0, 315)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(661, 43)
        Me.KryptonLabel5.StateCommon.Padding = New System.Windows.Forms.Padding(10)
        Me.KryptonLabel5.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel5.TabIndex = 36
        Me.KryptonLabel5.Values.Text = "NOTE: green colored settings are global-settings (not daemon-specific)"
        '
        'cmdConfigurePairing
        '
        Me.cmdConfigurePairing.Enabled = False
        Me.cmdConfigurePairing.Location = New System.Drawing.Point(117, 232)
        Me.cmdConfigurePairing.Name = "cmdConfigurePairing"
        Me.cmdConfigurePairing.Size = New System.Drawing.Size(139, 25)
        Me.cmdConfigurePairing.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdConfigurePairing.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdConfigurePairing.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdConfigurePairing.TabIndex = 35
        Me.cmdConfigurePairing.Values.Image = CType(resources.GetObject("cmdConfigurePairing.Values.Image"), System.Drawing.Image)
        Me.cmdConfigurePairing.Values.Text = "Configure Pairing"
        '
        'chkEnablePairing
        '
        Me.chkEnablePairing.Location = New System.Drawing.Point(10, 234)
        Me.chkEnablePairing.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkEnablePairing.Name = "chkEnablePairing"
        Me.chkEnablePairing.Size = New System.Drawing.Size(101, 22)
        Me.chkEnablePairing.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.chkEnablePairing.TabIndex = 34
        Me.chkEnablePairing.Values.Text = "Enable Pairing"
        '
        'chkValidate
        '
        Me.chkValidate.Location = New System.Drawing.Point(10, 178)
        Me.chkValidate.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkValidate.Name = "chkValidate"
        Me.chkValidate.Size = New System.Drawing.Size(134, 22)
        Me.chkValidate.TabIndex = 33
        Me.chkValidate.Values.Text = "Workflow Validation"
        '
        'chkHideUnregistered
        '
        Me.chkHideUnregistered.Location = New System.Drawing.Point(10, 38)
        Me.chkHideUnregistered.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkHideUnregistered.Name = "chkHideUnregistered"
        Me.chkHideUnregistered.Size = New System.Drawing.Size(166, 22)
        Me.chkHideUnregistered.TabIndex = 30
        Me.chkHideUnregistered.Values.Text = "Hide Unregistered Plugins"
        '
        'chkFilterCS
        '
        Me.chkFilterCS.Location = New System.Drawing.Point(10, 150)
        Me.chkFilterCS.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkFilterCS.Name = "chkFilterCS"
        Me.chkFilterCS.Size = New System.Drawing.Size(286, 22)
        Me.chkFilterCS.TabIndex = 29
        Me.chkFilterCS.Values.Text = "Filter regular expressions are NOT case-sensitive"
        '
        'chkDisableAllLog
        '
        Me.chkDisableAllLog.Location = New System.Drawing.Point(10, 122)
        Me.chkDisableAllLog.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkDisableAllLog.Name = "chkDisableAllLog"
        Me.chkDisableAllLog.Size = New System.Drawing.Size(101, 22)
        Me.chkDisableAllLog.TabIndex = 28
        Me.chkDisableAllLog.Values.Text = "Disable All.log"
        '
        'chkShowIdent
        '
        Me.chkShowIdent.Location = New System.Drawing.Point(10, 94)
        Me.chkShowIdent.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkShowIdent.Name = "chkShowIdent"
        Me.chkShowIdent.Size = New System.Drawing.Size(171, 22)
        Me.chkShowIdent.TabIndex = 27
        Me.chkShowIdent.Values.Text = "Show Command Identifiers"
        '
        'chkShowNotStable
        '
        Me.chkShowNotStable.Location = New System.Drawing.Point(10, 66)
        Me.chkShowNotStable.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkShowNotStable.Name = "chkShowNotStable"
        Me.chkShowNotStable.Size = New System.Drawing.Size(185, 22)
        Me.chkShowNotStable.TabIndex = 26
        Me.chkShowNotStable.Values.Text = "Show ""...not stable"" Messages"
        '
        'chkACR
        '
        Me.chkACR.Location = New System.Drawing.Point(10, 206)
        Me.chkACR.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkACR.Name = "chkACR"
        Me.chkACR.Size = New System.Drawing.Size(166, 22)
        Me.chkACR.TabIndex = 25
        Me.chkACR.Values.Text = "Automatic Crash Recovery"
        '
        'chkProcesReadOnly
        '
        Me.chkProcesReadOnly.Location = New System.Drawing.Point(10, 10)
        Me.chkProcesReadOnly.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.chkProcesReadOnly.Name = "chkProcesReadOnly"
        Me.chkProcesReadOnly.Size = New System.Drawing.Size(143, 22)
        Me.chkProcesReadOnly.TabIndex = 24
        Me.chkProcesReadOnly.Values.Text = "Proces ReadOnly Files"
        '
        'navSharedVariables
        '
        Me.navSharedVariables.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navSharedVariables.Controls.Add(Me.KryptonNavigator11)
        Me.navSharedVariables.Flags = 65535
        Me.navSharedVariables.LastVisibleSet = True
        Me.navSharedVariables.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navSharedVariables.Name = "navSharedVariables"
        Me.navSharedVariables.Size = New System.Drawing.Size(661, 358)
        Me.navSharedVariables.Text = "Shared Variables"
        Me.navSharedVariables.ToolTipTitle = "Page ToolTip"
        Me.navSharedVariables.UniqueName = "9BC262B70897443D9BC262B70897443D"
        '
        'KryptonNavigator11
        '
        Me.KryptonNavigator11.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.KryptonNavigator11.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator11.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator11.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.None
        Me.KryptonNavigator11.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator11.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator11.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator11.Name = "KryptonNavigator11"
        Me.KryptonNavigator11.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator11.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage11})
        Me.KryptonNavigator11.SelectedIndex = 0
        Me.KryptonNavigator11.Size = New System.Drawing.Size(661, 358)
        Me.KryptonNavigator11.TabIndex = 5
        Me.KryptonNavigator11.Text = "KryptonNavigator11"
        '
        'KryptonPage11
        '
        Me.KryptonPage11.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage11.Controls.Add(Me.gridSharedVariables)
        Me.KryptonPage11.Flags = 65535
        Me.KryptonPage11.LastVisibleSet = True
        Me.KryptonPage11.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage11.Name = "KryptonPage11"
        Me.KryptonPage11.Size = New System.Drawing.Size(661, 334)
        Me.KryptonPage11.Text = ""
        Me.KryptonPage11.TextDescription = ""
        Me.KryptonPage11.TextTitle = "Shared Variables"
        Me.KryptonPage11.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage11.UniqueName = "A43ADFBC72254B6CA43ADFBC72254B6C"
        '
        'gridSharedVariables
        '
        Me.gridSharedVariables.AllowUserToResizeRows = False
        Me.gridSharedVariables.AutoGenerateColumns = False
        Me.gridSharedVariables.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridSharedVariables.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSharedName, Me.colSharedValue, Me.colSharedGroup, Me.colSharedReadOnly, Me.colSharedDescription})
        Me.gridSharedVariables.DataMember = "tableSharedVariables"
        Me.gridSharedVariables.DataSource = Me.dataVariables
        Me.gridSharedVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridSharedVariables.Location = New System.Drawing.Point(0, 0)
        Me.gridSharedVariables.Name = "gridSharedVariables"
        Me.gridSharedVariables.RowTemplate.Height = 27
        Me.gridSharedVariables.Size = New System.Drawing.Size(661, 334)
        Me.gridSharedVariables.TabIndex = 2
        '
        'colSharedName
        '
        Me.colSharedName.DataPropertyName = "varName"
        Me.colSharedName.FillWeight = 25.0!
        Me.colSharedName.HeaderText = "Name"
        Me.colSharedName.Name = "colSharedName"
        '
        'colSharedValue
        '
        Me.colSharedValue.DataPropertyName = "varValue"
        Me.colSharedValue.FillWeight = 25.0!
        Me.colSharedValue.HeaderText = "Value"
        Me.colSharedValue.Name = "colSharedValue"
        '
        'colSharedGroup
        '
        Me.colSharedGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSharedGroup.DataPropertyName = "varGroup"
        Me.colSharedGroup.DataSource = Me.dataVariables
        Me.colSharedGroup.DisplayMember = "tableVariableGroups.varGroup"
        Me.colSharedGroup.HeaderText = "Group"
        Me.colSharedGroup.Name = "colSharedGroup"
        Me.colSharedGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSharedGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSharedGroup.Width = 69
        '
        'colSharedReadOnly
        '
        Me.colSharedReadOnly.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colSharedReadOnly.DataPropertyName = "varReadOnly"
        Me.colSharedReadOnly.HeaderText = "ReadOnly"
        Me.colSharedReadOnly.Name = "colSharedReadOnly"
        Me.colSharedReadOnly.Width = 68
        '
        'colSharedDescription
        '
        Me.colSharedDescription.DataPropertyName = "varDescription"
        Me.colSharedDescription.FillWeight = 50.0!
        Me.colSharedDescription.HeaderText = "Description"
        Me.colSharedDescription.Name = "colSharedDescription"
        '
        'navPrefsLists
        '
        Me.navPrefsLists.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefsLists.Controls.Add(Me.navPrefsListsSub)
        Me.navPrefsLists.Flags = 65535
        Me.navPrefsLists.LastVisibleSet = True
        Me.navPrefsLists.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefsLists.Name = "navPrefsLists"
        Me.navPrefsLists.Size = New System.Drawing.Size(661, 354)
        Me.navPrefsLists.Text = "Lists"
        Me.navPrefsLists.ToolTipTitle = "Page ToolTip"
        Me.navPrefsLists.UniqueName = "E83C176D5EE34410E83C176D5EE34410"
        '
        'navPrefsListsSub
        '
        Me.navPrefsListsSub.AllowPageReorder = False
        Me.navPrefsListsSub.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.FocusOnly
        Me.navPrefsListsSub.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navPrefsListsSub.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navPrefsListsSub.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navPrefsListsSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPrefsListsSub.Location = New System.Drawing.Point(0, 0)
        Me.navPrefsListsSub.Name = "navPrefsListsSub"
        Me.navPrefsListsSub.PageBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.TabLowProfile
        Me.navPrefsListsSub.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navListGroups, Me.navListACR})
        Me.navPrefsListsSub.SelectedIndex = 0
        Me.navPrefsListsSub.Size = New System.Drawing.Size(661, 354)
        Me.navPrefsListsSub.TabIndex = 36
        Me.navPrefsListsSub.Text = "KryptonNavigator7"
        '
        'navListGroups
        '
        Me.navListGroups.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navListGroups.Controls.Add(Me.navVariableGroups)
        Me.navListGroups.Flags = 65535
        Me.navListGroups.LastVisibleSet = True
        Me.navListGroups.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navListGroups.Name = "navListGroups"
        Me.navListGroups.Size = New System.Drawing.Size(659, 328)
        Me.navListGroups.Text = "Variable Groups"
        Me.navListGroups.ToolTipTitle = "Page ToolTip"
        Me.navListGroups.UniqueName = "28C1621482EA44F328C1621482EA44F3"
        '
        'navVariableGroups
        '
        Me.navVariableGroups.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navVariableGroups.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navVariableGroups.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navVariableGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navVariableGroups.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navVariableGroups.Header.HeaderVisibleSecondary = False
        Me.navVariableGroups.Location = New System.Drawing.Point(0, 0)
        Me.navVariableGroups.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.navVariableGroups.Name = "navVariableGroups"
        Me.navVariableGroups.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navVariableGroups.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage7})
        Me.navVariableGroups.SelectedIndex = 0
        Me.navVariableGroups.Size = New System.Drawing.Size(659, 328)
        Me.navVariableGroups.TabIndex = 35
        Me.navVariableGroups.Text = "KryptonNavigator7"
        '
        'KryptonPage7
        '
        Me.KryptonPage7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage7.Controls.Add(Me.gridVariableGroups)
        Me.KryptonPage7.Flags = 65535
        Me.KryptonPage7.LastVisibleSet = True
        Me.KryptonPage7.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage7.Name = "KryptonPage7"
        Me.KryptonPage7.Size = New System.Drawing.Size(657, 303)
        Me.KryptonPage7.Text = "KryptonPage7"
        Me.KryptonPage7.TextTitle = "Variable Groups"
        Me.KryptonPage7.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage7.UniqueName = "14C337A0AEBE4F1114C337A0AEBE4F11"
        '
        'gridVariableGroups
        '
        Me.gridVariableGroups.AllowUserToResizeRows = False
        Me.gridVariableGroups.AutoGenerateColumns = False
        Me.gridVariableGroups.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridVariableGroups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGroupName, Me.colGroupDescription})
        Me.gridVariableGroups.DataMember = "tableVariableGroups"
        Me.gridVariableGroups.DataSource = Me.dataVariables
        Me.gridVariableGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVariableGroups.Location = New System.Drawing.Point(0, 0)
        Me.gridVariableGroups.Name = "gridVariableGroups"
        Me.gridVariableGroups.RowTemplate.Height = 27
        Me.gridVariableGroups.Size = New System.Drawing.Size(657, 303)
        Me.gridVariableGroups.TabIndex = 58
        '
        'colGroupName
        '
        Me.colGroupName.DataPropertyName = "varGroup"
        Me.colGroupName.HeaderText = "Group Name"
        Me.colGroupName.Name = "colGroupName"
        '
        'colGroupDescription
        '
        Me.colGroupDescription.DataPropertyName = "varDescription"
        Me.colGroupDescription.HeaderText = "Description"
        Me.colGroupDescription.Name = "colGroupDescription"
        '
        'navListACR
        '
        Me.navListACR.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navListACR.Controls.Add(Me.navACRlist)
        Me.navListACR.Flags = 65535
        Me.navListACR.LastVisibleSet = True
        Me.navListACR.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navListACR.Name = "navListACR"
        Me.navListACR.Size = New System.Drawing.Size(641, 377)
        Me.navListACR.Text = "ACR Trigger List"
        Me.navListACR.ToolTipTitle = "Page ToolTip"
        Me.navListACR.UniqueName = "EBC3B41CFAF64312EBC3B41CFAF64312"
        '
        'navACRlist
        '
        Me.navACRlist.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navACRlist.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navACRlist.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navACRlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navACRlist.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navACRlist.Header.HeaderVisibleSecondary = False
        Me.navACRlist.Location = New System.Drawing.Point(0, 0)
        Me.navACRlist.Margin = New System.Windows.Forms.Padding(3, 10, 10, 3)
        Me.navACRlist.Name = "navACRlist"
        Me.navACRlist.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navACRlist.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navACRlist.SelectedIndex = 0
        Me.navACRlist.Size = New System.Drawing.Size(641, 377)
        Me.navACRlist.TabIndex = 34
        Me.navACRlist.Text = "KryptonNavigator7"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.gridACR)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(639, 352)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "ACR Trigger List (regular-expressions)"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "53974E1B2FCE488153974E1B2FCE4881"
        '
        'gridACR
        '
        Me.gridACR.AllowUserToResizeRows = False
        Me.gridACR.AutoGenerateColumns = False
        Me.gridACR.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridACR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colACRtrigger, Me.colACRdescription})
        Me.gridACR.DataMember = "tableACR"
        Me.gridACR.DataSource = Me.dataVariables
        Me.gridACR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridACR.Location = New System.Drawing.Point(0, 0)
        Me.gridACR.Name = "gridACR"
        Me.gridACR.RowTemplate.Height = 27
        Me.gridACR.Size = New System.Drawing.Size(639, 352)
        Me.gridACR.TabIndex = 57
        '
        'colACRtrigger
        '
        Me.colACRtrigger.DataPropertyName = "varACR"
        Me.colACRtrigger.HeaderText = "Trigger"
        Me.colACRtrigger.Name = "colACRtrigger"
        '
        'colACRdescription
        '
        Me.colACRdescription.DataPropertyName = "varDescription"
        Me.colACRdescription.HeaderText = "Description"
        Me.colACRdescription.Name = "colACRdescription"
        '
        'navLogViewer
        '
        Me.navLogViewer.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navLogViewer.Controls.Add(Me.navMainLogviewer)
        Me.navLogViewer.Controls.Add(Me.tsLogviewer)
        Me.navLogViewer.Flags = 65535
        Me.navLogViewer.ImageSmall = CType(resources.GetObject("navLogViewer.ImageSmall"), System.Drawing.Image)
        Me.navLogViewer.LastVisibleSet = True
        Me.navLogViewer.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navLogViewer.Name = "navLogViewer"
        Me.navLogViewer.Size = New System.Drawing.Size(663, 385)
        Me.navLogViewer.Text = "LogViewer"
        Me.navLogViewer.TextDescription = ""
        Me.navLogViewer.TextTitle = ""
        Me.navLogViewer.ToolTipTitle = "Page ToolTip"
        Me.navLogViewer.UniqueName = "8BE178B472424E988BE178B472424E98"
        '
        'navMainLogviewer
        '
        Me.navMainLogviewer.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.Never
        Me.navMainLogviewer.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMainLogviewer.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMainLogviewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navMainLogviewer.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.None
        Me.navMainLogviewer.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navMainLogviewer.Header.HeaderVisibleSecondary = False
        Me.navMainLogviewer.Location = New System.Drawing.Point(0, 25)
        Me.navMainLogviewer.Name = "navMainLogviewer"
        Me.navMainLogviewer.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navMainLogviewer.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageLogViewer})
        Me.navMainLogviewer.SelectedIndex = 0
        Me.navMainLogviewer.Size = New System.Drawing.Size(663, 360)
        Me.navMainLogviewer.TabIndex = 6
        Me.navMainLogviewer.Text = "KryptonNavigator6"
        '
        'pageLogViewer
        '
        Me.pageLogViewer.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageLogViewer.Controls.Add(Me.rtLogViewer)
        Me.pageLogViewer.Flags = 65535
        Me.pageLogViewer.LastVisibleSet = True
        Me.pageLogViewer.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageLogViewer.Name = "pageLogViewer"
        Me.pageLogViewer.Size = New System.Drawing.Size(663, 336)
        Me.pageLogViewer.Text = ""
        Me.pageLogViewer.TextDescription = ""
        Me.pageLogViewer.TextTitle = "Logviewer"
        Me.pageLogViewer.ToolTipTitle = "Page ToolTip"
        Me.pageLogViewer.UniqueName = "305F31533F1E481E305F31533F1E481E"
        '
        'rtLogViewer
        '
        Me.rtLogViewer.DetectUrls = False
        Me.rtLogViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtLogViewer.Location = New System.Drawing.Point(0, 0)
        Me.rtLogViewer.Name = "rtLogViewer"
        Me.rtLogViewer.ReadOnly = True
        Me.rtLogViewer.Size = New System.Drawing.Size(663, 336)
        Me.rtLogViewer.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtLogViewer.TabIndex = 0
        Me.rtLogViewer.Text = ""
        Me.rtLogViewer.WordWrap = False
        '
        'tsLogviewer
        '
        Me.tsLogviewer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.tsLogviewer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLogSystem, Me.tsLogAll, Me.tsLogOpen, Me.ToolStripSeparator20, Me.ToolStripLabel1, Me.tsLogFind, Me.tsLogFindNext, Me.ToolStripSeparator21, Me.ToolStripLabel2, Me.tsLogViewSize, Me.ToolStripLabel3, Me.ToolStripSeparator24, Me.tsAutoTail})
        Me.tsLogviewer.Location = New System.Drawing.Point(0, 0)
        Me.tsLogviewer.Name = "tsLogviewer"
        Me.tsLogviewer.Size = New System.Drawing.Size(663, 25)
        Me.tsLogviewer.TabIndex = 5
        Me.tsLogviewer.Text = "ToolStrip1"
        '
        'tsLogSystem
        '
        Me.tsLogSystem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsLogSystem.Image = CType(resources.GetObject("tsLogSystem.Image"), System.Drawing.Image)
        Me.tsLogSystem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLogSystem.Name = "tsLogSystem"
        Me.tsLogSystem.Size = New System.Drawing.Size(23, 22)
        Me.tsLogSystem.Text = "ToolStripButton1"
        Me.tsLogSystem.ToolTipText = "System Log"
        '
        'tsLogAll
        '
        Me.tsLogAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsLogAll.Image = CType(resources.GetObject("tsLogAll.Image"), System.Drawing.Image)
        Me.tsLogAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLogAll.Name = "tsLogAll"
        Me.tsLogAll.Size = New System.Drawing.Size(23, 22)
        Me.tsLogAll.Text = "ToolStripButton1"
        Me.tsLogAll.ToolTipText = "All.log"
        '
        'tsLogOpen
        '
        Me.tsLogOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsLogOpen.Image = CType(resources.GetObject("tsLogOpen.Image"), System.Drawing.Image)
        Me.tsLogOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLogOpen.Name = "tsLogOpen"
        Me.tsLogOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsLogOpen.Text = "ToolStripButton1"
        Me.tsLogOpen.ToolTipText = "Open Logfile"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel1.Text = "Find :"
        '
        'tsLogFind
        '
        Me.tsLogFind.Name = "tsLogFind"
        Me.tsLogFind.Size = New System.Drawing.Size(250, 25)
        '
        'tsLogFindNext
        '
        Me.tsLogFindNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsLogFindNext.Image = CType(resources.GetObject("tsLogFindNext.Image"), System.Drawing.Image)
        Me.tsLogFindNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsLogFindNext.Name = "tsLogFindNext"
        Me.tsLogFindNext.Size = New System.Drawing.Size(61, 22)
        Me.tsLogFindNext.Text = "Find Next"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripLabel2.Text = "View Last"
        '
        'tsLogViewSize
        '
        Me.tsLogViewSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsLogViewSize.Items.AddRange(New Object() {"50", "100", "250", "500", "1000", "5000", "Max"})
        Me.tsLogViewSize.Name = "tsLogViewSize"
    End Sub

End Class
