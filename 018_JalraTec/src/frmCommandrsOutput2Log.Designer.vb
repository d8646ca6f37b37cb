<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandrsOutput2Log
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandrsOutput2Log))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmbConversionTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picConversionTable = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picInputHandle = New System.Windows.Forms.PictureBox()
        Me.cmbInputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picDelimiter = New System.Windows.Forms.PictureBox()
        Me.txtDelimiter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkShowHeaders = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkShowLineNumbers = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(296, 224)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkShowLineNumbers)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkShowHeaders)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDelimiter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDelimiter)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbConversionTable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picConversionTable)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(296, 224)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 178)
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
        Me.cmdCancel.Location = New System.Drawing.Point(196, 185)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(86, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 185)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(142, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 178)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 178
        Me.picIcon.TabStop = False
        '
        'cmbConversionTable
        '
        Me.cmbConversionTable.DropDownWidth = 207
        Me.cmbConversionTable.Location = New System.Drawing.Point(28, 78)
        Me.cmbConversionTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbConversionTable.Name = "cmbConversionTable"
        Me.cmbConversionTable.Size = New System.Drawing.Size(254, 21)
        Me.cmbConversionTable.TabIndex = 2
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(23, 56)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(155, 20)
        Me.KryptonLabel6.TabIndex = 193
        Me.KryptonLabel6.Values.Text = "Internal Conversion Table :"
        '
        'picConversionTable
        '
        Me.picConversionTable.BackColor = System.Drawing.Color.Transparent
        Me.picConversionTable.Image = CType(resources.GetObject("picConversionTable.Image"), System.Drawing.Image)
        Me.picConversionTable.Location = New System.Drawing.Point(6, 81)
        Me.picConversionTable.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picConversionTable.Name = "picConversionTable"
        Me.picConversionTable.Size = New System.Drawing.Size(16, 16)
        Me.picConversionTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConversionTable.TabIndex = 192
        Me.picConversionTable.TabStop = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(24, 10)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 191
        Me.KryptonLabel2.Values.Text = "Source Handle :"
        '
        'picInputHandle
        '
        Me.picInputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picInputHandle.Image = CType(resources.GetObject("picInputHandle.Image"), System.Drawing.Image)
        Me.picInputHandle.Location = New System.Drawing.Point(6, 35)
        Me.picInputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picInputHandle.Name = "picInputHandle"
        Me.picInputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picInputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputHandle.TabIndex = 190
        Me.picInputHandle.TabStop = False
        '
        'cmbInputHandle
        '
        Me.cmbInputHandle.DropDownWidth = 207
        Me.cmbInputHandle.Location = New System.Drawing.Point(28, 32)
        Me.cmbInputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbInputHandle.Name = "cmbInputHandle"
        Me.cmbInputHandle.Size = New System.Drawing.Size(254, 21)
        Me.cmbInputHandle.TabIndex = 1
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(48, 105)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(66, 20)
        Me.KryptonLabel1.TabIndex = 195
        Me.KryptonLabel1.Values.Text = "Delimiter :"
        '
        'picDelimiter
        '
        Me.picDelimiter.BackColor = System.Drawing.Color.Transparent
        Me.picDelimiter.Image = CType(resources.GetObject("picDelimiter.Image"), System.Drawing.Image)
        Me.picDelimiter.Location = New System.Drawing.Point(116, 107)
        Me.picDelimiter.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picDelimiter.Name = "picDelimiter"
        Me.picDelimiter.Size = New System.Drawing.Size(16, 16)
        Me.picDelimiter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDelimiter.TabIndex = 196
        Me.picDelimiter.TabStop = False
        '
        'txtDelimiter
        '
        Me.txtDelimiter.Location = New System.Drawing.Point(138, 105)
        Me.txtDelimiter.Name = "txtDelimiter"
        Me.txtDelimiter.Size = New System.Drawing.Size(144, 20)
        Me.txtDelimiter.TabIndex = 3
        Me.txtDelimiter.Text = "#"
        '
        'chkShowHeaders
        '
        Me.chkShowHeaders.Location = New System.Drawing.Point(138, 131)
        Me.chkShowHeaders.Name = "chkShowHeaders"
        Me.chkShowHeaders.Size = New System.Drawing.Size(101, 20)
        Me.chkShowHeaders.TabIndex = 4
        Me.chkShowHeaders.Values.Text = "Show Headers"
        '
        'chkShowLineNumbers
        '
        Me.chkShowLineNumbers.Location = New System.Drawing.Point(138, 157)
        Me.chkShowLineNumbers.Name = "chkShowLineNumbers"
        Me.chkShowLineNumbers.Size = New System.Drawing.Size(132, 20)
        Me.chkShowLineNumbers.TabIndex = 5
        Me.chkShowLineNumbers.Values.Text = "Show Line Numbers"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandrsOutput2Log
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(296, 224)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandrsOutput2Log"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "rsOutput2Log Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDelimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbConversionTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picConversionTable As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picInputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbInputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkShowLineNumbers As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkShowHeaders As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDelimiter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
