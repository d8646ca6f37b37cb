Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandrsExport2File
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandrsExport2File))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.optWord2007 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optWord2003 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optExcel2007 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optExcel2003 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optXML = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optHTML = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPDF = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optCSV = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtOutputfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picOutputfile = New System.Windows.Forms.PictureBox()
        Me.cmdBrowseOutputfile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picInputHandle = New System.Windows.Forms.PictureBox()
        Me.cmbInputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picOutputfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(361, 280)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.optWord2007)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optWord2003)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optExcel2007)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optExcel2003)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optXML)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optHTML)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPDF)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optCSV)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOutputfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutputfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseOutputfile)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(361, 280)
        Me.KryptonGroup1.TabIndex = 0
        '
        'optWord2007
        '
        Me.optWord2007.Location = New System.Drawing.Point(140, 145)
        Me.optWord2007.Name = "optWord2007"
        Me.optWord2007.Size = New System.Drawing.Size(77, 20)
        Me.optWord2007.TabIndex = 9
        Me.optWord2007.Values.Text = "All Doc"
        '
        'optWord2003
        '
        Me.optWord2003.Location = New System.Drawing.Point(48, 145)
        Me.optWord2003.Name = "optWord2003"
        Me.optWord2003.Size = New System.Drawing.Size(77, 20)
        Me.optWord2003.TabIndex = 8
        Me.optWord2003.Values.Text = "Doc"
        '
        'optExcel2007
        '
        Me.optExcel2007.Location = New System.Drawing.Point(140, 119)
        Me.optExcel2007.Name = "optExcel2007"
        Me.optExcel2007.Size = New System.Drawing.Size(76, 20)
        Me.optExcel2007.TabIndex = 7
        Me.optExcel2007.Values.Text = "Xlsx(2007)"
        '
        'optExcel2003
        '
        Me.optExcel2003.Location = New System.Drawing.Point(48, 119)
        Me.optExcel2003.Name = "optExcel2003"
        Me.optExcel2003.Size = New System.Drawing.Size(76, 20)
        Me.optExcel2003.TabIndex = 6
        Me.optExcel2003.Values.Text = "Xls(2003)"
        '
        'optXML
        '
        Me.optXML.Location = New System.Drawing.Point(193, 93)
        Me.optXML.Name = "optXML"
        Me.optXML.Size = New System.Drawing.Size(42, 20)
        Me.optXML.TabIndex = 5
        Me.optXML.Values.Text = "XML"
        '
        'optHTML
        '
        Me.optHTML.Location = New System.Drawing.Point(140, 93)
        Me.optHTML.Name = "optHTML"
        Me.optHTML.Size = New System.Drawing.Size(47, 20)
        Me.optHTML.TabIndex = 4
        Me.optHTML.Values.Text = "Html"
        '
        'optPDF
        '
        Me.optPDF.Location = New System.Drawing.Point(93, 93)
        Me.optPDF.Name = "optPDF"
        Me.optPDF.Size = New System.Drawing.Size(41, 20)
        Me.optPDF.TabIndex = 3
        Me.optPDF.Values.Text = "PDF"
        '
        'optCSV
        '
        Me.optCSV.Checked = True
        Me.optCSV.Location = New System.Drawing.Point(48, 93)
        Me.optCSV.Name = "optCSV"
        Me.optCSV.Size = New System.Drawing.Size(39, 20)
        Me.optCSV.TabIndex = 2
        Me.optCSV.Values.Text = "CSV"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(27, 61)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(99, 26)
        Me.KryptonLabel3.TabIndex = 189
        Me.KryptonLabel3.Values.Text = "Output format:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(27, 176)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel1.TabIndex = 187
        Me.KryptonLabel1.Values.Text = "Output file:"
        '
        'txtOutputfile
        '
        Me.txtOutputfile.Location = New System.Drawing.Point(31, 198)
        Me.txtOutputfile.Name = "txtOutputfile"
        Me.txtOutputfile.Size = New System.Drawing.Size(285, 20)
        Me.txtOutputfile.TabIndex = 10
        '
        'picOutputfile
        '
        Me.picOutputfile.BackColor = System.Drawing.Color.Transparent
        Me.picOutputfile.Image = CType(resources.GetObject("picOutputfile.Image"), System.Drawing.Image)
        Me.picOutputfile.Location = New System.Drawing.Point(9, 200)
        Me.picOutputfile.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picOutputfile.Name = "picOutputfile"
        Me.picOutputfile.Size = New System.Drawing.Size(16, 16)
        Me.picOutputfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputfile.TabIndex = 185
        Me.picOutputfile.TabStop = False
        '
        'cmdBrowseOutputfile
        '
        Me.cmdBrowseOutputfile.AutoSize = True
        Me.cmdBrowseOutputfile.Location = New System.Drawing.Point(322, 194)
        Me.cmdBrowseOutputfile.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdBrowseOutputfile.Name = "cmdBrowseOutputfile"
        Me.cmdBrowseOutputfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseOutputfile.TabIndex = 11
        Me.cmdBrowseOutputfile.Values.Image = CType(resources.GetObject("cmdBrowseOutputfile.Values.Image"), System.Drawing.Image)
        Me.cmdBrowseOutputfile.Values.Text = ""
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(27, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 184
        Me.KryptonLabel2.Values.Text = "Input Handle:"
        '
        'picInputHandle
        '
        Me.picInputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picInputHandle.Image = CType(resources.GetObject("picInputHandle.Image"), System.Drawing.Image)
        Me.picInputHandle.Location = New System.Drawing.Point(9, 35)
        Me.picInputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picInputHandle.Name = "picInputHandle"
        Me.picInputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picInputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputHandle.TabIndex = 183
        Me.picInputHandle.TabStop = False
        '
        'cmbInputHandle
        '
        Me.cmbInputHandle.DropDownWidth = 207
        Me.cmbInputHandle.Location = New System.Drawing.Point(31, 32)
        Me.cmbInputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbInputHandle.Name = "cmbInputHandle"
        Me.cmbInputHandle.Size = New System.Drawing.Size(316, 21)
        Me.cmbInputHandle.Sorted = True
        Me.cmbInputHandle.TabIndex = 1
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 234)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 181
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(235, 241)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(114, 25)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 241)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(181, 25)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 234)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 178
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandrsExport2File
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 280)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandrsExport2File"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Commands results"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picOutputfile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picInputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbInputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optHTML As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPDF As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optCSV As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutputfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutputfile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseOutputfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents optWord2007 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optWord2003 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optExcel2007 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optExcel2003 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optXML As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
