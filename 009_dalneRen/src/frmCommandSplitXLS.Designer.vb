<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandSplitXLS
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.opt2007 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt97 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSpecific = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optSplitAll = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtSheetName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSheetName = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblOutput = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseExcel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtExcelfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picExcelFile = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.picSheetName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExcelFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel.Controls.Add(Me.optSpecific)
        Me.KryptonPanel.Controls.Add(Me.optSplitAll)
        Me.KryptonPanel.Controls.Add(Me.txtSheetName)
        Me.KryptonPanel.Controls.Add(Me.picSheetName)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonPanel.Controls.Add(Me.lblOutput)
        Me.KryptonPanel.Controls.Add(Me.txtOutput)
        Me.KryptonPanel.Controls.Add(Me.picOutput)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowseExcel)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.txtExcelfile)
        Me.KryptonPanel.Controls.Add(Me.picExcelFile)
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 271)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.opt2007)
        Me.KryptonPanel1.Controls.Add(Me.opt97)
        Me.KryptonPanel1.Location = New System.Drawing.Point(24, 162)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel1.Size = New System.Drawing.Size(355, 29)
        Me.KryptonPanel1.TabIndex = 115
        '
        'opt2007
        '
        Me.opt2007.Checked = True
        Me.opt2007.Location = New System.Drawing.Point(161, 3)
        Me.opt2007.Name = "opt2007"
        Me.opt2007.Size = New System.Drawing.Size(180, 20)
        Me.opt2007.TabIndex = 9
        Me.opt2007.Values.Text = "2007 and Above (*.xlsx)"
        '
        'opt97
        '
        Me.opt97.Location = New System.Drawing.Point(5, 3)
        Me.opt97.Name = "opt97"
        Me.opt97.Size = New System.Drawing.Size(150, 20)
        Me.opt97.TabIndex = 8
        Me.opt97.Values.Text = "97-2003 (*.xls)"
        '
        'optSpecific
        '
        Me.optSpecific.Location = New System.Drawing.Point(29, 84)
        Me.optSpecific.Name = "optSpecific"
        Me.optSpecific.Size = New System.Drawing.Size(98, 20)
        Me.optSpecific.TabIndex = 4
        Me.optSpecific.Values.Text = "Specific Sheet"
        '
        'optSplitAll
        '
        Me.optSplitAll.Checked = True
        Me.optSplitAll.Location = New System.Drawing.Point(29, 58)
        Me.optSplitAll.Name = "optSplitAll"
        Me.optSplitAll.Size = New System.Drawing.Size(103, 20)
        Me.optSplitAll.TabIndex = 3
        Me.optSplitAll.Values.Text = "All Sheets"
        '
        'txtSheetName
        '
        Me.txtSheetName.Enabled = False
        Me.txtSheetName.Location = New System.Drawing.Point(153, 84)
        Me.txtSheetName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSheetName.Name = "txtSheetName"
        Me.txtSheetName.Size = New System.Drawing.Size(216, 20)
        Me.txtSheetName.TabIndex = 5
        '
        'picSheetName
        '
        Me.picSheetName.BackColor = System.Drawing.Color.Transparent
        Me.picSheetName.Enabled = False
        Me.picSheetName.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picSheetName.Location = New System.Drawing.Point(131, 86)
        Me.picSheetName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSheetName.Name = "picSheetName"
        Me.picSheetName.Size = New System.Drawing.Size(16, 16)
        Me.picSheetName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSheetName.TabIndex = 114
        Me.picSheetName.TabStop = False
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(375, 135)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 7
        Me.cmdBrowseOutput.Values.Image = Global.dalneRen.My.Resources.Resources.open2_xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'lblOutput
        '
        Me.lblOutput.Location = New System.Drawing.Point(24, 117)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(107, 20)
        Me.lblOutput.TabIndex = 112
        Me.lblOutput.Values.Text = "Save Split File To:"
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(29, 139)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(340, 20)
        Me.txtOutput.TabIndex = 6
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(7, 141)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 111
        Me.picOutput.TabStop = False
        '
        'cmdBrowseExcel
        '
        Me.cmdBrowseExcel.AutoSize = True
        Me.cmdBrowseExcel.Location = New System.Drawing.Point(375, 27)
        Me.cmdBrowseExcel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcel.Name = "cmdBrowseExcel"
        Me.cmdBrowseExcel.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcel.TabIndex = 2
        Me.cmdBrowseExcel.Values.Image = Global.dalneRen.My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseExcel.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(24, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(63, 20)
        Me.KryptonLabel1.TabIndex = 108
        Me.KryptonLabel1.Values.Text = "Excel File:"
        '
        'txtExcelfile
        '
        Me.txtExcelfile.Location = New System.Drawing.Point(29, 31)
        Me.txtExcelfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtExcelfile.Name = "txtExcelfile"
        Me.txtExcelfile.Size = New System.Drawing.Size(340, 20)
        Me.txtExcelfile.TabIndex = 1
        '
        'picExcelFile
        '
        Me.picExcelFile.BackColor = System.Drawing.Color.Transparent
        Me.picExcelFile.Image = Global.dalneRen.My.Resources.Resources.pin_blue
        Me.picExcelFile.Location = New System.Drawing.Point(7, 33)
        Me.picExcelFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picExcelFile.Name = "picExcelFile"
        Me.picExcelFile.Size = New System.Drawing.Size(16, 16)
        Me.picExcelFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picExcelFile.TabIndex = 107
        Me.picExcelFile.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.dalneRen.My.Resources.Resources.is_SplitXLS
        Me.PictureBox1.Location = New System.Drawing.Point(50, 227)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 104
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(293, 234)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(107, 25)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(50, 234)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(237, 25)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Values.Text = "Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = Global.dalneRen.My.Resources.Resources.il_SplitXLS
        Me.picIcon.Location = New System.Drawing.Point(12, 227)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 103
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(5, 197)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(402, 27)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonLabel5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel5.TabIndex = 126
        Me.KryptonLabel5.Values.Text = "This command will try to extract first sheet only if no sheet name(s) is/are give" & _
    "n below."
        '
        'frmCommandSplitXLS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 271)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSplitXLS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Split XLS Sheet"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.picSheetName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExcelFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseExcel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcelfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picExcelFile As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblOutput As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents optSpecific As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSplitAll As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtSheetName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSheetName As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents opt2007 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt97 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
