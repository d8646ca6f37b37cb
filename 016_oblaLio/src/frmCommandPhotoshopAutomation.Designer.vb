<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPhotoshopAutomation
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
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.cmbUnitValue = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmdFileTypeOptions = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbFileType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.pageResize = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.panelResize = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.picWidth = New System.Windows.Forms.PictureBox
        Me.txtWidth = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtResolution = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picHeight = New System.Windows.Forms.PictureBox
        Me.picResolution = New System.Windows.Forms.PictureBox
        Me.txtHeight = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkEnable1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.panelComposite = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.chkEnable2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdBrowseDocumentOut = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDocumentOut = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picDocumentOut = New System.Windows.Forms.PictureBox
        Me.cmdBrowseDocumentIn = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDocumentIn = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picDocumentIn = New System.Windows.Forms.PictureBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtCompCfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picCompCfile = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.cmbUnitValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.pageResize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageResize.SuspendLayout()
        CType(Me.panelResize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelResize.SuspendLayout()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picResolution, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.panelComposite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelComposite.SuspendLayout()
        CType(Me.picDocumentOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDocumentIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCompCfile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(472, 488)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbUnitValue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdFileTypeOptions)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFileType)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkOverwrite)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDocumentOut)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDocumentOut)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDocumentOut)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDocumentIn)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDocumentIn)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDocumentIn)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(472, 488)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmbUnitValue
        '
        Me.cmbUnitValue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnitValue.DropDownWidth = 121
        Me.cmbUnitValue.Items.AddRange(New Object() {"PIXELS"})
        Me.cmbUnitValue.Location = New System.Drawing.Point(230, 141)
        Me.cmbUnitValue.Name = "cmbUnitValue"
        Me.cmbUnitValue.Size = New System.Drawing.Size(121, 21)
        Me.cmbUnitValue.TabIndex = 8
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(151, 142)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel9.TabIndex = 149
        Me.KryptonLabel9.Values.Text = "Unit value:"
        '
        'cmdFileTypeOptions
        '
        Me.cmdFileTypeOptions.Location = New System.Drawing.Point(357, 110)
        Me.cmdFileTypeOptions.Name = "cmdFileTypeOptions"
        Me.cmdFileTypeOptions.Size = New System.Drawing.Size(71, 25)
        Me.cmdFileTypeOptions.TabIndex = 7
        Me.cmdFileTypeOptions.Values.Text = "Options"
        '
        'cmbFileType
        '
        Me.cmbFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFileType.DropDownWidth = 121
        Me.cmbFileType.Items.AddRange(New Object() {"je tiff", "je jpeg", "je psd", "je png", "je bmp", "je targa", "je pcx", "je pnm"})
        Me.cmbFileType.Location = New System.Drawing.Point(230, 114)
        Me.cmbFileType.Name = "cmbFileType"
        Me.cmbFileType.Size = New System.Drawing.Size(121, 21)
        Me.cmbFileType.TabIndex = 6
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(162, 115)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel7.TabIndex = 147
        Me.KryptonLabel7.Values.Text = "Output as"
        '
        'chkOverwrite
        '
        Me.chkOverwrite.Location = New System.Drawing.Point(27, 109)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(76, 20)
        Me.chkOverwrite.TabIndex = 5
        Me.chkOverwrite.Values.Text = "Overwrite"
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(11, 173)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageResize, Me.KryptonPage1})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(448, 235)
        Me.navMain.TabIndex = 140
        Me.navMain.Text = "KryptonNavigator1"
        '
        'pageResize
        '
        Me.pageResize.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageResize.Controls.Add(Me.panelResize)
        Me.pageResize.Controls.Add(Me.chkEnable1)
        Me.pageResize.Flags = 65534
        Me.pageResize.LastVisibleSet = True
        Me.pageResize.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageResize.Name = "pageResize"
        Me.pageResize.Size = New System.Drawing.Size(446, 208)
        Me.pageResize.Text = "Resize"
        Me.pageResize.ToolTipTitle = "Sizing Options"
        Me.pageResize.UniqueName = "1a8eb016b48842e4a27f3b40bafd3143"
        '
        'panelResize
        '
        Me.panelResize.Controls.Add(Me.picWidth)
        Me.panelResize.Controls.Add(Me.txtWidth)
        Me.panelResize.Controls.Add(Me.KryptonLabel5)
        Me.panelResize.Controls.Add(Me.KryptonLabel3)
        Me.panelResize.Controls.Add(Me.txtResolution)
        Me.panelResize.Controls.Add(Me.picHeight)
        Me.panelResize.Controls.Add(Me.picResolution)
        Me.panelResize.Controls.Add(Me.txtHeight)
        Me.panelResize.Controls.Add(Me.KryptonLabel4)
        Me.panelResize.Enabled = False
        Me.panelResize.Location = New System.Drawing.Point(3, 24)
        Me.panelResize.Name = "panelResize"
        Me.panelResize.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelResize.Size = New System.Drawing.Size(440, 95)
        Me.panelResize.TabIndex = 146
        '
        'picWidth
        '
        Me.picWidth.BackColor = System.Drawing.Color.Transparent
        Me.picWidth.Image = My.Resources.Resources.pin_blue
        Me.picWidth.Location = New System.Drawing.Point(92, 12)
        Me.picWidth.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWidth.Name = "picWidth"
        Me.picWidth.Size = New System.Drawing.Size(16, 16)
        Me.picWidth.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWidth.TabIndex = 137
        Me.picWidth.TabStop = False
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(114, 10)
        Me.txtWidth.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(117, 20)
        Me.txtWidth.TabIndex = 10
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 62)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel5.TabIndex = 144
        Me.KryptonLabel5.Values.Text = "Resolution:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(34, 10)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(50, 20)
        Me.KryptonLabel3.TabIndex = 138
        Me.KryptonLabel3.Values.Text = "Width:"
        '
        'txtResolution
        '
        Me.txtResolution.Location = New System.Drawing.Point(114, 62)
        Me.txtResolution.Name = "txtResolution"
        Me.txtResolution.Size = New System.Drawing.Size(117, 20)
        Me.txtResolution.TabIndex = 12
        '
        'picHeight
        '
        Me.picHeight.BackColor = System.Drawing.Color.Transparent
        Me.picHeight.Image = My.Resources.Resources.pin_blue
        Me.picHeight.Location = New System.Drawing.Point(92, 38)
        Me.picHeight.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picHeight.Name = "picHeight"
        Me.picHeight.Size = New System.Drawing.Size(16, 16)
        Me.picHeight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHeight.TabIndex = 140
        Me.picHeight.TabStop = False
        '
        'picResolution
        '
        Me.picResolution.BackColor = System.Drawing.Color.Transparent
        Me.picResolution.Image = My.Resources.Resources.pin_blue
        Me.picResolution.Location = New System.Drawing.Point(92, 64)
        Me.picResolution.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picResolution.Name = "picResolution"
        Me.picResolution.Size = New System.Drawing.Size(16, 16)
        Me.picResolution.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picResolution.TabIndex = 143
        Me.picResolution.TabStop = False
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(114, 36)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(117, 20)
        Me.txtHeight.TabIndex = 11
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(31, 36)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(53, 20)
        Me.KryptonLabel4.TabIndex = 141
        Me.KryptonLabel4.Values.Text = "Height:"
        '
        'chkEnable1
        '
        Me.chkEnable1.Location = New System.Drawing.Point(383, 3)
        Me.chkEnable1.Name = "chkEnable1"
        Me.chkEnable1.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable1.TabIndex = 9
        Me.chkEnable1.Values.Text = "Enable"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.panelComposite)
        Me.KryptonPage1.Controls.Add(Me.chkEnable2)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(446, 208)
        Me.KryptonPage1.Text = "Composite"
        Me.KryptonPage1.ToolTipTitle = "Composite Files"
        Me.KryptonPage1.UniqueName = "3eb9b7e1b03743a2980dc3bf753af72f"
        Me.KryptonPage1.Visible = False
        '
        'panelComposite
        '
        Me.panelComposite.Controls.Add(Me.KryptonButton1)
        Me.panelComposite.Controls.Add(Me.KryptonLabel8)
        Me.panelComposite.Controls.Add(Me.txtCompCfile)
        Me.panelComposite.Controls.Add(Me.picCompCfile)
        Me.panelComposite.Enabled = False
        Me.panelComposite.Location = New System.Drawing.Point(2, 24)
        Me.panelComposite.Name = "panelComposite"
        Me.panelComposite.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.panelComposite.Size = New System.Drawing.Size(441, 181)
        Me.panelComposite.TabIndex = 11
        '
        'chkEnable2
        '
        Me.chkEnable2.Location = New System.Drawing.Point(383, 3)
        Me.chkEnable2.Name = "chkEnable2"
        Me.chkEnable2.Size = New System.Drawing.Size(60, 20)
        Me.chkEnable2.TabIndex = 10
        Me.chkEnable2.Values.Text = "Enable"
        '
        'cmdBrowseDocumentOut
        '
        Me.cmdBrowseDocumentOut.AutoSize = True
        Me.cmdBrowseDocumentOut.Location = New System.Drawing.Point(434, 79)
        Me.cmdBrowseDocumentOut.Name = "cmdBrowseDocumentOut"
        Me.cmdBrowseDocumentOut.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDocumentOut.TabIndex = 4
        Me.cmdBrowseDocumentOut.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDocumentOut.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(22, 61)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(170, 20)
        Me.KryptonLabel2.TabIndex = 139
        Me.KryptonLabel2.Values.Text = "Output Photoshop Script Path"
        '
        'txtDocumentOut
        '
        Me.txtDocumentOut.Location = New System.Drawing.Point(27, 83)
        Me.txtDocumentOut.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDocumentOut.Name = "txtDocumentOut"
        Me.txtDocumentOut.Size = New System.Drawing.Size(401, 20)
        Me.txtDocumentOut.TabIndex = 3
        '
        'picDocumentOut
        '
        Me.picDocumentOut.BackColor = System.Drawing.Color.Transparent
        Me.picDocumentOut.Image = My.Resources.Resources.pin_blue
        Me.picDocumentOut.Location = New System.Drawing.Point(5, 85)
        Me.picDocumentOut.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDocumentOut.Name = "picDocumentOut"
        Me.picDocumentOut.Size = New System.Drawing.Size(16, 16)
        Me.picDocumentOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDocumentOut.TabIndex = 138
        Me.picDocumentOut.TabStop = False
        '
        'cmdBrowseDocumentIn
        '
        Me.cmdBrowseDocumentIn.AutoSize = True
        Me.cmdBrowseDocumentIn.Location = New System.Drawing.Point(434, 29)
        Me.cmdBrowseDocumentIn.Name = "cmdBrowseDocumentIn"
        Me.cmdBrowseDocumentIn.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDocumentIn.TabIndex = 2
        Me.cmdBrowseDocumentIn.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDocumentIn.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(22, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(104, 20)
        Me.KryptonLabel1.TabIndex = 135
        Me.KryptonLabel1.Values.Text = "Input Photoshop Script Path"
        '
        'txtDocumentIn
        '
        Me.txtDocumentIn.Location = New System.Drawing.Point(27, 33)
        Me.txtDocumentIn.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDocumentIn.Name = "txtDocumentIn"
        Me.txtDocumentIn.Size = New System.Drawing.Size(401, 20)
        Me.txtDocumentIn.TabIndex = 1
        '
        'picDocumentIn
        '
        Me.picDocumentIn.BackColor = System.Drawing.Color.Transparent
        Me.picDocumentIn.Image = My.Resources.Resources.pin_blue
        Me.picDocumentIn.Location = New System.Drawing.Point(5, 35)
        Me.picDocumentIn.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDocumentIn.Name = "picDocumentIn"
        Me.picDocumentIn.Size = New System.Drawing.Size(16, 16)
        Me.picDocumentIn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDocumentIn.TabIndex = 134
        Me.picDocumentIn.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel6.AutoSize = False
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(4, 414)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(463, 27)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel6.TabIndex = 131
        Me.KryptonLabel6.Values.Text = "Please specify the Photoshop automation settings."
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_InDesignAutomation
        Me.PictureBox1.Location = New System.Drawing.Point(47, 443)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 130
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(348, 450)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 450)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(295, 25)
        Me.cmdOk.TabIndex = 13
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_InDesignAutomation
        Me.picIcon.Location = New System.Drawing.Point(11, 443)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 129
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.AutoSize = True
        Me.KryptonButton1.Location = New System.Drawing.Point(408, 30)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(25, 24)
        Me.KryptonButton1.TabIndex = 155
        Me.KryptonButton1.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.KryptonButton1.Values.Text = ""
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(28, 12)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(81, 20)
        Me.KryptonLabel8.TabIndex = 157
        Me.KryptonLabel8.Values.Text = "Composite Cfile"
        '
        'txtCompCfile
        '
        Me.txtCompCfile.Location = New System.Drawing.Point(33, 34)
        Me.txtCompCfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtCompCfile.Name = "txtCompCfile"
        Me.txtCompCfile.Size = New System.Drawing.Size(369, 20)
        Me.txtCompCfile.TabIndex = 154
        '
        'picCompCfile
        '
        Me.picCompCfile.BackColor = System.Drawing.Color.Transparent
        Me.picCompCfile.Image = My.Resources.Resources.pin_blue
        Me.picCompCfile.Location = New System.Drawing.Point(11, 36)
        Me.picCompCfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picCompCfile.Name = "picCompCfile"
        Me.picCompCfile.Size = New System.Drawing.Size(16, 16)
        Me.picCompCfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCompCfile.TabIndex = 156
        Me.picCompCfile.TabStop = False
        '
        'frmCommandPhotoshopAutomation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 488)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPhotoshopAutomation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Photoshop Automation"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.cmbUnitValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageResize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageResize.ResumeLayout(False)
        Me.pageResize.PerformLayout()
        CType(Me.panelResize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelResize.ResumeLayout(False)
        Me.panelResize.PerformLayout()
        CType(Me.picWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picResolution, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.panelComposite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelComposite.ResumeLayout(False)
        Me.panelComposite.PerformLayout()
        CType(Me.picDocumentOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDocumentIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompCfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDocumentIn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDocumentIn As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDocumentIn As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdBrowseDocumentOut As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDocumentOut As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDocumentOut As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageResize As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtResolution As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picResolution As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHeight As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHeight As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWidth As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWidth As System.Windows.Forms.PictureBox
    Friend WithEvents chkEnable1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelResize As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdFileTypeOptions As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbFileType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbUnitValue As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents panelComposite As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkEnable2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCompCfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCompCfile As System.Windows.Forms.PictureBox
End Class
