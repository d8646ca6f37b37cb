Partial Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageCompress = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbOption = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkRemoveArticles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRemoveLayers = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRemoveLabels = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRemoveForms = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRemoveAnnotations = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkRemoveBookmarks = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.lblValue2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblValue1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkCreateObjectStreams = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbMonochrome = New System.Windows.Forms.TrackBar()
        Me.cmbMonochromeCompression = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tbImage = New System.Windows.Forms.TrackBar()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbImageCompression = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbPDFcompression = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageSecurity = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkEncrypt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.panelEncrypt = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkEnableTextAccess = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnableCopying = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmbChanges = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbPrinting = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtChangePermissionPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkPassword = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.panelPassword = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtOpenPassword = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.optEncryptExcept = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optEncryptAll = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbSecurityCompatibility = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageInformation = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonGroupBox5 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtKeywords = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picKeywords = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSubject = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtAuthor = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picAuthor = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.pageView = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonGroupBox8 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkHideWindowControls = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkHideToolbars = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkHideMenuBar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonGroupBox7 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkCenterWindow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkResizeWindow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonGroupBox6 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.cmbMagnification = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbPageLayout = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbNavigationTab = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOpenToPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOpenToPage = New System.Windows.Forms.PictureBox()
        Me.chkFastWebViewing = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkSource = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSource1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource1 = New System.Windows.Forms.PictureBox()
        Me.panelOutput = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.pageCompress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageCompress.SuspendLayout()
        CType(Me.cmbOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.Panel.SuspendLayout()
        Me.KryptonGroupBox2.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.tbMonochrome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMonochromeCompression, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbImageCompression, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPDFcompression, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSecurity.SuspendLayout()
        CType(Me.panelEncrypt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelEncrypt.SuspendLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox4.Panel.SuspendLayout()
        Me.KryptonGroupBox4.SuspendLayout()
        CType(Me.cmbChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelPassword.SuspendLayout()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox3.Panel.SuspendLayout()
        Me.KryptonGroupBox3.SuspendLayout()
        CType(Me.cmbSecurityCompatibility, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageInformation.SuspendLayout()
        CType(Me.KryptonGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox5.Panel.SuspendLayout()
        Me.KryptonGroupBox5.SuspendLayout()
        CType(Me.picKeywords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pageView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageView.SuspendLayout()
        CType(Me.KryptonGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox8.Panel.SuspendLayout()
        Me.KryptonGroupBox8.SuspendLayout()
        CType(Me.KryptonGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox7.Panel.SuspendLayout()
        Me.KryptonGroupBox7.SuspendLayout()
        CType(Me.KryptonGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox6.Panel.SuspendLayout()
        Me.KryptonGroupBox6.SuspendLayout()
        CType(Me.cmbMagnification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPageLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNavigationTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpenToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelOutput.SuspendLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Controls.Add(Me.chkFastWebViewing)
        Me.KryptonPanel.Controls.Add(Me.chkSource)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseSource1)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.txtSourcefile)
        Me.KryptonPanel.Controls.Add(Me.picSource1)
        Me.KryptonPanel.Controls.Add(Me.panelOutput)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel.Size = New System.Drawing.Size(556, 638)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.AllowPageReorder = False
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator1.Location = New System.Drawing.Point(12, 150)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageCompress, Me.pageSecurity, Me.pageInformation, Me.pageView})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(532, 438)
        Me.KryptonNavigator1.TabIndex = 182
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'pageCompress
        '
        Me.pageCompress.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageCompress.Controls.Add(Me.cmbOption)
        Me.pageCompress.Controls.Add(Me.KryptonLabel3)
        Me.pageCompress.Controls.Add(Me.KryptonGroupBox2)
        Me.pageCompress.Controls.Add(Me.KryptonGroupBox1)
        Me.pageCompress.Flags = 65534
        Me.pageCompress.LastVisibleSet = True
        Me.pageCompress.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageCompress.Name = "pageCompress"
        Me.pageCompress.Size = New System.Drawing.Size(528, 409)
        Me.pageCompress.Text = "Compress"
        Me.pageCompress.ToolTipTitle = "Page ToolTip"
        Me.pageCompress.UniqueName = "08e18e1e7c88466c81616ee18d736496"
        '
        'cmbOption
        '
        Me.cmbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOption.DropDownWidth = 362
        Me.cmbOption.Items.AddRange(New Object() {"Reduce the size of documents and their fonts", "Remove unnecessary document information and items that are not shown in a viewer", "Compress information in bookmarks, thumbnails, and article information dictionaries", "Compress document content to limit the size of high-resolution printing and viewing"})
        Me.cmbOption.Location = New System.Drawing.Point(148, 12)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Size = New System.Drawing.Size(256, 21)
        Me.cmbOption.TabIndex = 6
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(130, 20)
        Me.KryptonLabel3.TabIndex = 176
        Me.KryptonLabel3.Values.Text = "Optimisation Option:"
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox2.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(12, 252)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        '
        'KryptonGroupBox2.Panel
        '
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveArticles)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveLayers)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveLabels)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveForms)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveAnnotations)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.chkRemoveBookmarks)
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(506, 88)
        Me.KryptonGroupBox2.TabIndex = 180
        Me.KryptonGroupBox2.Values.Heading = "Remove"
        '
        'chkRemoveArticles
        '
        Me.chkRemoveArticles.Location = New System.Drawing.Point(297, 33)
        Me.chkRemoveArticles.Name = "chkRemoveArticles"
        Me.chkRemoveArticles.Size = New System.Drawing.Size(105, 20)
        Me.chkRemoveArticles.TabIndex = 18
        Me.chkRemoveArticles.Values.Text = "Remove Articles"
        '
        'chkRemoveLayers
        '
        Me.chkRemoveLayers.Location = New System.Drawing.Point(297, 7)
        Me.chkRemoveLayers.Name = "chkRemoveLayers"
        Me.chkRemoveLayers.Size = New System.Drawing.Size(83, 20)
        Me.chkRemoveLayers.TabIndex = 17
        Me.chkRemoveLayers.Values.Text = "Remove Layers"
        '
        'chkRemoveLabels
        '
        Me.chkRemoveLabels.Location = New System.Drawing.Point(160, 33)
        Me.chkRemoveLabels.Name = "chkRemoveLabels"
        Me.chkRemoveLabels.Size = New System.Drawing.Size(88, 20)
        Me.chkRemoveLabels.TabIndex = 16
        Me.chkRemoveLabels.Values.Text = "Remove Tags"
        '
        'chkRemoveForms
        '
        Me.chkRemoveForms.Location = New System.Drawing.Point(160, 7)
        Me.chkRemoveForms.Name = "chkRemoveForms"
        Me.chkRemoveForms.Size = New System.Drawing.Size(82, 20)
        Me.chkRemoveForms.TabIndex = 15
        Me.chkRemoveForms.Values.Text = "Remove Forms"
        '
        'chkRemoveAnnotations
        '
        Me.chkRemoveAnnotations.Location = New System.Drawing.Point(23, 33)
        Me.chkRemoveAnnotations.Name = "chkRemoveAnnotations"
        Me.chkRemoveAnnotations.Size = New System.Drawing.Size(116, 20)
        Me.chkRemoveAnnotations.TabIndex = 14
        Me.chkRemoveAnnotations.Values.Text = "Remove Annotations"
        '
        'chkRemoveBookmarks
        '
        Me.chkRemoveBookmarks.Location = New System.Drawing.Point(23, 7)
        Me.chkRemoveBookmarks.Name = "chkRemoveBookmarks"
        Me.chkRemoveBookmarks.Size = New System.Drawing.Size(84, 20)
        Me.chkRemoveBookmarks.TabIndex = 13
        Me.chkRemoveBookmarks.Values.Text = "Remove Bookmarks"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(12, 39)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.lblValue2)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.lblValue1)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.chkCreateObjectStreams)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.tbMonochrome)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.cmbMonochromeCompression)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.tbImage)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.cmbImageCompression)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.cmbPDFcompression)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(506, 207)
        Me.KryptonGroupBox1.TabIndex = 179
        Me.KryptonGroupBox1.Values.Heading = "Compression Settings"
        '
        'lblValue2
        '
        Me.lblValue2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblValue2.Location = New System.Drawing.Point(455, 151)
        Me.lblValue2.Name = "lblValue2"
        Me.lblValue2.Size = New System.Drawing.Size(11, 14)
        Me.lblValue2.TabIndex = 185
        Me.lblValue2.Values.Text = "0"
        '
        'lblValue1
        '
        Me.lblValue1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lblValue1.Location = New System.Drawing.Point(455, 90)
        Me.lblValue1.Name = "lblValue1"
        Me.lblValue1.Size = New System.Drawing.Size(11, 14)
        Me.lblValue1.TabIndex = 184
        Me.lblValue1.Values.Text = "0"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(455, 64)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(37, 20)
        Me.KryptonLabel8.TabIndex = 183
        Me.KryptonLabel8.Values.Text = "High"
        '
        'chkCreateObjectStreams
        '
        Me.chkCreateObjectStreams.Location = New System.Drawing.Point(23, 155)
        Me.chkCreateObjectStreams.Name = "chkCreateObjectStreams"
        Me.chkCreateObjectStreams.Size = New System.Drawing.Size(231, 20)
        Me.chkCreateObjectStreams.TabIndex = 12
        Me.chkCreateObjectStreams.Values.Text = "Create Object Streams (1.5 and above)"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(45, 125)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel12.TabIndex = 181
        Me.KryptonLabel12.Values.Text = "Reduce Noise"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(455, 125)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(37, 20)
        Me.KryptonLabel11.TabIndex = 180
        Me.KryptonLabel11.Values.Text = "Yes"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(147, 125)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel10.TabIndex = 10
        Me.KryptonLabel10.Values.Text = "0%"
        '
        'tbMonochrome
        '
        Me.tbMonochrome.AutoSize = False
        Me.tbMonochrome.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbMonochrome.Location = New System.Drawing.Point(185, 121)
        Me.tbMonochrome.Minimum = 1
        Me.tbMonochrome.Name = "tbMonochrome"
        Me.tbMonochrome.Size = New System.Drawing.Size(264, 28)
        Me.tbMonochrome.TabIndex = 11
        Me.tbMonochrome.Value = 1
        '
        'cmbMonochromeCompression
        '
        Me.cmbMonochromeCompression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonochromeCompression.DropDownWidth = 121
        Me.cmbMonochromeCompression.Items.AddRange(New Object() {"None", "Automatic (JBIG2)", "ZIP Compression", "Group 4 Fax", "JBIG2"})
        Me.cmbMonochromeCompression.Location = New System.Drawing.Point(226, 95)
        Me.cmbMonochromeCompression.Name = "cmbMonochromeCompression"
        Me.cmbMonochromeCompression.Size = New System.Drawing.Size(142, 21)
        Me.cmbMonochromeCompression.TabIndex = 10
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(23, 95)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLabel9.TabIndex = 7
        Me.KryptonLabel9.Values.Text = "Compression For Low Colour Images"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(147, 68)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel7.TabIndex = 6
        Me.KryptonLabel7.Values.Text = "40%"
        '
        'tbImage
        '
        Me.tbImage.AutoSize = False
        Me.tbImage.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbImage.Location = New System.Drawing.Point(185, 60)
        Me.tbImage.Maximum = 100
        Me.tbImage.Minimum = 10
        Me.tbImage.Name = "tbImage"
        Me.tbImage.Size = New System.Drawing.Size(264, 28)
        Me.tbImage.TabIndex = 9
        Me.tbImage.TickFrequency = 5
        Me.tbImage.Value = 10
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(45, 64)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel6.TabIndex = 4
        Me.KryptonLabel6.Values.Text = "Image Quality"
        '
        'cmbImageCompression
        '
        Me.cmbImageCompression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImageCompression.DropDownWidth = 121
        Me.cmbImageCompression.Items.AddRange(New Object() {"Automatic (JPEG)", "JPEG", "JPEG2000", "Jpeg200 (lossless)"})
        Me.cmbImageCompression.Location = New System.Drawing.Point(226, 34)
        Me.cmbImageCompression.Name = "cmbImageCompression"
        Me.cmbImageCompression.Size = New System.Drawing.Size(142, 21)
        Me.cmbImageCompression.TabIndex = 8
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(12, 34)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(211, 20)
        Me.KryptonLabel5.TabIndex = 2
        Me.KryptonLabel5.Values.Text = "Image Compression"
        '
        'cmbPDFcompression
        '
        Me.cmbPDFcompression.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPDFcompression.DropDownWidth = 121
        Me.cmbPDFcompression.Items.AddRange(New Object() {"None", "Compress Streams (ZIP)", "Optimise (2 passes)"})
        Me.cmbPDFcompression.Location = New System.Drawing.Point(226, 7)
        Me.cmbPDFcompression.Name = "cmbPDFcompression"
        Me.cmbPDFcompression.Size = New System.Drawing.Size(142, 21)
        Me.cmbPDFcompression.TabIndex = 7
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(44, 7)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(179, 20)
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Values.Text = "PDF Document File Compression"
        '
        'pageSecurity
        '
        Me.pageSecurity.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageSecurity.Controls.Add(Me.chkEncrypt)
        Me.pageSecurity.Controls.Add(Me.panelEncrypt)
        Me.pageSecurity.Flags = 65534
        Me.pageSecurity.LastVisibleSet = True
        Me.pageSecurity.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageSecurity.Name = "pageSecurity"
        Me.pageSecurity.Size = New System.Drawing.Size(528, 409)
        Me.pageSecurity.Text = "Security"
        Me.pageSecurity.ToolTipTitle = "Page ToolTip"
        Me.pageSecurity.UniqueName = "cf9bba47a1f64b1c8e7f5d2f378edfe8"
        '
        'chkEncrypt
        '
        Me.chkEncrypt.Location = New System.Drawing.Point(12, 9)
        Me.chkEncrypt.Name = "chkEncrypt"
        Me.chkEncrypt.Size = New System.Drawing.Size(124, 20)
        Me.chkEncrypt.TabIndex = 30
        Me.chkEncrypt.Values.Text = "Encrypt Documents"
        '
        'panelEncrypt
        '
        Me.panelEncrypt.Controls.Add(Me.KryptonGroupBox4)
        Me.panelEncrypt.Controls.Add(Me.chkPassword)
        Me.panelEncrypt.Controls.Add(Me.panelPassword)
        Me.panelEncrypt.Controls.Add(Me.lblInfo)
        Me.panelEncrypt.Controls.Add(Me.KryptonGroupBox3)
        Me.panelEncrypt.Controls.Add(Me.cmbSecurityCompatibility)
        Me.panelEncrypt.Controls.Add(Me.KryptonLabel13)
        Me.panelEncrypt.Enabled = False
        Me.panelEncrypt.Location = New System.Drawing.Point(3, 23)
        Me.panelEncrypt.Name = "panelEncrypt"
        Me.panelEncrypt.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelEncrypt.Size = New System.Drawing.Size(525, 385)
        Me.panelEncrypt.TabIndex = 0
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox4.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox4.Location = New System.Drawing.Point(14, 214)
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        '
        'KryptonGroupBox4.Panel
        '
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkEnableTextAccess)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkEnableCopying)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.cmbChanges)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel17)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.cmbPrinting)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.txtChangePermissionPassword)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(496, 165)
        Me.KryptonGroupBox4.TabIndex = 14
        Me.KryptonGroupBox4.Values.Heading = "Permissions"
        '
        'chkEnableTextAccess
        '
        Me.chkEnableTextAccess.Location = New System.Drawing.Point(18, 111)
        Me.chkEnableTextAccess.Name = "chkEnableTextAccess"
        Me.chkEnableTextAccess.Size = New System.Drawing.Size(395, 20)
        Me.chkEnableTextAccess.TabIndex = 40
        Me.chkEnableTextAccess.Values.Text = "Enable text access for screen reader devices for the visually impaired"
        '
        'chkEnableCopying
        '
        Me.chkEnableCopying.Location = New System.Drawing.Point(18, 88)
        Me.chkEnableCopying.Name = "chkEnableCopying"
        Me.chkEnableCopying.Size = New System.Drawing.Size(292, 20)
        Me.chkEnableCopying.TabIndex = 39
        Me.chkEnableCopying.Values.Text = "Enable Copying of Text, Images and Other Content"
        '
        'cmbChanges
        '
        Me.cmbChanges.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChanges.DropDownWidth = 121
        Me.cmbChanges.Location = New System.Drawing.Point(191, 61)
        Me.cmbChanges.Name = "cmbChanges"
        Me.cmbChanges.Size = New System.Drawing.Size(290, 21)
        Me.cmbChanges.TabIndex = 38
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(84, 62)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(104, 20)
        Me.KryptonLabel17.TabIndex = 15
        Me.KryptonLabel17.Values.Text = "Permit changes:"
        '
        'cmbPrinting
        '
        Me.cmbPrinting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrinting.DropDownWidth = 121
        Me.cmbPrinting.Location = New System.Drawing.Point(191, 34)
        Me.cmbPrinting.Name = "cmbPrinting"
        Me.cmbPrinting.Size = New System.Drawing.Size(290, 21)
        Me.cmbPrinting.TabIndex = 37
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(83, 35)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(105, 20)
        Me.KryptonLabel16.TabIndex = 13
        Me.KryptonLabel16.Values.Text = "Permit Printing:"
        '
        'txtChangePermissionPassword
        '
        Me.txtChangePermissionPassword.Location = New System.Drawing.Point(191, 6)
        Me.txtChangePermissionPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtChangePermissionPassword.Name = "txtChangePermissionPassword"
        Me.txtChangePermissionPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtChangePermissionPassword.Size = New System.Drawing.Size(184, 20)
        Me.txtChangePermissionPassword.TabIndex = 36
        Me.txtChangePermissionPassword.UseSystemPasswordChar = True
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(7, 6)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(181, 20)
        Me.KryptonLabel15.TabIndex = 11
        Me.KryptonLabel15.Values.Text = "Change Permission Password:"
        '
        'chkPassword
        '
        Me.chkPassword.Location = New System.Drawing.Point(34, 161)
        Me.chkPassword.Name = "chkPassword"
        Me.chkPassword.Size = New System.Drawing.Size(256, 20)
        Me.chkPassword.TabIndex = 34
        Me.chkPassword.Values.Text = "Set Allow Changes Password"
        '
        'panelPassword
        '
        Me.panelPassword.Controls.Add(Me.txtOpenPassword)
        Me.panelPassword.Controls.Add(Me.KryptonLabel14)
        Me.panelPassword.Enabled = False
        Me.panelPassword.Location = New System.Drawing.Point(54, 161)
        Me.panelPassword.Name = "panelPassword"
        Me.panelPassword.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelPassword.Size = New System.Drawing.Size(347, 51)
        Me.panelPassword.TabIndex = 13
        '
        'txtOpenPassword
        '
        Me.txtOpenPassword.Location = New System.Drawing.Point(169, 27)
        Me.txtOpenPassword.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOpenPassword.Name = "txtOpenPassword"
        Me.txtOpenPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtOpenPassword.Size = New System.Drawing.Size(168, 20)
        Me.txtOpenPassword.TabIndex = 35
        Me.txtOpenPassword.UseSystemPasswordChar = True
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(6, 27)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(160, 20)
        Me.KryptonLabel14.TabIndex = 9
        Me.KryptonLabel14.Values.Text = "Open Document Password:"
        '
        'lblInfo
        '
        Me.lblInfo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblInfo.Location = New System.Drawing.Point(114, 38)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(36, 26)
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Values.Text = "Info"
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox3.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(14, 66)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        '
        'KryptonGroupBox3.Panel
        '
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.optEncryptExcept)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.optEncryptAll)
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(496, 87)
        Me.KryptonGroupBox3.TabIndex = 10
        Me.KryptonGroupBox3.Values.Heading = "Encryption"
        '
        'optEncryptExcept
        '
        Me.optEncryptExcept.Location = New System.Drawing.Point(40, 32)
        Me.optEncryptExcept.Name = "optEncryptExcept"
        Me.optEncryptExcept.Size = New System.Drawing.Size(282, 20)
        Me.optEncryptExcept.TabIndex = 33
        Me.optEncryptExcept.Values.Text = "Encrypt All Document Information Except Metadata"
        '
        'optEncryptAll
        '
        Me.optEncryptAll.Checked = True
        Me.optEncryptAll.Location = New System.Drawing.Point(40, 7)
        Me.optEncryptAll.Name = "optEncryptAll"
        Me.optEncryptAll.Size = New System.Drawing.Size(188, 20)
        Me.optEncryptAll.TabIndex = 32
        Me.optEncryptAll.Values.Text = "Encrypt All Document Information"
        '
        'cmbSecurityCompatibility
        '
        Me.cmbSecurityCompatibility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecurityCompatibility.DropDownWidth = 121
        Me.cmbSecurityCompatibility.Items.AddRange(New Object() {"Acrobat 3 and above (40 bit encryption. PDF 1.1)", "Acrobat 6 and above (128 bit encryption. PDF 1.5)", "Acrobat 7 and above (128 bit encryption, PDF 1.6)", "Acrobat 9 and above (256 bit encryption, PDF 1.7)", "Acrobat 10 and above (256 bit encryption, PDF ISO 32000-1)"})
        Me.cmbSecurityCompatibility.Location = New System.Drawing.Point(117, 14)
        Me.cmbSecurityCompatibility.Name = "cmbSecurityCompatibility"
        Me.cmbSecurityCompatibility.Size = New System.Drawing.Size(249, 21)
        Me.cmbSecurityCompatibility.TabIndex = 31
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(22, 14)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(89, 20)
        Me.KryptonLabel13.TabIndex = 8
        Me.KryptonLabel13.Values.Text = "Compatibility:"
        '
        'pageInformation
        '
        Me.pageInformation.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageInformation.Controls.Add(Me.KryptonGroupBox5)
        Me.pageInformation.Flags = 65534
        Me.pageInformation.LastVisibleSet = True
        Me.pageInformation.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageInformation.Name = "pageInformation"
        Me.pageInformation.Size = New System.Drawing.Size(528, 409)
        Me.pageInformation.Text = "Information"
        Me.pageInformation.ToolTipTitle = "Page ToolTip"
        Me.pageInformation.UniqueName = "4347a973ae11467c989651a9e096c825"
        '
        'KryptonGroupBox5
        '
        Me.KryptonGroupBox5.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox5.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox5.Location = New System.Drawing.Point(17, 12)
        Me.KryptonGroupBox5.Name = "KryptonGroupBox5"
        '
        'KryptonGroupBox5.Panel
        '
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel21)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.txtKeywords)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.picKeywords)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel20)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.txtSubject)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.picSubject)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel19)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.txtAuthor)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.picAuthor)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.KryptonLabel18)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.txtTitle)
        Me.KryptonGroupBox5.Panel.Controls.Add(Me.picTitle)
        Me.KryptonGroupBox5.Size = New System.Drawing.Size(495, 303)
        Me.KryptonGroupBox5.TabIndex = 0
        Me.KryptonGroupBox5.Values.Heading = "Document Properties"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(32, 154)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel21.TabIndex = 178
        Me.KryptonLabel21.Values.Text = "Keywords:"
        '
        'txtKeywords
        '
        Me.txtKeywords.Location = New System.Drawing.Point(36, 176)
        Me.txtKeywords.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtKeywords.Multiline = True
        Me.txtKeywords.Name = "txtKeywords"
        Me.txtKeywords.Size = New System.Drawing.Size(444, 90)
        Me.txtKeywords.TabIndex = 176
        '
        'picKeywords
        '
        Me.picKeywords.BackColor = System.Drawing.Color.Transparent
        Me.picKeywords.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picKeywords.Location = New System.Drawing.Point(14, 178)
        Me.picKeywords.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picKeywords.Name = "picKeywords"
        Me.picKeywords.Size = New System.Drawing.Size(16, 16)
        Me.picKeywords.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKeywords.TabIndex = 177
        Me.picKeywords.TabStop = False
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(32, 106)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(57, 20)
        Me.KryptonLabel20.TabIndex = 175
        Me.KryptonLabel20.Values.Text = "Subject:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(36, 128)
        Me.txtSubject.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(444, 20)
        Me.txtSubject.TabIndex = 173
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picSubject.Location = New System.Drawing.Point(14, 130)
        Me.picSubject.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubject.Name = "picSubject"
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabIndex = 174
        Me.picSubject.TabStop = False
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(32, 58)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(54, 20)
        Me.KryptonLabel19.TabIndex = 172
        Me.KryptonLabel19.Values.Text = "Author:"
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(36, 80)
        Me.txtAuthor.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(444, 20)
        Me.txtAuthor.TabIndex = 170
        '
        'picAuthor
        '
        Me.picAuthor.BackColor = System.Drawing.Color.Transparent
        Me.picAuthor.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picAuthor.Location = New System.Drawing.Point(14, 82)
        Me.picAuthor.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAuthor.Name = "picAuthor"
        Me.picAuthor.Size = New System.Drawing.Size(16, 16)
        Me.picAuthor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAuthor.TabIndex = 171
        Me.picAuthor.TabStop = False
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(32, 10)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(40, 20)
        Me.KryptonLabel18.TabIndex = 169
        Me.KryptonLabel18.Values.Text = "Title:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(36, 32)
        Me.txtTitle.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(444, 20)
        Me.txtTitle.TabIndex = 167
        '
        'picTitle
        '
        Me.picTitle.BackColor = System.Drawing.Color.Transparent
        Me.picTitle.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picTitle.Location = New System.Drawing.Point(14, 34)
        Me.picTitle.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picTitle.Name = "picTitle"
        Me.picTitle.Size = New System.Drawing.Size(16, 16)
        Me.picTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTitle.TabIndex = 168
        Me.picTitle.TabStop = False
        '
        'pageView
        '
        Me.pageView.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageView.Controls.Add(Me.KryptonGroupBox8)
        Me.pageView.Controls.Add(Me.KryptonGroupBox7)
        Me.pageView.Controls.Add(Me.KryptonGroupBox6)
        Me.pageView.Flags = 65534
        Me.pageView.LastVisibleSet = True
        Me.pageView.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageView.Name = "pageView"
        Me.pageView.Size = New System.Drawing.Size(528, 409)
        Me.pageView.Text = "View"
        Me.pageView.ToolTipTitle = "Page ToolTip"
        Me.pageView.UniqueName = "29e7d4f5178348b8a8e3eedae89ce0b7"
        '
        'KryptonGroupBox8
        '
        Me.KryptonGroupBox8.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox8.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox8.Location = New System.Drawing.Point(17, 261)
        Me.KryptonGroupBox8.Name = "KryptonGroupBox8"
        '
        'KryptonGroupBox8.Panel
        '
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.chkHideWindowControls)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.chkHideToolbars)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.chkHideMenuBar)
        Me.KryptonGroupBox8.Size = New System.Drawing.Size(495, 117)
        Me.KryptonGroupBox8.TabIndex = 3
        Me.KryptonGroupBox8.Values.Heading = "Window Options"
        '
        'chkHideWindowControls
        '
        Me.chkHideWindowControls.Location = New System.Drawing.Point(26, 61)
        Me.chkHideWindowControls.Name = "chkHideWindowControls"
        Me.chkHideWindowControls.Size = New System.Drawing.Size(147, 20)
        Me.chkHideWindowControls.TabIndex = 182
        Me.chkHideWindowControls.Values.Text = "Hide Window Controls"
        '
        'chkHideToolbars
        '
        Me.chkHideToolbars.Location = New System.Drawing.Point(26, 35)
        Me.chkHideToolbars.Name = "chkHideToolbars"
        Me.chkHideToolbars.Size = New System.Drawing.Size(103, 20)
        Me.chkHideToolbars.TabIndex = 181
        Me.chkHideToolbars.Values.Text = "Hide Toolbars"
        '
        'chkHideMenuBar
        '
        Me.chkHideMenuBar.Location = New System.Drawing.Point(26, 9)
        Me.chkHideMenuBar.Name = "chkHideMenuBar"
        Me.chkHideMenuBar.Size = New System.Drawing.Size(105, 20)
        Me.chkHideMenuBar.TabIndex = 180
        Me.chkHideMenuBar.Values.Text = "Hide Menu Bar"
        '
        'KryptonGroupBox7
        '
        Me.KryptonGroupBox7.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox7.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox7.Location = New System.Drawing.Point(17, 165)
        Me.KryptonGroupBox7.Name = "KryptonGroupBox7"
        '
        'KryptonGroupBox7.Panel
        '
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.chkCenterWindow)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.chkResizeWindow)
        Me.KryptonGroupBox7.Size = New System.Drawing.Size(495, 90)
        Me.KryptonGroupBox7.TabIndex = 2
        Me.KryptonGroupBox7.Values.Heading = "When Opening in Acrobat"
        '
        'chkCenterWindow
        '
        Me.chkCenterWindow.Location = New System.Drawing.Point(26, 35)
        Me.chkCenterWindow.Name = "chkCenterWindow"
        Me.chkCenterWindow.Size = New System.Drawing.Size(165, 20)
        Me.chkCenterWindow.TabIndex = 178
        Me.chkCenterWindow.Values.Text = "Open In Center Of Screen"
        '
        'chkResizeWindow
        '
        Me.chkResizeWindow.Location = New System.Drawing.Point(26, 9)
        Me.chkResizeWindow.Name = "chkResizeWindow"
        Me.chkResizeWindow.Size = New System.Drawing.Size(184, 20)
        Me.chkResizeWindow.TabIndex = 177
        Me.chkResizeWindow.Values.Text = "Resize Window To Initial Page"
        '
        'KryptonGroupBox6
        '
        Me.KryptonGroupBox6.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox6.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox6.Location = New System.Drawing.Point(17, 9)
        Me.KryptonGroupBox6.Name = "KryptonGroupBox6"
        '
        'KryptonGroupBox6.Panel
        '
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.cmbMagnification)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.KryptonLabel24)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.cmbPageLayout)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.KryptonLabel23)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.cmbNavigationTab)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.KryptonLabel22)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.txtOpenToPage)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.picOpenToPage)
        Me.KryptonGroupBox6.Size = New System.Drawing.Size(495, 150)
        Me.KryptonGroupBox6.TabIndex = 1
        Me.KryptonGroupBox6.Values.Heading = "Initial View"
        '
        'cmbMagnification
        '
        Me.cmbMagnification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMagnification.DropDownWidth = 121
        Me.cmbMagnification.Items.AddRange(New Object() {"Retain Current Setting", "Default", "Fit Page", "Fit Width", "Fit Height", "Fit Visible", "Actual Size", "8.33%", "12.5%", "25%", "33.3%", "50%", "66.67%", "75%"})
        Me.cmbMagnification.Location = New System.Drawing.Point(128, 65)
        Me.cmbMagnification.Name = "cmbMagnification"
        Me.cmbMagnification.Size = New System.Drawing.Size(100, 21)
        Me.cmbMagnification.TabIndex = 175
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(34, 65)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(91, 20)
        Me.KryptonLabel24.TabIndex = 174
        Me.KryptonLabel24.Values.Text = "Magnification:"
        '
        'cmbPageLayout
        '
        Me.cmbPageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPageLayout.DropDownWidth = 121
        Me.cmbPageLayout.Items.AddRange(New Object() {"Default Setting", "Single Page", "One Column", "Two-Page Column", "Two-Page Spread", "Two-Page Spread (Cover Page)"})
        Me.cmbPageLayout.Location = New System.Drawing.Point(128, 38)
        Me.cmbPageLayout.Name = "cmbPageLayout"
        Me.cmbPageLayout.Size = New System.Drawing.Size(352, 21)
        Me.cmbPageLayout.TabIndex = 173
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(44, 38)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(81, 20)
        Me.KryptonLabel23.TabIndex = 172
        Me.KryptonLabel23.Values.Text = "Page Layout:"
        '
        'cmbNavigationTab
        '
        Me.cmbNavigationTab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNavigationTab.DropDownWidth = 235
        Me.cmbNavigationTab.Items.AddRange(New Object() {"Default Setting", "Show Page Thumbnails", "Show Document Outline (Bookmarks)", "Show Optional Content", "Show Attachments Panel", "Show Layers Panel", "Show Page-only"})
        Me.cmbNavigationTab.Location = New System.Drawing.Point(128, 11)
        Me.cmbNavigationTab.Name = "cmbNavigationTab"
        Me.cmbNavigationTab.Size = New System.Drawing.Size(352, 21)
        Me.cmbNavigationTab.TabIndex = 171
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(46, 11)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(79, 20)
        Me.KryptonLabel22.TabIndex = 170
        Me.KryptonLabel22.Values.Text = "Open Window:"
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(11, 92)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLabel25.TabIndex = 169
        Me.KryptonLabel25.Values.Text = "Open to Page:"
        '
        'txtOpenToPage
        '
        Me.txtOpenToPage.Location = New System.Drawing.Point(128, 92)
        Me.txtOpenToPage.Name = "txtOpenToPage"
        Me.txtOpenToPage.Size = New System.Drawing.Size(100, 20)
        Me.txtOpenToPage.TabIndex = 176
        Me.txtOpenToPage.Text = "1"
        Me.txtOpenToPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'picOpenToPage
        '
        Me.picOpenToPage.BackColor = System.Drawing.Color.Transparent
        Me.picOpenToPage.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picOpenToPage.Location = New System.Drawing.Point(106, 94)
        Me.picOpenToPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOpenToPage.Name = "picOpenToPage"
        Me.picOpenToPage.Size = New System.Drawing.Size(16, 16)
        Me.picOpenToPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOpenToPage.TabIndex = 168
        Me.picOpenToPage.TabStop = False
        '
        'chkFastWebViewing
        '
        Me.chkFastWebViewing.Location = New System.Drawing.Point(276, 62)
        Me.chkFastWebViewing.Name = "chkFastWebViewing"
        Me.chkFastWebViewing.Size = New System.Drawing.Size(237, 20)
        Me.chkFastWebViewing.TabIndex = 181
        Me.chkFastWebViewing.Values.Text = "Fast Web Viewing (Linearize to W3C Spec)"
        '
        'chkSource
        '
        Me.chkSource.Location = New System.Drawing.Point(38, 62)
        Me.chkSource.Name = "chkSource"
        Me.chkSource.Size = New System.Drawing.Size(123, 20)
        Me.chkSource.TabIndex = 3
        Me.chkSource.Values.Text = "Same Directory"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(433, 601)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Values.Text = "Close"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(50, 601)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(377, 25)
        Me.cmdOk.TabIndex = 19
        Me.cmdOk.Values.Text = "Start"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.fensaNia.My.Resources.Resources._48x_PDFtools_Compress
        Me.picIcon.Location = New System.Drawing.Point(12, 594)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 169
        Me.picIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picIcon, "V1.3.1.0 Updated (API version and Icon).")
        '
        'cmdBrowseSource1
        '
        Me.cmdBrowseSource1.AutoSize = True
        Me.cmdBrowseSource1.Location = New System.Drawing.Point(519, 32)
        Me.cmdBrowseSource1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource1.Name = "cmdBrowseSource1"
        Me.cmdBrowseSource1.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource1.TabIndex = 2
        Me.cmdBrowseSource1.Values.Image = Global.fensaNia.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource1.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(34, 14)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLabel1.TabIndex = 166
        Me.KryptonLabel1.Values.Text = "Source file(s):"
        '
        'txtSourcefile
        '
        Me.txtSourcefile.Location = New System.Drawing.Point(38, 36)
        Me.txtSourcefile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile.Name = "txtSourcefile"
        Me.txtSourcefile.Size = New System.Drawing.Size(475, 20)
        Me.txtSourcefile.TabIndex = 1
        '
        'picSource1
        '
        Me.picSource1.BackColor = System.Drawing.Color.Transparent
        Me.picSource1.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picSource1.Location = New System.Drawing.Point(16, 38)
        Me.picSource1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource1.Name = "picSource1"
        Me.picSource1.Size = New System.Drawing.Size(16, 16)
        Me.picSource1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource1.TabIndex = 165
        Me.picSource1.TabStop = False
        '
        'panelOutput
        '
        Me.panelOutput.Controls.Add(Me.cmdBrowseOutput)
        Me.panelOutput.Controls.Add(Me.KryptonLabel2)
        Me.panelOutput.Controls.Add(Me.picOutput)
        Me.panelOutput.Controls.Add(Me.txtOutput)
        Me.panelOutput.Location = New System.Drawing.Point(4, 89)
        Me.panelOutput.Name = "panelOutput"
        Me.panelOutput.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelOutput.Size = New System.Drawing.Size(549, 53)
        Me.panelOutput.TabIndex = 174
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(515, 22)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 5
        Me.cmdBrowseOutput.Values.Image = Global.fensaNia.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(30, 4)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel2.TabIndex = 173
        Me.KryptonLabel2.Values.Text = "Destination file:"
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = Global.fensaNia.My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(12, 28)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 172
        Me.picOutput.TabStop = False
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(34, 26)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(475, 20)
        Me.txtOutput.TabIndex = 4
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFCompress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 638)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFCompress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compress PDF"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.pageCompress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageCompress.ResumeLayout(False)
        Me.pageCompress.PerformLayout()
        CType(Me.cmbOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.Panel.ResumeLayout(False)
        Me.KryptonGroupBox2.Panel.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.tbMonochrome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMonochromeCompression, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbImageCompression, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPDFcompression, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSecurity.ResumeLayout(False)
        Me.pageSecurity.PerformLayout()
        CType(Me.panelEncrypt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelEncrypt.ResumeLayout(False)
        Me.panelEncrypt.PerformLayout()
        Me.KryptonGroupBox4.Panel.ResumeLayout(False)
        Me.KryptonGroupBox4.Panel.PerformLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox4.ResumeLayout(False)
        CType(Me.cmbChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelPassword.ResumeLayout(False)
        Me.panelPassword.PerformLayout()
        Me.KryptonGroupBox3.Panel.ResumeLayout(False)
        Me.KryptonGroupBox3.Panel.PerformLayout()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.ResumeLayout(False)
        CType(Me.cmbSecurityCompatibility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageInformation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageInformation.ResumeLayout(False)
        Me.KryptonGroupBox5.Panel.ResumeLayout(False)
        Me.KryptonGroupBox5.Panel.PerformLayout()
        CType(Me.KryptonGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox5.ResumeLayout(False)
        CType(Me.picKeywords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAuthor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageView.ResumeLayout(False)
        Me.KryptonGroupBox8.Panel.ResumeLayout(False)
        Me.KryptonGroupBox8.Panel.PerformLayout()
        CType(Me.KryptonGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox8.ResumeLayout(False)
        Me.KryptonGroupBox7.Panel.ResumeLayout(False)
        Me.KryptonGroupBox7.Panel.PerformLayout()
        CType(Me.KryptonGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox7.ResumeLayout(False)
        Me.KryptonGroupBox6.Panel.ResumeLayout(False)
        Me.KryptonGroupBox6.Panel.PerformLayout()
        CType(Me.KryptonGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox6.ResumeLayout(False)
        CType(Me.cmbMagnification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPageLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNavigationTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpenToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelOutput.ResumeLayout(False)
        Me.panelOutput.PerformLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
