<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryOutput2Excel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueryOutput2Excel))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkAddRecordNumber = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAddColumnNames = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkClearCells = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtClearCellsEnd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtClearCellsStart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtStartRow = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtStartCell = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkClearCellsOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkCreateWorksheet = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkUpdateExistingWorkbook = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtWorksheet = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtExcelFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmdBrowseExcelFile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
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
        Me.KryptonPanel.Size = New System.Drawing.Size(494, 275)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAddRecordNumber)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkAddColumnNames)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkClearCells)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtClearCellsEnd)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel26)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtClearCellsStart)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel25)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtStartRow)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel24)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtStartCell)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel23)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkClearCellsOnly)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkCreateWorksheet)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkUpdateExistingWorkbook)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtWorksheet)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel22)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel21)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtExcelFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseExcelFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(494, 275)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkAddRecordNumber
        '
        Me.chkAddRecordNumber.Location = New System.Drawing.Point(90, 203)
        Me.chkAddRecordNumber.Name = "chkAddRecordNumber"
        Me.chkAddRecordNumber.Size = New System.Drawing.Size(136, 20)
        Me.chkAddRecordNumber.TabIndex = 214
        Me.chkAddRecordNumber.Values.Text = "เพิ่มคอลัมภ์ Seq."
        '
        'chkAddColumnNames
        '
        Me.chkAddColumnNames.Location = New System.Drawing.Point(90, 177)
        Me.chkAddColumnNames.Name = "chkAddColumnNames"
        Me.chkAddColumnNames.Size = New System.Drawing.Size(133, 20)
        Me.chkAddColumnNames.TabIndex = 213
        Me.chkAddColumnNames.Values.Text = "เริ่มต้นสดมภ์ชื่อคอลัมภ์"
        '
        'chkClearCells
        '
        Me.chkClearCells.Enabled = False
        Me.chkClearCells.Location = New System.Drawing.Point(278, 141)
        Me.chkClearCells.Name = "chkClearCells"
        Me.chkClearCells.Size = New System.Drawing.Size(80, 20)
        Me.chkClearCells.TabIndex = 11
        Me.chkClearCells.Values.Text = "เคลียร์เซลส์"
        '
        'txtClearCellsEnd
        '
        Me.txtClearCellsEnd.Enabled = False
        Me.txtClearCellsEnd.Location = New System.Drawing.Point(198, 141)
        Me.txtClearCellsEnd.Name = "txtClearCellsEnd"
        Me.txtClearCellsEnd.Size = New System.Drawing.Size(62, 20)
        Me.txtClearCellsEnd.TabIndex = 10
        Me.txtClearCellsEnd.Text = ""
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(164, 141)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(28, 20)
        Me.KryptonLabel26.TabIndex = 212
        Me.KryptonLabel26.Values.Text = "ถึง"
        '
        'txtClearCellsStart
        '
        Me.txtClearCellsStart.Enabled = False
        Me.txtClearCellsStart.Location = New System.Drawing.Point(90, 141)
        Me.txtClearCellsStart.Name = "txtClearCellsStart"
        Me.txtClearCellsStart.Size = New System.Drawing.Size(62, 20)
        Me.txtClearCellsStart.TabIndex = 9
        Me.txtClearCellsStart.Text = "A1"
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(11, 141)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(73, 20)
        Me.KryptonLabel25.TabIndex = 209
        Me.KryptonLabel25.Values.Text = "สดมภ์ที่ต้องการ"
        '
        'txtStartRow
        '
        Me.txtStartRow.Location = New System.Drawing.Point(90, 108)
        Me.txtStartRow.Name = "txtStartRow"
        Me.txtStartRow.Size = New System.Drawing.Size(170, 20)
        Me.txtStartRow.TabIndex = 5
        Me.txtStartRow.Text = "5"
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(15, 108)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(69, 20)
        Me.KryptonLabel24.TabIndex = 206
        Me.KryptonLabel24.Values.Text = "เริ่มต้นแถว"
        '
        'txtStartCell
        '
        Me.txtStartCell.Location = New System.Drawing.Point(90, 82)
        Me.txtStartCell.Name = "txtStartCell"
        Me.txtStartCell.Size = New System.Drawing.Size(170, 20)
        Me.txtStartCell.TabIndex = 4
        Me.txtStartCell.Text = "A"
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(18, 82)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(66, 20)
        Me.KryptonLabel23.TabIndex = 203
        Me.KryptonLabel23.Values.Text = "เริ่มต้นสดมภ์"
        '
        'chkClearCellsOnly
        '
        Me.chkClearCellsOnly.Enabled = False
        Me.chkClearCellsOnly.Location = New System.Drawing.Point(278, 108)
        Me.chkClearCellsOnly.Name = "chkClearCellsOnly"
        Me.chkClearCellsOnly.Size = New System.Drawing.Size(109, 20)
        Me.chkClearCellsOnly.TabIndex = 8
        Me.chkClearCellsOnly.Values.Text = "เคลียร์เซลส์อย่างเดียว"
        '
        'chkCreateWorksheet
        '
        Me.chkCreateWorksheet.Enabled = False
        Me.chkCreateWorksheet.Location = New System.Drawing.Point(278, 82)
        Me.chkCreateWorksheet.Name = "chkCreateWorksheet"
        Me.chkCreateWorksheet.Size = New System.Drawing.Size(121, 20)
        Me.chkCreateWorksheet.TabIndex = 7
        Me.chkCreateWorksheet.Values.Text = "สร้างแผ่นงานใหม่"
        '
        'chkUpdateExistingWorkbook
        '
        Me.chkUpdateExistingWorkbook.Location = New System.Drawing.Point(278, 56)
        Me.chkUpdateExistingWorkbook.Name = "chkUpdateExistingWorkbook"
        Me.chkUpdateExistingWorkbook.Size = New System.Drawing.Size(169, 20)
        Me.chkUpdateExistingWorkbook.TabIndex = 6
        Me.chkUpdateExistingWorkbook.Values.Text = "ปัจจุบันเช่น"
        '
        'txtWorksheet
        '
        Me.txtWorksheet.Location = New System.Drawing.Point(90, 56)
        Me.txtWorksheet.Name = "txtWorksheet"
        Me.txtWorksheet.Size = New System.Drawing.Size(170, 20)
        Me.txtWorksheet.TabIndex = 3
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(9, 56)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel22.TabIndex = 197
        Me.KryptonLabel22.Values.Text = "แผ่นงาน"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(106, 20)
        Me.KryptonLabel21.TabIndex = 195
        Me.KryptonLabel21.Values.Text = "สมุดงาน Excel"
        '
        'txtExcelFile
        '
        Me.txtExcelFile.Location = New System.Drawing.Point(12, 30)
        Me.txtExcelFile.Name = "txtExcelFile"
        Me.txtExcelFile.Size = New System.Drawing.Size(437, 20)
        Me.txtExcelFile.TabIndex = 1
        '
        'cmdBrowseExcelFile
        '
        Me.cmdBrowseExcelFile.AutoSize = True
        Me.cmdBrowseExcelFile.Location = New System.Drawing.Point(455, 26)
        Me.cmdBrowseExcelFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseExcelFile.Name = "cmdBrowseExcelFile"
        Me.cmdBrowseExcelFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseExcelFile.TabIndex = 2
        Me.cmdBrowseExcelFile.Values.Image = CType(resources.GetObject("cmdBrowseExcelFile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseExcelFile.Values.Text = ""
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(329, 236)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(151, 25)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Values.Text = "ยกเลิก"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 236)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(275, 25)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Values.Text = "ตกลง"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 229)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 191
        Me.picIcon.TabStop = False
        '
        'frmQueryOutput2Excel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 275)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmQueryOutput2Excel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ดึงข้อมูลจากฐานข้อมูล"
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
    Friend WithEvents chkClearCells As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtClearCellsEnd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtClearCellsStart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStartRow As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStartCell As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkClearCellsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateWorksheet As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkUpdateExistingWorkbook As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtWorksheet As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcelFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseExcelFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkAddRecordNumber As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAddColumnNames As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
