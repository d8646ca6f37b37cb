Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandInDesignAutomation
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
		Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
		Me.pagePDF = New ComponentFactory.Krypton.Navigator.KryptonPage
		Me.panelPDF = New ComponentFactory.Krypton.Toolkit.KryptonPanel
		Me.cmdImportPresets = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.cmdBrowsePDFoutput = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.txtPDFoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.picPDFoutput = New System.Windows.Forms.PictureBox
		Me.cmbPDFpreset = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
		Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.picPDFpreset = New System.Windows.Forms.PictureBox
		Me.chkEnable1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.pageEPS = New ComponentFactory.Krypton.Navigator.KryptonPage
		Me.panelEPSexport = New ComponentFactory.Krypton.Toolkit.KryptonPanel
		Me.txtEPSoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.cmdBrowseEPSoutput = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.picEPSoutput = New System.Windows.Forms.PictureBox
		Me.chkEnable2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.pagePACKAGE = New ComponentFactory.Krypton.Navigator.KryptonPage
		Me.panelPackage = New ComponentFactory.Krypton.Toolkit.KryptonPanel
		Me.chkIgnorePreflightErrors = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.chkUpdateGraphicLinks = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.chkIncludeFontsLinks = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.chkCopyLinkedGraphics = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.chkCopyProfiles = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.chkCopyFonts = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.txtOutputDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.picBrowseOutputDir = New System.Windows.Forms.PictureBox
		Me.chkEnable3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.cmdBrowseJobticket = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.txtDocument = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.picDocument = New System.Windows.Forms.PictureBox
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
		Me.picIcon = New System.Windows.Forms.PictureBox
		Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
		Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
		Me.optDesktop = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
		Me.optServer = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
		Me.chkKeepRunning = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
		Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPanel.SuspendLayout()
		CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonGroup1.Panel.SuspendLayout()
		Me.KryptonGroup1.SuspendLayout()
		CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.navMain.SuspendLayout()
		CType(Me.pagePDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pagePDF.SuspendLayout()
		CType(Me.panelPDF, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panelPDF.SuspendLayout()
		CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbPDFpreset, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picPDFpreset, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pageEPS, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pageEPS.SuspendLayout()
		CType(Me.panelEPSexport, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panelEPSexport.SuspendLayout()
		CType(Me.picEPSoutput, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pagePACKAGE, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pagePACKAGE.SuspendLayout()
		CType(Me.panelPackage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.panelPackage.SuspendLayout()
		CType(Me.picBrowseOutputDir, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picDocument, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonNavigator1.SuspendLayout()
		CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.KryptonPage1.SuspendLayout()
		Me.SuspendLayout()
		'
		'KryptonPanel
		'
		Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
		Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
		Me.KryptonPanel.Name = "KryptonPanel"
		Me.KryptonPanel.Size = New System.Drawing.Size(472, 445)
		Me.KryptonPanel.TabIndex = 0
		'
		'KryptonGroup1
		'
		Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClient
		Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
		Me.KryptonGroup1.Name = "KryptonGroup1"
		'
		'KryptonGroup1.Panel
		'
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
		Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseJobticket)
		Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
		Me.KryptonGroup1.Panel.Controls.Add(Me.txtDocument)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picDocument)
		Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
		Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
		Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
		Me.KryptonGroup1.Size = New System.Drawing.Size(472, 445)
		Me.KryptonGroup1.TabIndex = 0
		'
		'navMain
		'
		Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
		Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
		Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
		Me.navMain.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClient
		Me.navMain.Location = New System.Drawing.Point(10, 61)
		Me.navMain.Name = "navMain"
		Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pagePDF, Me.pageEPS, Me.pagePACKAGE})
		Me.navMain.SelectedIndex = 0
		Me.navMain.Size = New System.Drawing.Size(448, 200)
		Me.navMain.TabIndex = 117
		Me.navMain.Text = "KryptonNavigator1"
		'
		'pagePDF
		'
		Me.pagePDF.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.pagePDF.Controls.Add(Me.panelPDF)
		Me.pagePDF.Controls.Add(Me.chkEnable1)
		Me.pagePDF.Flags = 65534
		Me.pagePDF.LastVisibleSet = True
		Me.pagePDF.MinimumSize = New System.Drawing.Size(50, 50)
		Me.pagePDF.Name = "pagePDF"
		Me.pagePDF.Size = New System.Drawing.Size(444, 171)
		Me.pagePDF.Text = "PDF Export"
		Me.pagePDF.ToolTipTitle = "Page ToolTip"
		Me.pagePDF.UniqueName = "593A5094E1FF4D57FD9221ECDADCB62F"
		'
		'panelPDF
		'
		Me.panelPDF.Controls.Add(Me.cmdImportPresets)
		Me.panelPDF.Controls.Add(Me.cmdBrowsePDFoutput)
		Me.panelPDF.Controls.Add(Me.KryptonLabel3)
		Me.panelPDF.Controls.Add(Me.txtPDFoutput)
		Me.panelPDF.Controls.Add(Me.picPDFoutput)
		Me.panelPDF.Controls.Add(Me.cmbPDFpreset)
		Me.panelPDF.Controls.Add(Me.KryptonLabel2)
		Me.panelPDF.Controls.Add(Me.picPDFpreset)
		Me.panelPDF.Enabled = False
		Me.panelPDF.Location = New System.Drawing.Point(3, 31)
		Me.panelPDF.Name = "panelPDF"
		Me.panelPDF.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
		Me.panelPDF.Size = New System.Drawing.Size(438, 137)
		Me.panelPDF.TabIndex = 1
		'
		'cmdImportPresets
		'
		Me.cmdImportPresets.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdImportPresets.Location = New System.Drawing.Point(289, 24)
		Me.cmdImportPresets.Name = "cmdImportPresets"
		Me.cmdImportPresets.Size = New System.Drawing.Size(139, 25)
		Me.cmdImportPresets.TabIndex = 5
		Me.cmdImportPresets.Values.Text = "Import from InDesign"
		'
		'cmdBrowsePDFoutput
		'
		Me.cmdBrowsePDFoutput.AutoSize = True
		Me.cmdBrowsePDFoutput.Location = New System.Drawing.Point(403, 73)
		Me.cmdBrowsePDFoutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
		Me.cmdBrowsePDFoutput.Name = "cmdBrowsePDFoutput"
		Me.cmdBrowsePDFoutput.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowsePDFoutput.TabIndex = 7
		Me.cmdBrowsePDFoutput.Values.Image = My.Resources.Resources.hotfolder_16xp
		Me.cmdBrowsePDFoutput.Values.Text = ""
		'
		'KryptonLabel3
		'
		Me.KryptonLabel3.Location = New System.Drawing.Point(21, 55)
		Me.KryptonLabel3.Name = "KryptonLabel3"
		Me.KryptonLabel3.Size = New System.Drawing.Size(98, 22)
		Me.KryptonLabel3.TabIndex = 122
		Me.KryptonLabel3.Values.Text = "PDF output file :"
		'
		'txtPDFoutput
		'
		Me.txtPDFoutput.Location = New System.Drawing.Point(26, 77)
		Me.txtPDFoutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtPDFoutput.Name = "txtPDFoutput"
		Me.txtPDFoutput.Size = New System.Drawing.Size(371, 20)
		Me.txtPDFoutput.TabIndex = 6
		'
		'picPDFoutput
		'
		Me.picPDFoutput.BackColor = System.Drawing.Color.Transparent
		Me.picPDFoutput.Image = My.Resources.Resources.pin_blue
		Me.picPDFoutput.Location = New System.Drawing.Point(4, 79)
		Me.picPDFoutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picPDFoutput.Name = "picPDFoutput"
		Me.picPDFoutput.Size = New System.Drawing.Size(16, 16)
		Me.picPDFoutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPDFoutput.TabIndex = 120
		Me.picPDFoutput.TabStop = False
		'
		'cmbPDFpreset
		'
		Me.cmbPDFpreset.DropDownWidth = 197
		Me.cmbPDFpreset.Location = New System.Drawing.Point(26, 28)
		Me.cmbPDFpreset.Name = "cmbPDFpreset"
		Me.cmbPDFpreset.Size = New System.Drawing.Size(257, 21)
		Me.cmbPDFpreset.TabIndex = 4
		'
		'KryptonLabel2
		'
		Me.KryptonLabel2.Location = New System.Drawing.Point(21, 7)
		Me.KryptonLabel2.Name = "KryptonLabel2"
		Me.KryptonLabel2.Size = New System.Drawing.Size(75, 22)
		Me.KryptonLabel2.TabIndex = 118
		Me.KryptonLabel2.Values.Text = "PDF preset :"
		'
		'picPDFpreset
		'
		Me.picPDFpreset.BackColor = System.Drawing.Color.Transparent
		Me.picPDFpreset.Image = My.Resources.Resources.pin_blue
		Me.picPDFpreset.Location = New System.Drawing.Point(4, 31)
		Me.picPDFpreset.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picPDFpreset.Name = "picPDFpreset"
		Me.picPDFpreset.Size = New System.Drawing.Size(16, 16)
		Me.picPDFpreset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPDFpreset.TabIndex = 116
		Me.picPDFpreset.TabStop = False
		'
		'chkEnable1
		'
		Me.chkEnable1.Location = New System.Drawing.Point(381, 3)
		Me.chkEnable1.Name = "chkEnable1"
		Me.chkEnable1.Size = New System.Drawing.Size(60, 22)
		Me.chkEnable1.TabIndex = 3
		Me.chkEnable1.Values.Text = "Enable"
		'
		'pageEPS
		'
		Me.pageEPS.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.pageEPS.Controls.Add(Me.panelEPSexport)
		Me.pageEPS.Controls.Add(Me.chkEnable2)
		Me.pageEPS.Flags = 65534
		Me.pageEPS.LastVisibleSet = True
		Me.pageEPS.MinimumSize = New System.Drawing.Size(50, 50)
		Me.pageEPS.Name = "pageEPS"
		Me.pageEPS.Size = New System.Drawing.Size(444, 171)
		Me.pageEPS.Text = "EPS Export"
		Me.pageEPS.ToolTipTitle = "Page ToolTip"
		Me.pageEPS.UniqueName = "E9DE2F2754644899E58B31ECF3DAAC0E"
		'
		'panelEPSexport
		'
		Me.panelEPSexport.Controls.Add(Me.txtEPSoutput)
		Me.panelEPSexport.Controls.Add(Me.cmdBrowseEPSoutput)
		Me.panelEPSexport.Controls.Add(Me.KryptonLabel4)
		Me.panelEPSexport.Controls.Add(Me.picEPSoutput)
		Me.panelEPSexport.Enabled = False
		Me.panelEPSexport.Location = New System.Drawing.Point(3, 31)
		Me.panelEPSexport.Name = "panelEPSexport"
		Me.panelEPSexport.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
		Me.panelEPSexport.Size = New System.Drawing.Size(438, 137)
		Me.panelEPSexport.TabIndex = 2
		'
		'txtEPSoutput
		'
		Me.txtEPSoutput.Location = New System.Drawing.Point(26, 28)
		Me.txtEPSoutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtEPSoutput.Name = "txtEPSoutput"
		Me.txtEPSoutput.Size = New System.Drawing.Size(371, 20)
		Me.txtEPSoutput.TabIndex = 9
		'
		'cmdBrowseEPSoutput
		'
		Me.cmdBrowseEPSoutput.AutoSize = True
		Me.cmdBrowseEPSoutput.Location = New System.Drawing.Point(403, 24)
		Me.cmdBrowseEPSoutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
		Me.cmdBrowseEPSoutput.Name = "cmdBrowseEPSoutput"
		Me.cmdBrowseEPSoutput.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseEPSoutput.TabIndex = 10
		Me.cmdBrowseEPSoutput.Values.Image = My.Resources.Resources.hotfolder_16xp
		Me.cmdBrowseEPSoutput.Values.Text = ""
		'
		'KryptonLabel4
		'
		Me.KryptonLabel4.Location = New System.Drawing.Point(21, 7)
		Me.KryptonLabel4.Name = "KryptonLabel4"
		Me.KryptonLabel4.Size = New System.Drawing.Size(96, 22)
		Me.KryptonLabel4.TabIndex = 126
		Me.KryptonLabel4.Values.Text = "EPS output file :"
		'
		'picEPSoutput
		'
		Me.picEPSoutput.BackColor = System.Drawing.Color.Transparent
		Me.picEPSoutput.Image = My.Resources.Resources.pin_blue
		Me.picEPSoutput.Location = New System.Drawing.Point(4, 31)
		Me.picEPSoutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picEPSoutput.Name = "picEPSoutput"
		Me.picEPSoutput.Size = New System.Drawing.Size(16, 16)
		Me.picEPSoutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picEPSoutput.TabIndex = 124
		Me.picEPSoutput.TabStop = False
		'
		'chkEnable2
		'
		Me.chkEnable2.Location = New System.Drawing.Point(381, 3)
		Me.chkEnable2.Name = "chkEnable2"
		Me.chkEnable2.Size = New System.Drawing.Size(60, 22)
		Me.chkEnable2.TabIndex = 8
		Me.chkEnable2.Values.Text = "Enable"
		'
		'pagePACKAGE
		'
		Me.pagePACKAGE.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.pagePACKAGE.Controls.Add(Me.panelPackage)
		Me.pagePACKAGE.Controls.Add(Me.chkEnable3)
		Me.pagePACKAGE.Flags = 65534
		Me.pagePACKAGE.LastVisibleSet = True
		Me.pagePACKAGE.MinimumSize = New System.Drawing.Size(50, 50)
		Me.pagePACKAGE.Name = "pagePACKAGE"
		Me.pagePACKAGE.Size = New System.Drawing.Size(444, 171)
		Me.pagePACKAGE.Text = "Package"
		Me.pagePACKAGE.ToolTipTitle = "Page ToolTip"
		Me.pagePACKAGE.UniqueName = "20497FAA7D7948692EB3A4CE9F382569"
		'
		'panelPackage
		'
		Me.panelPackage.Controls.Add(Me.chkIgnorePreflightErrors)
		Me.panelPackage.Controls.Add(Me.chkUpdateGraphicLinks)
		Me.panelPackage.Controls.Add(Me.chkIncludeFontsLinks)
		Me.panelPackage.Controls.Add(Me.chkCopyLinkedGraphics)
		Me.panelPackage.Controls.Add(Me.chkCopyProfiles)
		Me.panelPackage.Controls.Add(Me.chkCopyFonts)
		Me.panelPackage.Controls.Add(Me.txtOutputDirectory)
		Me.panelPackage.Controls.Add(Me.cmdBrowseDir)
		Me.panelPackage.Controls.Add(Me.KryptonLabel5)
		Me.panelPackage.Controls.Add(Me.picBrowseOutputDir)
		Me.panelPackage.Enabled = False
		Me.panelPackage.Location = New System.Drawing.Point(3, 31)
		Me.panelPackage.Name = "panelPackage"
		Me.panelPackage.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
		Me.panelPackage.Size = New System.Drawing.Size(438, 137)
		Me.panelPackage.TabIndex = 2
		'
		'chkIgnorePreflightErrors
		'
		Me.chkIgnorePreflightErrors.Location = New System.Drawing.Point(169, 55)
		Me.chkIgnorePreflightErrors.Name = "chkIgnorePreflightErrors"
		Me.chkIgnorePreflightErrors.Size = New System.Drawing.Size(144, 22)
		Me.chkIgnorePreflightErrors.TabIndex = 17
		Me.chkIgnorePreflightErrors.Values.Text = "Ignore preflight errors"
		'
		'chkUpdateGraphicLinks
		'
		Me.chkUpdateGraphicLinks.Location = New System.Drawing.Point(169, 83)
		Me.chkUpdateGraphicLinks.Name = "chkUpdateGraphicLinks"
		Me.chkUpdateGraphicLinks.Size = New System.Drawing.Size(135, 22)
		Me.chkUpdateGraphicLinks.TabIndex = 18
		Me.chkUpdateGraphicLinks.Values.Text = "Update graphic links"
		'
		'chkIncludeFontsLinks
		'
		Me.chkIncludeFontsLinks.Location = New System.Drawing.Point(169, 111)
		Me.chkIncludeFontsLinks.Name = "chkIncludeFontsLinks"
		Me.chkIncludeFontsLinks.Size = New System.Drawing.Size(241, 22)
		Me.chkIncludeFontsLinks.TabIndex = 19
		Me.chkIncludeFontsLinks.Values.Text = "Include fonts && links from hidden layers"
		'
		'chkCopyLinkedGraphics
		'
		Me.chkCopyLinkedGraphics.Location = New System.Drawing.Point(26, 111)
		Me.chkCopyLinkedGraphics.Name = "chkCopyLinkedGraphics"
		Me.chkCopyLinkedGraphics.Size = New System.Drawing.Size(137, 22)
		Me.chkCopyLinkedGraphics.TabIndex = 16
		Me.chkCopyLinkedGraphics.Values.Text = "Copy linked graphics"
		'
		'chkCopyProfiles
		'
		Me.chkCopyProfiles.Location = New System.Drawing.Point(26, 83)
		Me.chkCopyProfiles.Name = "chkCopyProfiles"
		Me.chkCopyProfiles.Size = New System.Drawing.Size(95, 22)
		Me.chkCopyProfiles.TabIndex = 15
		Me.chkCopyProfiles.Values.Text = "Copy profiles"
		'
		'chkCopyFonts
		'
		Me.chkCopyFonts.Location = New System.Drawing.Point(26, 54)
		Me.chkCopyFonts.Name = "chkCopyFonts"
		Me.chkCopyFonts.Size = New System.Drawing.Size(83, 22)
		Me.chkCopyFonts.TabIndex = 14
		Me.chkCopyFonts.Values.Text = "Copy fonts"
		'
		'txtOutputDirectory
		'
		Me.txtOutputDirectory.Location = New System.Drawing.Point(26, 28)
		Me.txtOutputDirectory.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtOutputDirectory.Name = "txtOutputDirectory"
		Me.txtOutputDirectory.Size = New System.Drawing.Size(371, 20)
		Me.txtOutputDirectory.TabIndex = 12
		'
		'cmdBrowseDir
		'
		Me.cmdBrowseDir.AutoSize = True
		Me.cmdBrowseDir.Location = New System.Drawing.Point(403, 24)
		Me.cmdBrowseDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
		Me.cmdBrowseDir.Name = "cmdBrowseDir"
		Me.cmdBrowseDir.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseDir.TabIndex = 13
		Me.cmdBrowseDir.Values.Image = My.Resources.Resources.open2_xp
		Me.cmdBrowseDir.Values.Text = ""
		'
		'KryptonLabel5
		'
		Me.KryptonLabel5.Location = New System.Drawing.Point(21, 7)
		Me.KryptonLabel5.Name = "KryptonLabel5"
		Me.KryptonLabel5.Size = New System.Drawing.Size(107, 22)
		Me.KryptonLabel5.TabIndex = 130
		Me.KryptonLabel5.Values.Text = "Output directory :"
		'
		'picBrowseOutputDir
		'
		Me.picBrowseOutputDir.BackColor = System.Drawing.Color.Transparent
		Me.picBrowseOutputDir.Image = My.Resources.Resources.pin_blue
		Me.picBrowseOutputDir.Location = New System.Drawing.Point(4, 31)
		Me.picBrowseOutputDir.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picBrowseOutputDir.Name = "picBrowseOutputDir"
		Me.picBrowseOutputDir.Size = New System.Drawing.Size(16, 16)
		Me.picBrowseOutputDir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picBrowseOutputDir.TabIndex = 128
		Me.picBrowseOutputDir.TabStop = False
		'
		'chkEnable3
		'
		Me.chkEnable3.Location = New System.Drawing.Point(381, 3)
		Me.chkEnable3.Name = "chkEnable3"
		Me.chkEnable3.Size = New System.Drawing.Size(60, 22)
		Me.chkEnable3.TabIndex = 11
		Me.chkEnable3.Values.Text = "Enable"
		'
		'cmdBrowseJobticket
		'
		Me.cmdBrowseJobticket.AutoSize = True
		Me.cmdBrowseJobticket.Location = New System.Drawing.Point(433, 28)
		Me.cmdBrowseJobticket.Name = "cmdBrowseJobticket"
		Me.cmdBrowseJobticket.Size = New System.Drawing.Size(25, 24)
		Me.cmdBrowseJobticket.TabIndex = 2
		Me.cmdBrowseJobticket.Values.Image = My.Resources.Resources.hotfolder_16xp
		Me.cmdBrowseJobticket.Values.Text = ""
		'
		'KryptonLabel1
		'
		Me.KryptonLabel1.Location = New System.Drawing.Point(21, 10)
		Me.KryptonLabel1.Name = "KryptonLabel1"
		Me.KryptonLabel1.Size = New System.Drawing.Size(123, 22)
		Me.KryptonLabel1.TabIndex = 115
		Me.KryptonLabel1.Values.Text = "InDesign document :"
		'
		'txtDocument
		'
		Me.txtDocument.Location = New System.Drawing.Point(26, 32)
		Me.txtDocument.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
		Me.txtDocument.Name = "txtDocument"
		Me.txtDocument.Size = New System.Drawing.Size(401, 20)
		Me.txtDocument.TabIndex = 1
		'
		'picDocument
		'
		Me.picDocument.BackColor = System.Drawing.Color.Transparent
		Me.picDocument.Image = My.Resources.Resources.pin_blue
		Me.picDocument.Location = New System.Drawing.Point(4, 34)
		Me.picDocument.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.picDocument.Name = "picDocument"
		Me.picDocument.Size = New System.Drawing.Size(16, 16)
		Me.picDocument.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picDocument.TabIndex = 113
		Me.picDocument.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.Image = My.Resources.Resources.is_InDesignAutomation
		Me.PictureBox1.Location = New System.Drawing.Point(46, 399)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.PictureBox1.TabIndex = 112
		Me.PictureBox1.TabStop = False
		Me.PictureBox1.Visible = False
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.Location = New System.Drawing.Point(347, 406)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
		Me.cmdCancel.TabIndex = 24
		Me.cmdCancel.Values.Text = "&Cancel"
		'
		'cmdOk
		'
		Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOk.Location = New System.Drawing.Point(46, 406)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(294, 25)
		Me.cmdOk.TabIndex = 23
		Me.cmdOk.Values.Text = "&Ok"
		'
		'picIcon
		'
		Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.picIcon.BackColor = System.Drawing.Color.Transparent
		Me.picIcon.Image = My.Resources.Resources.il_InDesignAutomation
		Me.picIcon.Location = New System.Drawing.Point(10, 399)
		Me.picIcon.Name = "picIcon"
		Me.picIcon.Size = New System.Drawing.Size(32, 32)
		Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picIcon.TabIndex = 111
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
		'KryptonNavigator1
		'
		Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
		Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
		Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
		Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.FormClient
		Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
		Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
		Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 267)
		Me.KryptonNavigator1.Name = "KryptonNavigator1"
		Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupOnly
		Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
		Me.KryptonNavigator1.SelectedIndex = 0
		Me.KryptonNavigator1.Size = New System.Drawing.Size(448, 104)
		Me.KryptonNavigator1.TabIndex = 118
		Me.KryptonNavigator1.Text = "KryptonNavigator1"
		'
		'KryptonPage1
		'
		Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
		Me.KryptonPage1.Controls.Add(Me.chkKeepRunning)
		Me.KryptonPage1.Controls.Add(Me.optServer)
		Me.KryptonPage1.Controls.Add(Me.optDesktop)
		Me.KryptonPage1.Flags = 65534
		Me.KryptonPage1.LastVisibleSet = True
		Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
		Me.KryptonPage1.Name = "KryptonPage1"
		Me.KryptonPage1.Size = New System.Drawing.Size(444, 78)
		Me.KryptonPage1.Text = "KryptonPage1"
		Me.KryptonPage1.TextTitle = "InDesign Engine"
		Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
		Me.KryptonPage1.UniqueName = "B26D42CA010A4936C2BF9CF77D247F6B"
		'
		'optDesktop
		'
		Me.optDesktop.Checked = True
		Me.optDesktop.Location = New System.Drawing.Point(34, 16)
		Me.optDesktop.Name = "optDesktop"
		Me.optDesktop.Size = New System.Drawing.Size(69, 22)
		Me.optDesktop.TabIndex = 20
		Me.optDesktop.Values.Text = "Desktop"
		'
		'optServer
		'
		Me.optServer.Location = New System.Drawing.Point(34, 44)
		Me.optServer.Name = "optServer"
		Me.optServer.Size = New System.Drawing.Size(58, 22)
		Me.optServer.TabIndex = 22
		Me.optServer.Values.Text = "Server"
		'
		'chkKeepRunning
		'
		Me.chkKeepRunning.Location = New System.Drawing.Point(117, 16)
		Me.chkKeepRunning.Name = "chkKeepRunning"
		Me.chkKeepRunning.Size = New System.Drawing.Size(251, 22)
		Me.chkKeepRunning.TabIndex = 21
		Me.chkKeepRunning.Values.Text = "Keep InDesign running in the background"
		'
		'KryptonLabel6
		'
		Me.KryptonLabel6.AutoSize = False
		Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
		Me.KryptonLabel6.Location = New System.Drawing.Point(3, 375)
		Me.KryptonLabel6.Name = "KryptonLabel6"
		Me.KryptonLabel6.Size = New System.Drawing.Size(462, 27)
		Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.KryptonLabel6.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
		Me.KryptonLabel6.TabIndex = 126
		Me.KryptonLabel6.Values.Text = "Note: requires Adobe InDesign"
		'
		'frmCommandInDesignAutomation
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(472, 445)
		Me.Controls.Add(Me.KryptonPanel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmCommandInDesignAutomation"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "InDesignAutomation Properties"
		CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPanel.ResumeLayout(False)
		CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonGroup1.Panel.ResumeLayout(False)
		Me.KryptonGroup1.Panel.PerformLayout()
		CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonGroup1.ResumeLayout(False)
		CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.navMain.ResumeLayout(False)
		CType(Me.pagePDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pagePDF.ResumeLayout(False)
		Me.pagePDF.PerformLayout()
		CType(Me.panelPDF, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panelPDF.ResumeLayout(False)
		Me.panelPDF.PerformLayout()
		CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbPDFpreset, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picPDFpreset, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pageEPS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pageEPS.ResumeLayout(False)
		Me.pageEPS.PerformLayout()
		CType(Me.panelEPSexport, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panelEPSexport.ResumeLayout(False)
		Me.panelEPSexport.PerformLayout()
		CType(Me.picEPSoutput, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pagePACKAGE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pagePACKAGE.ResumeLayout(False)
		Me.pagePACKAGE.PerformLayout()
		CType(Me.panelPackage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.panelPackage.ResumeLayout(False)
		Me.panelPackage.PerformLayout()
		CType(Me.picBrowseOutputDir, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picDocument, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonNavigator1.ResumeLayout(False)
		CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.KryptonPage1.ResumeLayout(False)
		Me.KryptonPage1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents picIcon As System.Windows.Forms.PictureBox
	Friend WithEvents cmdBrowseJobticket As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents txtDocument As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDocument As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
	Friend WithEvents pagePDF As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents pageEPS As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents chkEnable1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkEnable2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents pagePACKAGE As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents chkEnable3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents panelPDF As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents panelEPSexport As ComponentFactory.Krypton.Toolkit.KryptonPanel
	Friend WithEvents panelPackage As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents txtPDFoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPDFoutput As System.Windows.Forms.PictureBox
	Friend WithEvents cmbPDFpreset As ComponentFactory.Krypton.Toolkit.KryptonComboBox
	Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents picPDFpreset As System.Windows.Forms.PictureBox
	Friend WithEvents cmdBrowsePDFoutput As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents cmdImportPresets As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents txtEPSoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	Friend WithEvents cmdBrowseEPSoutput As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents picEPSoutput As System.Windows.Forms.PictureBox
	Friend WithEvents txtOutputDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
	Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
	Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Friend WithEvents picBrowseOutputDir As System.Windows.Forms.PictureBox
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents chkCopyLinkedGraphics As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkCopyProfiles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkCopyFonts As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkIgnorePreflightErrors As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkUpdateGraphicLinks As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents chkIncludeFontsLinks As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
	Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
	Friend WithEvents chkKeepRunning As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
	Friend WithEvents optServer As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDesktop As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
	Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
