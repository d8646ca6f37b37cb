<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInput
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lblTextlabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtData = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lblTextlabel)
        Me.KryptonPanel.Controls.Add(Me.txtData)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        '
        'lblTextlabel
        '
        Me.lblTextlabel.Location = New System.Drawing.Point(8, 8)
        Me.lblTextlabel.Name = "lblTextlabel"
        Me.lblTextlabel.Size = New System.Drawing.Size(290, 20)
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(12, 32)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(286, 20)
        Me.txtData.TabIndex = 0
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(12, 64)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(140, 25)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(158, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(140, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'frmInput
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(310, 100)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmInput"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblTextlabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtData As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
