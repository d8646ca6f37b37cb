<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFExtractText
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

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmbStrategy = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.chkEnableFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkEnableVariable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navVariable = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbVarName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.navFile = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picOutput = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtToPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picToPage = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFromPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFromPage = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSource1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.cmbStrategy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navVariable.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFile.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 412)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbStrategy)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnableFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnableVariable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navVariable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtToPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picToPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFromPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFromPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 412)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmbStrategy
        '
        Me.cmbStrategy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStrategy.DropDownWidth = 171
        Me.cmbStrategy.Items.AddRange(New Object() {"Only Original", "Don't Change Position", "Top to bottom"})
        Me.cmbStrategy.Location = New System.Drawing.Point(197, 57)
        Me.cmbStrategy.Name = "cmbStrategy"
        Me.cmbStrategy.Size = New System.Drawing.Size(171, 21)
        Me.cmbStrategy.TabIndex = 3
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(108, 58)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(83, 20)
        Me.KryptonLabel7.TabIndex = 177
        Me.KryptonLabel7.Values.Text = "Extr. strategy"
        '
        'chkEnableFile
        '
        Me.chkEnableFile.Location = New System.Drawing.Point(336, 271)
        Me.chkEnableFile.Name = "chkEnableFile"
        Me.chkEnableFile.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableFile.TabIndex = 8
        Me.chkEnableFile.Values.Text = "Enable"
        '
        'chkEnableVariable
        '
        Me.chkEnableVariable.Location = New System.Drawing.Point(336, 170)
        Me.chkEnableVariable.Name = "chkEnableVariable"
        Me.chkEnableVariable.Size = New System.Drawing.Size(60, 20)
        Me.chkEnableVariable.TabIndex = 6
        Me.chkEnableVariable.Values.Text = "Enable"
        '
        'navVariable
        '
        Me.navVariable.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navVariable.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navVariable.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navVariable.Enabled = False
        Me.navVariable.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupToolStrip
        Me.navVariable.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navVariable.Header.HeaderVisibleSecondary = False
        Me.navVariable.Location = New System.Drawing.Point(9, 169)
        Me.navVariable.Name = "navVariable"
        Me.navVariable.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonOnly
        Me.navVariable.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navVariable.SelectedIndex = 0
        Me.navVariable.Size = New System.Drawing.Size(388, 90)
        Me.navVariable.TabIndex = 176
        Me.navVariable.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.cmbVarName)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(384, 66)
        Me.KryptonPage2.Text = "Variables"
        Me.KryptonPage2.TextTitle = "Variables"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "1632f5c4665b4eecd5b1647e2b388664"
        '
        'cmbVarName
        '
        Me.cmbVarName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarName.DropDownWidth = 299
        Me.cmbVarName.Location = New System.Drawing.Point(29, 32)
        Me.cmbVarName.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarName.Name = "cmbVarName"
        Me.cmbVarName.Size = New System.Drawing.Size(335, 21)
        Me.cmbVarName.TabIndex = 7
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(27, 10)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 132
        Me.KryptonLabel4.Values.Text = "Variable name:"
        '
        'navFile
        '
        Me.navFile.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navFile.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navFile.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navFile.Enabled = False
        Me.navFile.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupToolStrip
        Me.navFile.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navFile.Header.HeaderVisibleSecondary = False
        Me.navFile.Location = New System.Drawing.Point(9, 270)
        Me.navFile.Name = "navFile"
        Me.navFile.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.StackCheckButtonOnly
        Me.navFile.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navFile.SelectedIndex = 0
        Me.navFile.Size = New System.Drawing.Size(388, 90)
        Me.navFile.TabIndex = 175
        Me.navFile.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPage1.Controls.Add(Me.picOutput)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonPage1.Controls.Add(Me.txtOutput)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(384, 66)
        Me.KryptonPage1.Text = "File"
        Me.KryptonPage1.TextTitle = "File"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "36091942d84f473d913fee2f66f384f4"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 164
        Me.KryptonLabel2.Values.Text = "Output file:"
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(9, 34)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 163
        Me.picOutput.TabStop = False
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(349, 28)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 10
        Me.cmdBrowseOutput.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(31, 32)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(312, 20)
        Me.txtOutput.TabIndex = 9
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(288, 136)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(86, 22)
        Me.KryptonLabel6.TabIndex = 171
        Me.KryptonLabel6.Values.Text = "Or as Variable"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(197, 110)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(61, 20)
        Me.KryptonLabel5.TabIndex = 170
        Me.KryptonLabel5.Values.Text = "To page:"
        '
        'txtToPage
        '
        Me.txtToPage.Location = New System.Drawing.Point(288, 110)
        Me.txtToPage.Name = "txtToPage"
        Me.txtToPage.Size = New System.Drawing.Size(78, 20)
        Me.txtToPage.TabIndex = 5
        Me.txtToPage.Text = "1"
        '
        'picToPage
        '
        Me.picToPage.BackColor = System.Drawing.Color.Transparent
        Me.picToPage.Image = My.Resources.Resources.pin_blue
        Me.picToPage.Location = New System.Drawing.Point(266, 112)
        Me.picToPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picToPage.Name = "picToPage"
        Me.picToPage.Size = New System.Drawing.Size(16, 16)
        Me.picToPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToPage.TabIndex = 169
        Me.picToPage.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(183, 84)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel3.TabIndex = 166
        Me.KryptonLabel3.Values.Text = "From page:"
        '
        'txtFromPage
        '
        Me.txtFromPage.Location = New System.Drawing.Point(288, 84)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(78, 20)
        Me.txtFromPage.TabIndex = 4
        Me.txtFromPage.Text = "1"
        '
        'picFromPage
        '
        Me.picFromPage.BackColor = System.Drawing.Color.Transparent
        Me.picFromPage.Image = My.Resources.Resources.pin_blue
        Me.picFromPage.Location = New System.Drawing.Point(266, 86)
        Me.picFromPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFromPage.Name = "picFromPage"
        Me.picFromPage.Size = New System.Drawing.Size(16, 16)
        Me.picFromPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFromPage.TabIndex = 165
        Me.picFromPage.TabStop = False
        '
        'cmdBrowseSource1
        '
        Me.cmdBrowseSource1.AutoSize = True
        Me.cmdBrowseSource1.Location = New System.Drawing.Point(374, 27)
        Me.cmdBrowseSource1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource1.Name = "cmdBrowseSource1"
        Me.cmdBrowseSource1.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource1.TabIndex = 2
        Me.cmdBrowseSource1.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource1.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(31, 9)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLabel1.TabIndex = 162
        Me.KryptonLabel1.Values.Text = "Source file:"
        '
        'txtSourcefile1
        '
        Me.txtSourcefile1.Location = New System.Drawing.Point(35, 31)
        Me.txtSourcefile1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile1.Name = "txtSourcefile1"
        Me.txtSourcefile1.Size = New System.Drawing.Size(333, 20)
        Me.txtSourcefile1.TabIndex = 1
        '
        'picSource1
        '
        Me.picSource1.BackColor = System.Drawing.Color.Transparent
        Me.picSource1.Image = My.Resources.Resources.pin_blue
        Me.picSource1.Location = New System.Drawing.Point(13, 33)
        Me.picSource1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource1.Name = "picSource1"
        Me.picSource1.Size = New System.Drawing.Size(16, 16)
        Me.picSource1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource1.TabIndex = 161
        Me.picSource1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(288, 374)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 374)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Values.Text = "Create command line argument list"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(11, 367)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 160
        Me.picIcon.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picIcon, "www.product-site.example")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFExtractText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 412)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFExtractText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create command line arguments list"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.cmbStrategy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navVariable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navVariable.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFile.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtToPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picToPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFromPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFromPage As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSource1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbVarName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navFile As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableVariable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navVariable As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbStrategy As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
