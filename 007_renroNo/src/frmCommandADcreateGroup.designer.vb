<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandADcreateGroup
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
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtGroupDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picGroupDescription = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optTypeDistribution = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optTypeSecurity = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.optScopeUniversal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optScopeGlobal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optScopeDomainLocal = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.chkLocalMachine = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtGroupName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picGroupName = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOU = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOU = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDomain = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDomain = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picGroupDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(449, 380)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtGroupDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picGroupDescription)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkLocalMachine)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtGroupName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picGroupName)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOU)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDomain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(449, 380)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(23, 153)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(115, 20)
        Me.KryptonLabel4.TabIndex = 126
        Me.KryptonLabel4.Values.Text = "Group description"
        '
        'txtGroupDescription
        '
        Me.txtGroupDescription.Location = New System.Drawing.Point(28, 175)
        Me.txtGroupDescription.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtGroupDescription.Name = "txtGroupDescription"
        Me.txtGroupDescription.Size = New System.Drawing.Size(402, 20)
        Me.txtGroupDescription.TabIndex = 5
        '
        'picGroupDescription
        '
        Me.picGroupDescription.BackColor = System.Drawing.Color.Transparent
        Me.picGroupDescription.Image = My.Resources.Resources.pin_blue
        Me.picGroupDescription.Location = New System.Drawing.Point(6, 177)
        Me.picGroupDescription.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroupDescription.Name = "picGroupDescription"
        Me.picGroupDescription.Size = New System.Drawing.Size(16, 16)
        Me.picGroupDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroupDescription.TabIndex = 125
        Me.picGroupDescription.TabStop = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(191, 208)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(150, 116)
        Me.KryptonNavigator2.TabIndex = 123
        Me.KryptonNavigator2.Text = ""
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.optTypeDistribution)
        Me.KryptonPage2.Controls.Add(Me.optTypeSecurity)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(146, 92)
        Me.KryptonPage2.Text = "Type"
        Me.KryptonPage2.TextTitle = "Type"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "351cbdf286ec40519ffa7b1f54ab4347"
        '
        'optTypeDistribution
        '
        Me.optTypeDistribution.Location = New System.Drawing.Point(10, 36)
        Me.optTypeDistribution.Name = "optTypeDistribution"
        Me.optTypeDistribution.Size = New System.Drawing.Size(87, 20)
        Me.optTypeDistribution.TabIndex = 10
        Me.optTypeDistribution.Values.Text = "Distribution"
        '
        'optTypeSecurity
        '
        Me.optTypeSecurity.Checked = True
        Me.optTypeSecurity.Location = New System.Drawing.Point(10, 10)
        Me.optTypeSecurity.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optTypeSecurity.Name = "optTypeSecurity"
        Me.optTypeSecurity.Size = New System.Drawing.Size(66, 20)
        Me.optTypeSecurity.TabIndex = 9
        Me.optTypeSecurity.Values.Text = "Security"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(28, 208)
        Me.KryptonNavigator1.Margin = New System.Windows.Forms.Padding(10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(150, 116)
        Me.KryptonNavigator1.TabIndex = 122
        Me.KryptonNavigator1.Text = ""
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.optScopeUniversal)
        Me.KryptonPage1.Controls.Add(Me.optScopeGlobal)
        Me.KryptonPage1.Controls.Add(Me.optScopeDomainLocal)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(146, 92)
        Me.KryptonPage1.Text = "Scope"
        Me.KryptonPage1.TextTitle = "Scope"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "cd9cf06608724ec6be3ad40a3fc1a1df"
        '
        'optScopeUniversal
        '
        Me.optScopeUniversal.Location = New System.Drawing.Point(10, 62)
        Me.optScopeUniversal.Name = "optScopeUniversal"
        Me.optScopeUniversal.Size = New System.Drawing.Size(72, 20)
        Me.optScopeUniversal.TabIndex = 8
        Me.optScopeUniversal.Values.Text = "Universal"
        '
        'optScopeGlobal
        '
        Me.optScopeGlobal.Checked = True
        Me.optScopeGlobal.Location = New System.Drawing.Point(10, 36)
        Me.optScopeGlobal.Name = "optScopeGlobal"
        Me.optScopeGlobal.Size = New System.Drawing.Size(58, 20)
        Me.optScopeGlobal.TabIndex = 7
        Me.optScopeGlobal.Values.Text = "Global"
        '
        'optScopeDomainLocal
        '
        Me.optScopeDomainLocal.Location = New System.Drawing.Point(10, 10)
        Me.optScopeDomainLocal.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optScopeDomainLocal.Name = "optScopeDomainLocal"
        Me.optScopeDomainLocal.Size = New System.Drawing.Size(97, 20)
        Me.optScopeDomainLocal.TabIndex = 6
        Me.optScopeDomainLocal.Values.Text = "Domain local"
        '
        'chkLocalMachine
        '
        Me.chkLocalMachine.Location = New System.Drawing.Point(340, 32)
        Me.chkLocalMachine.Name = "chkLocalMachine"
        Me.chkLocalMachine.Size = New System.Drawing.Size(98, 20)
        Me.chkLocalMachine.TabIndex = 2
        Me.chkLocalMachine.Values.Text = "Local machine"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 105)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel3.TabIndex = 120
        Me.KryptonLabel3.Values.Text = "Group name"
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(28, 127)
        Me.txtGroupName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(402, 20)
        Me.txtGroupName.TabIndex = 4
        '
        'picGroupName
        '
        Me.picGroupName.BackColor = System.Drawing.Color.Transparent
        Me.picGroupName.Image = My.Resources.Resources.pin_blue
        Me.picGroupName.Location = New System.Drawing.Point(6, 129)
        Me.picGroupName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picGroupName.Name = "picGroupName"
        Me.picGroupName.Size = New System.Drawing.Size(16, 16)
        Me.picGroupName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picGroupName.TabIndex = 119
        Me.picGroupName.TabStop = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 57)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(177, 20)
        Me.KryptonLabel1.TabIndex = 117
        Me.KryptonLabel1.Values.Text = "Organizational Unit (Default local)"
        '
        'txtOU
        '
        Me.txtOU.Location = New System.Drawing.Point(28, 79)
        Me.txtOU.Margin = New System.Windows.Forms.Padding(3, 10, 15, 3)
        Me.txtOU.Name = "txtOU"
        Me.txtOU.Size = New System.Drawing.Size(402, 20)
        Me.txtOU.TabIndex = 3
        '
        'picOU
        '
        Me.picOU.BackColor = System.Drawing.Color.Transparent
        Me.picOU.Image = My.Resources.Resources.pin_blue
        Me.picOU.Location = New System.Drawing.Point(6, 81)
        Me.picOU.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOU.Name = "picOU"
        Me.picOU.Size = New System.Drawing.Size(16, 16)
        Me.picOU.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOU.TabIndex = 116
        Me.picOU.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(23, 9)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(59, 20)
        Me.KryptonLabel2.TabIndex = 114
        Me.KryptonLabel2.Values.Text = "Machine"
        '
        'txtDomain
        '
        Me.txtDomain.Location = New System.Drawing.Point(28, 31)
        Me.txtDomain.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.Size = New System.Drawing.Size(306, 20)
        Me.txtDomain.TabIndex = 1
        '
        'picDomain
        '
        Me.picDomain.BackColor = System.Drawing.Color.Transparent
        Me.picDomain.Image = My.Resources.Resources.pin_blue
        Me.picDomain.Location = New System.Drawing.Point(6, 33)
        Me.picDomain.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDomain.Name = "picDomain"
        Me.picDomain.Size = New System.Drawing.Size(16, 16)
        Me.picDomain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDomain.TabIndex = 113
        Me.picDomain.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_ADcreateGroup
        Me.PictureBox1.Location = New System.Drawing.Point(48, 334)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 108
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(324, 341)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(47, 341)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(271, 25)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Values.Text = "Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_ADcreateGroup
        Me.picIcon.Location = New System.Drawing.Point(10, 334)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 105
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandADcreateGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 380)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandADcreateGroup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picGroupDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDomain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDomain As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDomain As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroupName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroupName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOU As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOU As System.Windows.Forms.PictureBox
    Friend WithEvents chkLocalMachine As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optTypeDistribution As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optTypeSecurity As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optScopeUniversal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optScopeGlobal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optScopeDomainLocal As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtGroupDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picGroupDescription As System.Windows.Forms.PictureBox
End Class
