<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFGetNumPages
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
        Me.navVariable = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.cmbVarName = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdBrowseSource1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource1 = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navVariable.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 210)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.navVariable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 210)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navVariable
        '
        Me.navVariable.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navVariable.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navVariable.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navVariable.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navVariable.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navVariable.Header.HeaderVisibleSecondary = False
        Me.navVariable.Location = New System.Drawing.Point(11, 66)
        Me.navVariable.Name = "navVariable"
        Me.navVariable.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navVariable.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.navVariable.SelectedIndex = 0
        Me.navVariable.Size = New System.Drawing.Size(388, 90)
        Me.navVariable.TabIndex = 194
        Me.navVariable.Text = "KryptonNavigator1"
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
        Me.KryptonPage2.Text = "Variable"
        Me.KryptonPage2.TextTitle = "Variables"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "EDA9FBA950404433BCB163AA147FC866"
        '
        'cmbVarName
        '
        Me.cmbVarName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVarName.DropDownWidth = 299
        Me.cmbVarName.Location = New System.Drawing.Point(26, 34)
        Me.cmbVarName.Margin = New System.Windows.Forms.Padding(10, 3, 15, 3)
        Me.cmbVarName.Name = "cmbVarName"
        Me.cmbVarName.Size = New System.Drawing.Size(335, 21)
        Me.cmbVarName.TabIndex = 3
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(24, 12)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 134
        Me.KryptonLabel4.Values.Text = "Choose variable"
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
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "Source File"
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
        Me.picSource1.TabIndex = 186
        Me.picSource1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(288, 172)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 172)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 4
        Me.cmdOk.Values.Text = "Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(11, 165)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 185
        Me.picIcon.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.SetToolTip(Me.picIcon, "PDF Tools (c) 2010 by Mario Rossi")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFGetNumPages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 210)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFGetNumPages"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Number of Pages"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navVariable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navVariable.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbVarName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents navVariable As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdBrowseSource1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbVarName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
