<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandExportDOC2PDF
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkCreateBookmarks = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIncludeDocProps = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkAlwaysOverwrite = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAutoCreate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtToPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtFromPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picToPage = New System.Windows.Forms.PictureBox()
        Me.picFromPage = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbPrinter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picPrinter = New System.Windows.Forms.PictureBox()
        Me.KryptonGroupBox3 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.optQualityPrint = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optQualityScreen = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.optUnchanged = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbPageSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowsePDF = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPDFoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPDFoutput = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseWordfile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWordfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWordfile = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox4.Panel.SuspendLayout()
        Me.KryptonGroupBox4.SuspendLayout()
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox3.Panel.SuspendLayout()
        Me.KryptonGroupBox3.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWordfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(651, 344)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbPrinter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPrinter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowsePDF)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPDFoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPDFoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseWordfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtWordfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picWordfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(651, 344)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(416, 27)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(222, 34)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel5.StateCommon.ShortText.TextV = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.KryptonLabel5.TabIndex = 169
        Me.KryptonLabel5.Values.Text = "Das Feature ""Word als Quelle"" wird in Version 7.8 entfernt!"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.AutoSize = False
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel11.Location = New System.Drawing.Point(416, 55)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(222, 34)
        Me.KryptonLabel11.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel11.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel11.TabIndex = 180
        Me.KryptonLabel11.Values.Text = "  eingeführt!"
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox4.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroupBox4.Location = New System.Drawing.Point(28, 152)
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        '
        'KryptonGroupBox4.Panel
        '
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkCreateBookmarks)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkIncludeDocProps)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkAlwaysOverwrite)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkAutoCreate)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.txtToPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.txtFromPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.picToPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.picFromPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(371, 135)
        Me.KryptonGroupBox4.TabIndex = 179
        Me.KryptonGroupBox4.Values.Heading = "Export Properties"
        '
        'chkCreateBookmarks
        '
        Me.chkCreateBookmarks.Location = New System.Drawing.Point(207, 54)
        Me.chkCreateBookmarks.Name = "chkCreateBookmarks"
        Me.chkCreateBookmarks.Size = New System.Drawing.Size(123, 20)
        Me.chkCreateBookmarks.TabIndex = 10
        Me.chkCreateBookmarks.Values.Text = "Lesezeichen erstellen"
        '
        'chkIncludeDocProps
        '
        Me.chkIncludeDocProps.Location = New System.Drawing.Point(19, 54)
        Me.chkIncludeDocProps.Name = "chkIncludeDocProps"
        Me.chkIncludeDocProps.Size = New System.Drawing.Size(182, 20)
        Me.chkIncludeDocProps.TabIndex = 8
        Me.chkIncludeDocProps.Values.Text = "Dokument-Eigenschaften"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(169, 31)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(187, 22)
        Me.KryptonLabel6.TabIndex = 148
        Me.KryptonLabel6.Values.Text = "nur beim PDF-Export berücksichtigt, nicht aber bei der Vorschau."
        '
        'chkAlwaysOverwrite
        '
        Me.chkAlwaysOverwrite.Location = New System.Drawing.Point(19, 80)
        Me.chkAlwaysOverwrite.Name = "chkAlwaysOverwrite"
        Me.chkAlwaysOverwrite.Size = New System.Drawing.Size(117, 20)
        Me.chkAlwaysOverwrite.TabIndex = 9
        Me.chkAlwaysOverwrite.Values.Text = "immer überschreiben"
        '
        'chkAutoCreate
        '
        Me.chkAutoCreate.Location = New System.Drawing.Point(207, 80)
        Me.chkAutoCreate.Name = "chkAutoCreate"
        Me.chkAutoCreate.Size = New System.Drawing.Size(151, 20)
        Me.chkAutoCreate.TabIndex = 11
        Me.chkAutoCreate.Values.Text = "Unterordner anlegen"
        '
        'txtToPage
        '
        Me.txtToPage.Location = New System.Drawing.Point(278, 8)
        Me.txtToPage.Name = "txtToPage"
        Me.txtToPage.Size = New System.Drawing.Size(78, 20)
        Me.txtToPage.TabIndex = 7
        Me.txtToPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFromPage
        '
        Me.txtFromPage.Location = New System.Drawing.Point(109, 8)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(78, 20)
        Me.txtFromPage.TabIndex = 6
        Me.txtFromPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 8)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel2.TabIndex = 143
        Me.KryptonLabel2.Values.Text = "Teile ausgeben"
        '
        'picToPage
        '
        Me.picToPage.BackColor = System.Drawing.Color.Transparent
        Me.picToPage.Image = My.Resources.Resources.pin_blue
        Me.picToPage.Location = New System.Drawing.Point(256, 10)
        Me.picToPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picToPage.Name = "picToPage"
        Me.picToPage.Size = New System.Drawing.Size(16, 16)
        Me.picToPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToPage.TabIndex = 147
        Me.picToPage.TabStop = False
        '
        'picFromPage
        '
        Me.picFromPage.BackColor = System.Drawing.Color.Transparent
        Me.picFromPage.Image = My.Resources.Resources.pin_blue
        Me.picFromPage.Location = New System.Drawing.Point(87, 10)
        Me.picFromPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFromPage.Name = "picFromPage"
        Me.picFromPage.Size = New System.Drawing.Size(16, 16)
        Me.picFromPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFromPage.TabIndex = 144
        Me.picFromPage.TabStop = False
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(193, 8)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(61, 20)
        Me.KryptonLabel4.TabIndex = 146
        Me.KryptonLabel4.Values.Text = "Bis Seite"
        '
        'cmbPrinter
        '
        Me.cmbPrinter.DropDownWidth = 337
        Me.cmbPrinter.Location = New System.Drawing.Point(28, 126)
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.Size = New System.Drawing.Size(340, 21)
        Me.cmbPrinter.TabIndex = 5
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(23, 105)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel9.TabIndex = 178
        Me.KryptonLabel9.Values.Text = "Drucker"
        '
        'picPrinter
        '
        Me.picPrinter.BackColor = System.Drawing.Color.Transparent
        Me.picPrinter.Image = My.Resources.Resources.pin_blue
        Me.picPrinter.Location = New System.Drawing.Point(6, 129)
        Me.picPrinter.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPrinter.Name = "picPrinter"
        Me.picPrinter.Size = New System.Drawing.Size(16, 16)
        Me.picPrinter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPrinter.TabIndex = 177
        Me.picPrinter.TabStop = False
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonGroupBox3.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(416, 94)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        '
        'KryptonGroupBox3.Panel
        '
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonPanel2)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.cmbPageSize)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(222, 193)
        Me.KryptonGroupBox3.TabIndex = 176
        Me.KryptonGroupBox3.Values.Heading = "AutoCAD "
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.optQualityPrint)
        Me.KryptonPanel2.Controls.Add(Me.optQualityScreen)
        Me.KryptonPanel2.Location = New System.Drawing.Point(127, 76)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonPanel2.Size = New System.Drawing.Size(80, 61)
        Me.KryptonPanel2.TabIndex = 20
        '
        'optQualityPrint
        '
        Me.optQualityPrint.Checked = True
        Me.optQualityPrint.Location = New System.Drawing.Point(14, 4)
        Me.optQualityPrint.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optQualityPrint.Name = "optQualityPrint"
        Me.optQualityPrint.Size = New System.Drawing.Size(48, 20)
        Me.optQualityPrint.TabIndex = 16
        Me.optQualityPrint.Values.Text = "Print"
        '
        'optQualityScreen
        '
        Me.optQualityScreen.Location = New System.Drawing.Point(14, 30)
        Me.optQualityScreen.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optQualityScreen.Name = "optQualityScreen"
        Me.optQualityScreen.Size = New System.Drawing.Size(59, 20)
        Me.optQualityScreen.TabIndex = 17
        Me.optQualityScreen.Values.Text = "Screen"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.optUnchanged)
        Me.KryptonPanel1.Controls.Add(Me.optPortrait)
        Me.KryptonPanel1.Controls.Add(Me.optLandscape)
        Me.KryptonPanel1.Location = New System.Drawing.Point(7, 76)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(114, 85)
        Me.KryptonPanel1.TabIndex = 18
        '
        'optUnchanged
        '
        Me.optUnchanged.Checked = True
        Me.optUnchanged.Location = New System.Drawing.Point(18, 4)
        Me.optUnchanged.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optUnchanged.Name = "optUnchanged"
        Me.optUnchanged.Size = New System.Drawing.Size(85, 20)
        Me.optUnchanged.TabIndex = 13
        Me.optUnchanged.Values.Text = "unverändert"
        '
        'optPortrait
        '
        Me.optPortrait.Location = New System.Drawing.Point(18, 30)
        Me.optPortrait.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 14
        Me.optPortrait.Values.Text = "Hochfor"
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(18, 56)
        Me.optLandscape.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 15
        Me.optLandscape.Values.Text = "Querfor"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel10.Location = New System.Drawing.Point(124, 53)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(61, 26)
        Me.KryptonLabel10.TabIndex = 21
        Me.KryptonLabel10.Values.Text = "Qualität: "
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel8.Location = New System.Drawing.Point(8, 53)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(86, 26)
        Me.KryptonLabel8.TabIndex = 19
        Me.KryptonLabel8.Values.Text = "Ausrichtung: "
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPageSize.DropDownWidth = 180
        Me.cmbPageSize.Location = New System.Drawing.Point(15, 31)
        Me.cmbPageSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(185, 21)
        Me.cmbPageSize.TabIndex = 12
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel7.Location = New System.Drawing.Point(8, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(79, 26)
        Me.KryptonLabel7.TabIndex = 0
        Me.KryptonLabel7.Values.Text = "Papiergröße "
        '
        'cmdBrowsePDF
        '
        Me.cmdBrowsePDF.AutoSize = True
        Me.cmdBrowsePDF.Location = New System.Drawing.Point(374, 75)
        Me.cmdBrowsePDF.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowsePDF.Name = "cmdBrowsePDF"
        Me.cmdBrowsePDF.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowsePDF.TabIndex = 4
        Me.cmdBrowsePDF.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowsePDF.Values.Text = ""
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 57)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel3.TabIndex = 173
        Me.KryptonLabel3.Values.Text = "PDF-Ausgabe:"
        '
        'txtPDFoutput
        '
        Me.txtPDFoutput.Location = New System.Drawing.Point(28, 79)
        Me.txtPDFoutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtPDFoutput.Name = "txtPDFoutput"
        Me.txtPDFoutput.Size = New System.Drawing.Size(340, 20)
        Me.txtPDFoutput.TabIndex = 3
        '
        'picPDFoutput
        '
        Me.picPDFoutput.BackColor = System.Drawing.Color.Transparent
        Me.picPDFoutput.Image = My.Resources.Resources.pin_blue
        Me.picPDFoutput.Location = New System.Drawing.Point(6, 81)
        Me.picPDFoutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPDFoutput.Name = "picPDFoutput"
        Me.picPDFoutput.Size = New System.Drawing.Size(16, 16)
        Me.picPDFoutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPDFoutput.TabIndex = 172
        Me.picPDFoutput.TabStop = False
        '
        'cmdBrowseWordfile
        '
        Me.cmdBrowseWordfile.AutoSize = True
        Me.cmdBrowseWordfile.Location = New System.Drawing.Point(374, 27)
        Me.cmdBrowseWordfile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseWordfile.Name = "cmdBrowseWordfile"
        Me.cmdBrowseWordfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWordfile.TabIndex = 2
        Me.cmdBrowseWordfile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseWordfile.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel1.TabIndex = 171
        Me.KryptonLabel1.Values.Text = "WORD-Datei"
        '
        'txtWordfile
        '
        Me.txtWordfile.Location = New System.Drawing.Point(28, 31)
        Me.txtWordfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWordfile.Name = "txtWordfile"
        Me.txtWordfile.Size = New System.Drawing.Size(340, 20)
        Me.txtWordfile.TabIndex = 1
        '
        'picWordfile
        '
        Me.picWordfile.BackColor = System.Drawing.Color.Transparent
        Me.picWordfile.Image = My.Resources.Resources.pin_blue
        Me.picWordfile.Location = New System.Drawing.Point(6, 33)
        Me.picWordfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWordfile.Name = "picWordfile"
        Me.picWordfile.Size = New System.Drawing.Size(16, 16)
        Me.picWordfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWordfile.TabIndex = 170
        Me.picWordfile.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_DOC2PDF
        Me.PictureBox1.Location = New System.Drawing.Point(49, 299)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 168
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(496, 306)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(142, 25)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Values.Text = "Abbruch"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 306)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(441, 25)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Values.Text = "Starten"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_DOC2PDF
        Me.picIcon.Location = New System.Drawing.Point(11, 299)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 167
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandExportDOC2PDF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 344)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandExportDOC2PDF"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Microsoft Word in PDF"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.KryptonGroupBox4.Panel.ResumeLayout(False)
        Me.KryptonGroupBox4.Panel.PerformLayout()
        CType(Me.KryptonGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox4.ResumeLayout(False)
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.Panel.ResumeLayout(False)
        Me.KryptonGroupBox3.Panel.PerformLayout()
        CType(Me.KryptonGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox3.ResumeLayout(False)
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWordfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkIncludeDocProps As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAlwaysOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtToPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFromPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picToPage As System.Windows.Forms.PictureBox
    Friend WithEvents picFromPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbPrinter As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPrinter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbPageSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optUnchanged As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optQualityPrint As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optQualityScreen As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdBrowsePDF As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPDFoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPDFoutput As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseWordfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWordfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWordfile As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkCreateBookmarks As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
