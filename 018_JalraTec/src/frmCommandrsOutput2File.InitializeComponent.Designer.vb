Partial Class frmCommandrsOutput2File
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandrsOutput2File))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageFormat = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navOutput = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageTextfile = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableTextfile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navTextfile = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkCreateNewFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtEOFtext = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picEOFtext = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFooterText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFooterText = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtEORtext = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picEORtext = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHeaderText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picHeaderText = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDelimiter = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTextfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTextfile = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseTextfile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.pageExcel = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableExcel = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navExcel = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkClearCells = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtClearCellsEnd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picClearCellsEnd = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtClearCellsStart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picClearCellsStart = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStartRow = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picStartRow = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtStartCell = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picStartCell = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkClearCellsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkCreateWorksheet = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkUpdateExistingWorkbook = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtWorksheet = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWorksheet = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExcelFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picExcelfile = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseExcelFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageWord = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEnableWord = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navWord = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkCreateNewWord = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtEOFword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picEOFword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFooterWord = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFooterWord = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtEORword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picEORword = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtHeaderWord = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picHeaderWord = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDelimiterWord = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDelimiterWord = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWordFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWordfile = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseWord = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel28 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExcelPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPathExcel = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseExcelPath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel27 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWordPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPathWord = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseWordPath = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkFixedLength = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.picList = New System.Windows.Forms.PictureBox()
        Me.txtFixedLengthList = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAddRecordNumber = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAddColumnNames = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbConversionTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picConversionTable = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picInputHandle = New System.Windows.Forms.PictureBox()
        Me.cmbInputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFormat.SuspendLayout()
        CType(Me.navOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navOutput.SuspendLayout()
        CType(Me.pageTextfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageTextfile.SuspendLayout()
        CType(Me.navTextfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navTextfile.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picEOFtext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFooterText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEORtext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeaderText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTextfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageExcel.SuspendLayout()
        CType(Me.navExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navExcel.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picClearCellsEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClearCellsStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStartRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStartCell, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWorksheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcelfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageWord.SuspendLayout()
        CType(Me.navWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navWord.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.picEOFword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFooterWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEORword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeaderWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelimiterWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWordfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageOptions.SuspendLayout()
        CType(Me.picPathExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPathWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(461, 442)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonCustom3
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonCustom2
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbConversionTable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picConversionTable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(461, 442)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.CloseButton.ExtraText = ""
        Me.navMain.Button.CloseButton.Image = Nothing
        Me.navMain.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.CloseButton.Text = ""
        Me.navMain.Button.CloseButton.UniqueName = "CFF4576ABC4C4385CFF4576ABC4C4385"
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.ContextButton.ExtraText = ""
        Me.navMain.Button.ContextButton.Image = Nothing
        Me.navMain.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.ContextButton.Text = ""
        Me.navMain.Button.ContextButton.UniqueName = "473B2D451E5C439C473B2D451E5C439C"
        Me.navMain.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.NextButton.ExtraText = ""
        Me.navMain.Button.NextButton.Image = Nothing
        Me.navMain.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.NextButton.Text = ""
        Me.navMain.Button.NextButton.UniqueName = "900CDC3FE6D64A79900CDC3FE6D64A79"
        Me.navMain.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navMain.Button.PreviousButton.ExtraText = ""
        Me.navMain.Button.PreviousButton.Image = Nothing
        Me.navMain.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navMain.Button.PreviousButton.Text = ""
        Me.navMain.Button.PreviousButton.UniqueName = "EDFF17AB829546DEEDFF17AB829546DE"
        Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonCustom2
        Me.navMain.Header.HeaderValuesPrimary.Description = ""
        Me.navMain.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navMain.Header.HeaderValuesPrimary.Image = Nothing
        Me.navMain.Header.HeaderValuesSecondary.Description = ""
        Me.navMain.Header.HeaderValuesSecondary.Heading = " "
        Me.navMain.Header.HeaderValuesSecondary.Image = Nothing
        Me.navMain.Location = New System.Drawing.Point(3, 109)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabGroup
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFormat, Me.pageOptions})
        Me.navMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(451, 282)
        Me.navMain.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navMain.TabIndex = 189
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageFormat
        '
        Me.pageFormat.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageFormat.Controls.Add(Me.navOutput)
        Me.pageFormat.Flags = 65535
        Me.pageFormat.ImageSmall = CType(resources.GetObject("pageFormat.ImageSmall"), System.Drawing.Image)
        Me.pageFormat.LastVisibleSet = True
        Me.pageFormat.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFormat.Name = "pageFormat"
        Me.pageFormat.Size = New System.Drawing.Size(447, 251)
        Me.pageFormat.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageFormat.Text = "Output Format"
        Me.pageFormat.ToolTipTitle = "Page ToolTip"
        Me.pageFormat.UniqueName = "91B50E3052C64D0691B50E3052C64D06"
        '
        'navOutput
        '
        Me.navOutput.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navOutput.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navOutput.Button.CloseButton.ExtraText = ""
        Me.navOutput.Button.CloseButton.Image = Nothing
        Me.navOutput.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navOutput.Button.CloseButton.Text = ""
        Me.navOutput.Button.CloseButton.UniqueName = "BA06E453DD564A9CBA06E453DD564A9C"
        Me.navOutput.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navOutput.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navOutput.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navOutput.Button.ContextButton.ExtraText = ""
        Me.navOutput.Button.ContextButton.Image = Nothing
        Me.navOutput.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navOutput.Button.ContextButton.Text = ""
        Me.navOutput.Button.ContextButton.UniqueName = "DEB4A1A014A14362DEB4A1A014A14362"
        Me.navOutput.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navOutput.Button.NextButton.ExtraText = ""
        Me.navOutput.Button.NextButton.Image = Nothing
        Me.navOutput.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navOutput.Button.NextButton.Text = ""
        Me.navOutput.Button.NextButton.UniqueName = "9E53DB30888D4F259E53DB30888D4F25"
        Me.navOutput.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navOutput.Button.PreviousButton.ExtraText = ""
        Me.navOutput.Button.PreviousButton.Image = Nothing
        Me.navOutput.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navOutput.Button.PreviousButton.Text = ""
        Me.navOutput.Button.PreviousButton.UniqueName = "A897B3B529C7444FA897B3B529C7444F"
        Me.navOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navOutput.Header.HeaderValuesPrimary.Description = ""
        Me.navOutput.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navOutput.Header.HeaderValuesPrimary.Image = Nothing
        Me.navOutput.Header.HeaderValuesSecondary.Description = ""
        Me.navOutput.Header.HeaderValuesSecondary.Heading = " "
        Me.navOutput.Header.HeaderValuesSecondary.Image = Nothing
        Me.navOutput.Location = New System.Drawing.Point(0, 0)
        Me.navOutput.Name = "navOutput"
        Me.navOutput.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderBarCheckButtonGroup
        Me.navOutput.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageTextfile, Me.pageExcel, Me.pageWord})
        Me.navOutput.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.navOutput.SelectedIndex = 0
        Me.navOutput.Size = New System.Drawing.Size(447, 251)
        Me.navOutput.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navOutput.TabIndex = 181
        Me.navOutput.Text = "KryptonNavigator1"
        '
        'pageTextfile
        '
        Me.pageTextfile.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageTextfile.Controls.Add(Me.chkEnableTextfile)
        Me.pageTextfile.Controls.Add(Me.navTextfile)
        Me.pageTextfile.Flags = 65535
        Me.pageTextfile.ImageSmall = CType(resources.GetObject("pageTextfile.ImageSmall"), System.Drawing.Image)
        Me.pageTextfile.LastVisibleSet = True
        Me.pageTextfile.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageTextfile.Name = "pageTextfile"
        Me.pageTextfile.Size = New System.Drawing.Size(445, 218)
        Me.pageTextfile.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageTextfile.Text = "Textfile"
        Me.pageTextfile.ToolTipTitle = "Page ToolTip"
        Me.pageTextfile.UniqueName = "35193F77DB2E445635193F77DB2E4456"
        '
        'chkEnableTextfile
        '
        Me.chkEnableTextfile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableTextfile.Location = New System.Drawing.Point(384, 2)
        Me.chkEnableTextfile.Name = "chkEnableTextfile"
        Me.chkEnableTextfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkEnableTextfile.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableTextfile.TabIndex = 1
        Me.chkEnableTextfile.Text = "Enable"
        Me.chkEnableTextfile.Values.ExtraText = ""
        Me.chkEnableTextfile.Values.Image = Nothing
        Me.chkEnableTextfile.Values.Text = "Enable"
        '
        'navTextfile
        '
        Me.navTextfile.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navTextfile.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navTextfile.Button.CloseButton.ExtraText = ""
        Me.navTextfile.Button.CloseButton.Image = Nothing
        Me.navTextfile.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navTextfile.Button.CloseButton.Text = ""
        Me.navTextfile.Button.CloseButton.UniqueName = "4ABEFE7AFB7945C14ABEFE7AFB7945C1"
        Me.navTextfile.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navTextfile.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navTextfile.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navTextfile.Button.ContextButton.ExtraText = ""
        Me.navTextfile.Button.ContextButton.Image = Nothing
        Me.navTextfile.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navTextfile.Button.ContextButton.Text = ""
        Me.navTextfile.Button.ContextButton.UniqueName = "2E1DD883679748E02E1DD883679748E0"
        Me.navTextfile.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navTextfile.Button.NextButton.ExtraText = ""
        Me.navTextfile.Button.NextButton.Image = Nothing
        Me.navTextfile.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navTextfile.Button.NextButton.Text = ""
        Me.navTextfile.Button.NextButton.UniqueName = "209F87C3E895445C209F87C3E895445C"
        Me.navTextfile.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navTextfile.Button.PreviousButton.ExtraText = ""
        Me.navTextfile.Button.PreviousButton.Image = Nothing
        Me.navTextfile.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navTextfile.Button.PreviousButton.Text = ""
        Me.navTextfile.Button.PreviousButton.UniqueName = "D9625C8D8C6347ABD9625C8D8C6347AB"
        Me.navTextfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navTextfile.Enabled = False
        Me.navTextfile.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navTextfile.Header.HeaderValuesPrimary.Description = ""
        Me.navTextfile.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navTextfile.Header.HeaderValuesPrimary.Image = Nothing
        Me.navTextfile.Header.HeaderValuesSecondary.Description = ""
        Me.navTextfile.Header.HeaderValuesSecondary.Heading = " "
        Me.navTextfile.Header.HeaderValuesSecondary.Image = Nothing
        Me.navTextfile.Header.HeaderVisibleSecondary = False
        Me.navTextfile.Location = New System.Drawing.Point(0, 0)
        Me.navTextfile.Name = "navTextfile"
        Me.navTextfile.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navTextfile.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navTextfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.navTextfile.SelectedIndex = 0
        Me.navTextfile.Size = New System.Drawing.Size(445, 218)
        Me.navTextfile.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navTextfile.TabIndex = 2
        Me.navTextfile.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage1.Controls.Add(Me.chkCreateNewFile)
        Me.KryptonPage1.Controls.Add(Me.txtEOFtext)
        Me.KryptonPage1.Controls.Add(Me.picEOFtext)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage1.Controls.Add(Me.txtFooterText)
        Me.KryptonPage1.Controls.Add(Me.picFooterText)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage1.Controls.Add(Me.txtEORtext)
        Me.KryptonPage1.Controls.Add(Me.picEORtext)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage1.Controls.Add(Me.txtHeaderText)
        Me.KryptonPage1.Controls.Add(Me.picHeaderText)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.txtDelimiter)
        Me.KryptonPage1.Controls.Add(Me.picDelimiter)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.txtTextfile)
        Me.KryptonPage1.Controls.Add(Me.picTextfile)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseTextfile)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(443, 195)
        Me.KryptonPage1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage1.Text = ""
        Me.KryptonPage1.TextTitle = "Textfile Configuration"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "5E33D9310CC049F45E33D9310CC049F4"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.AutoSize = False
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel13.Location = New System.Drawing.Point(27, 110)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel13.Size = New System.Drawing.Size(118, 53)
        Me.KryptonLabel13.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel13.TabIndex = 113
        Me.KryptonLabel13.Text = "Special strings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[CrLf]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Chr(nnn" & _
            ")]"
        Me.KryptonLabel13.Values.ExtraText = ""
        Me.KryptonLabel13.Values.Image = Nothing
        Me.KryptonLabel13.Values.Text = "Special strings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[CrLf]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Chr(nnn" & _
            ")]"
        '
        'chkCreateNewFile
        '
        Me.chkCreateNewFile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCreateNewFile.Location = New System.Drawing.Point(27, 58)
        Me.chkCreateNewFile.Name = "chkCreateNewFile"
        Me.chkCreateNewFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkCreateNewFile.Size = New System.Drawing.Size(109, 20)
        Me.chkCreateNewFile.TabIndex = 112
        Me.chkCreateNewFile.Text = "Create New File"
        Me.chkCreateNewFile.Values.ExtraText = ""
        Me.chkCreateNewFile.Values.Image = Nothing
        Me.chkCreateNewFile.Values.Text = "Create New File"
        '
        'txtEOFtext
        '
        Me.txtEOFtext.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtEOFtext.Location = New System.Drawing.Point(295, 162)
        Me.txtEOFtext.Name = "txtEOFtext"
        Me.txtEOFtext.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtEOFtext.Size = New System.Drawing.Size(134, 20)
        Me.txtEOFtext.TabIndex = 111
        '
        'picEOFtext
        '
        Me.picEOFtext.BackColor = System.Drawing.Color.Transparent
        Me.picEOFtext.Image = CType(resources.GetObject("picEOFtext.Image"), System.Drawing.Image)
        Me.picEOFtext.Location = New System.Drawing.Point(273, 164)
        Me.picEOFtext.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEOFtext.Name = "picEOFtext"
        Me.picEOFtext.Size = New System.Drawing.Size(16, 16)
        Me.picEOFtext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEOFtext.TabIndex = 110
        Me.picEOFtext.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel12.Location = New System.Drawing.Point(195, 162)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel12.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel12.TabIndex = 109
        Me.KryptonLabel12.Text = "End Of File :"
        Me.KryptonLabel12.Values.ExtraText = ""
        Me.KryptonLabel12.Values.Image = Nothing
        Me.KryptonLabel12.Values.Text = "End Of File :"
        '
        'txtFooterText
        '
        Me.txtFooterText.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtFooterText.Location = New System.Drawing.Point(295, 136)
        Me.txtFooterText.Name = "txtFooterText"
        Me.txtFooterText.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtFooterText.Size = New System.Drawing.Size(134, 20)
        Me.txtFooterText.TabIndex = 108
        '
        'picFooterText
        '
        Me.picFooterText.BackColor = System.Drawing.Color.Transparent
        Me.picFooterText.Image = CType(resources.GetObject("picFooterText.Image"), System.Drawing.Image)
        Me.picFooterText.Location = New System.Drawing.Point(273, 138)
        Me.picFooterText.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFooterText.Name = "picFooterText"
        Me.picFooterText.Size = New System.Drawing.Size(16, 16)
        Me.picFooterText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFooterText.TabIndex = 107
        Me.picFooterText.TabStop = False
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel11.Location = New System.Drawing.Point(219, 136)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel11.Size = New System.Drawing.Size(52, 20)
        Me.KryptonLabel11.TabIndex = 106
        Me.KryptonLabel11.Text = "Footer :"
        Me.KryptonLabel11.Values.ExtraText = ""
        Me.KryptonLabel11.Values.Image = Nothing
        Me.KryptonLabel11.Values.Text = "Footer :"
        '
        'txtEORtext
        '
        Me.txtEORtext.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtEORtext.Location = New System.Drawing.Point(295, 110)
        Me.txtEORtext.Name = "txtEORtext"
        Me.txtEORtext.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtEORtext.Size = New System.Drawing.Size(134, 20)
        Me.txtEORtext.TabIndex = 105
        '
        'picEORtext
        '
        Me.picEORtext.BackColor = System.Drawing.Color.Transparent
        Me.picEORtext.Image = CType(resources.GetObject("picEORtext.Image"), System.Drawing.Image)
        Me.picEORtext.Location = New System.Drawing.Point(273, 112)
        Me.picEORtext.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEORtext.Name = "picEORtext"
        Me.picEORtext.Size = New System.Drawing.Size(16, 16)
        Me.picEORtext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEORtext.TabIndex = 104
        Me.picEORtext.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel10.Location = New System.Drawing.Point(176, 110)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel10.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel10.TabIndex = 103
        Me.KryptonLabel10.Text = "End Of Record :"
        Me.KryptonLabel10.Values.ExtraText = ""
        Me.KryptonLabel10.Values.Image = Nothing
        Me.KryptonLabel10.Values.Text = "End Of Record :"
        '
        'txtHeaderText
        '
        Me.txtHeaderText.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtHeaderText.Location = New System.Drawing.Point(295, 84)
        Me.txtHeaderText.Name = "txtHeaderText"
        Me.txtHeaderText.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtHeaderText.Size = New System.Drawing.Size(134, 20)
        Me.txtHeaderText.TabIndex = 102
        '
        'picHeaderText
        '
        Me.picHeaderText.BackColor = System.Drawing.Color.Transparent
        Me.picHeaderText.Image = CType(resources.GetObject("picHeaderText.Image"), System.Drawing.Image)
        Me.picHeaderText.Location = New System.Drawing.Point(273, 86)
        Me.picHeaderText.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHeaderText.Name = "picHeaderText"
        Me.picHeaderText.Size = New System.Drawing.Size(16, 16)
        Me.picHeaderText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeaderText.TabIndex = 101
        Me.picHeaderText.TabStop = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel9.Location = New System.Drawing.Point(215, 84)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel9.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel9.TabIndex = 100
        Me.KryptonLabel9.Text = "Header :"
        Me.KryptonLabel9.Values.ExtraText = ""
        Me.KryptonLabel9.Values.Image = Nothing
        Me.KryptonLabel9.Values.Text = "Header :"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtDelimiter.Location = New System.Drawing.Point(295, 58)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtDelimiter.Size = New System.Drawing.Size(134, 20)
        Me.txtDelimiter.TabIndex = 85
        '
        'picDelimiter
        '
        Me.picDelimiter.BackColor = System.Drawing.Color.Transparent
        Me.picDelimiter.Image = CType(resources.GetObject("picDelimiter.Image"), System.Drawing.Image)
        Me.picDelimiter.Location = New System.Drawing.Point(273, 60)
        Me.picDelimiter.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDelimiter.Name = "picDelimiter"
        Me.picDelimiter.Size = New System.Drawing.Size(16, 16)
        Me.picDelimiter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelimiter.TabIndex = 84
        Me.picDelimiter.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel1.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel1.TabIndex = 81
        Me.KryptonLabel1.Text = "Output Textfile :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Output Textfile :"
        '
        'txtTextfile
        '
        Me.txtTextfile.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtTextfile.Location = New System.Drawing.Point(27, 32)
        Me.txtTextfile.Name = "txtTextfile"
        Me.txtTextfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtTextfile.Size = New System.Drawing.Size(371, 20)
        Me.txtTextfile.TabIndex = 80
        '
        'picTextfile
        '
        Me.picTextfile.BackColor = System.Drawing.Color.Transparent
        Me.picTextfile.Image = CType(resources.GetObject("picTextfile.Image"), System.Drawing.Image)
        Me.picTextfile.Location = New System.Drawing.Point(5, 34)
        Me.picTextfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTextfile.Name = "picTextfile"
        Me.picTextfile.Size = New System.Drawing.Size(16, 16)
        Me.picTextfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTextfile.TabIndex = 79
        Me.picTextfile.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(158, 58)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel3.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel3.TabIndex = 83
        Me.KryptonLabel3.Text = "Column Delimeter :"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Column Delimeter :"
        '
        'cmdBrowseTextfile
        '
        Me.cmdBrowseTextfile.AutoSize = True
        Me.cmdBrowseTextfile.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseTextfile.Location = New System.Drawing.Point(404, 28)
        Me.cmdBrowseTextfile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTextfile.Name = "cmdBrowseTextfile"
        Me.cmdBrowseTextfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdBrowseTextfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTextfile.TabIndex = 82
        Me.cmdBrowseTextfile.Values.ExtraText = ""
        Me.cmdBrowseTextfile.Values.Image = CType(resources.GetObject("cmdBrowseTextfile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseTextfile.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseTextfile.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseTextfile.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseTextfile.Values.Text = ""
        '
        'pageExcel
        '
        Me.pageExcel.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageExcel.Controls.Add(Me.chkEnableExcel)
        Me.pageExcel.Controls.Add(Me.navExcel)
        Me.pageExcel.Flags = 65535
        Me.pageExcel.ImageSmall = CType(resources.GetObject("pageExcel.ImageSmall"), System.Drawing.Image)
        Me.pageExcel.LastVisibleSet = True
        Me.pageExcel.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageExcel.Name = "pageExcel"
        Me.pageExcel.Size = New System.Drawing.Size(445, 218)
        Me.pageExcel.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageExcel.Text = "Microsoft Excel"
        Me.pageExcel.ToolTipTitle = "Page ToolTip"
        Me.pageExcel.UniqueName = "8CD3C98658AB4D5D8CD3C98658AB4D5D"
        '
        'chkEnableExcel
        '
        Me.chkEnableExcel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableExcel.Location = New System.Drawing.Point(384, 2)
        Me.chkEnableExcel.Name = "chkEnableExcel"
        Me.chkEnableExcel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkEnableExcel.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableExcel.TabIndex = 2
        Me.chkEnableExcel.Text = "Enable"
        Me.chkEnableExcel.Values.ExtraText = ""
        Me.chkEnableExcel.Values.Image = Nothing
        Me.chkEnableExcel.Values.Text = "Enable"
        '
        'navExcel
        '
        Me.navExcel.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navExcel.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navExcel.Button.CloseButton.ExtraText = ""
        Me.navExcel.Button.CloseButton.Image = Nothing
        Me.navExcel.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navExcel.Button.CloseButton.Text = ""
        Me.navExcel.Button.CloseButton.UniqueName = "33047DF4CE2A418A33047DF4CE2A418A"
        Me.navExcel.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navExcel.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navExcel.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navExcel.Button.ContextButton.ExtraText = ""
        Me.navExcel.Button.ContextButton.Image = Nothing
        Me.navExcel.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navExcel.Button.ContextButton.Text = ""
        Me.navExcel.Button.ContextButton.UniqueName = "FA52CE5F2D0C4E4AFA52CE5F2D0C4E4A"
        Me.navExcel.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navExcel.Button.NextButton.ExtraText = ""
        Me.navExcel.Button.NextButton.Image = Nothing
        Me.navExcel.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navExcel.Button.NextButton.Text = ""
        Me.navExcel.Button.NextButton.UniqueName = "C7DD9026C812488FC7DD9026C812488F"
        Me.navExcel.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navExcel.Button.PreviousButton.ExtraText = ""
        Me.navExcel.Button.PreviousButton.Image = Nothing
        Me.navExcel.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navExcel.Button.PreviousButton.Text = ""
        Me.navExcel.Button.PreviousButton.UniqueName = "04CCA74DDB5347DB04CCA74DDB5347DB"
        Me.navExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navExcel.Enabled = False
        Me.navExcel.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navExcel.Header.HeaderValuesPrimary.Description = ""
        Me.navExcel.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navExcel.Header.HeaderValuesPrimary.Image = Nothing
        Me.navExcel.Header.HeaderValuesSecondary.Description = ""
        Me.navExcel.Header.HeaderValuesSecondary.Heading = " "
        Me.navExcel.Header.HeaderValuesSecondary.Image = Nothing
        Me.navExcel.Header.HeaderVisibleSecondary = False
        Me.navExcel.Location = New System.Drawing.Point(0, 0)
        Me.navExcel.Name = "navExcel"
        Me.navExcel.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navExcel.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navExcel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.navExcel.SelectedIndex = 0
        Me.navExcel.Size = New System.Drawing.Size(445, 218)
        Me.navExcel.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navExcel.TabIndex = 1
        Me.navExcel.Text = "KryptonNavigator1"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkClearCells)
        Me.KryptonPage2.Controls.Add(Me.txtClearCellsEnd)
        Me.KryptonPage2.Controls.Add(Me.picClearCellsEnd)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel26)
        Me.KryptonPage2.Controls.Add(Me.txtClearCellsStart)
        Me.KryptonPage2.Controls.Add(Me.picClearCellsStart)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel25)
        Me.KryptonPage2.Controls.Add(Me.txtStartRow)
        Me.KryptonPage2.Controls.Add(Me.picStartRow)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel24)
        Me.KryptonPage2.Controls.Add(Me.txtStartCell)
        Me.KryptonPage2.Controls.Add(Me.picStartCell)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel23)
        Me.KryptonPage2.Controls.Add(Me.chkClearCellsOnly)
        Me.KryptonPage2.Controls.Add(Me.chkCreateWorksheet)
        Me.KryptonPage2.Controls.Add(Me.chkUpdateExistingWorkbook)
        Me.KryptonPage2.Controls.Add(Me.txtWorksheet)
        Me.KryptonPage2.Controls.Add(Me.picWorksheet)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel22)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPage2.Controls.Add(Me.txtExcelFile)
        Me.KryptonPage2.Controls.Add(Me.picExcelfile)
        Me.KryptonPage2.Controls.Add(Me.cmdBrowseExcelFile)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(443, 195)
        Me.KryptonPage2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Microsoft Excel Configuration"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "9EA390F0909540C49EA390F0909540C4"
        '
        'chkClearCells
        '
        Me.chkClearCells.Enabled = False
        Me.chkClearCells.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkClearCells.Location = New System.Drawing.Point(308, 143)
        Me.chkClearCells.Name = "chkClearCells"
        Me.chkClearCells.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkClearCells.Size = New System.Drawing.Size(80, 20)
        Me.chkClearCells.TabIndex = 105
        Me.chkClearCells.Text = "Clear Cells"
        Me.chkClearCells.Values.ExtraText = ""
        Me.chkClearCells.Values.Image = Nothing
        Me.chkClearCells.Values.Text = "Clear Cells"
        '
        'txtClearCellsEnd
        '
        Me.txtClearCellsEnd.Enabled = False
        Me.txtClearCellsEnd.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtClearCellsEnd.Location = New System.Drawing.Point(231, 143)
        Me.txtClearCellsEnd.Name = "txtClearCellsEnd"
        Me.txtClearCellsEnd.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtClearCellsEnd.Size = New System.Drawing.Size(71, 20)
        Me.txtClearCellsEnd.TabIndex = 104
        Me.txtClearCellsEnd.Text = "B2"
        '
        'picClearCellsEnd
        '
        Me.picClearCellsEnd.BackColor = System.Drawing.Color.Transparent
        Me.picClearCellsEnd.Enabled = False
        Me.picClearCellsEnd.Image = CType(resources.GetObject("picClearCellsEnd.Image"), System.Drawing.Image)
        Me.picClearCellsEnd.Location = New System.Drawing.Point(209, 145)
        Me.picClearCellsEnd.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picClearCellsEnd.Name = "picClearCellsEnd"
        Me.picClearCellsEnd.Size = New System.Drawing.Size(16, 16)
        Me.picClearCellsEnd.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClearCellsEnd.TabIndex = 103
        Me.picClearCellsEnd.TabStop = False
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel26.Location = New System.Drawing.Point(178, 143)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel26.Size = New System.Drawing.Size(28, 20)
        Me.KryptonLabel26.TabIndex = 102
        Me.KryptonLabel26.Text = "to :"
        Me.KryptonLabel26.Values.ExtraText = ""
        Me.KryptonLabel26.Values.Image = Nothing
        Me.KryptonLabel26.Values.Text = "to :"
        '
        'txtClearCellsStart
        '
        Me.txtClearCellsStart.Enabled = False
        Me.txtClearCellsStart.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtClearCellsStart.Location = New System.Drawing.Point(105, 143)
        Me.txtClearCellsStart.Name = "txtClearCellsStart"
        Me.txtClearCellsStart.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtClearCellsStart.Size = New System.Drawing.Size(71, 20)
        Me.txtClearCellsStart.TabIndex = 101
        Me.txtClearCellsStart.Text = "A1"
        '
        'picClearCellsStart
        '
        Me.picClearCellsStart.BackColor = System.Drawing.Color.Transparent
        Me.picClearCellsStart.Enabled = False
        Me.picClearCellsStart.Image = CType(resources.GetObject("picClearCellsStart.Image"), System.Drawing.Image)
        Me.picClearCellsStart.Location = New System.Drawing.Point(83, 145)
        Me.picClearCellsStart.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picClearCellsStart.Name = "picClearCellsStart"
        Me.picClearCellsStart.Size = New System.Drawing.Size(16, 16)
        Me.picClearCellsStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClearCellsStart.TabIndex = 100
        Me.picClearCellsStart.TabStop = False
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel25.Location = New System.Drawing.Point(8, 143)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel25.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel25.TabIndex = 99
        Me.KryptonLabel25.Text = "Clear Cells :"
        Me.KryptonLabel25.Values.ExtraText = ""
        Me.KryptonLabel25.Values.Image = Nothing
        Me.KryptonLabel25.Values.Text = "Clear Cells :"
        '
        'txtStartRow
        '
        Me.txtStartRow.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtStartRow.Location = New System.Drawing.Point(105, 110)
        Me.txtStartRow.Name = "txtStartRow"
        Me.txtStartRow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtStartRow.Size = New System.Drawing.Size(134, 20)
        Me.txtStartRow.TabIndex = 98
        Me.txtStartRow.Text = "1"
        '
        'picStartRow
        '
        Me.picStartRow.BackColor = System.Drawing.Color.Transparent
        Me.picStartRow.Image = CType(resources.GetObject("picStartRow.Image"), System.Drawing.Image)
        Me.picStartRow.Location = New System.Drawing.Point(83, 112)
        Me.picStartRow.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStartRow.Name = "picStartRow"
        Me.picStartRow.Size = New System.Drawing.Size(16, 16)
        Me.picStartRow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStartRow.TabIndex = 97
        Me.picStartRow.TabStop = False
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel24.Location = New System.Drawing.Point(12, 110)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel24.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel24.TabIndex = 96
        Me.KryptonLabel24.Text = "Start Row :"
        Me.KryptonLabel24.Values.ExtraText = ""
        Me.KryptonLabel24.Values.Image = Nothing
        Me.KryptonLabel24.Values.Text = "Start Row :"
        '
        'txtStartCell
        '
        Me.txtStartCell.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtStartCell.Location = New System.Drawing.Point(105, 84)
        Me.txtStartCell.Name = "txtStartCell"
        Me.txtStartCell.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtStartCell.Size = New System.Drawing.Size(134, 20)
        Me.txtStartCell.TabIndex = 95
        Me.txtStartCell.Text = "A"
        '
        'picStartCell
        '
        Me.picStartCell.BackColor = System.Drawing.Color.Transparent
        Me.picStartCell.Image = CType(resources.GetObject("picStartCell.Image"), System.Drawing.Image)
        Me.picStartCell.Location = New System.Drawing.Point(83, 86)
        Me.picStartCell.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picStartCell.Name = "picStartCell"
        Me.picStartCell.Size = New System.Drawing.Size(16, 16)
        Me.picStartCell.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picStartCell.TabIndex = 94
        Me.picStartCell.TabStop = False
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel23.Location = New System.Drawing.Point(15, 84)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel23.Size = New System.Drawing.Size(66, 20)
        Me.KryptonLabel23.TabIndex = 93
        Me.KryptonLabel23.Text = "Start Cell :"
        Me.KryptonLabel23.Values.ExtraText = ""
        Me.KryptonLabel23.Values.Image = Nothing
        Me.KryptonLabel23.Values.Text = "Start Cell :"
        '
        'chkClearCellsOnly
        '
        Me.chkClearCellsOnly.Enabled = False
        Me.chkClearCellsOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkClearCellsOnly.Location = New System.Drawing.Point(270, 110)
        Me.chkClearCellsOnly.Name = "chkClearCellsOnly"
        Me.chkClearCellsOnly.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkClearCellsOnly.Size = New System.Drawing.Size(109, 20)
        Me.chkClearCellsOnly.TabIndex = 92
        Me.chkClearCellsOnly.Text = "Clear Cells Only"
        Me.chkClearCellsOnly.Values.ExtraText = ""
        Me.chkClearCellsOnly.Values.Image = Nothing
        Me.chkClearCellsOnly.Values.Text = "Clear Cells Only"
        '
        'chkCreateWorksheet
        '
        Me.chkCreateWorksheet.Enabled = False
        Me.chkCreateWorksheet.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCreateWorksheet.Location = New System.Drawing.Point(270, 84)
        Me.chkCreateWorksheet.Name = "chkCreateWorksheet"
        Me.chkCreateWorksheet.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkCreateWorksheet.Size = New System.Drawing.Size(121, 20)
        Me.chkCreateWorksheet.TabIndex = 91
        Me.chkCreateWorksheet.Text = "Create Worksheet"
        Me.chkCreateWorksheet.Values.ExtraText = ""
        Me.chkCreateWorksheet.Values.Image = Nothing
        Me.chkCreateWorksheet.Values.Text = "Create Worksheet"
        '
        'chkUpdateExistingWorkbook
        '
        Me.chkUpdateExistingWorkbook.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkUpdateExistingWorkbook.Location = New System.Drawing.Point(270, 58)
        Me.chkUpdateExistingWorkbook.Name = "chkUpdateExistingWorkbook"
        Me.chkUpdateExistingWorkbook.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkUpdateExistingWorkbook.Size = New System.Drawing.Size(169, 20)
        Me.chkUpdateExistingWorkbook.TabIndex = 90
        Me.chkUpdateExistingWorkbook.Text = "Update Existing Workbook"
        Me.chkUpdateExistingWorkbook.Values.ExtraText = ""
        Me.chkUpdateExistingWorkbook.Values.Image = Nothing
        Me.chkUpdateExistingWorkbook.Values.Text = "Update Existing Workbook"
        '
        'txtWorksheet
        '
        Me.txtWorksheet.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWorksheet.Location = New System.Drawing.Point(105, 58)
        Me.txtWorksheet.Name = "txtWorksheet"
        Me.txtWorksheet.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtWorksheet.Size = New System.Drawing.Size(134, 20)
        Me.txtWorksheet.TabIndex = 89
        '
        'picWorksheet
        '
        Me.picWorksheet.BackColor = System.Drawing.Color.Transparent
        Me.picWorksheet.Image = CType(resources.GetObject("picWorksheet.Image"), System.Drawing.Image)
        Me.picWorksheet.Location = New System.Drawing.Point(83, 60)
        Me.picWorksheet.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWorksheet.Name = "picWorksheet"
        Me.picWorksheet.Size = New System.Drawing.Size(16, 16)
        Me.picWorksheet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWorksheet.TabIndex = 88
        Me.picWorksheet.TabStop = False
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel22.Location = New System.Drawing.Point(6, 58)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel22.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel22.TabIndex = 87
        Me.KryptonLabel22.Text = "Worksheet :"
        Me.KryptonLabel22.Values.ExtraText = ""
        Me.KryptonLabel22.Values.Image = Nothing
        Me.KryptonLabel22.Values.Text = "Worksheet :"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel21.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel21.Size = New System.Drawing.Size(102, 20)
        Me.KryptonLabel21.TabIndex = 85
        Me.KryptonLabel21.Text = "Output Excelfile :"
        Me.KryptonLabel21.Values.ExtraText = ""
        Me.KryptonLabel21.Values.Image = Nothing
        Me.KryptonLabel21.Values.Text = "Output Excelfile :"
        '
        'txtExcelFile
        '
        Me.txtExcelFile.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtExcelFile.Location = New System.Drawing.Point(27, 32)
        Me.txtExcelFile.Name = "txtExcelFile"
        Me.txtExcelFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtExcelFile.Size = New System.Drawing.Size(371, 20)
        Me.txtExcelFile.TabIndex = 84
        '
        'picExcelfile
        '
        Me.picExcelfile.BackColor = System.Drawing.Color.Transparent
        Me.picExcelfile.Image = CType(resources.GetObject("picExcelfile.Image"), System.Drawing.Image)
        Me.picExcelfile.Location = New System.Drawing.Point(5, 34)
        Me.picExcelfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExcelfile.Name = "picExcelfile"
        Me.picExcelfile.Size = New System.Drawing.Size(16, 16)
        Me.picExcelfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExcelfile.TabIndex = 83
        Me.picExcelfile.TabStop = False
        '
        'cmdBrowseExcelFile
        '
        Me.cmdBrowseExcelFile.AutoSize = True
        Me.cmdBrowseExcelFile.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseExcelFile.Location = New System.Drawing.Point(404, 28)
        Me.cmdBrowseExcelFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcelFile.Name = "cmdBrowseExcelFile"
        Me.cmdBrowseExcelFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdBrowseExcelFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcelFile.TabIndex = 86
        Me.cmdBrowseExcelFile.Values.ExtraText = ""
        Me.cmdBrowseExcelFile.Values.Image = CType(resources.GetObject("cmdBrowseExcelFile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseExcelFile.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseExcelFile.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseExcelFile.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseExcelFile.Values.Text = ""
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel8.Location = New System.Drawing.Point(0, 173)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel8.Size = New System.Drawing.Size(443, 22)
        Me.KryptonLabel8.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel8.TabIndex = 1
        Me.KryptonLabel8.Text = "Note: requires Microsoft Excel"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "Note: requires Microsoft Excel"
        '
        'pageWord
        '
        Me.pageWord.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWord.Controls.Add(Me.chkEnableWord)
        Me.pageWord.Controls.Add(Me.navWord)
        Me.pageWord.Flags = 65535
        Me.pageWord.ImageSmall = CType(resources.GetObject("pageWord.ImageSmall"), System.Drawing.Image)
        Me.pageWord.LastVisibleSet = True
        Me.pageWord.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWord.Name = "pageWord"
        Me.pageWord.Size = New System.Drawing.Size(445, 218)
        Me.pageWord.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWord.Text = "Microsoft Word"
        Me.pageWord.ToolTipTitle = "Page ToolTip"
        Me.pageWord.UniqueName = "86A7292C961D494586A7292C961D4945"
        '
        'chkEnableWord
        '
        Me.chkEnableWord.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkEnableWord.Location = New System.Drawing.Point(384, 2)
        Me.chkEnableWord.Name = "chkEnableWord"
        Me.chkEnableWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkEnableWord.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableWord.TabIndex = 3
        Me.chkEnableWord.Text = "Enable"
        Me.chkEnableWord.Values.ExtraText = ""
        Me.chkEnableWord.Values.Image = Nothing
        Me.chkEnableWord.Values.Text = "Enable"
        '
        'navWord
        '
        Me.navWord.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navWord.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWord.Button.CloseButton.ExtraText = ""
        Me.navWord.Button.CloseButton.Image = Nothing
        Me.navWord.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWord.Button.CloseButton.Text = ""
        Me.navWord.Button.CloseButton.UniqueName = "33047DF4CE2A418A33047DF4CE2A418A"
        Me.navWord.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navWord.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navWord.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWord.Button.ContextButton.ExtraText = ""
        Me.navWord.Button.ContextButton.Image = Nothing
        Me.navWord.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWord.Button.ContextButton.Text = ""
        Me.navWord.Button.ContextButton.UniqueName = "FA52CE5F2D0C4E4AFA52CE5F2D0C4E4A"
        Me.navWord.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWord.Button.NextButton.ExtraText = ""
        Me.navWord.Button.NextButton.Image = Nothing
        Me.navWord.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWord.Button.NextButton.Text = ""
        Me.navWord.Button.NextButton.UniqueName = "C7DD9026C812488FC7DD9026C812488F"
        Me.navWord.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWord.Button.PreviousButton.ExtraText = ""
        Me.navWord.Button.PreviousButton.Image = Nothing
        Me.navWord.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWord.Button.PreviousButton.Text = ""
        Me.navWord.Button.PreviousButton.UniqueName = "04CCA74DDB5347DB04CCA74DDB5347DB"
        Me.navWord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navWord.Enabled = False
        Me.navWord.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navWord.Header.HeaderValuesPrimary.Description = ""
        Me.navWord.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navWord.Header.HeaderValuesPrimary.Image = Nothing
        Me.navWord.Header.HeaderValuesSecondary.Description = ""
        Me.navWord.Header.HeaderValuesSecondary.Heading = " "
        Me.navWord.Header.HeaderValuesSecondary.Image = Nothing
        Me.navWord.Header.HeaderVisibleSecondary = False
        Me.navWord.Location = New System.Drawing.Point(0, 0)
        Me.navWord.Name = "navWord"
        Me.navWord.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.navWord.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.navWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.navWord.SelectedIndex = 0
        Me.navWord.Size = New System.Drawing.Size(445, 218)
        Me.navWord.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navWord.TabIndex = 2
        Me.navWord.Text = "KryptonNavigator1"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.optLandscape)
        Me.KryptonPage3.Controls.Add(Me.optPortrait)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage3.Controls.Add(Me.chkCreateNewWord)
        Me.KryptonPage3.Controls.Add(Me.txtEOFword)
        Me.KryptonPage3.Controls.Add(Me.picEOFword)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage3.Controls.Add(Me.txtFooterWord)
        Me.KryptonPage3.Controls.Add(Me.picFooterWord)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage3.Controls.Add(Me.txtEORword)
        Me.KryptonPage3.Controls.Add(Me.picEORword)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage3.Controls.Add(Me.txtHeaderWord)
        Me.KryptonPage3.Controls.Add(Me.picHeaderWord)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage3.Controls.Add(Me.txtDelimiterWord)
        Me.KryptonPage3.Controls.Add(Me.picDelimiterWord)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage3.Controls.Add(Me.txtWordFile)
        Me.KryptonPage3.Controls.Add(Me.picWordfile)
        Me.KryptonPage3.Controls.Add(Me.cmdBrowseWord)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage3.Flags = 65535
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(443, 195)
        Me.KryptonPage3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage3.Text = "KryptonPage3"
        Me.KryptonPage3.TextTitle = "Microsoft Word Configuration"
        Me.KryptonPage3.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage3.UniqueName = "9EA390F0909540C49EA390F0909540C4"
        '
        'optLandscape
        '
        Me.optLandscape.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optLandscape.Location = New System.Drawing.Point(27, 81)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 132
        Me.optLandscape.Text = "Landscape"
        Me.optLandscape.Values.ExtraText = ""
        Me.optLandscape.Values.Image = Nothing
        Me.optLandscape.Values.Text = "Landscape"
        '
        'optPortrait
        '
        Me.optPortrait.Checked = True
        Me.optPortrait.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPortrait.Location = New System.Drawing.Point(27, 58)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 131
        Me.optPortrait.Text = "Portrait"
        Me.optPortrait.Values.ExtraText = ""
        Me.optPortrait.Values.Image = Nothing
        Me.optPortrait.Values.Text = "Portrait"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.AutoSize = False
        Me.KryptonLabel15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel15.Location = New System.Drawing.Point(27, 110)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel15.Size = New System.Drawing.Size(118, 53)
        Me.KryptonLabel15.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel15.TabIndex = 130
        Me.KryptonLabel15.Text = "Special strings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[CrLf]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Chr(nnn" & _
            ")]"
        Me.KryptonLabel15.Values.ExtraText = ""
        Me.KryptonLabel15.Values.Image = Nothing
        Me.KryptonLabel15.Values.Text = "Special strings:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[CrLf]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[Chr(nnn" & _
            ")]"
        '
        'chkCreateNewWord
        '
        Me.chkCreateNewWord.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCreateNewWord.Location = New System.Drawing.Point(289, 6)
        Me.chkCreateNewWord.Name = "chkCreateNewWord"
        Me.chkCreateNewWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkCreateNewWord.Size = New System.Drawing.Size(109, 20)
        Me.chkCreateNewWord.TabIndex = 129
        Me.chkCreateNewWord.Text = "Create New File"
        Me.chkCreateNewWord.Values.ExtraText = ""
        Me.chkCreateNewWord.Values.Image = Nothing
        Me.chkCreateNewWord.Values.Text = "Create New File"
        Me.chkCreateNewWord.Visible = False
        '
        'txtEOFword
        '
        Me.txtEOFword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtEOFword.Location = New System.Drawing.Point(295, 162)
        Me.txtEOFword.Name = "txtEOFword"
        Me.txtEOFword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtEOFword.Size = New System.Drawing.Size(134, 20)
        Me.txtEOFword.TabIndex = 128
        '
        'picEOFword
        '
        Me.picEOFword.BackColor = System.Drawing.Color.Transparent
        Me.picEOFword.Image = CType(resources.GetObject("picEOFword.Image"), System.Drawing.Image)
        Me.picEOFword.Location = New System.Drawing.Point(273, 164)
        Me.picEOFword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEOFword.Name = "picEOFword"
        Me.picEOFword.Size = New System.Drawing.Size(16, 16)
        Me.picEOFword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEOFword.TabIndex = 127
        Me.picEOFword.TabStop = False
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel16.Location = New System.Drawing.Point(195, 162)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel16.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel16.TabIndex = 126
        Me.KryptonLabel16.Text = "End Of File :"
        Me.KryptonLabel16.Values.ExtraText = ""
        Me.KryptonLabel16.Values.Image = Nothing
        Me.KryptonLabel16.Values.Text = "End Of File :"
        '
        'txtFooterWord
        '
        Me.txtFooterWord.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtFooterWord.Location = New System.Drawing.Point(295, 136)
        Me.txtFooterWord.Name = "txtFooterWord"
        Me.txtFooterWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtFooterWord.Size = New System.Drawing.Size(134, 20)
        Me.txtFooterWord.TabIndex = 125
        '
        'picFooterWord
        '
        Me.picFooterWord.BackColor = System.Drawing.Color.Transparent
        Me.picFooterWord.Image = CType(resources.GetObject("picFooterWord.Image"), System.Drawing.Image)
        Me.picFooterWord.Location = New System.Drawing.Point(273, 138)
        Me.picFooterWord.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFooterWord.Name = "picFooterWord"
        Me.picFooterWord.Size = New System.Drawing.Size(16, 16)
        Me.picFooterWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFooterWord.TabIndex = 124
        Me.picFooterWord.TabStop = False
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel17.Location = New System.Drawing.Point(219, 136)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel17.Size = New System.Drawing.Size(52, 20)
        Me.KryptonLabel17.TabIndex = 123
        Me.KryptonLabel17.Text = "Footer :"
        Me.KryptonLabel17.Values.ExtraText = ""
        Me.KryptonLabel17.Values.Image = Nothing
        Me.KryptonLabel17.Values.Text = "Footer :"
        '
        'txtEORword
        '
        Me.txtEORword.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtEORword.Location = New System.Drawing.Point(295, 110)
        Me.txtEORword.Name = "txtEORword"
        Me.txtEORword.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtEORword.Size = New System.Drawing.Size(134, 20)
        Me.txtEORword.TabIndex = 122
        '
        'picEORword
        '
        Me.picEORword.BackColor = System.Drawing.Color.Transparent
        Me.picEORword.Image = CType(resources.GetObject("picEORword.Image"), System.Drawing.Image)
        Me.picEORword.Location = New System.Drawing.Point(273, 112)
        Me.picEORword.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEORword.Name = "picEORword"
        Me.picEORword.Size = New System.Drawing.Size(16, 16)
        Me.picEORword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEORword.TabIndex = 121
        Me.picEORword.TabStop = False
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel18.Location = New System.Drawing.Point(176, 110)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel18.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel18.TabIndex = 120
        Me.KryptonLabel18.Text = "End Of Record :"
        Me.KryptonLabel18.Values.ExtraText = ""
        Me.KryptonLabel18.Values.Image = Nothing
        Me.KryptonLabel18.Values.Text = "End Of Record :"
        '
        'txtHeaderWord
        '
        Me.txtHeaderWord.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtHeaderWord.Location = New System.Drawing.Point(295, 84)
        Me.txtHeaderWord.Name = "txtHeaderWord"
        Me.txtHeaderWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtHeaderWord.Size = New System.Drawing.Size(134, 20)
        Me.txtHeaderWord.TabIndex = 119
        '
        'picHeaderWord
        '
        Me.picHeaderWord.BackColor = System.Drawing.Color.Transparent
        Me.picHeaderWord.Image = CType(resources.GetObject("picHeaderWord.Image"), System.Drawing.Image)
        Me.picHeaderWord.Location = New System.Drawing.Point(273, 86)
        Me.picHeaderWord.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHeaderWord.Name = "picHeaderWord"
        Me.picHeaderWord.Size = New System.Drawing.Size(16, 16)
        Me.picHeaderWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeaderWord.TabIndex = 118
        Me.picHeaderWord.TabStop = False
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel19.Location = New System.Drawing.Point(215, 84)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel19.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel19.TabIndex = 117
        Me.KryptonLabel19.Text = "Header :"
        Me.KryptonLabel19.Values.ExtraText = ""
        Me.KryptonLabel19.Values.Image = Nothing
        Me.KryptonLabel19.Values.Text = "Header :"
        '
        'txtDelimiterWord
        '
        Me.txtDelimiterWord.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtDelimiterWord.Location = New System.Drawing.Point(295, 58)
        Me.txtDelimiterWord.Name = "txtDelimiterWord"
        Me.txtDelimiterWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtDelimiterWord.Size = New System.Drawing.Size(134, 20)
        Me.txtDelimiterWord.TabIndex = 116
        '
        'picDelimiterWord
        '
        Me.picDelimiterWord.BackColor = System.Drawing.Color.Transparent
        Me.picDelimiterWord.Image = CType(resources.GetObject("picDelimiterWord.Image"), System.Drawing.Image)
        Me.picDelimiterWord.Location = New System.Drawing.Point(273, 60)
        Me.picDelimiterWord.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDelimiterWord.Name = "picDelimiterWord"
        Me.picDelimiterWord.Size = New System.Drawing.Size(16, 16)
        Me.picDelimiterWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelimiterWord.TabIndex = 115
        Me.picDelimiterWord.TabStop = False
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel20.Location = New System.Drawing.Point(158, 58)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel20.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel20.TabIndex = 114
        Me.KryptonLabel20.Text = "Column Delimeter :"
        Me.KryptonLabel20.Values.ExtraText = ""
        Me.KryptonLabel20.Values.Image = Nothing
        Me.KryptonLabel20.Values.Text = "Column Delimeter :"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel14.Location = New System.Drawing.Point(23, 10)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel14.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel14.TabIndex = 85
        Me.KryptonLabel14.Text = "Output Wordfile :"
        Me.KryptonLabel14.Values.ExtraText = ""
        Me.KryptonLabel14.Values.Image = Nothing
        Me.KryptonLabel14.Values.Text = "Output Wordfile :"
        '
        'txtWordFile
        '
        Me.txtWordFile.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWordFile.Location = New System.Drawing.Point(27, 32)
        Me.txtWordFile.Name = "txtWordFile"
        Me.txtWordFile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtWordFile.Size = New System.Drawing.Size(371, 20)
        Me.txtWordFile.TabIndex = 84
        '
        'picWordfile
        '
        Me.picWordfile.BackColor = System.Drawing.Color.Transparent
        Me.picWordfile.Image = CType(resources.GetObject("picWordfile.Image"), System.Drawing.Image)
        Me.picWordfile.Location = New System.Drawing.Point(5, 34)
        Me.picWordfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWordfile.Name = "picWordfile"
        Me.picWordfile.Size = New System.Drawing.Size(16, 16)
        Me.picWordfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWordfile.TabIndex = 83
        Me.picWordfile.TabStop = False
        '
        'cmdBrowseWord
        '
        Me.cmdBrowseWord.AutoSize = True
        Me.cmdBrowseWord.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseWord.Location = New System.Drawing.Point(404, 28)
        Me.cmdBrowseWord.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseWord.Name = "cmdBrowseWord"
        Me.cmdBrowseWord.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdBrowseWord.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWord.TabIndex = 86
        Me.cmdBrowseWord.Values.ExtraText = ""
        Me.cmdBrowseWord.Values.Image = CType(resources.GetObject("cmdBrowseWord.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseWord.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseWord.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseWord.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseWord.Values.Text = ""
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel7.Location = New System.Drawing.Point(0, 173)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel7.Size = New System.Drawing.Size(443, 22)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel7.TabIndex = 0
        Me.KryptonLabel7.Text = "Note: requires Microsoft Word"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Note: requires Microsoft Word"
        '
        'pageOptions
        '
        Me.pageOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageOptions.Controls.Add(Me.KryptonLabel28)
        Me.pageOptions.Controls.Add(Me.txtExcelPath)
        Me.pageOptions.Controls.Add(Me.picPathExcel)
        Me.pageOptions.Controls.Add(Me.cmdBrowseExcelPath)
        Me.pageOptions.Controls.Add(Me.KryptonLabel27)
        Me.pageOptions.Controls.Add(Me.txtWordPath)
        Me.pageOptions.Controls.Add(Me.picPathWord)
        Me.pageOptions.Controls.Add(Me.cmdBrowseWordPath)
        Me.pageOptions.Controls.Add(Me.chkFixedLength)
        Me.pageOptions.Controls.Add(Me.picList)
        Me.pageOptions.Controls.Add(Me.txtFixedLengthList)
        Me.pageOptions.Controls.Add(Me.KryptonLabel5)
        Me.pageOptions.Controls.Add(Me.KryptonLabel4)
        Me.pageOptions.Controls.Add(Me.chkAddRecordNumber)
        Me.pageOptions.Controls.Add(Me.chkAddColumnNames)
        Me.pageOptions.Flags = 65535
        Me.pageOptions.ImageSmall = CType(resources.GetObject("pageOptions.ImageSmall"), System.Drawing.Image)
        Me.pageOptions.LastVisibleSet = True
        Me.pageOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageOptions.Name = "pageOptions"
        Me.pageOptions.Size = New System.Drawing.Size(447, 251)
        Me.pageOptions.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageOptions.Text = "Options"
        Me.pageOptions.ToolTipTitle = "Page ToolTip"
        Me.pageOptions.UniqueName = "361723FD497C4444361723FD497C4444"
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel28.Location = New System.Drawing.Point(25, 201)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel28.Size = New System.Drawing.Size(142, 20)
        Me.KryptonLabel28.TabIndex = 110
        Me.KryptonLabel28.Text = "Path to Microsoft Excel :"
        Me.KryptonLabel28.Values.ExtraText = ""
        Me.KryptonLabel28.Values.Image = Nothing
        Me.KryptonLabel28.Values.Text = "Path to Microsoft Excel :"
        '
        'txtExcelPath
        '
        Me.txtExcelPath.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtExcelPath.Location = New System.Drawing.Point(29, 223)
        Me.txtExcelPath.Name = "txtExcelPath"
        Me.txtExcelPath.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtExcelPath.Size = New System.Drawing.Size(377, 20)
        Me.txtExcelPath.TabIndex = 109
        '
        'picPathExcel
        '
        Me.picPathExcel.BackColor = System.Drawing.Color.Transparent
        Me.picPathExcel.Image = CType(resources.GetObject("picPathExcel.Image"), System.Drawing.Image)
        Me.picPathExcel.Location = New System.Drawing.Point(7, 225)
        Me.picPathExcel.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPathExcel.Name = "picPathExcel"
        Me.picPathExcel.Size = New System.Drawing.Size(16, 16)
        Me.picPathExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPathExcel.TabIndex = 108
        Me.picPathExcel.TabStop = False
        '
        'cmdBrowseExcelPath
        '
        Me.cmdBrowseExcelPath.AutoSize = True
        Me.cmdBrowseExcelPath.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseExcelPath.Location = New System.Drawing.Point(412, 219)
        Me.cmdBrowseExcelPath.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcelPath.Name = "cmdBrowseExcelPath"
        Me.cmdBrowseExcelPath.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdBrowseExcelPath.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcelPath.TabIndex = 111
        Me.cmdBrowseExcelPath.Values.ExtraText = ""
        Me.cmdBrowseExcelPath.Values.Image = CType(resources.GetObject("cmdBrowseExcelPath.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseExcelPath.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseExcelPath.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseExcelPath.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseExcelPath.Values.Text = ""
        '
        'KryptonLabel27
        '
        Me.KryptonLabel27.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel27.Location = New System.Drawing.Point(25, 154)
        Me.KryptonLabel27.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel27.Size = New System.Drawing.Size(145, 20)
        Me.KryptonLabel27.TabIndex = 106
        Me.KryptonLabel27.Text = "Path to Microsoft Word :"
        Me.KryptonLabel27.Values.ExtraText = ""
        Me.KryptonLabel27.Values.Image = Nothing
        Me.KryptonLabel27.Values.Text = "Path to Microsoft Word :"
        '
        'txtWordPath
        '
        Me.txtWordPath.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWordPath.Location = New System.Drawing.Point(29, 176)
        Me.txtWordPath.Name = "txtWordPath"
        Me.txtWordPath.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtWordPath.Size = New System.Drawing.Size(377, 20)
        Me.txtWordPath.TabIndex = 105
        '
        'picPathWord
        '
        Me.picPathWord.BackColor = System.Drawing.Color.Transparent
        Me.picPathWord.Image = CType(resources.GetObject("picPathWord.Image"), System.Drawing.Image)
        Me.picPathWord.Location = New System.Drawing.Point(7, 178)
        Me.picPathWord.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPathWord.Name = "picPathWord"
        Me.picPathWord.Size = New System.Drawing.Size(16, 16)
        Me.picPathWord.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPathWord.TabIndex = 104
        Me.picPathWord.TabStop = False
        '
        'cmdBrowseWordPath
        '
        Me.cmdBrowseWordPath.AutoSize = True
        Me.cmdBrowseWordPath.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseWordPath.Location = New System.Drawing.Point(412, 172)
        Me.cmdBrowseWordPath.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseWordPath.Name = "cmdBrowseWordPath"
        Me.cmdBrowseWordPath.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdBrowseWordPath.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWordPath.TabIndex = 107
        Me.cmdBrowseWordPath.Values.ExtraText = ""
        Me.cmdBrowseWordPath.Values.Image = CType(resources.GetObject("cmdBrowseWordPath.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseWordPath.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdBrowseWordPath.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdBrowseWordPath.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdBrowseWordPath.Values.Text = ""
        '
        'chkFixedLength
        '
        Me.chkFixedLength.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkFixedLength.Location = New System.Drawing.Point(13, 13)
        Me.chkFixedLength.Name = "chkFixedLength"
        Me.chkFixedLength.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkFixedLength.Size = New System.Drawing.Size(93, 20)
        Me.chkFixedLength.TabIndex = 86
        Me.chkFixedLength.Text = "Fixed Length"
        Me.chkFixedLength.Values.ExtraText = ""
        Me.chkFixedLength.Values.Image = Nothing
        Me.chkFixedLength.Values.Text = "Fixed Length"
        '
        'picList
        '
        Me.picList.BackColor = System.Drawing.Color.Transparent
        Me.picList.Enabled = False
        Me.picList.Image = CType(resources.GetObject("picList.Image"), System.Drawing.Image)
        Me.picList.Location = New System.Drawing.Point(180, 29)
        Me.picList.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picList.Name = "picList"
        Me.picList.Size = New System.Drawing.Size(16, 16)
        Me.picList.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picList.TabIndex = 103
        Me.picList.TabStop = False
        '
        'txtFixedLengthList
        '
        Me.txtFixedLengthList.Enabled = False
        Me.txtFixedLengthList.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtFixedLengthList.Location = New System.Drawing.Point(202, 27)
        Me.txtFixedLengthList.Margin = New System.Windows.Forms.Padding(3, 3, 10, 10)
        Me.txtFixedLengthList.Multiline = True
        Me.txtFixedLengthList.Name = "txtFixedLengthList"
        Me.txtFixedLengthList.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.txtFixedLengthList.Size = New System.Drawing.Size(235, 122)
        Me.txtFixedLengthList.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFixedLengthList.TabIndex = 102
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(14, 87)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel5.Size = New System.Drawing.Size(189, 53)
        Me.KryptonLabel5.TabIndex = 101
        Me.KryptonLabel5.Text = "fieldname:type:length" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "type: n=numerical s=string" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le" & _
            "ave list empty for default length"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "fieldname:type:length" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "type: n=numerical s=string" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "le" & _
            "ave list empty for default length"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(197, 5)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel4.Size = New System.Drawing.Size(148, 20)
        Me.KryptonLabel4.TabIndex = 100
        Me.KryptonLabel4.Text = "Forced Fixed Length List :"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Forced Fixed Length List :"
        '
        'chkAddRecordNumber
        '
        Me.chkAddRecordNumber.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkAddRecordNumber.Location = New System.Drawing.Point(14, 65)
        Me.chkAddRecordNumber.Name = "chkAddRecordNumber"
        Me.chkAddRecordNumber.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkAddRecordNumber.Size = New System.Drawing.Size(136, 20)
        Me.chkAddRecordNumber.TabIndex = 97
        Me.chkAddRecordNumber.Text = "Add Record Number"
        Me.chkAddRecordNumber.Values.ExtraText = ""
        Me.chkAddRecordNumber.Values.Image = Nothing
        Me.chkAddRecordNumber.Values.Text = "Add Record Number"
        '
        'chkAddColumnNames
        '
        Me.chkAddColumnNames.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkAddColumnNames.Location = New System.Drawing.Point(14, 39)
        Me.chkAddColumnNames.Name = "chkAddColumnNames"
        Me.chkAddColumnNames.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.chkAddColumnNames.Size = New System.Drawing.Size(133, 20)
        Me.chkAddColumnNames.TabIndex = 96
        Me.chkAddColumnNames.Text = "Add Column Names"
        Me.chkAddColumnNames.Values.ExtraText = ""
        Me.chkAddColumnNames.Values.Image = Nothing
        Me.chkAddColumnNames.Values.Text = "Add Column Names"
        '
        'cmbConversionTable
        '
        Me.cmbConversionTable.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonCustom3
        Me.cmbConversionTable.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbConversionTable.DropDownWidth = 207
        Me.cmbConversionTable.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbConversionTable.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbConversionTable.Location = New System.Drawing.Point(117, 74)
        Me.cmbConversionTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbConversionTable.Name = "cmbConversionTable"
        Me.cmbConversionTable.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmbConversionTable.Size = New System.Drawing.Size(248, 21)
        Me.cmbConversionTable.TabIndex = 188
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel6.Location = New System.Drawing.Point(112, 52)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel6.Size = New System.Drawing.Size(155, 20)
        Me.KryptonLabel6.TabIndex = 187
        Me.KryptonLabel6.Text = "Internal Conversion Table :"
        Me.KryptonLabel6.Values.ExtraText = ""
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Internal Conversion Table :"
        '
        'picConversionTable
        '
        Me.picConversionTable.BackColor = System.Drawing.Color.Transparent
        Me.picConversionTable.Image = CType(resources.GetObject("picConversionTable.Image"), System.Drawing.Image)
        Me.picConversionTable.Location = New System.Drawing.Point(95, 77)
        Me.picConversionTable.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picConversionTable.Name = "picConversionTable"
        Me.picConversionTable.Size = New System.Drawing.Size(16, 16)
        Me.picConversionTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConversionTable.TabIndex = 186
        Me.picConversionTable.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(113, 6)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 180
        Me.KryptonLabel2.Text = "Source Handle :"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Source Handle :"
        '
        'picInputHandle
        '
        Me.picInputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picInputHandle.Image = CType(resources.GetObject("picInputHandle.Image"), System.Drawing.Image)
        Me.picInputHandle.Location = New System.Drawing.Point(95, 31)
        Me.picInputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picInputHandle.Name = "picInputHandle"
        Me.picInputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picInputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputHandle.TabIndex = 179
        Me.picInputHandle.TabStop = False
        '
        'cmbInputHandle
        '
        Me.cmbInputHandle.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonCustom3
        Me.cmbInputHandle.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbInputHandle.DropDownWidth = 207
        Me.cmbInputHandle.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbInputHandle.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbInputHandle.Location = New System.Drawing.Point(117, 28)
        Me.cmbInputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbInputHandle.Name = "cmbInputHandle"
        Me.cmbInputHandle.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmbInputHandle.Size = New System.Drawing.Size(248, 21)
        Me.cmbInputHandle.TabIndex = 178
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 397)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 177
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(336, 404)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 176
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(48, 404)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.[Global]
        Me.cmdOk.Size = New System.Drawing.Size(282, 25)
        Me.cmdOk.TabIndex = 175
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 397)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 174
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandrsOutput2File
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 442)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandrsOutput2File"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "rsOutput2File Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFormat.ResumeLayout(False)
        CType(Me.navOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navOutput.ResumeLayout(False)
        CType(Me.pageTextfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageTextfile.ResumeLayout(False)
        Me.pageTextfile.PerformLayout()
        CType(Me.navTextfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navTextfile.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picEOFtext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFooterText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEORtext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeaderText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTextfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageExcel.ResumeLayout(False)
        Me.pageExcel.PerformLayout()
        CType(Me.navExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navExcel.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picClearCellsEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClearCellsStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStartRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStartCell, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWorksheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcelfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWord.ResumeLayout(False)
        Me.pageWord.PerformLayout()
        CType(Me.navWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWord.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.picEOFword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFooterWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEORword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeaderWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelimiterWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWordfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageOptions.ResumeLayout(False)
        Me.pageOptions.PerformLayout()
        CType(Me.picPathExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPathWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
