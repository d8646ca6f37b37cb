<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrialReminder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrialReminder))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblBuyLInk = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.cmdContinue = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.lblRemain = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lblWelcome = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel.Controls.Add(Me.lblBuyLInk)
        Me.KryptonPanel.Controls.Add(Me.cmdContinue)
        Me.KryptonPanel.Controls.Add(Me.lblRemain)
        Me.KryptonPanel.Controls.Add(Me.lblWelcome)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(496, 147)
        Me.KryptonPanel.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 103)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'lblBuyLInk
        '
        Me.lblBuyLInk.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.lblBuyLInk.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.lblBuyLInk.Location = New System.Drawing.Point(61, 109)
        Me.lblBuyLInk.Name = "lblBuyLInk"
        Me.lblBuyLInk.Size = New System.Drawing.Size(202, 26)
        Me.lblBuyLInk.TabIndex = 10
        Me.lblBuyLInk.Values.Text = "Buy FileScan Tool Pro Lite online"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(342, 100)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(142, 35)
        Me.cmdContinue.TabIndex = 9
        Me.cmdContinue.Values.Text = "Continue >>"
        '
        'lblRemain
        '
        Me.lblRemain.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.lblRemain.Location = New System.Drawing.Point(12, 56)
        Me.lblRemain.Name = "lblRemain"
        Me.lblRemain.Size = New System.Drawing.Size(251, 29)
        Me.lblRemain.TabIndex = 2
        Me.lblRemain.Values.Text = "Remaining trial-period text"
        '
        'lblWelcome
        '
        Me.lblWelcome.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.lblWelcome.Location = New System.Drawing.Point(12, 12)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(422, 29)
        Me.lblWelcome.StateCommon.ShortText.Color1 = System.Drawing.Color.Maroon
        Me.lblWelcome.TabIndex = 1
        Me.lblWelcome.Values.Text = "Welcome to the trial-version of [productname]"
        '
        'frmTrialReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTrialReminder"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblWelcome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblRemain As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdContinue As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblBuyLInk As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
