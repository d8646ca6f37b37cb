<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFCreatePdfFromText
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdBrowseSource = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSourceFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.optUseText = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optUseFile = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.picMargin = New System.Windows.Forms.PictureBox()
        Me.txtMargin = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFontSize = New System.Windows.Forms.PictureBox()
        Me.cmbFontSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFontName = New System.Windows.Forms.PictureBox()
        Me.cmbFontName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.picPageSize = New System.Windows.Forms.PictureBox()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbPageSize = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picText = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutputfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFontName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFontName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(568, 551)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourceFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optUseText)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optUseFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.GroupBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtText)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picText)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOutputfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(568, 551)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdBrowseSource
        '
        Me.cmdBrowseSource.AutoSize = True
        Me.cmdBrowseSource.Enabled = False
        Me.cmdBrowseSource.Location = New System.Drawing.Point(530, 178)
        Me.cmdBrowseSource.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource.Name = "cmdBrowseSource"
        Me.cmdBrowseSource.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource.TabIndex = 11
        Me.cmdBrowseSource.Values.Image = My.Resources.hotfolder_16xp
        Me.cmdBrowseSource.Values.Text = ""
        '
        'txtSourceFile
        '
        Me.txtSourceFile.Enabled = False
        Me.txtSourceFile.Location = New System.Drawing.Point(178, 182)
        Me.txtSourceFile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourceFile.Name = "txtSourceFile"
        Me.txtSourceFile.Size = New System.Drawing.Size(346, 20)
        Me.txtSourceFile.TabIndex = 10
        '
        'picSource
        '
        Me.picSource.BackColor = System.Drawing.Color.Transparent
        Me.picSource.Enabled = False
        Me.picSource.Image = My.Resources.pin_blue
        Me.picSource.Location = New System.Drawing.Point(156, 184)
        Me.picSource.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(16, 16)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource.TabIndex = 150
        Me.picSource.TabStop = False
        '
        'optUseText
        '
        Me.optUseText.Checked = True
        Me.optUseText.Location = New System.Drawing.Point(35, 208)
        Me.optUseText.Name = "optUseText"
        Me.optUseText.Size = New System.Drawing.Size(109, 20)
        Me.optUseText.TabIndex = 12
        Me.optUseText.Values.Text = ""
        '
        'optUseFile
        '
        Me.optUseFile.Location = New System.Drawing.Point(35, 182)
        Me.optUseFile.Name = "optUseFile"
        Me.optUseFile.Size = New System.Drawing.Size(122, 20)
        Me.optUseFile.TabIndex = 9
        Me.optUseFile.Values.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.KryptonLabel6)
        Me.GroupBox1.Controls.Add(Me.picMargin)
        Me.GroupBox1.Controls.Add(Me.txtMargin)
        Me.GroupBox1.Controls.Add(Me.KryptonLabel5)
        Me.GroupBox1.Controls.Add(Me.picFontSize)
        Me.GroupBox1.Controls.Add(Me.cmbFontSize)
        Me.GroupBox1.Controls.Add(Me.KryptonLabel4)
        Me.GroupBox1.Controls.Add(Me.picFontName)
        Me.GroupBox1.Controls.Add(Me.cmbFontName)
        Me.GroupBox1.Controls.Add(Me.KryptonLabel2)
        Me.GroupBox1.Controls.Add(Me.optPortrait)
        Me.GroupBox1.Controls.Add(Me.picPageSize)
        Me.GroupBox1.Controls.Add(Me.optLandscape)
        Me.GroupBox1.Controls.Add(Me.cmbPageSize)
        Me.GroupBox1.Controls.Add(Me.KryptonLabel3)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 112)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'picMargin
        '
        Me.picMargin.BackColor = System.Drawing.Color.Transparent
        Me.picMargin.Image = My.Resources.pin_blue
        Me.picMargin.Location = New System.Drawing.Point(78, 80)
        Me.picMargin.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMargin.Name = "picMargin"
        Me.picMargin.Size = New System.Drawing.Size(16, 16)
        Me.picMargin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMargin.TabIndex = 154
        Me.picMargin.TabStop = False
        '
        'txtMargin
        '
        Me.txtMargin.Location = New System.Drawing.Point(100, 78)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.Size = New System.Drawing.Size(141, 20)
        Me.txtMargin.TabIndex = 8
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(19, 78)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel5.TabIndex = 152
        Me.KryptonLabel5.Values.Text = ""
        '
        'picFontSize
        '
        Me.picFontSize.BackColor = System.Drawing.Color.Transparent
        Me.picFontSize.Image = My.Resources.pin_blue
        Me.picFontSize.Location = New System.Drawing.Point(296, 53)
        Me.picFontSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFontSize.Name = "picFontSize"
        Me.picFontSize.Size = New System.Drawing.Size(16, 16)
        Me.picFontSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFontSize.TabIndex = 151
        Me.picFontSize.TabStop = False
        '
        'cmbFontSize
        '
        Me.cmbFontSize.DropDownWidth = 168
        Me.cmbFontSize.Items.AddRange(New Object() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Me.cmbFontSize.Location = New System.Drawing.Point(318, 51)
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(141, 21)
        Me.cmbFontSize.TabIndex = 7
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(256, 52)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(38, 20)
        Me.KryptonLabel4.TabIndex = 150
        Me.KryptonLabel4.Values.Text = ""
        '
        'picFontName
        '
        Me.picFontName.BackColor = System.Drawing.Color.Transparent
        Me.picFontName.Image = My.Resources.pin_blue
        Me.picFontName.Location = New System.Drawing.Point(78, 53)
        Me.picFontName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFontName.Name = "picFontName"
        Me.picFontName.Size = New System.Drawing.Size(16, 16)
        Me.picFontName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFontName.TabIndex = 148
        Me.picFontName.TabStop = False
        '
        'cmbFontName
        '
        Me.cmbFontName.DropDownWidth = 168
        Me.cmbFontName.Items.AddRange(New Object() {"", "", ""})
        Me.cmbFontName.Location = New System.Drawing.Point(100, 51)
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(141, 21)
        Me.cmbFontName.TabIndex = 6
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(35, 52)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(41, 20)
        Me.KryptonLabel2.TabIndex = 147
        Me.KryptonLabel2.Values.Text = ""
        '
        'optPortrait
        '
        Me.optPortrait.Checked = True
        Me.optPortrait.Location = New System.Drawing.Point(268, 25)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 4
        Me.optPortrait.Values.Text = ""
        '
        'picPageSize
        '
        Me.picPageSize.BackColor = System.Drawing.Color.Transparent
        Me.picPageSize.Image = My.Resources.pin_blue
        Me.picPageSize.Location = New System.Drawing.Point(78, 26)
        Me.picPageSize.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picPageSize.Name = "picPageSize"
        Me.picPageSize.Size = New System.Drawing.Size(16, 16)
        Me.picPageSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPageSize.TabIndex = 145
        Me.picPageSize.TabStop = False
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(337, 25)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 5
        Me.optLandscape.Values.Text = ""
        '
        'cmbPageSize
        '
        Me.cmbPageSize.DropDownWidth = 168
        Me.cmbPageSize.Location = New System.Drawing.Point(100, 24)
        Me.cmbPageSize.Name = "cmbPageSize"
        Me.cmbPageSize.Size = New System.Drawing.Size(141, 21)
        Me.cmbPageSize.TabIndex = 3
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(12, 25)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel3.TabIndex = 143
        Me.KryptonLabel3.Values.Text = ""
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(35, 231)
        Me.txtText.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(520, 264)
        Me.txtText.TabIndex = 13
        Me.txtText.WordWrap = False
        '
        'picText
        '
        Me.picText.BackColor = System.Drawing.Color.Transparent
        Me.picText.Image = My.Resources.pin_blue
        Me.picText.Location = New System.Drawing.Point(13, 233)
        Me.picText.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picText.Name = "picText"
        Me.picText.Size = New System.Drawing.Size(16, 16)
        Me.picText.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picText.TabIndex = 141
        Me.picText.TabStop = False
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(530, 27)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 2
        Me.cmdBrowseOutput.Values.Image = My.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel1.TabIndex = 139
        Me.KryptonLabel1.Values.Text = ""
        '
        'txtOutputfile
        '
        Me.txtOutputfile.Location = New System.Drawing.Point(35, 31)
        Me.txtOutputfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutputfile.Name = "txtOutputfile"
        Me.txtOutputfile.Size = New System.Drawing.Size(489, 20)
        Me.txtOutputfile.TabIndex = 1
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = My.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(13, 33)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 138
        Me.picOutput.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(444, 513)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Values.Text = ""
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 513)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(389, 25)
        Me.cmdOk.TabIndex = 14
        Me.cmdOk.Values.Text = ""
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(11, 506)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 126
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(247, 78)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel6.TabIndex = 155
        Me.KryptonLabel6.Values.Text = "mm"
        '
        'frmCommandPDFCreatePdfFromText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 551)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFCreatePdfFromText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDFTextCreate"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFontName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFontName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPageSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutputfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picText As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPageSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picPageSize As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSourceFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents optUseText As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optUseFile As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents picFontSize As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFontSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picFontName As System.Windows.Forms.PictureBox
    Friend WithEvents cmbFontName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picMargin As System.Windows.Forms.PictureBox
    Friend WithEvents txtMargin As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
