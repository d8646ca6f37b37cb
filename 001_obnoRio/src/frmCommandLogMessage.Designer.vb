<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandLogMessage
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.chkEnableEventlog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navEventlog = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navEventlogGroup = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtSourceName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.chkEnableFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navFile = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkCreateNew = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdBrowseDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOutputfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtMessage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picEventlog = New System.Windows.Forms.PictureBox
        Me.picFile = New System.Windows.Forms.PictureBox
        Me.picMessage = New System.Windows.Forms.PictureBox
        Me.picIcon = New System.Windows.Forms.PictureBox
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navEventlog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navEventlog.SuspendLayout()
        CType(Me.navEventlogGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navEventlogGroup.SuspendLayout()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFile.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEventlog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 294)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonContextMenu
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnableEventlog)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navEventlog)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnableFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navFile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMessage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 294)
        Me.KryptonGroup1.TabIndex = 0
        '
        'chkEnableEventlog
        '
        Me.chkEnableEventlog.Location = New System.Drawing.Point(29, 163)
        Me.chkEnableEventlog.Name = "chkEnableEventlog"
        Me.chkEnableEventlog.Size = New System.Drawing.Size(67, 20)
        Me.chkEnableEventlog.TabIndex = 94
        Me.chkEnableEventlog.Values.Text = "Enabled"
        '
        'navEventlog
        '
        Me.navEventlog.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navEventlog.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navEventlog.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navEventlog.Enabled = False
        Me.navEventlog.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonContextMenu
        Me.navEventlog.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navEventlog.Header.HeaderVisibleSecondary = False
        Me.navEventlog.Location = New System.Drawing.Point(27, 162)
        Me.navEventlog.Name = "navEventlog"
        Me.navEventlog.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.navEventlog.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navEventlogGroup})
        Me.navEventlog.SelectedIndex = 0
        Me.navEventlog.Size = New System.Drawing.Size(371, 81)
        Me.navEventlog.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navEventlog.TabIndex = 93
        Me.navEventlog.Text = "KryptonNavigator1"
        '
        'navEventlogGroup
        '
        Me.navEventlogGroup.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navEventlogGroup.Controls.Add(Me.KryptonLabel4)
        Me.navEventlogGroup.Controls.Add(Me.cmbType)
        Me.navEventlogGroup.Controls.Add(Me.KryptonLabel2)
        Me.navEventlogGroup.Controls.Add(Me.txtSourceName)
        Me.navEventlogGroup.Controls.Add(Me.picEventlog)
        Me.navEventlogGroup.Flags = 65535
        Me.navEventlogGroup.LastVisibleSet = True
        Me.navEventlogGroup.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navEventlogGroup.Name = "navEventlogGroup"
        Me.navEventlogGroup.Size = New System.Drawing.Size(367, 57)
        Me.navEventlogGroup.Text = "KryptonPage2"
        Me.navEventlogGroup.TextTitle = "Write Message to Eventlog"
        Me.navEventlogGroup.ToolTipTitle = "Page ToolTip"
        Me.navEventlogGroup.UniqueName = "D69E83260272451BD69E83260272451B"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(255, 5)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(43, 20)
        Me.KryptonLabel4.TabIndex = 91
        Me.KryptonLabel4.Values.Text = "Type :"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.DropDownWidth = 99
        Me.cmbType.Items.AddRange(New Object() {"Normal", "Warning", "Error"})
        Me.cmbType.Location = New System.Drawing.Point(260, 27)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(99, 21)
        Me.cmbType.TabIndex = 90
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(23, 5)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel2.TabIndex = 89
        Me.KryptonLabel2.Values.Text = "Source Name :"
        '
        'txtSourceName
        '
        Me.txtSourceName.Location = New System.Drawing.Point(27, 27)
        Me.txtSourceName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourceName.Name = "txtSourceName"
        Me.txtSourceName.Size = New System.Drawing.Size(227, 20)
        Me.txtSourceName.TabIndex = 88
        '
        'chkEnableFile
        '
        Me.chkEnableFile.Location = New System.Drawing.Point(29, 57)
        Me.chkEnableFile.Name = "chkEnableFile"
        Me.chkEnableFile.Size = New System.Drawing.Size(67, 20)
        Me.chkEnableFile.TabIndex = 92
        Me.chkEnableFile.Values.Text = "Enabled"
        '
        'navFile
        '
        Me.navFile.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navFile.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navFile.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navFile.Enabled = False
        Me.navFile.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonContextMenu
        Me.navFile.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.navFile.Header.HeaderVisibleSecondary = False
        Me.navFile.Location = New System.Drawing.Point(27, 56)
        Me.navFile.Name = "navFile"
        Me.navFile.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.OutlookFull
        Me.navFile.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.navFile.SelectedIndex = 0
        Me.navFile.Size = New System.Drawing.Size(371, 100)
        Me.navFile.StateCommon.HeaderGroup.HeaderPrimary.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.navFile.TabIndex = 91
        Me.navFile.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.chkCreateNew)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseDestination)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.txtOutputfile)
        Me.KryptonPage1.Controls.Add(Me.picFile)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(367, 76)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Write Message to File"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "D69E83260272451BD69E83260272451B"
        '
        'chkCreateNew
        '
        Me.chkCreateNew.Location = New System.Drawing.Point(27, 53)
        Me.chkCreateNew.Name = "chkCreateNew"
        Me.chkCreateNew.Size = New System.Drawing.Size(109, 20)
        Me.chkCreateNew.TabIndex = 96
        Me.chkCreateNew.Values.Text = "Create New File"
        '
        'cmdBrowseDestination
        '
        Me.cmdBrowseDestination.AutoSize = True
        Me.cmdBrowseDestination.Location = New System.Drawing.Point(334, 23)
        Me.cmdBrowseDestination.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDestination.Name = "cmdBrowseDestination"
        Me.cmdBrowseDestination.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDestination.TabIndex = 95
        Me.cmdBrowseDestination.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseDestination.Values.Text = ""
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(23, 5)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(72, 20)
        Me.KryptonLabel3.TabIndex = 94
        Me.KryptonLabel3.Values.Text = "Outputfile :"
        '
        'txtOutputfile
        '
        Me.txtOutputfile.Location = New System.Drawing.Point(27, 27)
        Me.txtOutputfile.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutputfile.Name = "txtOutputfile"
        Me.txtOutputfile.Size = New System.Drawing.Size(301, 20)
        Me.txtOutputfile.TabIndex = 93
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(23, 8)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel1.TabIndex = 90
        Me.KryptonLabel1.Values.Text = "Message :"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(27, 30)
        Me.txtMessage.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(356, 20)
        Me.txtMessage.TabIndex = 89
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(287, 256)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 75
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(46, 256)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 74
        Me.cmdOk.Values.Text = "&Ok"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_logmessage
        Me.PictureBox1.Location = New System.Drawing.Point(46, 249)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 95
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'picEventlog
        '
        Me.picEventlog.BackColor = System.Drawing.Color.Transparent
        Me.picEventlog.Image = My.Resources.Resources.pin_blue
        Me.picEventlog.Location = New System.Drawing.Point(5, 29)
        Me.picEventlog.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picEventlog.Name = "picEventlog"
        Me.picEventlog.Size = New System.Drawing.Size(16, 16)
        Me.picEventlog.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picEventlog.TabIndex = 87
        Me.picEventlog.TabStop = False
        '
        'picFile
        '
        Me.picFile.BackColor = System.Drawing.Color.Transparent
        Me.picFile.Image = My.Resources.Resources.pin_blue
        Me.picFile.Location = New System.Drawing.Point(5, 29)
        Me.picFile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFile.Name = "picFile"
        Me.picFile.Size = New System.Drawing.Size(16, 16)
        Me.picFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFile.TabIndex = 92
        Me.picFile.TabStop = False
        '
        'picMessage
        '
        Me.picMessage.BackColor = System.Drawing.Color.Transparent
        Me.picMessage.Image = My.Resources.Resources.pin_blue
        Me.picMessage.Location = New System.Drawing.Point(5, 32)
        Me.picMessage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picMessage.Name = "picMessage"
        Me.picMessage.Size = New System.Drawing.Size(16, 16)
        Me.picMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessage.TabIndex = 88
        Me.picMessage.TabStop = False
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_logmessage
        Me.picIcon.Location = New System.Drawing.Point(8, 249)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 73
        Me.picIcon.TabStop = False
        '
        'frmCommandLogMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 294)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandLogMessage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LogMessage Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navEventlog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navEventlog.ResumeLayout(False)
        CType(Me.navEventlogGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navEventlogGroup.ResumeLayout(False)
        Me.navEventlogGroup.PerformLayout()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFile.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEventlog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMessage As System.Windows.Forms.PictureBox
    Friend WithEvents navFile As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourceName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picEventlog As System.Windows.Forms.PictureBox
    Friend WithEvents navEventlog As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navEventlogGroup As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableEventlog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateNew As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutputfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFile As System.Windows.Forms.PictureBox
    Friend WithEvents cmbType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
