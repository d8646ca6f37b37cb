<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandCollectErrors
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandCollectErrors))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.optStart = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optStop = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optClear = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optExport = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.txtExportFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.chkClearAfterExport = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblSeparator = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSeparator = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.picIconSmall)
        Me.KryptonPanel.Controls.Add(Me.optStart)
        Me.KryptonPanel.Controls.Add(Me.optStop)
        Me.KryptonPanel.Controls.Add(Me.optClear)
        Me.KryptonPanel.Controls.Add(Me.optExport)
        Me.KryptonPanel.Controls.Add(Me.txtExportFile)
        Me.KryptonPanel.Controls.Add(Me.cmdBrowse)
        Me.KryptonPanel.Controls.Add(Me.chkClearAfterExport)
        Me.KryptonPanel.Controls.Add(Me.lblSeparator)
        Me.KryptonPanel.Controls.Add(Me.txtSeparator)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(12, 12)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(20, 52)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.Visible = False
        '
        'optStart
        '
        Me.optStart.Location = New System.Drawing.Point(60, 12)
        Me.optStart.Size = New System.Drawing.Size(200, 20)
        Me.optStart.Values.Text = "Start collecting errors"
        '
        'optStop
        '
        Me.optStop.Location = New System.Drawing.Point(60, 36)
        Me.optStop.Size = New System.Drawing.Size(200, 20)
        Me.optStop.Values.Text = "Stop collecting errors"
        '
        'optClear
        '
        Me.optClear.Location = New System.Drawing.Point(60, 60)
        Me.optClear.Size = New System.Drawing.Size(200, 20)
        Me.optClear.Values.Text = "Clear the collected errors"
        '
        'optExport
        '
        Me.optExport.Location = New System.Drawing.Point(60, 84)
        Me.optExport.Size = New System.Drawing.Size(200, 20)
        Me.optExport.Values.Text = "Export the collected errors to :"
        '
        'txtExportFile
        '
        Me.txtExportFile.Location = New System.Drawing.Point(78, 108)
        Me.txtExportFile.Size = New System.Drawing.Size(250, 20)
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(332, 106)
        Me.cmdBrowse.Size = New System.Drawing.Size(30, 24)
        Me.cmdBrowse.Values.Text = "..."
        '
        'chkClearAfterExport
        '
        Me.chkClearAfterExport.Location = New System.Drawing.Point(78, 134)
        Me.chkClearAfterExport.Size = New System.Drawing.Size(200, 20)
        Me.chkClearAfterExport.Values.Text = "Clear the errors after the export"
        '
        'lblSeparator
        '
        Me.lblSeparator.Location = New System.Drawing.Point(78, 160)
        Me.lblSeparator.Size = New System.Drawing.Size(110, 20)
        Me.lblSeparator.Values.Text = "Field separator :"
        '
        'txtSeparator
        '
        Me.txtSeparator.Location = New System.Drawing.Point(192, 158)
        Me.txtSeparator.Size = New System.Drawing.Size(40, 20)
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(60, 192)
        Me.cmdOk.Size = New System.Drawing.Size(148, 25)
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(214, 192)
        Me.cmdCancel.Size = New System.Drawing.Size(148, 25)
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'frmCommandCollectErrors
        '
        Me.ClientSize = New System.Drawing.Size(374, 228)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandCollectErrors"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CollectErrors"
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents optStart As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optStop As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optClear As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optExport As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtExportFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkClearAfterExport As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSeparator As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSeparator As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
