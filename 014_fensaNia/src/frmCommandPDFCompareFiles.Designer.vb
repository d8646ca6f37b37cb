<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFCompareFiles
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtToPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picToPage = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseSource2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSourcefile2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSource2 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtFromPage = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picFromPage = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutput = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutput = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutput = New System.Windows.Forms.PictureBox()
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
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 276)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtToPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picToPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFromPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFromPage)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutput)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtSourcefile1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picSource1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 276)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel6.Location = New System.Drawing.Point(290, 208)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(86, 22)
        Me.KryptonLabel6.TabIndex = 149
        Me.KryptonLabel6.Values.Text = "* optional"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(199, 182)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(61, 20)
        Me.KryptonLabel5.TabIndex = 148
        Me.KryptonLabel5.Values.Text = ""
        '
        'txtToPage
        '
        Me.txtToPage.Location = New System.Drawing.Point(290, 182)
        Me.txtToPage.Name = "txtToPage"
        Me.txtToPage.Size = New System.Drawing.Size(78, 20)
        Me.txtToPage.TabIndex = 8
        Me.txtToPage.Text = "1"
        '
        'picToPage
        '
        Me.picToPage.BackColor = System.Drawing.Color.Transparent
        Me.picToPage.Image = My.Resources.Resources.pin_blue
        Me.picToPage.Location = New System.Drawing.Point(268, 184)
        Me.picToPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picToPage.Name = "picToPage"
        Me.picToPage.Size = New System.Drawing.Size(16, 16)
        Me.picToPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picToPage.TabIndex = 147
        Me.picToPage.TabStop = False
        '
        'cmdBrowseSource2
        '
        Me.cmdBrowseSource2.AutoSize = True
        Me.cmdBrowseSource2.Location = New System.Drawing.Point(374, 75)
        Me.cmdBrowseSource2.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseSource2.Name = "cmdBrowseSource2"
        Me.cmdBrowseSource2.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseSource2.TabIndex = 4
        Me.cmdBrowseSource2.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseSource2.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(31, 57)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(104, 20)
        Me.KryptonLabel4.TabIndex = 145
        Me.KryptonLabel4.Values.Text = "File of second import"
        '
        'txtSourcefile2
        '
        Me.txtSourcefile2.Location = New System.Drawing.Point(35, 79)
        Me.txtSourcefile2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSourcefile2.Name = "txtSourcefile2"
        Me.txtSourcefile2.Size = New System.Drawing.Size(333, 20)
        Me.txtSourcefile2.TabIndex = 3
        '
        'picSource2
        '
        Me.picSource2.BackColor = System.Drawing.Color.Transparent
        Me.picSource2.Image = My.Resources.Resources.pin_blue
        Me.picSource2.Location = New System.Drawing.Point(13, 81)
        Me.picSource2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSource2.Name = "picSource2"
        Me.picSource2.Size = New System.Drawing.Size(16, 16)
        Me.picSource2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSource2.TabIndex = 144
        Me.picSource2.TabStop = False
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(185, 156)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel3.TabIndex = 141
        Me.KryptonLabel3.Values.Text = "From page "
        '
        'txtFromPage
        '
        Me.txtFromPage.Location = New System.Drawing.Point(290, 156)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(78, 20)
        Me.txtFromPage.TabIndex = 7
        Me.txtFromPage.Text = "1"
        '
        'picFromPage
        '
        Me.picFromPage.BackColor = System.Drawing.Color.Transparent
        Me.picFromPage.Image = My.Resources.Resources.pin_blue
        Me.picFromPage.Location = New System.Drawing.Point(268, 158)
        Me.picFromPage.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picFromPage.Name = "picFromPage"
        Me.picFromPage.Size = New System.Drawing.Size(16, 16)
        Me.picFromPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFromPage.TabIndex = 140
        Me.picFromPage.TabStop = False
        '
        'cmdBrowseOutput
        '
        Me.cmdBrowseOutput.AutoSize = True
        Me.cmdBrowseOutput.Location = New System.Drawing.Point(374, 123)
        Me.cmdBrowseOutput.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutput.Name = "cmdBrowseOutput"
        Me.cmdBrowseOutput.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutput.TabIndex = 6
        Me.cmdBrowseOutput.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdBrowseOutput.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(31, 105)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(137, 20)
        Me.KryptonLabel2.TabIndex = 139
        Me.KryptonLabel2.Values.Text = "Merged Output PDF file"
        '
        'txtOutput
        '
        Me.txtOutput.Location = New System.Drawing.Point(35, 127)
        Me.txtOutput.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(333, 20)
        Me.txtOutput.TabIndex = 5
        '
        'picOutput
        '
        Me.picOutput.BackColor = System.Drawing.Color.Transparent
        Me.picOutput.Image = My.Resources.Resources.pin_blue
        Me.picOutput.Location = New System.Drawing.Point(13, 129)
        Me.picOutput.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutput.Name = "picOutput"
        Me.picOutput.Size = New System.Drawing.Size(16, 16)
        Me.picOutput.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutput.TabIndex = 138
        Me.picOutput.TabStop = False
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
        Me.KryptonLabel1.Size = New System.Drawing.Size(104, 20)
        Me.KryptonLabel1.TabIndex = 137
        Me.KryptonLabel1.Values.Text = "File of first import"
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
        Me.picSource1.TabIndex = 136
        Me.picSource1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(288, 238)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(49, 238)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(233, 25)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Values.Text = "&OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_pdftools
        Me.picIcon.Location = New System.Drawing.Point(11, 231)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 135
        Me.picIcon.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.SetToolTip(Me.picIcon, "Example Labs")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandPDFCompareFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 276)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandPDFCompareFiles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compare with ..."
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdBrowseSource2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtToPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picToPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
