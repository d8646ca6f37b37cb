<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblError = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.panelQuestionLite = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdBrowseLite = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFileLite = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.panelQuestion2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSelectDir = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.optSpecifyDir = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optDefaultDir = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdImport = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panelQuestion1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdBrowseFile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtSelectedFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblBrowseFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblQuestion1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.optJustOne = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optAll = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmbType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stMain = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.panelQuestionLite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelQuestionLite.SuspendLayout()
        CType(Me.panelQuestion2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelQuestion2.SuspendLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        CType(Me.panelQuestion1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelQuestion1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblError)
        Me.KryptonPanel.Controls.Add(Me.panelQuestionLite)
        Me.KryptonPanel.Controls.Add(Me.panelQuestion2)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Controls.Add(Me.cmdImport)
        Me.KryptonPanel.Controls.Add(Me.panelQuestion1)
        Me.KryptonPanel.Controls.Add(Me.cmbType)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(486, 420)
        Me.KryptonPanel.TabIndex = 0
        '
        'lblError
        '
        Me.lblError.AutoSize = False
        Me.lblError.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblError.Location = New System.Drawing.Point(217, 14)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(238, 26)
        Me.lblError.StateCommon.ShortText.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblError.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.lblError.TabIndex = 16
        Me.lblError.Values.Text = "error"
        Me.lblError.Visible = False
        '
        'panelQuestionLite
        '
        Me.panelQuestionLite.Controls.Add(Me.cmdBrowseLite)
        Me.panelQuestionLite.Controls.Add(Me.KryptonLabel4)
        Me.panelQuestionLite.Controls.Add(Me.txtFileLite)
        Me.panelQuestionLite.Location = New System.Drawing.Point(64, 92)
        Me.panelQuestionLite.Name = "panelQuestionLite"
        Me.panelQuestionLite.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelQuestionLite.Size = New System.Drawing.Size(408, 36)
        Me.panelQuestionLite.TabIndex = 15
        Me.panelQuestionLite.Visible = False
        '
        'cmdBrowseLite
        '
        Me.cmdBrowseLite.AutoSize = True
        Me.cmdBrowseLite.Location = New System.Drawing.Point(376, 5)
        Me.cmdBrowseLite.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseLite.Name = "cmdBrowseLite"
        Me.cmdBrowseLite.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseLite.TabIndex = 3
        Me.cmdBrowseLite.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseLite.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(11, 9)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(125, 20)
        Me.KryptonLabel4.TabIndex = 12
        Me.KryptonLabel4.Values.Text = "Select configuration :"
        '
        'txtFileLite
        '
        Me.txtFileLite.Location = New System.Drawing.Point(142, 9)
        Me.txtFileLite.Name = "txtFileLite"
        Me.txtFileLite.Size = New System.Drawing.Size(228, 20)
        Me.txtFileLite.TabIndex = 2
        '
        'panelQuestion2
        '
        Me.panelQuestion2.Controls.Add(Me.cmdBrowseDir)
        Me.panelQuestion2.Controls.Add(Me.txtDirectory)
        Me.panelQuestion2.Controls.Add(Me.lblSelectDir)
        Me.panelQuestion2.Controls.Add(Me.KryptonLabel3)
        Me.panelQuestion2.Controls.Add(Me.KryptonPanel3)
        Me.panelQuestion2.Location = New System.Drawing.Point(64, 218)
        Me.panelQuestion2.Name = "panelQuestion2"
        Me.panelQuestion2.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelQuestion2.Size = New System.Drawing.Size(408, 120)
        Me.panelQuestion2.TabIndex = 11
        Me.panelQuestion2.Visible = False
        '
        'cmdBrowseDir
        '
        Me.cmdBrowseDir.AutoSize = True
        Me.cmdBrowseDir.Location = New System.Drawing.Point(376, 90)
        Me.cmdBrowseDir.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseDir.Name = "cmdBrowseDir"
        Me.cmdBrowseDir.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseDir.TabIndex = 11
        Me.cmdBrowseDir.Values.Image = My.Resources.Resources.open2_xp
        Me.cmdBrowseDir.Values.Text = ""
        Me.cmdBrowseDir.Visible = False
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(142, 94)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(228, 20)
        Me.txtDirectory.TabIndex = 10
        Me.txtDirectory.Visible = False
        '
        'lblSelectDir
        '
        Me.lblSelectDir.Location = New System.Drawing.Point(35, 94)
        Me.lblSelectDir.Name = "lblSelectDir"
        Me.lblSelectDir.Size = New System.Drawing.Size(101, 20)
        Me.lblSelectDir.TabIndex = 11
        Me.lblSelectDir.Values.Text = "Select directory :"
        Me.lblSelectDir.Visible = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel3.Location = New System.Drawing.Point(3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(380, 26)
        Me.KryptonLabel3.TabIndex = 6
        Me.KryptonLabel3.Values.Text = "Do you want to specify a directory or use the default directory?"
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.optSpecifyDir)
        Me.KryptonPanel3.Controls.Add(Me.optDefaultDir)
        Me.KryptonPanel3.Location = New System.Drawing.Point(55, 35)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel3.Size = New System.Drawing.Size(301, 53)
        Me.KryptonPanel3.TabIndex = 7
        '
        'optSpecifyDir
        '
        Me.optSpecifyDir.Location = New System.Drawing.Point(3, 29)
        Me.optSpecifyDir.Name = "optSpecifyDir"
        Me.optSpecifyDir.Size = New System.Drawing.Size(116, 20)
        Me.optSpecifyDir.TabIndex = 9
        Me.optSpecifyDir.Values.Text = "Specifiy directory"
        '
        'optDefaultDir
        '
        Me.optDefaultDir.Checked = True
        Me.optDefaultDir.Location = New System.Drawing.Point(3, 3)
        Me.optDefaultDir.Name = "optDefaultDir"
        Me.optDefaultDir.Size = New System.Drawing.Size(190, 20)
        Me.optDefaultDir.TabIndex = 8
        Me.optDefaultDir.Values.Text = "Use default directory (WINDIR)"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(386, 363)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(10)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Enabled = False
        Me.cmdImport.Location = New System.Drawing.Point(10, 346)
        Me.cmdImport.Margin = New System.Windows.Forms.Padding(10, 10, 0, 10)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(366, 42)
        Me.cmdImport.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdImport.StateCommon.Content.Padding = New System.Windows.Forms.Padding(20, -1, -1, -1)
        Me.cmdImport.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.cmdImport.TabIndex = 12
        Me.cmdImport.Values.Image = CType(resources.GetObject("cmdImport.Values.Image"), System.Drawing.Image)
        Me.cmdImport.Values.Text = "Start &Import"
        '
        'panelQuestion1
        '
        Me.panelQuestion1.Controls.Add(Me.cmdBrowseFile)
        Me.panelQuestion1.Controls.Add(Me.txtSelectedFile)
        Me.panelQuestion1.Controls.Add(Me.lblBrowseFile)
        Me.panelQuestion1.Controls.Add(Me.lblQuestion1)
        Me.panelQuestion1.Controls.Add(Me.KryptonPanel1)
        Me.panelQuestion1.Location = New System.Drawing.Point(64, 92)
        Me.panelQuestion1.Name = "panelQuestion1"
        Me.panelQuestion1.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelQuestion1.Size = New System.Drawing.Size(408, 120)
        Me.panelQuestion1.TabIndex = 8
        Me.panelQuestion1.Visible = False
        '
        'cmdBrowseFile
        '
        Me.cmdBrowseFile.AutoSize = True
        Me.cmdBrowseFile.Location = New System.Drawing.Point(376, 90)
        Me.cmdBrowseFile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseFile.Name = "cmdBrowseFile"
        Me.cmdBrowseFile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseFile.TabIndex = 7
        Me.cmdBrowseFile.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseFile.Values.Text = ""
        '
        'txtSelectedFile
        '
        Me.txtSelectedFile.Location = New System.Drawing.Point(142, 94)
        Me.txtSelectedFile.Name = "txtSelectedFile"
        Me.txtSelectedFile.Size = New System.Drawing.Size(228, 20)
        Me.txtSelectedFile.TabIndex = 6
        '
        'lblBrowseFile
        '
        Me.lblBrowseFile.Location = New System.Drawing.Point(11, 94)
        Me.lblBrowseFile.Name = "lblBrowseFile"
        Me.lblBrowseFile.Size = New System.Drawing.Size(125, 20)
        Me.lblBrowseFile.TabIndex = 8
        Me.lblBrowseFile.Values.Text = "Select configuration :"
        '
        'lblQuestion1
        '
        Me.lblQuestion1.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.lblQuestion1.Location = New System.Drawing.Point(3, 3)
        Me.lblQuestion1.Name = "lblQuestion1"
        Me.lblQuestion1.Size = New System.Drawing.Size(344, 26)
        Me.lblQuestion1.TabIndex = 6
        Me.lblQuestion1.Values.Text = "Do you want to import all configuration files or just one?"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.optJustOne)
        Me.KryptonPanel1.Controls.Add(Me.optAll)
        Me.KryptonPanel1.Location = New System.Drawing.Point(55, 35)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(301, 53)
        Me.KryptonPanel1.TabIndex = 7
        '
        'optJustOne
        '
        Me.optJustOne.Checked = True
        Me.optJustOne.Location = New System.Drawing.Point(3, 29)
        Me.optJustOne.Name = "optJustOne"
        Me.optJustOne.Size = New System.Drawing.Size(258, 20)
        Me.optJustOne.TabIndex = 5
        Me.optJustOne.Values.Text = "Just one specific configuration file (browse)"
        '
        'optAll
        '
        Me.optAll.Location = New System.Drawing.Point(3, 3)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(239, 20)
        Me.optAll.TabIndex = 4
        Me.optAll.Values.Text = "All configuration files (including shared)"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.DropDownWidth = 140
        Me.cmbType.Items.AddRange(New Object() {"FST-Pro Lite v1", "FST-Pro v6"})
        Me.cmbType.Location = New System.Drawing.Point(206, 56)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(154, 21)
        Me.cmbType.TabIndex = 1
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel2.Location = New System.Drawing.Point(109, 53)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(91, 26)
        Me.KryptonLabel2.TabIndex = 4
        Me.KryptonLabel2.Values.Text = "Import from :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(199, 29)
        Me.KryptonLabel1.TabIndex = 3
        Me.KryptonLabel1.Values.Text = "Import Configuration"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stMain})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 398)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(486, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stMain
        '
        Me.stMain.Name = "stMain"
        Me.stMain.Size = New System.Drawing.Size(471, 17)
        Me.stMain.Spring = True
        Me.stMain.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 420)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.panelQuestionLite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelQuestionLite.ResumeLayout(False)
        Me.panelQuestionLite.PerformLayout()
        CType(Me.panelQuestion2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelQuestion2.ResumeLayout(False)
        Me.panelQuestion2.PerformLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        CType(Me.panelQuestion1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelQuestion1.ResumeLayout(False)
        Me.panelQuestion1.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Friend WithEvents cmbType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents panelQuestion1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblQuestion1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents optJustOne As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optAll As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdImport As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents panelQuestion2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents optSpecifyDir As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDefaultDir As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdBrowseFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSelectedFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblBrowseFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents panelQuestionLite As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdBrowseLite As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFileLite As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSelectDir As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblError As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stMain As System.Windows.Forms.ToolStripStatusLabel

End Class
