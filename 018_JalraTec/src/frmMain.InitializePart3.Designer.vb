Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim Document4 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(290, 359)
        Me.KryptonPage4.Text = ""
        Me.KryptonPage4.TextDescription = ""
        Me.KryptonPage4.TextTitle = "Workflow Diagram"
        Me.KryptonPage4.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage4.UniqueName = "87E5E16712764B0987E5E16712764B09"
        Me.ksWorkflowInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ksWorkflowInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ksWorkflowInfo.Location = New System.Drawing.Point(0, 0)
        Me.ksWorkflowInfo.Name = "ksWorkflowInfo"
        Me.ksWorkflowInfo.Orientation = System.Windows.Forms.Orientation.Horizontal
        'ksWorkflowInfo.Panel1
        '
        Me.ksWorkflowInfo.Panel1.Controls.Add(Me.KryptonNavigator4)
        '
        'ksWorkflowInfo.Panel2
        '
        Me.ksWorkflowInfo.Panel2.Controls.Add(Me.KryptonNavigator5)
        Me.ksWorkflowInfo.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.ksWorkflowInfo.Size = New System.Drawing.Size(85, 384)
        Me.ksWorkflowInfo.SplitterDistance = 207
        Me.ksWorkflowInfo.TabIndex = 0
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator4.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator4.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator4.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator4.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator4.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator4.Name = "KryptonNavigator4"
        Me.KryptonNavigator4.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage5})
        Me.KryptonNavigator4.SelectedIndex = 0
        Me.KryptonNavigator4.Size = New System.Drawing.Size(85, 207)
        Me.KryptonNavigator4.TabIndex = 0
        Me.KryptonNavigator4.Text = "KryptonNavigator4"
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.rtWorkflowInfo)
        Me.KryptonPage5.Flags = 65535
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(83, 182)
        Me.KryptonPage5.Text = ""
        Me.KryptonPage5.TextDescription = ""
        Me.KryptonPage5.TextTitle = "Workflow Info"
        Me.KryptonPage5.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage5.UniqueName = "E748092293AB4263E748092293AB4263"
        '
        'rtWorkflowInfo
        '
        Me.rtWorkflowInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Document4.FooterText = Nothing
        Document4.HeaderText = Nothing
        Me.rtWorkflowInfo.Document = Document4
        Me.rtWorkflowInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtWorkflowInfo.IndentationGuidesVisible = False
        Me.rtWorkflowInfo.IndicatorMarginVisible = False
        Me.rtWorkflowInfo.Location = New System.Drawing.Point(0, 0)
        Me.rtWorkflowInfo.Name = "rtWorkflowInfo"
        Me.rtWorkflowInfo.ScrollBarType = ActiproSoftware.SyntaxEditor.ScrollBarType.Both
        Me.rtWorkflowInfo.SelectionMarginWidth = 5
        Me.rtWorkflowInfo.Size = New System.Drawing.Size(83, 182)
        Me.rtWorkflowInfo.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.rtWorkflowInfo.TabIndex = 0
        Me.rtWorkflowInfo.WordWrap = ActiproSoftware.SyntaxEditor.WordWrapType.Word
        '
        'KryptonNavigator5
        '
        Me.KryptonNavigator5.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator5.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator5.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator5.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator5.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator5.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator5.Name = "KryptonNavigator5"
        Me.KryptonNavigator5.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator5.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageProperties})
        Me.KryptonNavigator5.SelectedIndex = 0
        Me.KryptonNavigator5.Size = New System.Drawing.Size(85, 172)
        Me.KryptonNavigator5.TabIndex = 0
        Me.KryptonNavigator5.Text = "KryptonNavigator5"
        '
        'pageProperties
        '
        Me.pageProperties.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageProperties.Controls.Add(Me.PropertyGridCommand)
        Me.pageProperties.Flags = 65535
        Me.pageProperties.LastVisibleSet = True
        Me.pageProperties.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageProperties.Name = "pageProperties"
        Me.pageProperties.Size = New System.Drawing.Size(83, 147)
        Me.pageProperties.Text = ""
        Me.pageProperties.TextDescription = ""
        Me.pageProperties.TextTitle = "Plugin Properties"
        Me.pageProperties.ToolTipTitle = "Page ToolTip"
        Me.pageProperties.UniqueName = "0134F9B9796F4BEB0134F9B9796F4BEB"
        '
        'PropertyGridCommand
        '
        Me.PropertyGridCommand.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGridCommand.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGridCommand.Name = "PropertyGridCommand"
        Me.PropertyGridCommand.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGridCommand.Size = New System.Drawing.Size(83, 147)
        Me.PropertyGridCommand.TabIndex = 0
        '
        'tsWorkflow
        '
        Me.tsWorkflow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.tsWorkflow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsWorkflowArrange, Me.tsWorkflowArrangeLR, Me.ToolStripSeparator22, Me.tsWorkflowPrint, Me.ToolStripSeparator23, Me.tsWorkflowClearScript, Me.tsWorkflowRefresh, Me.ToolStripSeparator25, Me.tsWorkflowPresetDatabases, Me.tsWorkflowQueryDatabase, Me.tsWorkflowSepDatabase})
        Me.tsWorkflow.Location = New System.Drawing.Point(0, 0)
        Me.tsWorkflow.Name = "tsWorkflow"
        Me.tsWorkflow.Size = New System.Drawing.Size(663, 25)
        Me.tsWorkflow.TabIndex = 4
        Me.tsWorkflow.Text = "ToolStrip1"
        '
        'tsWorkflowArrange
        '
        Me.tsWorkflowArrange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowArrange.Image = CType(resources.GetObject("tsWorkflowArrange.Image"), System.Drawing.Image)
        Me.tsWorkflowArrange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowArrange.Name = "tsWorkflowArrange"
        Me.tsWorkflowArrange.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowArrange.Text = "ToolStripButton1"
        Me.tsWorkflowArrange.ToolTipText = "Arrange Diagram Top to Bottom"
        '
        'tsWorkflowArrangeLR
        '
        Me.tsWorkflowArrangeLR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowArrangeLR.Image = CType(resources.GetObject("tsWorkflowArrangeLR.Image"), System.Drawing.Image)
        Me.tsWorkflowArrangeLR.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowArrangeLR.Name = "tsWorkflowArrangeLR"
        Me.tsWorkflowArrangeLR.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowArrangeLR.Text = "ToolStripButton1"
        Me.tsWorkflowArrangeLR.ToolTipText = "Arrange Diagram Left to Right"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'tsWorkflowPrint
        '
        Me.tsWorkflowPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowPrint.Image = CType(resources.GetObject("tsWorkflowPrint.Image"), System.Drawing.Image)
        Me.tsWorkflowPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowPrint.Name = "tsWorkflowPrint"
        Me.tsWorkflowPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowPrint.Text = "Print Workflow Diagram"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'tsWorkflowClearScript
        '
        Me.tsWorkflowClearScript.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowClearScript.Image = CType(resources.GetObject("tsWorkflowClearScript.Image"), System.Drawing.Image)
        Me.tsWorkflowClearScript.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowClearScript.Name = "tsWorkflowClearScript"
        Me.tsWorkflowClearScript.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowClearScript.ToolTipText = "Clear Workflow"
        '
        'tsWorkflowRefresh
        '
        Me.tsWorkflowRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowRefresh.Image = CType(resources.GetObject("tsWorkflowRefresh.Image"), System.Drawing.Image)
        Me.tsWorkflowRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowRefresh.Name = "tsWorkflowRefresh"
        Me.tsWorkflowRefresh.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowRefresh.Text = "Refresh Diagram"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'tsWorkflowPresetDatabases
        '
        Me.tsWorkflowPresetDatabases.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowPresetDatabases.Image = CType(resources.GetObject("tsWorkflowPresetDatabases.Image"), System.Drawing.Image)
        Me.tsWorkflowPresetDatabases.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowPresetDatabases.Name = "tsWorkflowPresetDatabases"
        Me.tsWorkflowPresetDatabases.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowPresetDatabases.Text = "ToolStripButton1"
        Me.tsWorkflowPresetDatabases.ToolTipText = "Manage Databases"
        '
        'tsWorkflowQueryDatabase
        '
        Me.tsWorkflowQueryDatabase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsWorkflowQueryDatabase.Image = CType(resources.GetObject("tsWorkflowQueryDatabase.Image"), System.Drawing.Image)
        Me.tsWorkflowQueryDatabase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsWorkflowQueryDatabase.Name = "tsWorkflowQueryDatabase"
        Me.tsWorkflowQueryDatabase.Size = New System.Drawing.Size(23, 22)
        Me.tsWorkflowQueryDatabase.Text = "ToolStripButton1"
        Me.tsWorkflowQueryDatabase.ToolTipText = "Query Database"
        '
        'tsWorkflowSepDatabase
        '
        Me.tsWorkflowSepDatabase.Name = "tsWorkflowSepDatabase"
        Me.tsWorkflowSepDatabase.Size = New System.Drawing.Size(6, 25)
        '
        'navDaemonVariables
        '
        Me.navDaemonVariables.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navDaemonVariables.Controls.Add(Me.KryptonNavigator6)
        Me.navDaemonVariables.Flags = 65535
        Me.navDaemonVariables.ImageSmall = CType(resources.GetObject("navDaemonVariables.ImageSmall"), System.Drawing.Image)
        Me.navDaemonVariables.LastVisibleSet = True
        Me.navDaemonVariables.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navDaemonVariables.Name = "navDaemonVariables"
        Me.navDaemonVariables.Size = New System.Drawing.Size(663, 387)
        Me.navDaemonVariables.Text = "Variables"
        Me.navDaemonVariables.ToolTipTitle = "Page ToolTip"
        Me.navDaemonVariables.UniqueName = "8E8BC259BECD49558E8BC259BECD4955"
        '
        'KryptonNavigator6
        '
        Me.KryptonNavigator6.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator6.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator6.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator6.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.KryptonNavigator6.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator6.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator6.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator6.Name = "KryptonNavigator6"
        Me.KryptonNavigator6.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator6.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage8})
        Me.KryptonNavigator6.SelectedIndex = 0
        Me.KryptonNavigator6.Size = New System.Drawing.Size(663, 387)
        Me.KryptonNavigator6.TabIndex = 6
        Me.KryptonNavigator6.Text = "KryptonNavigator6"
        '
        'KryptonPage8
        '
        Me.KryptonPage8.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage8.Controls.Add(Me.gridVariables)
        Me.KryptonPage8.Flags = 65535
        Me.KryptonPage8.LastVisibleSet = True
        Me.KryptonPage8.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage8.Name = "KryptonPage8"
        Me.KryptonPage8.Size = New System.Drawing.Size(663, 363)
        Me.KryptonPage8.Text = ""
        Me.KryptonPage8.TextDescription = ""
        Me.KryptonPage8.TextTitle = "Variables"
        Me.KryptonPage8.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage8.UniqueName = "305F31533F1E481E305F31533F1E481E"
        '
        'gridVariables
        '
        Me.gridVariables.AllowUserToResizeRows = False
        Me.gridVariables.AutoGenerateColumns = False
        Me.gridVariables.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridVariables.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colValue, Me.colGroup, Me.colReadOnly, Me.colDescription})
        Me.gridVariables.DataMember = "tableVariables"
        Me.gridVariables.DataSource = Me.dataVariables
        Me.gridVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVariables.Location = New System.Drawing.Point(0, 0)
        Me.gridVariables.Name = "gridVariables"
        Me.gridVariables.RowTemplate.Height = 27
        Me.gridVariables.Size = New System.Drawing.Size(663, 363)
        Me.gridVariables.TabIndex = 1
        '
        'colName
        '
        Me.colName.DataPropertyName = "varName"
        Me.colName.FillWeight = 25.0!
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        '
        'colValue
        '
        Me.colValue.DataPropertyName = "varValue"
        Me.colValue.FillWeight = 25.0!
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        '
        'colGroup
        '
        Me.colGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colGroup.DataPropertyName = "varGroup"
        Me.colGroup.DataSource = Me.dataVariables
        Me.colGroup.DisplayMember = "tableVariableGroups.varGroup"
        Me.colGroup.HeaderText = "Group"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colGroup.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colGroup.Width = 69
        '
        'dataVariables
        '
        Me.dataVariables.DataSetName = "DataSetVariables"
        Me.dataVariables.Tables.AddRange(New System.Data.DataTable() {Me.dtVariables, Me.dtSharedVariables, Me.dtACR, Me.dtVarGroups})
        '
        'dtVariables
        '
        Me.dtVariables.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn11, Me.DataColumn7})
        Me.dtVariables.TableName = "tableVariables"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Variable Name"
        Me.DataColumn1.ColumnName = "varName"
        Me.DataColumn1.DefaultValue = ""
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Variable Data"
        Me.DataColumn2.ColumnName = "varValue"
        Me.DataColumn2.DefaultValue = ""
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Description"
        Me.DataColumn3.ColumnName = "varDescription"
        Me.DataColumn3.DefaultValue = ""
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "varGroup"
        Me.DataColumn11.DefaultValue = "Default"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "varReadOnly"
        Me.DataColumn7.DataType = GetType(Boolean)
        Me.DataColumn7.DefaultValue = CType(0, Boolean)
        '
        'dtSharedVariables
        '
        Me.dtSharedVariables.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn12, Me.DataColumn8})
        Me.dtSharedVariables.TableName = "tableSharedVariables"
        '
        'DataColumn4
        '
        Me.DataColumn4.Caption = "Name"
        Me.DataColumn4.ColumnName = "varName"
        Me.DataColumn4.DefaultValue = ""
        '
        'DataColumn5
        '
        Me.DataColumn5.Caption = "Value"
        Me.DataColumn5.ColumnName = "varValue"
        Me.DataColumn5.DefaultValue = ""
        '
        'DataColumn6
        '
        Me.DataColumn6.Caption = "Description"
        Me.DataColumn6.ColumnName = "varDescription"
        Me.DataColumn6.DefaultValue = ""
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "varGroup"
        Me.DataColumn12.DefaultValue = "Default"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "varReadOnly"
        Me.DataColumn8.DataType = GetType(Boolean)
        Me.DataColumn8.DefaultValue = CType(0, Boolean)
        '
        'dtACR
        '
        Me.dtACR.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn9, Me.DataColumn10})
        Me.dtACR.TableName = "tableACR"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "varACR"
        Me.DataColumn9.DefaultValue = ""
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "varDescription"
        Me.DataColumn10.DefaultValue = ""
        '
        'dtVarGroups
        '
        Me.dtVarGroups.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn13, Me.DataColumn14})
        Me.dtVarGroups.TableName = "tableVariableGroups"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "varGroup"
        Me.DataColumn13.DefaultValue = ""
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "varDescription"
        Me.DataColumn14.DefaultValue = ""
        '
        'colReadOnly
        '
        Me.colReadOnly.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colReadOnly.DataPropertyName = "varReadOnly"
        Me.colReadOnly.HeaderText = "ReadOnly"
        Me.colReadOnly.Name = "colReadOnly"
        Me.colReadOnly.Width = 68
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "varDescription"
        Me.colDescription.FillWeight = 50.0!
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        '
        'navPrefs
        '
        Me.navPrefs.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefs.Controls.Add(Me.navPrefsMain)
        Me.navPrefs.Flags = 65535
        Me.navPrefs.ImageSmall = CType(resources.GetObject("navPrefs.ImageSmall"), System.Drawing.Image)
        Me.navPrefs.LastVisibleSet = True
        Me.navPrefs.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefs.Name = "navPrefs"
        Me.navPrefs.Size = New System.Drawing.Size(663, 409)
        Me.navPrefs.Text = "Configuration"
        Me.navPrefs.ToolTipTitle = "Page ToolTip"
        Me.navPrefs.UniqueName = "EDD0CDF918824E3BEDD0CDF918824E3B"
        '
        'navPrefsMain
        '
        Me.navPrefsMain.AllowPageReorder = False
        Me.navPrefsMain.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.navPrefsMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navPrefsMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navPrefsMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navPrefsMain.Location = New System.Drawing.Point(0, 0)
        Me.navPrefsMain.Name = "navPrefsMain"
        Me.navPrefsMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navPrefsMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navPrefsGeneral, Me.navPrefsLogging, Me.navPrefsAdvanced, Me.navSharedVariables, Me.navPrefsLists})
        Me.navPrefsMain.SelectedIndex = 0
        Me.navPrefsMain.Size = New System.Drawing.Size(663, 409)
        Me.navPrefsMain.StateCommon.RibbonTab.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navPrefsMain.TabIndex = 1
        Me.navPrefsMain.Text = "KryptonNavigator3"
        '
        'navPrefsGeneral
        '
        Me.navPrefsGeneral.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonNavigator9)
        Me.navPrefsGeneral.Controls.Add(Me.txtBackupDirectory)
        Me.navPrefsGeneral.Controls.Add(Me.txtDaemonDescription)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonLabel9)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonLabel8)
        Me.navPrefsGeneral.Controls.Add(Me.chkAutoBackup)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonLabel7)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonLabel6)
        Me.navPrefsGeneral.Controls.Add(Me.KryptonLabel1)
        Me.navPrefsGeneral.Controls.Add(Me.cmbAutoBackup)
        Me.navPrefsGeneral.Controls.Add(Me.kbBrowseBackupDir)
        Me.navPrefsGeneral.Flags = 65535
        Me.navPrefsGeneral.LastVisibleSet = True
        Me.navPrefsGeneral.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefsGeneral.Name = "navPrefsGeneral"
        Me.navPrefsGeneral.Size = New System.Drawing.Size(661, 378)
        Me.navPrefsGeneral.Text = "General"
        Me.navPrefsGeneral.ToolTipTitle = "Page ToolTip"
        Me.navPrefsGeneral.UniqueName = "BCE66FB7C033403EBCE66FB7C033403E"
        '
        'KryptonNavigator9
        '
        Me.KryptonNavigator9.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator9.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator9.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator9.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ContextMenuItemSplit
        Me.KryptonNavigator9.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator9.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator9.Location = New System.Drawing.Point(128, 100)
        Me.KryptonNavigator9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonNavigator9.Name = "KryptonNavigator9"
        Me.KryptonNavigator9.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator9.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage10})
        Me.KryptonNavigator9.SelectedIndex = 0
        Me.KryptonNavigator9.Size = New System.Drawing.Size(406, 70)
        Me.KryptonNavigator9.TabIndex = 41
        Me.KryptonNavigator9.Text = "KryptonNavigator9"
        '
        'KryptonPage10
        '
        Me.KryptonPage10.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage10.Controls.Add(Me.cmdClearRevision)
        Me.KryptonPage10.Controls.Add(Me.txtRevision)
        Me.KryptonPage10.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage10.Controls.Add(Me.txtMinor)
        Me.KryptonPage10.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage10.Controls.Add(Me.txtMajor)
        Me.KryptonPage10.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage10.Flags = 65535
        Me.KryptonPage10.LastVisibleSet = True
        Me.KryptonPage10.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage10.Name = "KryptonPage10"
        Me.KryptonPage10.Size = New System.Drawing.Size(402, 50)
        Me.KryptonPage10.Text = "KryptonPage10"
        Me.KryptonPage10.TextTitle = "Version Info"
        Me.KryptonPage10.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage10.UniqueName = "89D859812B99473089D859812B994730"
        '
        'cmdClearRevision
        '
        Me.cmdClearRevision.Location = New System.Drawing.Point(377, 11)
        Me.cmdClearRevision.Name = "cmdClearRevision"
        Me.cmdClearRevision.Size = New System.Drawing.Size(18, 24)
        Me.cmdClearRevision.TabIndex = 30
        Me.cmdClearRevision.Values.Text = "x"
        '
        'txtRevision
        '
        Me.txtRevision.Location = New System.Drawing.Point(286, 15)
        Me.txtRevision.Name = "txtRevision"
        Me.txtRevision.ReadOnly = True
        Me.txtRevision.Size = New System.Drawing.Size(87, 20)
        Me.txtRevision.TabIndex = 29
        Me.txtRevision.Text = "0"
        Me.txtRevision.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(218, 15)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(62, 22)
        Me.KryptonLabel4.TabIndex = 20
        Me.KryptonLabel4.Values.Text = "Revision :"
        '
        'txtMinor
        '
        Me.txtMinor.Location = New System.Drawing.Point(165, 15)
        Me.txtMinor.Name = "txtMinor"
        Me.txtMinor.Size = New System.Drawing.Size(30, 20)
        Me.txtMinor.TabIndex = 28
        Me.txtMinor.Text = "0"
        Me.txtMinor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(110, 15)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(49, 22)
        Me.KryptonLabel3.TabIndex = 19
        Me.KryptonLabel3.Values.Text = "Minor :"
        '
        'txtMajor
        '
        Me.txtMajor.Location = New System.Drawing.Point(69, 15)
        Me.txtMajor.Name = "txtMajor"
        Me.txtMajor.Size = New System.Drawing.Size(30, 20)
        Me.txtMajor.TabIndex = 27
        Me.txtMajor.Text = "0"
        Me.txtMajor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(15, 15)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(48, 22)
        Me.KryptonLabel2.TabIndex = 18
        Me.KryptonLabel2.Values.Text = "Major :"
        '
        'txtBackupDirectory
        '
        Me.txtBackupDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBackupDirectory.Location = New System.Drawing.Point(128, 38)
        Me.txtBackupDirectory.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.txtBackupDirectory.Name = "txtBackupDirectory"
        Me.txtBackupDirectory.Size = New System.Drawing.Size(491, 20)
        Me.txtBackupDirectory.TabIndex = 40
        '
        'txtDaemonDescription
        '
        Me.txtDaemonDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDaemonDescription.Location = New System.Drawing.Point(128, 10)
        Me.txtDaemonDescription.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDaemonDescription.Name = "txtDaemonDescription"
        Me.txtDaemonDescription.Size = New System.Drawing.Size(522, 20)
        Me.txtDaemonDescription.TabIndex = 38
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(328, 66)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(75, 22)
        Me.KryptonLabel9.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel9.TabIndex = 37
        Me.KryptonLabel9.Values.Text = "generations"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(230, 66)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(44, 22)
        Me.KryptonLabel8.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel8.TabIndex = 36
        Me.KryptonLabel8.Values.Text = "Keep :"
        '
        'chkAutoBackup
        '
        Me.chkAutoBackup.Location = New System.Drawing.Point(128, 66)
        Me.chkAutoBackup.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.chkAutoBackup.Name = "chkAutoBackup"
        Me.chkAutoBackup.Size = New System.Drawing.Size(93, 22)
        Me.chkAutoBackup.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.chkAutoBackup.TabIndex = 35
        Me.chkAutoBackup.Values.Text = "Auto Backup"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel7.Location = New System.Drawing.Point(0, 335)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(661, 43)
        Me.KryptonLabel7.StateCommon.Padding = New System.Windows.Forms.Padding(10)
        Me.KryptonLabel7.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel7.TabIndex = 34
        Me.KryptonLabel7.Values.Text = "NOTE: green colored settings are global-settings (not daemon-specific)"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(18, 38)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(109, 22)
        Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel6.StateNormal.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel6.TabIndex = 33
        Me.KryptonLabel6.Values.Text = "Backup Directory :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(48, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(79, 22)
        Me.KryptonLabel1.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel1.TabIndex = 31
        Me.KryptonLabel1.Values.Text = "Description :"
        '
        'cmbAutoBackup
        '
        Me.cmbAutoBackup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAutoBackup.DropDownWidth = 42
        Me.cmbAutoBackup.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50"})
        Me.cmbAutoBackup.Location = New System.Drawing.Point(280, 66)
        Me.cmbAutoBackup.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.cmbAutoBackup.Name = "cmbAutoBackup"
        Me.cmbAutoBackup.Size = New System.Drawing.Size(42, 21)
        Me.cmbAutoBackup.TabIndex = 30
        '
        'kbBrowseBackupDir
        '
        Me.kbBrowseBackupDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kbBrowseBackupDir.AutoSize = True
        Me.kbBrowseBackupDir.Location = New System.Drawing.Point(625, 34)
        Me.kbBrowseBackupDir.Name = "kbBrowseBackupDir"
        Me.kbBrowseBackupDir.Size = New System.Drawing.Size(25, 24)
        Me.kbBrowseBackupDir.TabIndex = 29
        Me.kbBrowseBackupDir.Values.Image = CType(resources.GetObject("kbBrowseBackupDir.Values.Image"), System.Drawing.Image)
        Me.kbBrowseBackupDir.Values.Text = ""
        '
        'navPrefsLogging
        '
        Me.navPrefsLogging.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navPrefsLogging.Controls.Add(Me.chkLog2Database)
        Me.navPrefsLogging.Controls.Add(Me.navLog2Database)
        Me.navPrefsLogging.Controls.Add(Me.KryptonLabel12)
        Me.navPrefsLogging.Controls.Add(Me.panelLog)
        Me.navPrefsLogging.Controls.Add(Me.chkVerboseLogging)
        Me.navPrefsLogging.Controls.Add(Me.chkAutologInternal)
        Me.navPrefsLogging.Controls.Add(Me.chkLog2Disk)
        Me.navPrefsLogging.Flags = 65535
        Me.navPrefsLogging.LastVisibleSet = True
        Me.navPrefsLogging.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navPrefsLogging.Name = "navPrefsLogging"
        Me.navPrefsLogging.Size = New System.Drawing.Size(661, 378)
        Me.navPrefsLogging.Text = "Logging"
        Me.navPrefsLogging.ToolTipTitle = "Page ToolTip"
        Me.navPrefsLogging.UniqueName = "81B52375E55B444A81B52375E55B444A"
        '
        'chkLog2Database
        '
        Me.chkLog2Database.Location = New System.Drawing.Point(451, 168)
        Me.chkLog2Database.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkLog2Database.Name = "chkLog2Database"
        Me.chkLog2Database.Size = New System.Drawing.Size(60, 22)
        Me.chkLog2Database.TabIndex = 6
        Me.chkLog2Database.Values.Text = "Enable"
        '
        'navLog2Database
        '
        Me.navLog2Database.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navLog2Database.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navLog2Database.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navLog2Database.Enabled = False
        Me.navLog2Database.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ContextMenuItemSplit
        Me.navLog2Database.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navLog2Database.Header.HeaderVisibleSecondary = False
        Me.navLog2Database.Location = New System.Drawing.Point(62, 167)
        Me.navLog2Database.Name = "navLog2Database"
        Me.navLog2Database.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navLog2Database.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navLog2Database.SelectedIndex = 0
        Me.navLog2Database.Size = New System.Drawing.Size(450, 176)
        Me.navLog2Database.TabIndex = 36
        Me.navLog2Database.Text = "KryptonNavigator1"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.Panel1)
        Me.KryptonPage2.Controls.Add(Me.txtQueryLogTablename)
        Me.KryptonPage2.Controls.Add(Me.lblQueryLog)
        Me.KryptonPage2.Controls.Add(Me.picQueryLogTablename)
        Me.KryptonPage2.Controls.Add(Me.chkLogOnlineQueries)
        Me.KryptonPage2.Controls.Add(Me.chkOnlyLogErrors)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage2.Controls.Add(Me.txtLog2DatabaseTablename)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage2.Controls.Add(Me.picLog2DatabaseTablename)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(446, 150)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Log to database"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "DCBE06537E1E4150E89298ABAAC1B9D0"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(155, 128)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(68, 1)
        Me.Panel1.TabIndex = 43
        '
        'txtQueryLogTablename
        '
        Me.txtQueryLogTablename.Enabled = False
        Me.txtQueryLogTablename.Location = New System.Drawing.Point(250, 118)
        Me.txtQueryLogTablename.Name = "txtQueryLogTablename"
        Me.txtQueryLogTablename.Size = New System.Drawing.Size(181, 20)
        Me.txtQueryLogTablename.TabIndex = 11
        Me.txtQueryLogTablename.Text = "QUERYLOG"
        '
        'lblQueryLog
        '
        Me.lblQueryLog.Enabled = False
        Me.lblQueryLog.Location = New System.Drawing.Point(245, 96)
        Me.lblQueryLog.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.lblQueryLog.Name = "lblQueryLog"
        Me.lblQueryLog.Size = New System.Drawing.Size(82, 22)
        Me.lblQueryLog.TabIndex = 41
        Me.lblQueryLog.Values.Text = "Table Name :"
        '
        'picQueryLogTablename
        '
        Me.picQueryLogTablename.BackColor = System.Drawing.Color.Transparent
        Me.picQueryLogTablename.Enabled = False
        Me.picQueryLogTablename.Image = My.Resources.Resources.pin_green
        Me.picQueryLogTablename.Location = New System.Drawing.Point(228, 120)
        Me.picQueryLogTablename.Name = "picQueryLogTablename"
        Me.picQueryLogTablename.Size = New System.Drawing.Size(16, 16)
        Me.picQueryLogTablename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQueryLogTablename.TabIndex = 40
        Me.picQueryLogTablename.TabStop = False
        '
        'chkLogOnlineQueries
        '
        Me.chkLogOnlineQueries.Location = New System.Drawing.Point(28, 116)
        Me.chkLogOnlineQueries.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkLogOnlineQueries.Name = "chkLogOnlineQueries"
        Me.chkLogOnlineQueries.Size = New System.Drawing.Size(128, 22)
        Me.chkLogOnlineQueries.TabIndex = 10
        Me.chkLogOnlineQueries.Values.Text = "Log Online Queries"
        '
        'chkOnlyLogErrors
        '
        Me.chkOnlyLogErrors.Location = New System.Drawing.Point(28, 28)
        Me.chkOnlyLogErrors.Margin = New System.Windows.Forms.Padding(10, 5, 3, 3)
        Me.chkOnlyLogErrors.Name = "chkOnlyLogErrors"
        Me.chkOnlyLogErrors.Size = New System.Drawing.Size(108, 22)
        Me.chkOnlyLogErrors.TabIndex = 8
        Me.chkOnlyLogErrors.Values.Text = "Only Log Errors"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel14.Location = New System.Drawing.Point(250, 53)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(141, 38)
        Me.KryptonLabel14.TabIndex = 37
        Me.KryptonLabel14.Values.Text = "Instance # will be added" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "automatically"
        '
        'txtLog2DatabaseTablename
        '
        Me.txtLog2DatabaseTablename.Location = New System.Drawing.Point(250, 30)
        Me.txtLog2DatabaseTablename.Name = "txtLog2DatabaseTablename"
        Me.txtLog2DatabaseTablename.Size = New System.Drawing.Size(181, 20)
        Me.txtLog2DatabaseTablename.TabIndex = 9
        Me.txtLog2DatabaseTablename.Text = "LOGGING"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(245, 8)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(130, 22)
        Me.KryptonLabel13.TabIndex = 35
        '
    End Sub

End Class
