<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandExportXLS2PDF
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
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
        Me.KryptonGroupBox4 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.chkIncludeDocProps = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkIgnorePrintAreas = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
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
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optScaleToFit = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtScale = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFitWide = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtFitTall = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.optScale = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbPageSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.optUnchanged = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.optQualityNormal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optQualityMinimum = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdBrowsePDF = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtPDFoutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picPDFoutput = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseExcel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExcelfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picExcelFile = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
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
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.Panel.SuspendLayout()
        Me.KryptonGroupBox2.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcelFile, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(768, 345)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbPrinter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPrinter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowsePDF)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtPDFoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picPDFoutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseExcel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtExcelfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picExcelFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(768, 345)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonGroupBox4
        '
        Me.KryptonGroupBox4.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonGroupBox4.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox4.Location = New System.Drawing.Point(28, 152)
        Me.KryptonGroupBox4.Name = "KryptonGroupBox4"
        '
        'KryptonGroupBox4.Panel
        '
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkIncludeDocProps)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkAlwaysOverwrite)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkIgnorePrintAreas)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.chkAutoCreate)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.txtToPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.txtFromPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.picToPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.picFromPage)
        Me.KryptonGroupBox4.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroupBox4.Size = New System.Drawing.Size(371, 137)
        Me.KryptonGroupBox4.TabIndex = 159
        Me.KryptonGroupBox4.Values.Heading = "Workflow"
        '
        'chkIncludeDocProps
        '
        Me.chkIncludeDocProps.Location = New System.Drawing.Point(19, 55)
        Me.chkIncludeDocProps.Name = "chkIncludeDocProps"
        Me.chkIncludeDocProps.Size = New System.Drawing.Size(182, 20)
        Me.chkIncludeDocProps.TabIndex = 8
        Me.chkIncludeDocProps.Values.Text = ""
        '
        'chkIgnorePrintAreas
        '
        Me.chkIgnorePrintAreas.Checked = True
        Me.chkIgnorePrintAreas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorePrintAreas.Location = New System.Drawing.Point(19, 81)
        Me.chkIgnorePrintAreas.Name = "chkIgnorePrintAreas"
        Me.chkIgnorePrintAreas.Size = New System.Drawing.Size(121, 20)
        Me.chkIgnorePrintAreas.TabIndex = 9
        Me.chkIgnorePrintAreas.Values.Text = ""
        '
        'chkAlwaysOverwrite
        '
        Me.chkAlwaysOverwrite.Location = New System.Drawing.Point(207, 55)
        Me.chkAlwaysOverwrite.Name = "chkAlwaysOverwrite"
        Me.chkAlwaysOverwrite.Size = New System.Drawing.Size(117, 20)
        Me.chkAlwaysOverwrite.TabIndex = 10
        Me.chkAlwaysOverwrite.Values.Text = ""
        '
        'chkAutoCreate
        '
        Me.chkAutoCreate.Location = New System.Drawing.Point(207, 81)
        Me.chkAutoCreate.Name = "chkAutoCreate"
        Me.chkAutoCreate.Size = New System.Drawing.Size(151, 20)
        Me.chkAutoCreate.TabIndex = 11
        Me.chkAutoCreate.Values.Text = ""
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
        Me.KryptonLabel2.Values.Text = ""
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
        Me.KryptonLabel4.Values.Text = "Status:"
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
        Me.KryptonLabel9.TabIndex = 158
        Me.KryptonLabel9.Values.Text = "Printer:"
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
        Me.picPrinter.TabIndex = 157
        Me.picPrinter.TabStop = False
        '
        'KryptonGroupBox3
        '
        Me.KryptonGroupBox3.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonGroupBox3.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox3.Location = New System.Drawing.Point(538, 11)
        Me.KryptonGroupBox3.Name = "KryptonGroupBox3"
        '
        'KryptonGroupBox3.Panel
        '
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.optScaleToFit)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.txtScale)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.txtFitWide)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.txtFitTall)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.optScale)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.cmbPageSize)
        Me.KryptonGroupBox3.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroupBox3.Size = New System.Drawing.Size(214, 192)
        Me.KryptonGroupBox3.TabIndex = 155
        Me.KryptonGroupBox3.Values.Heading = "Scale"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(142, 126)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel8.TabIndex = 24
        Me.KryptonLabel8.Values.Text = "tall"
        '
        'optScaleToFit
        '
        Me.optScaleToFit.Location = New System.Drawing.Point(15, 98)
        Me.optScaleToFit.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optScaleToFit.Name = "optScaleToFit"
        Me.optScaleToFit.Size = New System.Drawing.Size(86, 20)
        Me.optScaleToFit.TabIndex = 20
        Me.optScaleToFit.Values.Text = "Fit to"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(138, 66)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(21, 20)
        Me.KryptonLabel10.TabIndex = 22
        Me.KryptonLabel10.Values.Text = "%"
        '
        'txtScale
        '
        Me.txtScale.Location = New System.Drawing.Point(91, 66)
        Me.txtScale.Name = "txtScale"
        Me.txtScale.Size = New System.Drawing.Size(44, 20)
        Me.txtScale.TabIndex = 19
        Me.txtScale.Text = "100"
        Me.txtScale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(79, 126)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(24, 20)
        Me.KryptonLabel11.TabIndex = 20
        Me.KryptonLabel11.Values.Text = "wide"
        '
        'txtFitWide
        '
        Me.txtFitWide.Enabled = False
        Me.txtFitWide.Location = New System.Drawing.Point(106, 126)
        Me.txtFitWide.Name = "txtFitWide"
        Me.txtFitWide.Size = New System.Drawing.Size(33, 20)
        Me.txtFitWide.TabIndex = 22
        Me.txtFitWide.Text = "1"
        Me.txtFitWide.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFitTall
        '
        Me.txtFitTall.Enabled = False
        Me.txtFitTall.Location = New System.Drawing.Point(43, 126)
        Me.txtFitTall.Name = "txtFitTall"
        Me.txtFitTall.Size = New System.Drawing.Size(33, 20)
        Me.txtFitTall.TabIndex = 21
        Me.txtFitTall.Text = "1"
        Me.txtFitTall.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optScale
        '
        Me.optScale.Checked = True
        Me.optScale.Location = New System.Drawing.Point(15, 66)
        Me.optScale.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optScale.Name = "optScale"
        Me.optScale.Size = New System.Drawing.Size(71, 20)
        Me.optScale.TabIndex = 18
        Me.optScale.Values.Text = "Scale to"
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPageSize.DropDownWidth = 180
        Me.cmbPageSize.Location = New System.Drawing.Point(15, 26)
        Me.cmbPageSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(183, 21)
        Me.cmbPageSize.TabIndex = 17
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(11, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel7.TabIndex = 0
        Me.KryptonLabel7.Values.Text = "Page size:"
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonGroupBox2.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(412, 95)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        '
        'KryptonGroupBox2.Panel
        '
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.optUnchanged)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.optPortrait)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.optLandscape)
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(111, 108)
        Me.KryptonGroupBox2.TabIndex = 154
        Me.KryptonGroupBox2.Values.Heading = "Orientation"
        '
        'optUnchanged
        '
        Me.optUnchanged.Checked = True
        Me.optUnchanged.Location = New System.Drawing.Point(13, 3)
        Me.optUnchanged.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optUnchanged.Name = "optUnchanged"
        Me.optUnchanged.Size = New System.Drawing.Size(85, 20)
        Me.optUnchanged.TabIndex = 14
        Me.optUnchanged.Values.Text = "Unchanged"
        '
        'optPortrait
        '
        Me.optPortrait.Location = New System.Drawing.Point(13, 29)
        Me.optPortrait.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 15
        Me.optPortrait.Values.Text = "Portrait"
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(13, 55)
        Me.optLandscape.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 16
        Me.optLandscape.Values.Text = "Landscape"
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonGroupBox1.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(412, 11)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optQualityNormal)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.optQualityMinimum)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(111, 81)
        Me.KryptonGroupBox1.TabIndex = 153
        Me.KryptonGroupBox1.Values.Heading = "Quality"
        '
        'optQualityNormal
        '
        Me.optQualityNormal.Checked = True
        Me.optQualityNormal.Location = New System.Drawing.Point(13, 3)
        Me.optQualityNormal.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optQualityNormal.Name = "optQualityNormal"
        Me.optQualityNormal.Size = New System.Drawing.Size(63, 20)
        Me.optQualityNormal.TabIndex = 12
        Me.optQualityNormal.Values.Text = "Normal"
        '
        'optQualityMinimum
        '
        Me.optQualityMinimum.Location = New System.Drawing.Point(13, 29)
        Me.optQualityMinimum.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.optQualityMinimum.Name = "optQualityMinimum"
        Me.optQualityMinimum.Size = New System.Drawing.Size(75, 20)
        Me.optQualityMinimum.TabIndex = 13
        Me.optQualityMinimum.Values.Text = "Minimum"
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
        Me.KryptonLabel3.TabIndex = 138
        Me.KryptonLabel3.Values.Text = "PDF Directory:"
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
        Me.picPDFoutput.TabIndex = 137
        Me.picPDFoutput.TabStop = False
        '
        'cmdBrowseExcel
        '
        Me.cmdBrowseExcel.AutoSize = True
        Me.cmdBrowseExcel.Location = New System.Drawing.Point(374, 27)
        Me.cmdBrowseExcel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcel.Name = "cmdBrowseExcel"
        Me.cmdBrowseExcel.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcel.TabIndex = 2
        Me.cmdBrowseExcel.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseExcel.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(63, 20)
        Me.KryptonLabel1.TabIndex = 134
        Me.KryptonLabel1.Values.Text = "Excel File:"
        '
        'txtExcelfile
        '
        Me.txtExcelfile.Location = New System.Drawing.Point(28, 31)
        Me.txtExcelfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtExcelfile.Name = "txtExcelfile"
        Me.txtExcelfile.Size = New System.Drawing.Size(340, 20)
        Me.txtExcelfile.TabIndex = 1
        '
        'picExcelFile
        '
        Me.picExcelFile.BackColor = System.Drawing.Color.Transparent
        Me.picExcelFile.Image = My.Resources.Resources.pin_blue
        Me.picExcelFile.Location = New System.Drawing.Point(6, 33)
        Me.picExcelFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExcelFile.Name = "picExcelFile"
        Me.picExcelFile.Size = New System.Drawing.Size(16, 16)
        Me.picExcelFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExcelFile.TabIndex = 133
        Me.picExcelFile.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(412, 234)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(340, 27)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel5.TabIndex = 130
        Me.KryptonLabel5.Values.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ExportXLS2PDF
        Me.PictureBox1.Location = New System.Drawing.Point(49, 300)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 129
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(613, 307)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(142, 25)
        Me.cmdCancel.TabIndex = 24
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 307)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(558, 25)
        Me.cmdOk.TabIndex = 23
        Me.cmdOk.Values.Text = "Run"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ExportXLS2PDF
        Me.picIcon.Location = New System.Drawing.Point(11, 300)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 128
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(169, 31)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(187, 22)
        Me.KryptonLabel6.TabIndex = 149
        Me.KryptonLabel6.Values.Text = "Next available output filename:"
        '
        'frmCommandExportXLS2PDF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 345)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandExportXLS2PDF"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export to PDF"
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
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.Panel.ResumeLayout(False)
        Me.KryptonGroupBox2.Panel.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.picPDFoutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcelFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseExcel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcelfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picExcelFile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowsePDF As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPDFoutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPDFoutput As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents optQualityMinimum As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optQualityNormal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkIncludeDocProps As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnorePrintAreas As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picToPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtToPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFromPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFromPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAlwaysOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optUnchanged As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbPageSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optScale As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFitWide As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtFitTall As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optScaleToFit As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtScale As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmbPrinter As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPrinter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
