<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryOutput2Word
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueryOutput2Word))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWordFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseExcelFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.optLandscape = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPortrait = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkCreateNewWord = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAddRecordNumber = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkAddColumnNames = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(494, 190)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupBoxLarge
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDelimiter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAddRecordNumber)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAddColumnNames)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optLandscape)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPortrait)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkCreateNewWord)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel21)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtWordFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseExcelFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(494, 190)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(329, 151)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(151, 25)
        Me.cmdCancel.TabIndex = 193
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 151)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(275, 25)
        Me.cmdOk.TabIndex = 192
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 144)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 194
        Me.picIcon.TabStop = False
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(109, 20)
        Me.KryptonLabel21.TabIndex = 198
        Me.KryptonLabel21.Values.Text = "Word Output File:"
        '
        'txtWordFile
        '
        Me.txtWordFile.Location = New System.Drawing.Point(12, 30)
        Me.txtWordFile.Name = "txtWordFile"
        Me.txtWordFile.Size = New System.Drawing.Size(437, 20)
        Me.txtWordFile.TabIndex = 196
        '
        'cmdBrowseExcelFile
        '
        Me.cmdBrowseExcelFile.AutoSize = True
        Me.cmdBrowseExcelFile.Location = New System.Drawing.Point(455, 26)
        Me.cmdBrowseExcelFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcelFile.Name = "cmdBrowseExcelFile"
        Me.cmdBrowseExcelFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcelFile.TabIndex = 197
        Me.cmdBrowseExcelFile.Values.Image = CType(resources.GetObject("cmdBrowseExcelFile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseExcelFile.Values.Text = ""
        '
        'SaveFileDialog1
        '
        '
        'optLandscape
        '
        Me.optLandscape.Location = New System.Drawing.Point(315, 108)
        Me.optLandscape.Name = "optLandscape"
        Me.optLandscape.Size = New System.Drawing.Size(80, 20)
        Me.optLandscape.TabIndex = 201
        Me.optLandscape.Values.Text = "Landscape"
        '
        'optPortrait
        '
        Me.optPortrait.Checked = True
        Me.optPortrait.Location = New System.Drawing.Point(315, 85)
        Me.optPortrait.Name = "optPortrait"
        Me.optPortrait.Size = New System.Drawing.Size(63, 20)
        Me.optPortrait.TabIndex = 200
        Me.optPortrait.Values.Text = "Portrait"
        '
        'chkCreateNewWord
        '
        Me.chkCreateNewWord.Checked = True
        Me.chkCreateNewWord.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateNewWord.Location = New System.Drawing.Point(12, 56)
        Me.chkCreateNewWord.Name = "chkCreateNewWord"
        Me.chkCreateNewWord.Size = New System.Drawing.Size(109, 20)
        Me.chkCreateNewWord.TabIndex = 199
        Me.chkCreateNewWord.Values.Text = "Create New Word"
        '
        'chkAddRecordNumber
        '
        Me.chkAddRecordNumber.Location = New System.Drawing.Point(12, 108)
        Me.chkAddRecordNumber.Name = "chkAddRecordNumber"
        Me.chkAddRecordNumber.Size = New System.Drawing.Size(136, 20)
        Me.chkAddRecordNumber.TabIndex = 216
        Me.chkAddRecordNumber.Values.Text = "Add Record Number"
        '
        'chkAddColumnNames
        '
        Me.chkAddColumnNames.Location = New System.Drawing.Point(12, 82)
        Me.chkAddColumnNames.Name = "chkAddColumnNames"
        Me.chkAddColumnNames.Size = New System.Drawing.Size(133, 20)
        Me.chkAddColumnNames.TabIndex = 215
        Me.chkAddColumnNames.Values.Text = "Add Column Names"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(193, 56)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel3.TabIndex = 218
        Me.KryptonLabel3.Values.Text = "Delimited Text:"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(315, 56)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(134, 20)
        Me.txtDelimiter.TabIndex = 217
        Me.txtDelimiter.Text = """>>>DELIMITER>>>"""
        '
        'frmQueryOutput2Word
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 190)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmQueryOutput2Word"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Word Output Options"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWordFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseExcelFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCreateNewWord As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAddRecordNumber As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAddColumnNames As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
