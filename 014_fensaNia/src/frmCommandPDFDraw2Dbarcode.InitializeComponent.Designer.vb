Partial Class frmCommandPDFDraw2Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage12 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.navBarcode = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picModuleSize = New System.Windows.Forms.PictureBox
        Me.txtModuleSize = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picMode = New System.Windows.Forms.PictureBox
        Me.cmbMode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonPage5 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picRatioCompactPdf417 = New System.Windows.Forms.PictureBox
        Me.txtRationCompactPdf417 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picModuleSizeDataMatrix = New System.Windows.Forms.PictureBox
        Me.txtModuleSizeDataMatrix = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picEncoding = New System.Windows.Forms.PictureBox
        Me.cmbEncoding = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonPage6 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picRatioMacroPdf417 = New System.Windows.Forms.PictureBox
        Me.txtRatioMacroPdf417 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPage7 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picBarWidthMicroPdf417 = New System.Windows.Forms.PictureBox
        Me.txtBarWidthMicroPdf417 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picRatioMicroPdf417 = New System.Windows.Forms.PictureBox
        Me.txtRatioMicroPdf417 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPage8 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picRatioPDF417 = New System.Windows.Forms.PictureBox
        Me.txtRatioPDF417 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkTruncated = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonPage9 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picModuleSizeQRCode = New System.Windows.Forms.PictureBox
        Me.txtModuleSizeQRCode = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picEncodingQRCode = New System.Windows.Forms.PictureBox
        Me.cmbEncodingQRCode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonPage10 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.picModuleSizeSemacode = New System.Windows.Forms.PictureBox
        Me.txtModuleSizeSemacode = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picEncodingSemacode = New System.Windows.Forms.PictureBox
        Me.cmbEncodingSemacode = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonPage11 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtLocationY = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPageSize = New System.Windows.Forms.PictureBox
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picY = New System.Windows.Forms.PictureBox
        Me.cmbPageSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.picX = New System.Windows.Forms.PictureBox
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtLocationX = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtMargin = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picMargin = New System.Windows.Forms.PictureBox
        Me.lblSizemm2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picHeight = New System.Windows.Forms.PictureBox
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.txtHeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.lblSizeHeight = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSizeWidth = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblSizemm1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtWidth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picWidth = New System.Windows.Forms.PictureBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picPage = New System.Windows.Forms.PictureBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtBarcodeText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picBarcodeText = New System.Windows.Forms.PictureBox
        Me.picSource = New System.Windows.Forms.PictureBox
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOutput = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage12.SuspendLayout()
        CType(Me.navBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navBarcode.SuspendLayout()
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage3.SuspendLayout()
        CType(Me.picModuleSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage4.SuspendLayout()
        CType(Me.picMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage5.SuspendLayout()
        CType(Me.picRatioCompactPdf417, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picModuleSizeDataMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEncoding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEncoding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage6.SuspendLayout()
        CType(Me.picRatioMacroPdf417, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage7.SuspendLayout()
        CType(Me.picBarWidthMicroPdf417, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRatioMicroPdf417, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage8.SuspendLayout()
        CType(Me.picRatioPDF417, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage9.SuspendLayout()
        CType(Me.picModuleSizeQRCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEncodingQRCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEncodingQRCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage10.SuspendLayout()
        CType(Me.picModuleSizeSemacode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEncodingSemacode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEncodingSemacode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage11.SuspendLayout()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarcodeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.txtPage)
        Me.KryptonPanel.Controls.Add(Me.picPage)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.txtBarcodeText)
        Me.KryptonPanel.Controls.Add(Me.picBarcodeText)
        Me.KryptonPanel.Controls.Add(Me.picSource)
        Me.KryptonPanel.Controls.Add(Me.txtSourcefile)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.txtOutput)
        Me.KryptonPanel.Controls.Add(Me.picOutput)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 540)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.AllowPageReorder = False
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Location = New System.Drawing.Point(15, 264)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage12, Me.KryptonPage11})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(385, 223)
        Me.KryptonNavigator1.TabIndex = 173
        Me.KryptonNavigator1.Text = ""
        '
        'KryptonPage12
        '
        Me.KryptonPage12.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage12.Controls.Add(Me.navBarcode)
        Me.KryptonPage12.Flags = 65534
        Me.KryptonPage12.LastVisibleSet = True
        Me.KryptonPage12.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage12.Name = "KryptonPage12"
        Me.KryptonPage12.Size = New System.Drawing.Size(383, 196)
        Me.KryptonPage12.Text = ""
        Me.KryptonPage12.ToolTipTitle = ""
        Me.KryptonPage12.UniqueName = "5937507b1822416db93e03191441f835"
        '
        'navBarcode
        '
        Me.navBarcode.AllowPageReorder = False
        Me.navBarcode.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navBarcode.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navBarcode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navBarcode.Location = New System.Drawing.Point(0, 0)
        Me.navBarcode.Name = "navBarcode"
        Me.navBarcode.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3, Me.KryptonPage4, Me.KryptonPage5, Me.KryptonPage1, Me.KryptonPage6, Me.KryptonPage7, Me.KryptonPage8, Me.KryptonPage9, Me.KryptonPage10})
        Me.navBarcode.SelectedIndex = 0
        Me.navBarcode.Size = New System.Drawing.Size(383, 196)
        Me.navBarcode.TabIndex = 172
        Me.navBarcode.Text = "KryptonNavigator2"
        '
        'KryptonPage3
        '
        Me.KryptonPage3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage3.Controls.Add(Me.picModuleSize)
        Me.KryptonPage3.Controls.Add(Me.txtModuleSize)
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage3.Flags = 65534
        Me.KryptonPage3.LastVisibleSet = True
        Me.KryptonPage3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage3.Text = ""
        Me.KryptonPage3.ToolTipTitle = ""
        Me.KryptonPage3.UniqueName = ""
        '
        'picModuleSize
        '
        Me.picModuleSize.BackColor = System.Drawing.Color.Transparent
        Me.picModuleSize.Image = My.Resources.Resources.pin_blue
        Me.picModuleSize.Location = New System.Drawing.Point(100, 17)
        Me.picModuleSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picModuleSize.Name = "picModuleSize"
        Me.picModuleSize.Size = New System.Drawing.Size(16, 16)
        Me.picModuleSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picModuleSize.TabIndex = 191
        Me.picModuleSize.TabStop = False
        '
        'txtModuleSize
        '
        Me.txtModuleSize.Location = New System.Drawing.Point(122, 15)
        Me.txtModuleSize.Name = "txtModuleSize"
        Me.txtModuleSize.Size = New System.Drawing.Size(168, 20)
        Me.txtModuleSize.TabIndex = 189
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(15, 15)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel10.TabIndex = 190
        Me.KryptonLabel10.Values.Text = ""
        '
        'KryptonPage4
        '
        Me.KryptonPage4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage4.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage4.Controls.Add(Me.picMode)
        Me.KryptonPage4.Controls.Add(Me.cmbMode)
        Me.KryptonPage4.Flags = 65534
        Me.KryptonPage4.LastVisibleSet = True
        Me.KryptonPage4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage4.Text = ""
        Me.KryptonPage4.ToolTipTitle = ""
        Me.KryptonPage4.UniqueName = "7f2ad0731fa04a26a3d69b5fc07007b5"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(48, 16)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(49, 20)
        Me.KryptonLabel14.TabIndex = 178
        Me.KryptonLabel14.Values.Text = ""
        '
        'picMode
        '
        Me.picMode.BackColor = System.Drawing.Color.Transparent
        Me.picMode.Image = My.Resources.Resources.pin_blue
        Me.picMode.Location = New System.Drawing.Point(100, 17)
        Me.picMode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMode.Name = "picMode"
        Me.picMode.Size = New System.Drawing.Size(16, 16)
        Me.picMode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMode.TabIndex = 177
        Me.picMode.TabStop = False
        '
        'cmbMode
        '
        Me.cmbMode.DropDownWidth = 168
        Me.cmbMode.Location = New System.Drawing.Point(122, 15)
        Me.cmbMode.Name = "cmbMode"
        Me.cmbMode.Size = New System.Drawing.Size(168, 21)
        Me.cmbMode.TabIndex = 199
        '
        'KryptonPage5
        '
        Me.KryptonPage5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage5.Controls.Add(Me.picRatioCompactPdf417)
        Me.KryptonPage5.Controls.Add(Me.txtRationCompactPdf417)
        Me.KryptonPage5.Controls.Add(Me.KryptonLabel16)
        Me.KryptonPage5.Flags = 65534
        Me.KryptonPage5.LastVisibleSet = True
        Me.KryptonPage5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage5.Name = "KryptonPage5"
        Me.KryptonPage5.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage5.Text = ""
        Me.KryptonPage5.ToolTipTitle = ""
        Me.KryptonPage5.UniqueName = ""
        '
        'picRatioCompactPdf417
        '
        Me.picRatioCompactPdf417.BackColor = System.Drawing.Color.Transparent
        Me.picRatioCompactPdf417.Image = My.Resources.Resources.pin_blue
        Me.picRatioCompactPdf417.Location = New System.Drawing.Point(100, 17)
        Me.picRatioCompactPdf417.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRatioCompactPdf417.Name = "picRatioCompactPdf417"
        Me.picRatioCompactPdf417.Size = New System.Drawing.Size(16, 16)
        Me.picRatioCompactPdf417.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRatioCompactPdf417.TabIndex = 203
        Me.picRatioCompactPdf417.TabStop = False
        '
        'txtRationCompactPdf417
        '
        Me.txtRationCompactPdf417.Location = New System.Drawing.Point(122, 15)
        Me.txtRationCompactPdf417.Name = "txtRationCompactPdf417"
        Me.txtRationCompactPdf417.Size = New System.Drawing.Size(168, 20)
        Me.txtRationCompactPdf417.TabIndex = 201
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(52, 15)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel16.TabIndex = 202
        Me.KryptonLabel16.Values.Text = ""
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.picModuleSizeDataMatrix)
        Me.KryptonPage1.Controls.Add(Me.txtModuleSizeDataMatrix)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel17)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.picEncoding)
        Me.KryptonPage1.Controls.Add(Me.cmbEncoding)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage1.Text = "Data Matrix"
        Me.KryptonPage1.ToolTipTitle = "Data Matrix"
        Me.KryptonPage1.UniqueName = "798aa58488424f03a9f2cab62abdbc3e"
        '
        'picModuleSizeDataMatrix
        '
        Me.picModuleSizeDataMatrix.BackColor = System.Drawing.Color.Transparent
        Me.picModuleSizeDataMatrix.Image = My.Resources.Resources.pin_blue
        Me.picModuleSizeDataMatrix.Location = New System.Drawing.Point(100, 17)
        Me.picModuleSizeDataMatrix.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picModuleSizeDataMatrix.Name = "picModuleSizeDataMatrix"
        Me.picModuleSizeDataMatrix.Size = New System.Drawing.Size(16, 16)
        Me.picModuleSizeDataMatrix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picModuleSizeDataMatrix.TabIndex = 194
        Me.picModuleSizeDataMatrix.TabStop = False
        '
        'txtModuleSizeDataMatrix
        '
        Me.txtModuleSizeDataMatrix.Location = New System.Drawing.Point(122, 15)
        Me.txtModuleSizeDataMatrix.Name = "txtModuleSizeDataMatrix"
        Me.txtModuleSizeDataMatrix.Size = New System.Drawing.Size(168, 20)
        Me.txtModuleSizeDataMatrix.TabIndex = 192
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(15, 15)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel17.TabIndex = 193
        Me.KryptonLabel17.Values.Text = "Module size"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(30, 42)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel9.TabIndex = 174
        Me.KryptonLabel9.Values.Text = "Encoding"
        '
        'picEncoding
        '
        Me.picEncoding.BackColor = System.Drawing.Color.Transparent
        Me.picEncoding.Image = My.Resources.Resources.pin_blue
        Me.picEncoding.Location = New System.Drawing.Point(100, 43)
        Me.picEncoding.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEncoding.Name = "picEncoding"
        Me.picEncoding.Size = New System.Drawing.Size(16, 16)
        Me.picEncoding.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEncoding.TabIndex = 173
        Me.picEncoding.TabStop = False
        '
        'cmbEncoding
        '
        Me.cmbEncoding.DropDownWidth = 168
        Me.cmbEncoding.Location = New System.Drawing.Point(122, 41)
        Me.cmbEncoding.Name = "cmbEncoding"
        Me.cmbEncoding.Size = New System.Drawing.Size(168, 21)
        Me.cmbEncoding.TabIndex = 193
        '
        'KryptonPage6
        '
        Me.KryptonPage6.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage6.Controls.Add(Me.picRatioMacroPdf417)
        Me.KryptonPage6.Controls.Add(Me.txtRatioMacroPdf417)
        Me.KryptonPage6.Controls.Add(Me.KryptonLabel18)
        Me.KryptonPage6.Flags = 65534
        Me.KryptonPage6.LastVisibleSet = True
        Me.KryptonPage6.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage6.Name = "KryptonPage6"
        Me.KryptonPage6.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage6.Text = ""
        Me.KryptonPage6.ToolTipTitle = ""
        Me.KryptonPage6.UniqueName = ""
        '
        'picRatioMacroPdf417
        '
        Me.picRatioMacroPdf417.BackColor = System.Drawing.Color.Transparent
        Me.picRatioMacroPdf417.Image = My.Resources.Resources.pin_blue
        Me.picRatioMacroPdf417.Location = New System.Drawing.Point(100, 17)
        Me.picRatioMacroPdf417.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRatioMacroPdf417.Name = "picRatioMacroPdf417"
        Me.picRatioMacroPdf417.Size = New System.Drawing.Size(16, 16)
        Me.picRatioMacroPdf417.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRatioMacroPdf417.TabIndex = 209
        Me.picRatioMacroPdf417.TabStop = False
        '
        'txtRatioMacroPdf417
        '
        Me.txtRatioMacroPdf417.Location = New System.Drawing.Point(122, 15)
        Me.txtRatioMacroPdf417.Name = "txtRatioMacroPdf417"
        Me.txtRatioMacroPdf417.Size = New System.Drawing.Size(168, 20)
        Me.txtRatioMacroPdf417.TabIndex = 207
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(52, 15)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel18.TabIndex = 208
        Me.KryptonLabel18.Values.Text = "Ratio"
        '
        'KryptonPage7
        '
        Me.KryptonPage7.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage7.Controls.Add(Me.picBarWidthMicroPdf417)
        Me.KryptonPage7.Controls.Add(Me.txtBarWidthMicroPdf417)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel20)
        Me.KryptonPage7.Controls.Add(Me.picRatioMicroPdf417)
        Me.KryptonPage7.Controls.Add(Me.txtRatioMicroPdf417)
        Me.KryptonPage7.Controls.Add(Me.KryptonLabel19)
        Me.KryptonPage7.Flags = 65534
        Me.KryptonPage7.LastVisibleSet = True
        Me.KryptonPage7.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage7.Name = "KryptonPage7"
        Me.KryptonPage7.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage7.Text = ""
        Me.KryptonPage7.ToolTipTitle = ""
        Me.KryptonPage7.UniqueName = ""
        '
        'picBarWidthMicroPdf417
        '
        Me.picBarWidthMicroPdf417.BackColor = System.Drawing.Color.Transparent
        Me.picBarWidthMicroPdf417.Image = My.Resources.Resources.pin_blue
        Me.picBarWidthMicroPdf417.Location = New System.Drawing.Point(100, 43)
        Me.picBarWidthMicroPdf417.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBarWidthMicroPdf417.Name = "picBarWidthMicroPdf417"
        Me.picBarWidthMicroPdf417.Size = New System.Drawing.Size(16, 16)
        Me.picBarWidthMicroPdf417.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarWidthMicroPdf417.TabIndex = 215
        Me.picBarWidthMicroPdf417.TabStop = False
        '
        'txtBarWidthMicroPdf417
        '
        Me.txtBarWidthMicroPdf417.Location = New System.Drawing.Point(122, 41)
        Me.txtBarWidthMicroPdf417.Name = "txtBarWidthMicroPdf417"
        Me.txtBarWidthMicroPdf417.Size = New System.Drawing.Size(168, 20)
        Me.txtBarWidthMicroPdf417.TabIndex = 211
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(29, 41)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(68, 20)
        Me.KryptonLabel20.TabIndex = 214
        Me.KryptonLabel20.Values.Text = ""
        '
        'picRatioMicroPdf417
        '
        Me.picRatioMicroPdf417.BackColor = System.Drawing.Color.Transparent
        Me.picRatioMicroPdf417.Image = My.Resources.Resources.pin_blue
        Me.picRatioMicroPdf417.Location = New System.Drawing.Point(100, 17)
        Me.picRatioMicroPdf417.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRatioMicroPdf417.Name = "picRatioMicroPdf417"
        Me.picRatioMicroPdf417.Size = New System.Drawing.Size(16, 16)
        Me.picRatioMicroPdf417.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRatioMicroPdf417.TabIndex = 212
        Me.picRatioMicroPdf417.TabStop = False
        '
        'txtRatioMicroPdf417
        '
        Me.txtRatioMicroPdf417.Location = New System.Drawing.Point(122, 15)
        Me.txtRatioMicroPdf417.Name = "txtRatioMicroPdf417"
        Me.txtRatioMicroPdf417.Size = New System.Drawing.Size(168, 20)
        Me.txtRatioMicroPdf417.TabIndex = 210
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(52, 15)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel19.TabIndex = 211
        Me.KryptonLabel19.Values.Text = "Ratio"
        '
        'KryptonPage8
        '
        Me.KryptonPage8.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage8.Controls.Add(Me.picRatioPDF417)
        Me.KryptonPage8.Controls.Add(Me.txtRatioPDF417)
        Me.KryptonPage8.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPage8.Controls.Add(Me.chkTruncated)
        Me.KryptonPage8.Flags = 65534
        Me.KryptonPage8.LastVisibleSet = True
        Me.KryptonPage8.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage8.Name = "KryptonPage8"
        Me.KryptonPage8.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage8.Text = ""
        Me.KryptonPage8.ToolTipTitle = ""
        Me.KryptonPage8.UniqueName = ""
        '
        'picRatioPDF417
        '
        Me.picRatioPDF417.BackColor = System.Drawing.Color.Transparent
        Me.picRatioPDF417.Image = My.Resources.Resources.pin_blue
        Me.picRatioPDF417.Location = New System.Drawing.Point(100, 17)
        Me.picRatioPDF417.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picRatioPDF417.Name = "picRatioPDF417"
        Me.picRatioPDF417.Size = New System.Drawing.Size(16, 16)
        Me.picRatioPDF417.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRatioPDF417.TabIndex = 215
        Me.picRatioPDF417.TabStop = False
        '
        'txtRatioPDF417
        '
        Me.txtRatioPDF417.Location = New System.Drawing.Point(122, 15)
        Me.txtRatioPDF417.Name = "txtRatioPDF417"
        Me.txtRatioPDF417.Size = New System.Drawing.Size(168, 20)
        Me.txtRatioPDF417.TabIndex = 213
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(52, 15)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(45, 20)
        Me.KryptonLabel21.TabIndex = 214
        Me.KryptonLabel21.Values.Text = ""
        '
        'chkTruncated
        '
        Me.chkTruncated.Location = New System.Drawing.Point(122, 41)
        Me.chkTruncated.Name = "chkTruncated"
        Me.chkTruncated.Size = New System.Drawing.Size(78, 20)
        Me.chkTruncated.TabIndex = 214
        Me.chkTruncated.Values.Text = "Truncated"
        '
        'KryptonPage9
        '
        Me.KryptonPage9.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage9.Controls.Add(Me.picModuleSizeQRCode)
        Me.KryptonPage9.Controls.Add(Me.txtModuleSizeQRCode)
        Me.KryptonPage9.Controls.Add(Me.KryptonLabel25)
        Me.KryptonPage9.Controls.Add(Me.KryptonLabel22)
        Me.KryptonPage9.Controls.Add(Me.picEncodingQRCode)
        Me.KryptonPage9.Controls.Add(Me.cmbEncodingQRCode)
        Me.KryptonPage9.Flags = 65534
        Me.KryptonPage9.LastVisibleSet = True
        Me.KryptonPage9.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage9.Name = "KryptonPage9"
        Me.KryptonPage9.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage9.Text = "QR Code"
        Me.KryptonPage9.ToolTipTitle = "QR-code"
        Me.KryptonPage9.UniqueName = "4550d1eef0ab4ff5a24d7a16db48bd4e"
        '
        'picModuleSizeQRCode
        '
        Me.picModuleSizeQRCode.BackColor = System.Drawing.Color.Transparent
        Me.picModuleSizeQRCode.Image = My.Resources.Resources.pin_blue
        Me.picModuleSizeQRCode.Location = New System.Drawing.Point(100, 17)
        Me.picModuleSizeQRCode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picModuleSizeQRCode.Name = "picModuleSizeQRCode"
        Me.picModuleSizeQRCode.Size = New System.Drawing.Size(16, 16)
        Me.picModuleSizeQRCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picModuleSizeQRCode.TabIndex = 238
        Me.picModuleSizeQRCode.TabStop = False
        '
        'txtModuleSizeQRCode
        '
        Me.txtModuleSizeQRCode.Location = New System.Drawing.Point(122, 15)
        Me.txtModuleSizeQRCode.Name = "txtModuleSizeQRCode"
        Me.txtModuleSizeQRCode.Size = New System.Drawing.Size(168, 20)
        Me.txtModuleSizeQRCode.TabIndex = 236
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(15, 15)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel25.TabIndex = 237
        Me.KryptonLabel25.Values.Text = "Module size"
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(30, 41)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel22.TabIndex = 234
        Me.KryptonLabel22.Values.Text = ""
        '
        'picEncodingQRCode
        '
        Me.picEncodingQRCode.BackColor = System.Drawing.Color.Transparent
        Me.picEncodingQRCode.Image = My.Resources.Resources.pin_blue
        Me.picEncodingQRCode.Location = New System.Drawing.Point(100, 43)
        Me.picEncodingQRCode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEncodingQRCode.Name = "picEncodingQRCode"
        Me.picEncodingQRCode.Size = New System.Drawing.Size(16, 16)
        Me.picEncodingQRCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEncodingQRCode.TabIndex = 233
        Me.picEncodingQRCode.TabStop = False
        '
        'cmbEncodingQRCode
        '
        Me.cmbEncodingQRCode.DropDownWidth = 168
        Me.cmbEncodingQRCode.Location = New System.Drawing.Point(122, 41)
        Me.cmbEncodingQRCode.Name = "cmbEncodingQRCode"
        Me.cmbEncodingQRCode.Size = New System.Drawing.Size(168, 21)
        Me.cmbEncodingQRCode.TabIndex = 235
        '
        'KryptonPage10
        '
        Me.KryptonPage10.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage10.Controls.Add(Me.picModuleSizeSemacode)
        Me.KryptonPage10.Controls.Add(Me.txtModuleSizeSemacode)
        Me.KryptonPage10.Controls.Add(Me.KryptonLabel24)
        Me.KryptonPage10.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage10.Controls.Add(Me.picEncodingSemacode)
        Me.KryptonPage10.Controls.Add(Me.cmbEncodingSemacode)
        Me.KryptonPage10.Flags = 65534
        Me.KryptonPage10.LastVisibleSet = True
        Me.KryptonPage10.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage10.Name = "KryptonPage10"
        Me.KryptonPage10.Size = New System.Drawing.Size(381, 169)
        Me.KryptonPage10.Text = ""
        Me.KryptonPage10.ToolTipTitle = ""
        Me.KryptonPage10.UniqueName = ""
        '
        'picModuleSizeSemacode
        '
        Me.picModuleSizeSemacode.BackColor = System.Drawing.Color.Transparent
        Me.picModuleSizeSemacode.Image = My.Resources.Resources.pin_blue
        Me.picModuleSizeSemacode.Location = New System.Drawing.Point(100, 17)
        Me.picModuleSizeSemacode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picModuleSizeSemacode.Name = "picModuleSizeSemacode"
        Me.picModuleSizeSemacode.Size = New System.Drawing.Size(16, 16)
        Me.picModuleSizeSemacode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picModuleSizeSemacode.TabIndex = 241
        Me.picModuleSizeSemacode.TabStop = False
        '
        'txtModuleSizeSemacode
        '
        Me.txtModuleSizeSemacode.Location = New System.Drawing.Point(122, 15)
        Me.txtModuleSizeSemacode.Name = "txtModuleSizeSemacode"
        Me.txtModuleSizeSemacode.Size = New System.Drawing.Size(168, 20)
        Me.txtModuleSizeSemacode.TabIndex = 239
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(15, 15)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel24.TabIndex = 240
        Me.KryptonLabel24.Values.Text = ""
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(30, 41)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel15.TabIndex = 228
        Me.KryptonLabel15.Values.Text = "Encoding"
        '
        'picEncodingSemacode
        '
        Me.picEncodingSemacode.BackColor = System.Drawing.Color.Transparent
        Me.picEncodingSemacode.Image = My.Resources.Resources.pin_blue
        Me.picEncodingSemacode.Location = New System.Drawing.Point(100, 43)
        Me.picEncodingSemacode.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEncodingSemacode.Name = "picEncodingSemacode"
        Me.picEncodingSemacode.Size = New System.Drawing.Size(16, 16)
        Me.picEncodingSemacode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEncodingSemacode.TabIndex = 227
        Me.picEncodingSemacode.TabStop = False
        '
        'cmbEncodingSemacode
        '
        Me.cmbEncodingSemacode.DropDownWidth = 168
        Me.cmbEncodingSemacode.Location = New System.Drawing.Point(122, 41)
        Me.cmbEncodingSemacode.Name = "cmbEncodingSemacode"
        Me.cmbEncodingSemacode.Size = New System.Drawing.Size(168, 21)
        Me.cmbEncodingSemacode.TabIndex = 240
        '
        'KryptonPage11
        '
        Me.KryptonPage11.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel26)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel23)
        Me.KryptonPage11.Controls.Add(Me.txtLocationY)
        Me.KryptonPage11.Controls.Add(Me.picPageSize)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage11.Controls.Add(Me.picY)
        Me.KryptonPage11.Controls.Add(Me.cmbPageSize)
        Me.KryptonPage11.Controls.Add(Me.picX)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage11.Controls.Add(Me.txtLocationX)
        Me.KryptonPage11.Controls.Add(Me.txtMargin)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage11.Controls.Add(Me.picMargin)
        Me.KryptonPage11.Controls.Add(Me.lblSizemm2)
        Me.KryptonPage11.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage11.Controls.Add(Me.picHeight)
        Me.KryptonPage11.Controls.Add(Me.optLandscape)
        Me.KryptonPage11.Controls.Add(Me.txtHeight)
        Me.KryptonPage11.Controls.Add(Me.optPortrait)
        Me.KryptonPage11.Controls.Add(Me.lblSizeHeight)
        Me.KryptonPage11.Controls.Add(Me.lblSizeWidth)
        Me.KryptonPage11.Controls.Add(Me.lblSizemm1)
        Me.KryptonPage11.Controls.Add(Me.txtWidth)
        Me.KryptonPage11.Controls.Add(Me.picWidth)
        Me.KryptonPage11.Flags = 65534
        Me.KryptonPage11.LastVisibleSet = True
        Me.KryptonPage11.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage11.Name = "KryptonPage11"
        Me.KryptonPage11.Size = New System.Drawing.Size(383, 196)
        Me.KryptonPage11.Text = ""
        Me.KryptonPage11.ToolTipTitle = ""
        Me.KryptonPage11.UniqueName = ""
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(296, 141)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel26.TabIndex = 197
        Me.KryptonLabel26.Values.Text = ""
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(296, 167)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel23.TabIndex = 196
        Me.KryptonLabel23.Values.Text = "mm"
        '
        'txtLocationY
        '
        Me.txtLocationY.Location = New System.Drawing.Point(152, 141)
        Me.txtLocationY.Name = "txtLocationY"
        Me.txtLocationY.Size = New System.Drawing.Size(141, 20)
        Me.txtLocationY.TabIndex = 183
        Me.txtLocationY.Text = "89"
        '
        'picPageSize
        '
        Me.picPageSize.BackColor = System.Drawing.Color.Transparent
        Me.picPageSize.Image = My.Resources.Resources.pin_blue
        Me.picPageSize.Location = New System.Drawing.Point(130, 12)
        Me.picPageSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPageSize.Name = "picPageSize"
        Me.picPageSize.Size = New System.Drawing.Size(16, 16)
        Me.picPageSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPageSize.TabIndex = 178
        Me.picPageSize.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(89, 141)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel8.TabIndex = 193
        Me.KryptonLabel8.Values.Text = "Page size"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(64, 11)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel13.TabIndex = 176
        Me.KryptonLabel13.Values.Text = "Vertical"
        '
        'picY
        '
        Me.picY.BackColor = System.Drawing.Color.Transparent
        Me.picY.Image = My.Resources.Resources.pin_blue
        Me.picY.Location = New System.Drawing.Point(130, 143)
        Me.picY.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picY.Name = "picY"
        Me.picY.Size = New System.Drawing.Size(16, 16)
        Me.picY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picY.TabIndex = 192
        Me.picY.TabStop = False
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownWidth = 168
        Me.cmbPageSize.Location = New System.Drawing.Point(152, 10)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(141, 21)
        Me.cmbPageSize.TabIndex = 173
        '
        'picX
        '
        Me.picX.BackColor = System.Drawing.Color.Transparent
        Me.picX.Image = My.Resources.Resources.pin_blue
        Me.picX.Location = New System.Drawing.Point(130, 169)
        Me.picX.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picX.Name = "picX"
        Me.picX.Size = New System.Drawing.Size(16, 16)
        Me.picX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picX.TabIndex = 190
        Me.picX.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(71, 89)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel12.TabIndex = 180
        Me.KryptonLabel12.Values.Text = "Margin X"
        '
        'txtLocationX
        '
        Me.txtLocationX.Location = New System.Drawing.Point(152, 167)
        Me.txtLocationX.Name = "txtLocationX"
        Me.txtLocationX.Size = New System.Drawing.Size(141, 20)
        Me.txtLocationX.TabIndex = 184
        Me.txtLocationX.Text = ""
        '
        'txtMargin
        '
        Me.txtMargin.Location = New System.Drawing.Point(152, 89)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.Size = New System.Drawing.Size(141, 20)
        Me.txtMargin.TabIndex = 177
        Me.txtMargin.Text = "0"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(90, 167)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(37, 20)
        Me.KryptonLabel7.TabIndex = 191
        Me.KryptonLabel7.Values.Text = "Margin"
        '
        'picMargin
        '
        Me.picMargin.BackColor = System.Drawing.Color.Transparent
        Me.picMargin.Image = My.Resources.Resources.pin_blue
        Me.picMargin.Location = New System.Drawing.Point(130, 91)
        Me.picMargin.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMargin.Name = "picMargin"
        Me.picMargin.Size = New System.Drawing.Size(16, 16)
        Me.picMargin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMargin.TabIndex = 181
        Me.picMargin.TabStop = False
        '
        'lblSizemm2
        '
        Me.lblSizemm2.Enabled = False
        Me.lblSizemm2.Location = New System.Drawing.Point(296, 63)
        Me.lblSizemm2.Name = "lblSizemm2"
        Me.lblSizemm2.Size = New System.Drawing.Size(32, 20)
        Me.lblSizemm2.TabIndex = 189
        Me.lblSizemm2.Values.Text = "mm"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(296, 89)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel11.TabIndex = 183
        Me.KryptonLabel11.Values.Text = "mm"
        '
        'picHeight
        '
        Me.picHeight.BackColor = System.Drawing.Color.Transparent
        Me.picHeight.Enabled = False
        Me.picHeight.Image = My.Resources.Resources.pin_blue
        Me.picHeight.Location = New System.Drawing.Point(130, 65)
        Me.picHeight.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHeight.Name = "picHeight"
        Me.picHeight.Size = New System.Drawing.Size(16, 16)
        Me.picHeight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeight.TabIndex = 188
        Me.picHeight.TabStop = False
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(221, 115)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 182
        Me.optLandscape.Values.Text = ""
        '
        'txtHeight
        '
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(152, 63)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(141, 20)
        Me.txtHeight.TabIndex = 175
        '
        'optPortrait
        '
        Me.optPortrait.Checked = True
        Me.optPortrait.Location = New System.Drawing.Point(152, 115)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 179
        Me.optPortrait.Values.Text = "Portrait"
        '
        'lblSizeHeight
        '
        Me.lblSizeHeight.Enabled = False
        Me.lblSizeHeight.Location = New System.Drawing.Point(74, 63)
        Me.lblSizeHeight.Name = "lblSizeHeight"
        Me.lblSizeHeight.Size = New System.Drawing.Size(53, 20)
        Me.lblSizeHeight.TabIndex = 187
        Me.lblSizeHeight.Values.Text = "Height"
        '
        'lblSizeWidth
        '
        Me.lblSizeWidth.Enabled = False
        Me.lblSizeWidth.Location = New System.Drawing.Point(77, 37)
        Me.lblSizeWidth.Name = "lblSizeWidth"
        Me.lblSizeWidth.Size = New System.Drawing.Size(50, 20)
        Me.lblSizeWidth.TabIndex = 184
        Me.lblSizeWidth.Values.Text = "Width"
        '
        'lblSizemm1
        '
        Me.lblSizemm1.Enabled = False
        Me.lblSizemm1.Location = New System.Drawing.Point(296, 37)
        Me.lblSizemm1.Name = "lblSizemm1"
        Me.lblSizemm1.Size = New System.Drawing.Size(32, 20)
        Me.lblSizemm1.TabIndex = 186
        Me.lblSizemm1.Values.Text = "mm"
        '
        'txtWidth
        '
        Me.txtWidth.Enabled = False
        Me.txtWidth.Location = New System.Drawing.Point(152, 37)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(141, 20)
        Me.txtWidth.TabIndex = 174
        '
        'picWidth
        '
        Me.picWidth.BackColor = System.Drawing.Color.Transparent
        Me.picWidth.Enabled = False
        Me.picWidth.Image = My.Resources.Resources.pin_blue
        Me.picWidth.Location = New System.Drawing.Point(130, 39)
        Me.picWidth.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWidth.Name = "picWidth"
        Me.picWidth.Size = New System.Drawing.Size(16, 16)
        Me.picWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWidth.TabIndex = 185
        Me.picWidth.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel5.Location = New System.Drawing.Point(245, 236)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(155, 22)
        Me.KryptonLabel5.TabIndex = 161
        Me.KryptonLabel5.Values.Text = "Main Document"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(74, 213)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(133, 20)
        Me.KryptonLabel4.TabIndex = 160
        Me.KryptonLabel4.Values.Text = ""
        '
        'txtPage
        '
        Me.txtPage.Location = New System.Drawing.Point(232, 213)
        Me.txtPage.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(168, 20)
        Me.txtPage.TabIndex = 6
        Me.txtPage.Text = ""
        '
        'picPage
        '
        Me.picPage.BackColor = System.Drawing.Color.Transparent
        Me.picPage.Image = My.Resources.Resources.pin_blue
        Me.picPage.Location = New System.Drawing.Point(210, 215)
        Me.picPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPage.Name = "picPage"
        Me.picPage.Size = New System.Drawing.Size(16, 16)
        Me.picPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPage.TabIndex = 159
        Me.picPage.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(32, 108)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel3.TabIndex = 157
        Me.KryptonLabel3.Values.Text = ""
        '
        'txtBarcodeText
        '
        Me.txtBarcodeText.Location = New System.Drawing.Point(36, 130)
        Me.txtBarcodeText.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtBarcodeText.Multiline = True
        Me.txtBarcodeText.Name = "txtBarcodeText"
        Me.txtBarcodeText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBarcodeText.Size = New System.Drawing.Size(364, 74)
        Me.txtBarcodeText.TabIndex = 5
        '
        'picBarcodeText
        '
        Me.picBarcodeText.BackColor = System.Drawing.Color.Transparent
        Me.picBarcodeText.Image = My.Resources.Resources.pin_blue
        Me.picBarcodeText.Location = New System.Drawing.Point(14, 132)
        Me.picBarcodeText.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBarcodeText.Name = "picBarcodeText"
        Me.picBarcodeText.Size = New System.Drawing.Size(16, 16)
        Me.picBarcodeText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarcodeText.TabIndex = 156
        Me.picBarcodeText.TabStop = False
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Image = My.Resources.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(14, 36)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 153
        Me.picSource.TabStop = False
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Location = New System.Drawing.Point(36, 34)
        Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(333, 20)
        Me.txtSourcefile.TabIndex = 1
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(32, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(150, 20)
        Me.KryptonLabel1.TabIndex = 154
        Me.KryptonLabel1.Values.Text = "Source file"
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Location = New System.Drawing.Point(375, 30)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 2
        Me.cmdBrowseSource.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(375, 78)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 4
        Me.cmdBrowseOutput.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(32, 60)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel2.TabIndex = 150
        Me.KryptonLabel2.Values.Text = "Output directory"
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(36, 82)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(333, 20)
        Me.txtOutput.TabIndex = 3
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(14, 84)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 149
        Me.picOutput.TabStop = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(12, 496)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 141
        Me.picIcon.TabStop = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(50, 503)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Values.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(289, 503)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Values.Text = "Close"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFDraw2Dbarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 540)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFDraw2Dbarcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Draw 2D barcode"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage12.ResumeLayout(False)
        CType(Me.navBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navBarcode.ResumeLayout(False)
        CType(Me.KryptonPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage3.ResumeLayout(False)
        Me.KryptonPage3.PerformLayout()
        CType(Me.picModuleSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage4.ResumeLayout(False)
        Me.KryptonPage4.PerformLayout()
        CType(Me.picMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage5.ResumeLayout(False)
        Me.KryptonPage5.PerformLayout()
        CType(Me.picRatioCompactPdf417, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picModuleSizeDataMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEncoding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEncoding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage6.ResumeLayout(False)
        Me.KryptonPage6.PerformLayout()
        CType(Me.picRatioMacroPdf417, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage7.ResumeLayout(False)
        Me.KryptonPage7.PerformLayout()
        CType(Me.picBarWidthMicroPdf417, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRatioMicroPdf417, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage8.ResumeLayout(False)
        Me.KryptonPage8.PerformLayout()
        CType(Me.picRatioPDF417, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage9.ResumeLayout(False)
        Me.KryptonPage9.PerformLayout()
        CType(Me.picModuleSizeQRCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEncodingQRCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEncodingQRCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage10.ResumeLayout(False)
        Me.KryptonPage10.PerformLayout()
        CType(Me.picModuleSizeSemacode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEncodingSemacode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEncodingSemacode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage11.ResumeLayout(False)
        Me.KryptonPage11.PerformLayout()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
