<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryOutput2Text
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueryOutput2Text))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.txtTextfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmdBrowseTextfile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkCreateNewFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtEOFtext = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtFooterText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtHeaderText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txtEORtext = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkFixedLength = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.txtFixedLengthList = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkAddRecordNumber = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAddColumnNames = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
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
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(519, 282)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondary
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(519, 282)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.AllowPageReorder = False
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1, Me.KryptonPage2})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(495, 218)
        Me.KryptonNavigator1.TabIndex = 209
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.txtTextfile)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseTextfile)
        Me.KryptonPage1.Controls.Add(Me.chkCreateNewFile)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.txtEOFtext)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPage1.Controls.Add(Me.txtDelimiter)
        Me.KryptonPage1.Controls.Add(Me.txtFooterText)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPage1.Controls.Add(Me.txtHeaderText)
        Me.KryptonPage1.Controls.Add(Me.txtEORtext)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.ImageSmall = CType(resources.GetObject("KryptonPage1.ImageSmall"), System.Drawing.Image)
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(493, 191)
        Me.KryptonPage1.Text = "Main"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "6ED6637ADF0B4A634A8E93A620F02F96"
        '
        'txtTextfile
        '
        Me.txtTextfile.Location = New System.Drawing.Point(15, 31)
        Me.txtTextfile.Name = "txtTextfile"
        Me.txtTextfile.Size = New System.Drawing.Size(436, 20)
        Me.txtTextfile.TabIndex = 1
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.AutoSize = False
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel13.Location = New System.Drawing.Point(15, 109)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(118, 53)
        Me.KryptonLabel13.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel13.TabIndex = 208
        Me.KryptonLabel13.Values.Text = "   Use the Text TAB to change default values."
        '
        'cmdBrowseTextfile
        '
        Me.cmdBrowseTextfile.AutoSize = True
        Me.cmdBrowseTextfile.Location = New System.Drawing.Point(457, 27)
        Me.cmdBrowseTextfile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseTextfile.Name = "cmdBrowseTextfile"
        Me.cmdBrowseTextfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseTextfile.TabIndex = 2
        Me.cmdBrowseTextfile.Values.Image = CType(resources.GetObject("cmdBrowseTextfile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseTextfile.Values.Text = ""
        '
        'chkCreateNewFile
        '
        Me.chkCreateNewFile.Location = New System.Drawing.Point(15, 57)
        Me.chkCreateNewFile.Name = "chkCreateNewFile"
        Me.chkCreateNewFile.Size = New System.Drawing.Size(109, 20)
        Me.chkCreateNewFile.TabIndex = 3
        Me.chkCreateNewFile.Values.Text = "Create New File"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(199, 57)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(112, 20)
        Me.KryptonLabel3.TabIndex = 192
        Me.KryptonLabel3.Values.Text = "Delimiter between"
        '
        'txtEOFtext
        '
        Me.txtEOFtext.Location = New System.Drawing.Point(317, 161)
        Me.txtEOFtext.Name = "txtEOFtext"
        Me.txtEOFtext.Size = New System.Drawing.Size(134, 20)
        Me.txtEOFtext.TabIndex = 8
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(11, 9)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLabel1.TabIndex = 190
        Me.KryptonLabel1.Values.Text = "Text File Path"
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(235, 161)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(76, 20)
        Me.KryptonLabel12.TabIndex = 204
        Me.KryptonLabel12.Values.Text = "EOF text"
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(317, 57)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(134, 20)
        Me.txtDelimiter.TabIndex = 4
        Me.txtDelimiter.Text = "<tab>"
        '
        'txtFooterText
        '
        Me.txtFooterText.Location = New System.Drawing.Point(317, 135)
        Me.txtFooterText.Name = "txtFooterText"
        Me.txtFooterText.Size = New System.Drawing.Size(134, 20)
        Me.txtFooterText.TabIndex = 7
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(255, 83)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(56, 20)
        Me.KryptonLabel9.TabIndex = 195
        Me.KryptonLabel9.Values.Text = "Header"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(259, 135)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(52, 20)
        Me.KryptonLabel11.TabIndex = 201
        Me.KryptonLabel11.Values.Text = "Footer"
        '
        'txtHeaderText
        '
        Me.txtHeaderText.Location = New System.Drawing.Point(317, 83)
        Me.txtHeaderText.Name = "txtHeaderText"
        Me.txtHeaderText.Size = New System.Drawing.Size(134, 20)
        Me.txtHeaderText.TabIndex = 5
        '
        'txtEORtext
        '
        Me.txtEORtext.Location = New System.Drawing.Point(317, 109)
        Me.txtEORtext.Name = "txtEORtext"
        Me.txtEORtext.Size = New System.Drawing.Size(134, 20)
        Me.txtEORtext.TabIndex = 6
        Me.txtEORtext.Text = "<LineBreak>"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(216, 109)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel10.TabIndex = 198
        Me.KryptonLabel10.Values.Text = "End of row text"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkFixedLength)
        Me.KryptonPage2.Controls.Add(Me.txtFixedLengthList)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Controls.Add(Me.chkAddRecordNumber)
        Me.KryptonPage2.Controls.Add(Me.chkAddColumnNames)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.ImageSmall = Global.JalraTec.My.Resources.Resources.prefs_16xp
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(493, 191)
        Me.KryptonPage2.Text = "Misc"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "888A78C5D1A3427F54CADF2FCEB3F93A"
        '
        'chkFixedLength
        '
        Me.chkFixedLength.Location = New System.Drawing.Point(11, 29)
        Me.chkFixedLength.Name = "chkFixedLength"
        Me.chkFixedLength.Size = New System.Drawing.Size(93, 20)
        Me.chkFixedLength.TabIndex = 9
        Me.chkFixedLength.Values.Text = "Fixed length"
        '
        'txtFixedLengthList
        '
        Me.txtFixedLengthList.Enabled = False
        Me.txtFixedLengthList.Location = New System.Drawing.Point(199, 29)
        Me.txtFixedLengthList.Margin = New System.Windows.Forms.Padding(3, 3, 10, 10)
        Me.txtFixedLengthList.Multiline = True
        Me.txtFixedLengthList.Name = "txtFixedLengthList"
        Me.txtFixedLengthList.Size = New System.Drawing.Size(279, 147)
        Me.txtFixedLengthList.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFixedLengthList.TabIndex = 12
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLabel5.Location = New System.Drawing.Point(11, 103)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(189, 53)
        Me.KryptonLabel5.TabIndex = 108
        Me.KryptonLabel5.Values.Text = "OR, check Add Column Names and this will be based on SQL field names"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(194, 7)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(148, 20)
        Me.KryptonLabel4.TabIndex = 107
        Me.KryptonLabel4.Values.Text = "For fixed length textfiles..."
        '
        'chkAddRecordNumber
        '
        Me.chkAddRecordNumber.Location = New System.Drawing.Point(11, 81)
        Me.chkAddRecordNumber.Name = "chkAddRecordNumber"
        Me.chkAddRecordNumber.Size = New System.Drawing.Size(136, 20)
        Me.chkAddRecordNumber.TabIndex = 11
        Me.chkAddRecordNumber.Values.Text = "Add Record Number"
        '
        'chkAddColumnNames
        '
        Me.chkAddColumnNames.Location = New System.Drawing.Point(11, 55)
        Me.chkAddColumnNames.Name = "chkAddColumnNames"
        Me.chkAddColumnNames.Size = New System.Drawing.Size(133, 20)
        Me.chkAddColumnNames.TabIndex = 10
        Me.chkAddColumnNames.Values.Text = "Add Column Names"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(356, 243)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(151, 25)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 243)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(302, 25)
        Me.cmdOk.TabIndex = 13
        Me.cmdOk.Values.Text = "Create"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 236)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 188
        Me.picIcon.TabStop = False
        '
        'frmQueryOutput2Text
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 282)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmQueryOutput2Text"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import from Textfile"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCreateNewFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtEOFtext As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFooterText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEORtext As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHeaderText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTextfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseTextfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkFixedLength As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtFixedLengthList As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAddRecordNumber As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAddColumnNames As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
