Partial Class frmCommandPDFDraw1Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkDisplayData = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBearerWidth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picType = New System.Windows.Forms.PictureBox()
        Me.lblWidth = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picBearerWidth = New System.Windows.Forms.PictureBox()
        Me.cmbBearer = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblStyle = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picBearerStyle = New System.Windows.Forms.PictureBox()
        Me.txtBarWidth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picBarWidth = New System.Windows.Forms.PictureBox()
        Me.picBarHeight = New System.Windows.Forms.PictureBox()
        Me.txtBarHeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSizemm2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picHeight = New System.Windows.Forms.PictureBox()
        Me.txtHeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSizeHeight = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblSizemm1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picWidth = New System.Windows.Forms.PictureBox()
        Me.txtWidth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picX = New System.Windows.Forms.PictureBox()
        Me.lblSizeWidth = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picMargin = New System.Windows.Forms.PictureBox()
        Me.txtMargin = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtLocationX = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picPageSize = New System.Windows.Forms.PictureBox()
        Me.picY = New System.Windows.Forms.PictureBox()
        Me.cmbPageSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtLocationY = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPage = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtBarcodeText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picBarcodeText = New System.Windows.Forms.PictureBox()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBearerWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBearer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBearerStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 537)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.AllowPageReorder = False
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Location = New System.Drawing.Point(14, 264)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(386, 223)
        Me.KryptonNavigator1.TabIndex = 211
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkDisplayData)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage1.Controls.Add(Me.txtBearerWidth)
        Me.KryptonPage1.Controls.Add(Me.picType)
        Me.KryptonPage1.Controls.Add(Me.lblWidth)
        Me.KryptonPage1.Controls.Add(Me.cmbType)
        Me.KryptonPage1.Controls.Add(Me.picBearerWidth)
        Me.KryptonPage1.Controls.Add(Me.cmbBearer)
        Me.KryptonPage1.Controls.Add(Me.lblStyle)
        Me.KryptonPage1.Controls.Add(Me.picBearerStyle)
        Me.KryptonPage1.Controls.Add(Me.txtBarWidth)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.picBarWidth)
        Me.KryptonPage1.Controls.Add(Me.picBarHeight)
        Me.KryptonPage1.Controls.Add(Me.txtBarHeight)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(384, 196)
        Me.KryptonPage1.Text = "Barcode Appearance"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "3116168A8234445E812EDF30518BE629"
        '
        'chkDisplayData
        '
        Me.chkDisplayData.Checked = True
        Me.chkDisplayData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDisplayData.Location = New System.Drawing.Point(213, 146)
        Me.chkDisplayData.Name = "chkDisplayData"
        Me.chkDisplayData.Size = New System.Drawing.Size(90, 20)
        Me.chkDisplayData.TabIndex = 14
        Me.chkDisplayData.Values.Text = "Display data"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(100, 15)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel6.TabIndex = 194
        Me.KryptonLabel6.Values.Text = "Barcode Type :"
        '
        'txtBearerWidth
        '
        Me.txtBearerWidth.Location = New System.Drawing.Point(213, 120)
        Me.txtBearerWidth.Name = "txtBearerWidth"
        Me.txtBearerWidth.Size = New System.Drawing.Size(158, 20)
        Me.txtBearerWidth.TabIndex = 13
        '
        'picType
        '
        Me.picType.BackColor = System.Drawing.Color.Transparent
        Me.picType.Image = My.Resources.Resources.pin_blue
        Me.picType.Location = New System.Drawing.Point(191, 17)
        Me.picType.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picType.Name = "picType"
        Me.picType.Size = New System.Drawing.Size(16, 16)
        Me.picType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picType.TabIndex = 193
        Me.picType.TabStop = False
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(53, 120)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(135, 20)
        Me.lblWidth.TabIndex = 210
        Me.lblWidth.Values.Text = "Bearer Width : "
        '
        'cmbType
        '
        Me.cmbType.DropDownWidth = 168
        Me.cmbType.Items.AddRange(New Object() {"AustraliaPost", "Codabar", "Code-128", "Code-11", "Code-32 or Italian Pharmacode", "Code 39", "Code-93", "Deutsche Post - Identcode", "Deutsche Post - Leitcode", "EAN-13", "EAN-8", "Industrial 2 of 5", "Intelligent Mail", "Interleaved 2 of 5", "ISBN", "ISMN", "ISSN", "ITF14", "JAN-13", "JAN-8", "KIX", "MSI", "Numly Number", "OPC", "Pharmacode", "Planet", "Postnet", "PZN", "Royal Mail (UK) Code", "SCC-14 Shipping Code", "Singapore Post (4-State)", "SSCC-18", "Swiss Post Parcel", "Telepen (Alpha)", "UCC/EAN-128", "UPC-E", "UPC-A", "USPS FIM", "USPS Horizontal Bars", "USPS Pic UCC/EAN-128", "USPS Sack Label", "USPS Tray Label"})
        Me.cmbType.Location = New System.Drawing.Point(213, 14)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(158, 21)
        Me.cmbType.TabIndex = 7
        '
        'picBearerWidth
        '
        Me.picBearerWidth.BackColor = System.Drawing.Color.Transparent
        Me.picBearerWidth.Image = My.Resources.Resources.pin_blue
        Me.picBearerWidth.Location = New System.Drawing.Point(191, 122)
        Me.picBearerWidth.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBearerWidth.Name = "picBearerWidth"
        Me.picBearerWidth.Size = New System.Drawing.Size(16, 16)
        Me.picBearerWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBearerWidth.TabIndex = 209
        Me.picBearerWidth.TabStop = False
        '
        'cmbBearer
        '
        Me.cmbBearer.DropDownWidth = 168
        Me.cmbBearer.Location = New System.Drawing.Point(213, 93)
        Me.cmbBearer.Name = "cmbBearer"
        Me.cmbBearer.Size = New System.Drawing.Size(158, 21)
        Me.cmbBearer.TabIndex = 12
        '
        'lblStyle
        '
        Me.lblStyle.Location = New System.Drawing.Point(90, 94)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(98, 20)
        Me.lblStyle.TabIndex = 207
        Me.lblStyle.Values.Text = "Bearer Style :"
        '
        'picBearerStyle
        '
        Me.picBearerStyle.BackColor = System.Drawing.Color.Transparent
        Me.picBearerStyle.Image = My.Resources.Resources.pin_blue
        Me.picBearerStyle.Location = New System.Drawing.Point(191, 96)
        Me.picBearerStyle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBearerStyle.Name = "picBearerStyle"
        Me.picBearerStyle.Size = New System.Drawing.Size(16, 16)
        Me.picBearerStyle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBearerStyle.TabIndex = 206
        Me.picBearerStyle.TabStop = False
        '
        'txtBarWidth
        '
        Me.txtBarWidth.Location = New System.Drawing.Point(213, 41)
        Me.txtBarWidth.Name = "txtBarWidth"
        Me.txtBarWidth.Size = New System.Drawing.Size(158, 20)
        Me.txtBarWidth.TabIndex = 8
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(10, 41)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(178, 20)
        Me.KryptonLabel9.TabIndex = 204
        Me.KryptonLabel9.Values.Text = "Narrowest Bar Width (X-Dim) :"
        '
        'picBarWidth
        '
        Me.picBarWidth.BackColor = System.Drawing.Color.Transparent
        Me.picBarWidth.Image = My.Resources.Resources.pin_blue
        Me.picBarWidth.Location = New System.Drawing.Point(191, 43)
        Me.picBarWidth.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBarWidth.Name = "picBarWidth"
        Me.picBarWidth.Size = New System.Drawing.Size(16, 16)
        Me.picBarWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarWidth.TabIndex = 203
        Me.picBarWidth.TabStop = False
        '
        'picBarHeight
        '
        Me.picBarHeight.BackColor = System.Drawing.Color.Transparent
        Me.picBarHeight.Image = My.Resources.Resources.pin_blue
        Me.picBarHeight.Location = New System.Drawing.Point(191, 69)
        Me.picBarHeight.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picBarHeight.Name = "picBarHeight"
        Me.picBarHeight.Size = New System.Drawing.Size(16, 16)
        Me.picBarHeight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBarHeight.TabIndex = 201
        Me.picBarHeight.TabStop = False
        '
        'txtBarHeight
        '
        Me.txtBarHeight.Location = New System.Drawing.Point(213, 67)
        Me.txtBarHeight.Name = "txtBarHeight"
        Me.txtBarHeight.Size = New System.Drawing.Size(158, 20)
        Me.txtBarHeight.TabIndex = 9
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(5, 67)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(183, 20)
        Me.KryptonLabel10.TabIndex = 202
        Me.KryptonLabel10.Values.Text = "Narrowest Bar Height (Y-Dim) :"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPage2.Controls.Add(Me.lblSizemm2)
        Me.KryptonPage2.Controls.Add(Me.picHeight)
        Me.KryptonPage2.Controls.Add(Me.txtHeight)
        Me.KryptonPage2.Controls.Add(Me.lblSizeHeight)
        Me.KryptonPage2.Controls.Add(Me.lblSizemm1)
        Me.KryptonPage2.Controls.Add(Me.picWidth)
        Me.KryptonPage2.Controls.Add(Me.txtWidth)
        Me.KryptonPage2.Controls.Add(Me.picX)
        Me.KryptonPage2.Controls.Add(Me.lblSizeWidth)
        Me.KryptonPage2.Controls.Add(Me.optPortrait)
        Me.KryptonPage2.Controls.Add(Me.optLandscape)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage2.Controls.Add(Me.picMargin)
        Me.KryptonPage2.Controls.Add(Me.txtMargin)
        Me.KryptonPage2.Controls.Add(Me.txtLocationX)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage2.Controls.Add(Me.picPageSize)
        Me.KryptonPage2.Controls.Add(Me.picY)
        Me.KryptonPage2.Controls.Add(Me.cmbPageSize)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage2.Controls.Add(Me.txtLocationY)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(384, 196)
        Me.KryptonPage2.Text = "Position"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "3EB3AED66CA04807339AFE7748CAAB3E"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(255, 141)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel15.TabIndex = 200
        Me.KryptonLabel15.Values.Text = "mm."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(255, 167)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel14.TabIndex = 199
        Me.KryptonLabel14.Values.Text = "mm."
        '
        'lblSizemm2
        '
        Me.lblSizemm2.Enabled = False
        Me.lblSizemm2.Location = New System.Drawing.Point(255, 63)
        Me.lblSizemm2.Name = "lblSizemm2"
        Me.lblSizemm2.Size = New System.Drawing.Size(32, 20)
        Me.lblSizemm2.TabIndex = 172
        Me.lblSizemm2.Values.Text = "mm."
        '
        'picHeight
        '
        Me.picHeight.BackColor = System.Drawing.Color.Transparent
        Me.picHeight.Enabled = False
        Me.picHeight.Image = My.Resources.Resources.pin_blue
        Me.picHeight.Location = New System.Drawing.Point(89, 65)
        Me.picHeight.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHeight.Name = "picHeight"
        Me.picHeight.Size = New System.Drawing.Size(16, 16)
        Me.picHeight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeight.TabIndex = 171
        Me.picHeight.TabStop = False
        '
        'txtHeight
        '
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(111, 63)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(141, 20)
        Me.txtHeight.TabIndex = 158
        '
        'lblSizeHeight
        '
        Me.lblSizeHeight.Enabled = False
        Me.lblSizeHeight.Location = New System.Drawing.Point(33, 63)
        Me.lblSizeHeight.Name = "lblSizeHeight"
        Me.lblSizeHeight.Size = New System.Drawing.Size(53, 20)
        Me.lblSizeHeight.TabIndex = 170
        Me.lblSizeHeight.Values.Text = "Height :"
        '
        'lblSizemm1
        '
        Me.lblSizemm1.Enabled = False
        Me.lblSizemm1.Location = New System.Drawing.Point(255, 37)
        Me.lblSizemm1.Name = "lblSizemm1"
        Me.lblSizemm1.Size = New System.Drawing.Size(32, 20)
        Me.lblSizemm1.TabIndex = 168
        Me.lblSizemm1.Values.Text = "mm."
        '
        'picWidth
        '
        Me.picWidth.BackColor = System.Drawing.Color.Transparent
        Me.picWidth.Enabled = False
        Me.picWidth.Image = My.Resources.Resources.pin_blue
        Me.picWidth.Location = New System.Drawing.Point(89, 39)
        Me.picWidth.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWidth.Name = "picWidth"
        Me.picWidth.Size = New System.Drawing.Size(16, 16)
        Me.picWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWidth.TabIndex = 167
        Me.picWidth.TabStop = False
        '
        'txtWidth
        '
        Me.txtWidth.Enabled = False
        Me.txtWidth.Location = New System.Drawing.Point(111, 37)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(141, 20)
        Me.txtWidth.TabIndex = 157
        '
        'picX
        '
        Me.picX.BackColor = System.Drawing.Color.Transparent
        Me.picX.Image = My.Resources.Resources.pin_blue
        Me.picX.Location = New System.Drawing.Point(89, 169)
        Me.picX.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picX.Name = "picX"
        Me.picX.Size = New System.Drawing.Size(16, 16)
        Me.picX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picX.TabIndex = 195
        Me.picX.TabStop = False
        '
        'lblSizeWidth
        '
        Me.lblSizeWidth.Enabled = False
        Me.lblSizeWidth.Location = New System.Drawing.Point(36, 37)
        Me.lblSizeWidth.Name = "lblSizeWidth"
        Me.lblSizeWidth.Size = New System.Drawing.Size(50, 20)
        Me.lblSizeWidth.TabIndex = 166
        Me.lblSizeWidth.Values.Text = "Width :"
        '
        'optPortrait
        '
        Me.optPortrait.Checked = True
        Me.optPortrait.Location = New System.Drawing.Point(111, 115)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 160
        Me.optPortrait.Values.Text = "Portrait"
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(180, 115)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 161
        Me.optLandscape.Values.Text = "Landscape"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(49, 167)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(37, 20)
        Me.KryptonLabel7.TabIndex = 196
        Me.KryptonLabel7.Values.Text = "Left :"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(255, 89)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel11.TabIndex = 162
        Me.KryptonLabel11.Values.Text = "mm."
        '
        'picMargin
        '
        Me.picMargin.BackColor = System.Drawing.Color.Transparent
        Me.picMargin.Image = My.Resources.Resources.pin_blue
        Me.picMargin.Location = New System.Drawing.Point(89, 91)
        Me.picMargin.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMargin.Name = "picMargin"
        Me.picMargin.Size = New System.Drawing.Size(16, 16)
        Me.picMargin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMargin.TabIndex = 161
        Me.picMargin.TabStop = False
        '
        'txtMargin
        '
        Me.txtMargin.Location = New System.Drawing.Point(111, 89)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.Size = New System.Drawing.Size(141, 20)
        Me.txtMargin.TabIndex = 159
        Me.txtMargin.Text = "0"
        '
        'txtLocationX
        '
        Me.txtLocationX.Location = New System.Drawing.Point(111, 167)
        Me.txtLocationX.Name = "txtLocationX"
        Me.txtLocationX.Size = New System.Drawing.Size(141, 20)
        Me.txtLocationX.TabIndex = 163
        Me.txtLocationX.Text = "0"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(30, 89)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel12.TabIndex = 160
        Me.KryptonLabel12.Values.Text = "Margin :"
        '
        'picPageSize
        '
        Me.picPageSize.BackColor = System.Drawing.Color.Transparent
        Me.picPageSize.Image = My.Resources.Resources.pin_blue
        Me.picPageSize.Location = New System.Drawing.Point(89, 12)
        Me.picPageSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPageSize.Name = "picPageSize"
        Me.picPageSize.Size = New System.Drawing.Size(16, 16)
        Me.picPageSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPageSize.TabIndex = 159
        Me.picPageSize.TabStop = False
        '
        'picY
        '
        Me.picY.BackColor = System.Drawing.Color.Transparent
        Me.picY.Image = My.Resources.Resources.pin_blue
        Me.picY.Location = New System.Drawing.Point(89, 143)
        Me.picY.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picY.Name = "picY"
        Me.picY.Size = New System.Drawing.Size(16, 16)
        Me.picY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picY.TabIndex = 197
        Me.picY.TabStop = False
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownWidth = 168
        Me.cmbPageSize.Location = New System.Drawing.Point(111, 10)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(141, 21)
        Me.cmbPageSize.TabIndex = 156
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(23, 11)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel13.TabIndex = 158
        Me.KryptonLabel13.Values.Text = "Page Size :"
        '
        'txtLocationY
        '
        Me.txtLocationY.Location = New System.Drawing.Point(111, 141)
        Me.txtLocationY.Name = "txtLocationY"
        Me.txtLocationY.Size = New System.Drawing.Size(141, 20)
        Me.txtLocationY.TabIndex = 162
        Me.txtLocationY.Text = "0"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(48, 141)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel8.TabIndex = 198
        Me.KryptonLabel8.Values.Text = "Top :"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = CType(5, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel5.Location = New System.Drawing.Point(245, 236)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(155, 22)
        Me.KryptonLabel5.TabIndex = 192
        Me.KryptonLabel5.Values.Text = "(0 = all pages)"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(62, 213)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(145, 20)
        Me.KryptonLabel4.TabIndex = 191
        Me.KryptonLabel4.Values.Text = "Page :"
        '
        'txtPage
        '
        Me.txtPage.Location = New System.Drawing.Point(232, 213)
        Me.txtPage.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(168, 20)
        Me.txtPage.TabIndex = 6
        Me.txtPage.Text = "1"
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
        Me.picPage.TabIndex = 190
        Me.picPage.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(32, 108)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(88, 20)
        Me.KryptonLabel3.TabIndex = 189
        Me.KryptonLabel3.Values.Text = "Barcode text :"
        '
        'txtBarcodeText
        '
        Me.txtBarcodeText.Location = New System.Drawing.Point(36, 130)
        Me.txtBarcodeText.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtBarcodeText.Multiline = True
        Me.txtBarcodeText.Name = "txtBarcodeText"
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
        Me.picBarcodeText.TabIndex = 188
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
        Me.picSource.TabIndex = 186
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
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "Source pdf file :"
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
        Me.KryptonLabel2.TabIndex = 185
        Me.KryptonLabel2.Values.Text = "Output pdf file :"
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
        Me.picOutput.TabIndex = 184
        Me.picOutput.TabStop = False
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(12, 493)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 183
        Me.picIcon.TabStop = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(50, 500)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 14
        Me.cmdOk.Values.Text = "Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(289, 500)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFDraw1Dbarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 537)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFDraw1Dbarcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Command - Draw barcode"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBearerWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBearer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBearerStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
