<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandQueryDatabase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Document4 As ActiproSoftware.SyntaxEditor.Document = New ActiproSoftware.SyntaxEditor.Document()
        Dim Document1 As ActiproSoftware.SyntaxEditor.Document
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandQueryDatabase))
        Document1 = New ActiproSoftware.SyntaxEditor.Document()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.navInteractive = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmdRunQuery = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtInteractive = New ActiproSoftware.SyntaxEditor.SyntaxEditor()
        Me.lblFunctionDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblDestination = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picDestination = New System.Windows.Forms.PictureBox()
        Me.cmbDestination = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.listFunctions = New System.Windows.Forms.ListBox()
        Me.listColumns = New System.Windows.Forms.ListBox()
        Me.listTables = New System.Windows.Forms.ListBox()
        Me.listStatements = New System.Windows.Forms.ListBox()
        Me.cmdGetDatabaseInfo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkIgnoreErrors = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageQuery = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.tsQuery = New System.Windows.Forms.ToolStrip()
        Me.tsQueryUppercase = New System.Windows.Forms.ToolStripButton()
        Me.tsQueryLowercase = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.picQuery = New System.Windows.Forms.PictureBox()
        Me.txtQuery = New ActiproSoftware.SyntaxEditor.SyntaxEditor()
        Me.pagePreview = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbQueries = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.tsPreview = New System.Windows.Forms.ToolStrip()
        Me.tsPreviewRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsPreviewMoveToFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsPreviewMoveToLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsPreviewToggleInteractive = New System.Windows.Forms.ToolStripButton()
        Me.tsPreviewAutosizeColumns = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsPreviewInfo = New System.Windows.Forms.ToolStripLabel()
        Me.gridPreview = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.cmbFunctions = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picHandle = New System.Windows.Forms.PictureBox()
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmFunctions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToQueryFunctions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFunctionsAdd2Interactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmTables = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToQueryTables = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTablesAdd2Interactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmColumns = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToQueryColumns = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColumnsAdd2Interactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmStatements = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddToQueryStatements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatementAdd2Interactive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.sbInfo = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navInteractive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navInteractive.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDestination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageQuery.SuspendLayout()
        Me.tsQuery.SuspendLayout()
        CType(Me.picQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pagePreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pagePreview.SuspendLayout()
        CType(Me.cmbQueries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsPreview.SuspendLayout()
        CType(Me.gridPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmFunctions.SuspendLayout()
        Me.cmTables.SuspendLayout()
        Me.cmColumns.SuspendLayout()
        Me.cmStatements.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(961, 513)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navInteractive)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblFunctionDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbDestination)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listFunctions)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listColumns)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listTables)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listStatements)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdGetDatabaseInfo)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkIgnoreErrors)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFunctions)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(961, 513)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navInteractive
        '
        Me.navInteractive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.navInteractive.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navInteractive.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navInteractive.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navInteractive.Enabled = False
        Me.navInteractive.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navInteractive.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navInteractive.Header.HeaderVisibleSecondary = False
        Me.navInteractive.Location = New System.Drawing.Point(929, 33)
        Me.navInteractive.Name = "navInteractive"
        Me.navInteractive.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navInteractive.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navInteractive.SelectedIndex = 0
        Me.navInteractive.Size = New System.Drawing.Size(17, 186)
        Me.navInteractive.TabIndex = 178
        Me.navInteractive.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.cmdRunQuery)
        Me.KryptonPage1.Controls.Add(Me.txtInteractive)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(50, 163)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Interactive Query"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "6D0DB13F644840086D0DB13F64484008"
        '
        'cmdRunQuery
        '
        Me.cmdRunQuery.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdRunQuery.Location = New System.Drawing.Point(0, 139)
        Me.cmdRunQuery.Name = "cmdRunQuery"
        Me.cmdRunQuery.Size = New System.Drawing.Size(50, 24)
        Me.cmdRunQuery.TabIndex = 62
        Me.cmdRunQuery.Values.Text = "&Execute Query"
        '
        'txtInteractive
        '
        Me.txtInteractive.Dock = System.Windows.Forms.DockStyle.Top
        Document4.FooterText = Nothing
        Document4.HeaderText = Nothing
        Me.txtInteractive.Document = Document4
        Me.txtInteractive.IndicatorMarginVisible = False
        Me.txtInteractive.LineNumberMarginVisible = True
        Me.txtInteractive.LineNumberMarginWidth = 30
        Me.txtInteractive.Location = New System.Drawing.Point(0, 0)
        Me.txtInteractive.Margin = New System.Windows.Forms.Padding(3, 5, 5, 5)
        Me.txtInteractive.Name = "txtInteractive"
        Me.txtInteractive.Size = New System.Drawing.Size(50, 137)
        Me.txtInteractive.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.txtInteractive.TabIndex = 61
        '
        'lblFunctionDescription
        '
        Me.lblFunctionDescription.AutoSize = False
        Me.lblFunctionDescription.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblFunctionDescription.Location = New System.Drawing.Point(10, 195)
        Me.lblFunctionDescription.Name = "lblFunctionDescription"
        Me.lblFunctionDescription.Size = New System.Drawing.Size(918, 20)
        Me.lblFunctionDescription.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblFunctionDescription.TabIndex = 177
        Me.lblFunctionDescription.Values.Text = "Function Description"
        '
        'lblDestination
        '
        Me.lblDestination.Location = New System.Drawing.Point(27, 64)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(146, 19)
        Me.lblDestination.TabIndex = 176
        Me.lblDestination.Values.Text = "Output Handle (optional) :"
        '
        'picDestination
        '
        Me.picDestination.BackColor = System.Drawing.Color.Transparent
        Me.picDestination.Image = CType(resources.GetObject("picDestination.Image"), System.Drawing.Image)
        Me.picDestination.Location = New System.Drawing.Point(10, 89)
        Me.picDestination.Name = "picDestination"
        Me.picDestination.Size = New System.Drawing.Size(16, 16)
        Me.picDestination.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestination.TabIndex = 175
        Me.picDestination.TabStop = False
        '
        'cmbDestination
        '
        Me.cmbDestination.DropDownWidth = 207
        Me.cmbDestination.Location = New System.Drawing.Point(32, 86)
        Me.cmbDestination.Name = "cmbDestination"
        Me.cmbDestination.Size = New System.Drawing.Size(219, 21)
        Me.cmbDestination.TabIndex = 174
        '
        'listFunctions
        '
        Me.listFunctions.FormattingEnabled = True
        Me.listFunctions.Location = New System.Drawing.Point(727, 59)
        Me.listFunctions.Name = "listFunctions"
        Me.listFunctions.Size = New System.Drawing.Size(196, 134)
        Me.listFunctions.TabIndex = 173
        '
        'listColumns
        '
        Me.listColumns.FormattingEnabled = True
        Me.listColumns.Location = New System.Drawing.Point(565, 33)
        Me.listColumns.Name = "listColumns"
        Me.listColumns.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listColumns.Size = New System.Drawing.Size(156, 160)
        Me.listColumns.TabIndex = 172
        '
        'listTables
        '
        Me.listTables.FormattingEnabled = True
        Me.listTables.Location = New System.Drawing.Point(403, 33)
        Me.listTables.Name = "listTables"
        Me.listTables.Size = New System.Drawing.Size(156, 160)
        Me.listTables.TabIndex = 171
        '
        'listStatements
        '
        Me.listStatements.FormattingEnabled = True
        Me.listStatements.Items.AddRange(New Object() {"SELECT ", "UPDATE ", "DELETE ", "INSERT ", "FROM ", "INTO ", "DISTINCT ", "WHERE ", "VALUES () ", "ORDER BY ", "ASC ", "DESC ", "SET "})
        Me.listStatements.Location = New System.Drawing.Point(287, 33)
        Me.listStatements.Name = "listStatements"
        Me.listStatements.Size = New System.Drawing.Size(110, 160)
        Me.listStatements.TabIndex = 170
        '
        'cmdGetDatabaseInfo
        '
        Me.cmdGetDatabaseInfo.Enabled = False
        Me.cmdGetDatabaseInfo.Location = New System.Drawing.Point(257, 30)
        Me.cmdGetDatabaseInfo.Name = "cmdGetDatabaseInfo"
        Me.cmdGetDatabaseInfo.Size = New System.Drawing.Size(24, 24)
        Me.cmdGetDatabaseInfo.TabIndex = 169
        Me.cmdGetDatabaseInfo.Values.Image = CType(resources.GetObject("cmdGetDatabaseInfo.Values.Image"), System.Drawing.Image)
        Me.cmdGetDatabaseInfo.Values.Text = ""
        '
        'chkIgnoreErrors
        '
        Me.chkIgnoreErrors.LabelStyle = CType(0, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.chkIgnoreErrors.Location = New System.Drawing.Point(32, 113)
        Me.chkIgnoreErrors.Name = "chkIgnoreErrors"
        Me.chkIgnoreErrors.Size = New System.Drawing.Size(140, 19)
        Me.chkIgnoreErrors.TabIndex = 168
        Me.chkIgnoreErrors.Text = "Ignore Errors (runtime)"
        Me.chkIgnoreErrors.Values.Text = "Ignore Errors (runtime)"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel7.Location = New System.Drawing.Point(10, 176)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(205, 25)
        Me.KryptonLabel7.TabIndex = 167
        Me.KryptonLabel7.Values.Text = ">> end all queries with semicolon ;"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel6.Location = New System.Drawing.Point(10, 153)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(219, 25)
        Me.KryptonLabel6.TabIndex = 166
        Me.KryptonLabel6.Values.Text = ">> lines starting with -- are comment"
        '
        'navMain
        '
        Me.navMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navMain.Location = New System.Drawing.Point(10, 223)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = CType(2, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageQuery, Me.pagePreview})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(936, 222)
        Me.navMain.TabIndex = 165
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageQuery
        '
        Me.pageQuery.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageQuery.Controls.Add(Me.tsQuery)
        Me.pageQuery.Controls.Add(Me.picQuery)
        Me.pageQuery.Controls.Add(Me.txtQuery)
        Me.pageQuery.Flags = 65535
        Me.pageQuery.ImageSmall = My.Resources.Resources.query_16xp
        Me.pageQuery.LastVisibleSet = True
        Me.pageQuery.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageQuery.Name = "pageQuery"
        Me.pageQuery.Size = New System.Drawing.Size(932, 192)
        Me.pageQuery.Text = "Queries"
        Me.pageQuery.ToolTipTitle = "Page ToolTip"
        Me.pageQuery.UniqueName = "4B9D6986746A47884B9D6986746A4788"
        '
        'tsQuery
        '
        Me.tsQuery.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsQuery.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsQueryUppercase, Me.tsQueryLowercase, Me.ToolStripSeparator3})
        Me.tsQuery.Location = New System.Drawing.Point(0, 0)
        Me.tsQuery.Name = "tsQuery"
        Me.tsQuery.Size = New System.Drawing.Size(932, 25)
        Me.tsQuery.TabIndex = 156
        Me.tsQuery.Text = "ToolStrip1"
        '
        'tsQueryUppercase
        '
        Me.tsQueryUppercase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsQueryUppercase.Image = CType(resources.GetObject("tsQueryUppercase.Image"), System.Drawing.Image)
        Me.tsQueryUppercase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsQueryUppercase.Name = "tsQueryUppercase"
        Me.tsQueryUppercase.Size = New System.Drawing.Size(23, 22)
        Me.tsQueryUppercase.Text = "ToolStripButton1"
        Me.tsQueryUppercase.ToolTipText = "Convert Selected Text to Uppercase"
        '
        'tsQueryLowercase
        '
        Me.tsQueryLowercase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsQueryLowercase.Image = CType(resources.GetObject("tsQueryLowercase.Image"), System.Drawing.Image)
        Me.tsQueryLowercase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsQueryLowercase.Name = "tsQueryLowercase"
        Me.tsQueryLowercase.Size = New System.Drawing.Size(23, 22)
        Me.tsQueryLowercase.Text = "ToolStripButton2"
        Me.tsQueryLowercase.ToolTipText = "Convert Selected Text to Lowercase"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'picQuery
        '
        Me.picQuery.BackColor = System.Drawing.Color.Transparent
        Me.picQuery.Image = CType(resources.GetObject("picQuery.Image"), System.Drawing.Image)
        Me.picQuery.Location = New System.Drawing.Point(5, 29)
        Me.picQuery.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picQuery.Name = "picQuery"
        Me.picQuery.Size = New System.Drawing.Size(16, 16)
        Me.picQuery.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picQuery.TabIndex = 155
        Me.picQuery.TabStop = False
        '
        'txtQuery
        '
        Me.txtQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Document1.FooterText = Nothing
        Document1.HeaderText = Nothing
        Me.txtQuery.Document = Document1
        Me.txtQuery.IndicatorMarginVisible = False
        Me.txtQuery.LineNumberMarginVisible = True
        Me.txtQuery.LineNumberMarginWidth = 30
        Me.txtQuery.Location = New System.Drawing.Point(25, 27)
        Me.txtQuery.Margin = New System.Windows.Forms.Padding(3, 5, 5, 5)
        Me.txtQuery.Name = "txtQuery"
        Me.txtQuery.Size = New System.Drawing.Size(904, 162)
        Me.txtQuery.SplitType = ActiproSoftware.SyntaxEditor.SyntaxEditorSplitType.None
        Me.txtQuery.TabIndex = 0
        '
        'pagePreview
        '
        Me.pagePreview.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pagePreview.Controls.Add(Me.KryptonLabel8)
        Me.pagePreview.Controls.Add(Me.cmbQueries)
        Me.pagePreview.Controls.Add(Me.tsPreview)
        Me.pagePreview.Controls.Add(Me.gridPreview)
        Me.pagePreview.Flags = 65535
        Me.pagePreview.ImageSmall = CType(resources.GetObject("pagePreview.ImageSmall"), System.Drawing.Image)
        Me.pagePreview.LastVisibleSet = True
        Me.pagePreview.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pagePreview.Name = "pagePreview"
        Me.pagePreview.Size = New System.Drawing.Size(932, 192)
        Me.pagePreview.Text = "Preview"
        Me.pagePreview.ToolTipTitle = "Page ToolTip"
        Me.pagePreview.UniqueName = "912BBDF0EF104383912BBDF0EF104383"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(9, 27)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(55, 19)
        Me.KryptonLabel8.TabIndex = 156
        Me.KryptonLabel8.Values.Text = "Queries :"
        '
        'cmbQueries
        '
        Me.cmbQueries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbQueries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQueries.DropDownWidth = 898
        Me.cmbQueries.Location = New System.Drawing.Point(69, 26)
        Me.cmbQueries.Name = "cmbQueries"
        Me.cmbQueries.Size = New System.Drawing.Size(863, 21)
        Me.cmbQueries.TabIndex = 4
        '
        'tsPreview
        '
        Me.tsPreview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsPreviewRefresh, Me.ToolStripSeparator1, Me.tsPreviewMoveToFirst, Me.tsPreviewMoveToLast, Me.ToolStripSeparator2, Me.tsPreviewToggleInteractive, Me.tsPreviewAutosizeColumns, Me.ToolStripSeparator5, Me.tsPreviewInfo})
        Me.tsPreview.Location = New System.Drawing.Point(0, 0)
        Me.tsPreview.Name = "tsPreview"
        Me.tsPreview.Size = New System.Drawing.Size(932, 25)
        Me.tsPreview.TabIndex = 3
        Me.tsPreview.Text = "ToolStrip1"
        '
        'tsPreviewRefresh
        '
        Me.tsPreviewRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPreviewRefresh.Image = CType(resources.GetObject("tsPreviewRefresh.Image"), System.Drawing.Image)
        Me.tsPreviewRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPreviewRefresh.Name = "tsPreviewRefresh"
        Me.tsPreviewRefresh.Size = New System.Drawing.Size(23, 22)
        Me.tsPreviewRefresh.Text = "ToolStripButton1"
        Me.tsPreviewRefresh.ToolTipText = "Refresh Query"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsPreviewMoveToFirst
        '
        Me.tsPreviewMoveToFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPreviewMoveToFirst.Image = CType(resources.GetObject("tsPreviewMoveToFirst.Image"), System.Drawing.Image)
        Me.tsPreviewMoveToFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPreviewMoveToFirst.Name = "tsPreviewMoveToFirst"
        Me.tsPreviewMoveToFirst.Size = New System.Drawing.Size(23, 22)
        Me.tsPreviewMoveToFirst.Text = "ToolStripButton1"
        Me.tsPreviewMoveToFirst.ToolTipText = "Move to First Record"
        '
        'tsPreviewMoveToLast
        '
        Me.tsPreviewMoveToLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPreviewMoveToLast.Image = CType(resources.GetObject("tsPreviewMoveToLast.Image"), System.Drawing.Image)
        Me.tsPreviewMoveToLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPreviewMoveToLast.Name = "tsPreviewMoveToLast"
        Me.tsPreviewMoveToLast.Size = New System.Drawing.Size(23, 22)
        Me.tsPreviewMoveToLast.Text = "ToolStripButton2"
        Me.tsPreviewMoveToLast.ToolTipText = "Move to Last Record"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsPreviewToggleInteractive
        '
        Me.tsPreviewToggleInteractive.CheckOnClick = True
        Me.tsPreviewToggleInteractive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPreviewToggleInteractive.Image = CType(resources.GetObject("tsPreviewToggleInteractive.Image"), System.Drawing.Image)
        Me.tsPreviewToggleInteractive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPreviewToggleInteractive.Name = "tsPreviewToggleInteractive"
        Me.tsPreviewToggleInteractive.Size = New System.Drawing.Size(23, 22)
        Me.tsPreviewToggleInteractive.Text = "ToolStripButton1"
        Me.tsPreviewToggleInteractive.ToolTipText = "Toggle Interactive Query"
        '
        'tsPreviewAutosizeColumns
        '
        Me.tsPreviewAutosizeColumns.CheckOnClick = True
        Me.tsPreviewAutosizeColumns.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsPreviewAutosizeColumns.Image = CType(resources.GetObject("tsPreviewAutosizeColumns.Image"), System.Drawing.Image)
        Me.tsPreviewAutosizeColumns.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsPreviewAutosizeColumns.Name = "tsPreviewAutosizeColumns"
        Me.tsPreviewAutosizeColumns.Size = New System.Drawing.Size(23, 22)
        Me.tsPreviewAutosizeColumns.Text = "ToolStripButton1"
        Me.tsPreviewAutosizeColumns.ToolTipText = "Autofit Columns"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsPreviewInfo
        '
        Me.tsPreviewInfo.Name = "tsPreviewInfo"
        Me.tsPreviewInfo.Size = New System.Drawing.Size(0, 22)
        '
        'gridPreview
        '
        Me.gridPreview.AllowUserToAddRows = False
        Me.gridPreview.AllowUserToDeleteRows = False
        Me.gridPreview.AllowUserToResizeRows = False
        Me.gridPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPreview.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPreview.Location = New System.Drawing.Point(0, 49)
        Me.gridPreview.Name = "gridPreview"
        Me.gridPreview.RowTemplate.Height = 27
        Me.gridPreview.Size = New System.Drawing.Size(932, 143)
        Me.gridPreview.TabIndex = 2
        '
        'cmbFunctions
        '
        Me.cmbFunctions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunctions.DropDownWidth = 156
        Me.cmbFunctions.Items.AddRange(New Object() {"MS-SQL Server", "Standard"})
        Me.cmbFunctions.Location = New System.Drawing.Point(727, 33)
        Me.cmbFunctions.Name = "cmbFunctions"
        Me.cmbFunctions.Size = New System.Drawing.Size(196, 21)
        Me.cmbFunctions.TabIndex = 164
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(721, 11)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(65, 19)
        Me.KryptonLabel5.TabIndex = 162
        Me.KryptonLabel5.Values.Text = "Functions :"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(560, 11)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(61, 19)
        Me.KryptonLabel4.TabIndex = 161
        Me.KryptonLabel4.Values.Text = "Columns :"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(400, 11)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(49, 19)
        Me.KryptonLabel3.TabIndex = 159
        Me.KryptonLabel3.Values.Text = "Tables :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(283, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(96, 19)
        Me.KryptonLabel1.TabIndex = 156
        Me.KryptonLabel1.Values.Text = "SQL statements :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 11)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(53, 19)
        Me.KryptonLabel2.TabIndex = 155
        Me.KryptonLabel2.Values.Text = "Handle :"
        '
        'picHandle
        '
        Me.picHandle.BackColor = System.Drawing.Color.Transparent
        Me.picHandle.Image = CType(resources.GetObject("picHandle.Image"), System.Drawing.Image)
        Me.picHandle.Location = New System.Drawing.Point(10, 36)
        Me.picHandle.Name = "picHandle"
        Me.picHandle.Size = New System.Drawing.Size(16, 16)
        Me.picHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHandle.TabIndex = 154
        Me.picHandle.TabStop = False
        '
        'cmbHandle
        '
        Me.cmbHandle.DropDownWidth = 207
        Me.cmbHandle.Location = New System.Drawing.Point(32, 33)
        Me.cmbHandle.Name = "cmbHandle"
        Me.cmbHandle.Size = New System.Drawing.Size(219, 21)
        Me.cmbHandle.TabIndex = 153
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 467)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 72
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(698, 456)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(248, 25)
        Me.cmdCancel.TabIndex = 71
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 456)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(644, 25)
        Me.cmdOk.TabIndex = 70
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 449)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 69
        Me.picIcon.TabStop = False
        '
        'cmFunctions
        '
        Me.cmFunctions.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmFunctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToQueryFunctions, Me.mnuFunctionsAdd2Interactive})
        Me.cmFunctions.Name = "cmMain"
        Me.cmFunctions.Size = New System.Drawing.Size(169, 48)
        '
        'mnuAddToQueryFunctions
        '
        Me.mnuAddToQueryFunctions.Name = "mnuAddToQueryFunctions"
        Me.mnuAddToQueryFunctions.Size = New System.Drawing.Size(168, 22)
        Me.mnuAddToQueryFunctions.Text = "Add to Query"
        '
        'mnuFunctionsAdd2Interactive
        '
        Me.mnuFunctionsAdd2Interactive.Name = "mnuFunctionsAdd2Interactive"
        Me.mnuFunctionsAdd2Interactive.Size = New System.Drawing.Size(168, 22)
        Me.mnuFunctionsAdd2Interactive.Text = "Add to Interactive"
        '
        'cmTables
        '
        Me.cmTables.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmTables.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToQueryTables, Me.mnuTablesAdd2Interactive, Me.ToolStripSeparator4, Me.mnuSelectTable})
        Me.cmTables.Name = "cmMain"
        Me.cmTables.Size = New System.Drawing.Size(195, 76)
        '
        'mnuAddToQueryTables
        '
        Me.mnuAddToQueryTables.Name = "mnuAddToQueryTables"
        Me.mnuAddToQueryTables.Size = New System.Drawing.Size(194, 22)
        Me.mnuAddToQueryTables.Text = "Add to Query"
        '
        'mnuTablesAdd2Interactive
        '
        Me.mnuTablesAdd2Interactive.Name = "mnuTablesAdd2Interactive"
        Me.mnuTablesAdd2Interactive.Size = New System.Drawing.Size(194, 22)
        Me.mnuTablesAdd2Interactive.Text = "Add to Interactive"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        '
        'mnuSelectTable
        '
        Me.mnuSelectTable.Name = "mnuSelectTable"
        Me.mnuSelectTable.Size = New System.Drawing.Size(194, 22)
        Me.mnuSelectTable.Text = "SELECT * FROM TABLE"
        '
        'cmColumns
        '
        Me.cmColumns.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmColumns.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToQueryColumns, Me.mnuColumnsAdd2Interactive})
        Me.cmColumns.Name = "cmMain"
        Me.cmColumns.Size = New System.Drawing.Size(169, 48)
        '
        'mnuAddToQueryColumns
        '
        Me.mnuAddToQueryColumns.Name = "mnuAddToQueryColumns"
        Me.mnuAddToQueryColumns.Size = New System.Drawing.Size(168, 22)
        Me.mnuAddToQueryColumns.Text = "Add to Query"
        '
        'mnuColumnsAdd2Interactive
        '
        Me.mnuColumnsAdd2Interactive.Name = "mnuColumnsAdd2Interactive"
        Me.mnuColumnsAdd2Interactive.Size = New System.Drawing.Size(168, 22)
        Me.mnuColumnsAdd2Interactive.Text = "Add to Interactive"
        '
        'cmStatements
        '
        Me.cmStatements.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmStatements.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddToQueryStatements, Me.mnuStatementAdd2Interactive})
        Me.cmStatements.Name = "cmMain"
        Me.cmStatements.Size = New System.Drawing.Size(169, 48)
        '
        'mnuAddToQueryStatements
        '
        Me.mnuAddToQueryStatements.Name = "mnuAddToQueryStatements"
        Me.mnuAddToQueryStatements.Size = New System.Drawing.Size(168, 22)
        Me.mnuAddToQueryStatements.Text = "Add to Query"
        '
        'mnuStatementAdd2Interactive
        '
        Me.mnuStatementAdd2Interactive.Name = "mnuStatementAdd2Interactive"
        Me.mnuStatementAdd2Interactive.Size = New System.Drawing.Size(168, 22)
        Me.mnuStatementAdd2Interactive.Text = "Add to Interactive"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 491)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(961, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        '
        'sbInfo
        '
        Me.sbInfo.Name = "sbInfo"
        Me.sbInfo.Size = New System.Drawing.Size(946, 17)
        Me.sbInfo.Spring = True
        Me.sbInfo.Text = "QueryDatabase Properties"
        Me.sbInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmCommandQueryDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(961, 513)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.KryptonPanel)
        Me.MinimumSize = New System.Drawing.Size(957, 551)
        Me.Name = "frmCommandQueryDatabase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "QueryDatabase Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navInteractive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navInteractive.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.picDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDestination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageQuery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageQuery.ResumeLayout(False)
        Me.pageQuery.PerformLayout()
        Me.tsQuery.ResumeLayout(False)
        Me.tsQuery.PerformLayout()
        CType(Me.picQuery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pagePreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pagePreview.ResumeLayout(False)
        Me.pagePreview.PerformLayout()
        CType(Me.cmbQueries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsPreview.ResumeLayout(False)
        Me.tsPreview.PerformLayout()
        CType(Me.gridPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmFunctions.ResumeLayout(False)
        Me.cmTables.ResumeLayout(False)
        Me.cmColumns.ResumeLayout(False)
        Me.cmStatements.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbFunctions As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageQuery As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pagePreview As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picQuery As System.Windows.Forms.PictureBox
    Friend WithEvents txtQuery As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents chkIgnoreErrors As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gridPreview As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbQueries As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents tsPreview As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdGetDatabaseInfo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents sbInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents listStatements As System.Windows.Forms.ListBox
    Friend WithEvents listFunctions As System.Windows.Forms.ListBox
    Friend WithEvents listColumns As System.Windows.Forms.ListBox
    Friend WithEvents listTables As System.Windows.Forms.ListBox
    Friend WithEvents cmStatements As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddToQueryStatements As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmTables As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddToQueryTables As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmColumns As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddToQueryColumns As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFunctions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddToQueryFunctions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsQuery As System.Windows.Forms.ToolStrip
    Friend WithEvents tsQueryUppercase As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsQueryLowercase As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPreviewRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsPreviewMoveToFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsPreviewMoveToLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsPreviewInfo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblDestination As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDestination As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDestination As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunctionDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents navInteractive As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtInteractive As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents cmdRunQuery As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents mnuFunctionsAdd2Interactive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTablesAdd2Interactive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuColumnsAdd2Interactive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStatementAdd2Interactive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPreviewAutosizeColumns As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsPreviewToggleInteractive As System.Windows.Forms.ToolStripButton

End Class
