<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandrsFunction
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandrsFunction))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.lblOption3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOption3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOption3 = New System.Windows.Forms.PictureBox
        Me.lblOption2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOption2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOption2 = New System.Windows.Forms.PictureBox
        Me.lblOption1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtOption1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picOption1 = New System.Windows.Forms.PictureBox
        Me.cmbFunction = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmbOutputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.lblDestinationHandle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picOutputHandle = New System.Windows.Forms.PictureBox
        Me.lblSourceHandle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picInputHandle = New System.Windows.Forms.PictureBox
        Me.cmbInputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picOption3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOption2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOption1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(379, 352)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblOption3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOption3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOption3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblOption2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOption2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOption2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblOption1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtOption1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOption1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbFunction)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbOutputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblDestinationHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picOutputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblSourceHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbInputHandle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(379, 352)
        Me.KryptonGroup1.TabIndex = 0
        '
        'lblOption3
        '
        Me.lblOption3.Enabled = False
        Me.lblOption3.Location = New System.Drawing.Point(32, 251)
        Me.lblOption3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblOption3.Name = "lblOption3"
        Me.lblOption3.Size = New System.Drawing.Size(65, 20)
        Me.lblOption3.TabIndex = 210
        Me.lblOption3.Values.Text = "Option 1 :"
        '
        'txtOption3
        '
        Me.txtOption3.Enabled = False
        Me.txtOption3.Location = New System.Drawing.Point(37, 273)
        Me.txtOption3.Name = "txtOption3"
        Me.txtOption3.Size = New System.Drawing.Size(328, 20)
        Me.txtOption3.TabIndex = 6
        '
        'picOption3
        '
        Me.picOption3.BackColor = System.Drawing.Color.Transparent
        Me.picOption3.Enabled = False
        Me.picOption3.Image = CType(resources.GetObject("picOption3.Image"), System.Drawing.Image)
        Me.picOption3.Location = New System.Drawing.Point(15, 275)
        Me.picOption3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picOption3.Name = "picOption3"
        Me.picOption3.Size = New System.Drawing.Size(16, 16)
        Me.picOption3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOption3.TabIndex = 208
        Me.picOption3.TabStop = False
        '
        'lblOption2
        '
        Me.lblOption2.Enabled = False
        Me.lblOption2.Location = New System.Drawing.Point(32, 206)
        Me.lblOption2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblOption2.Name = "lblOption2"
        Me.lblOption2.Size = New System.Drawing.Size(65, 20)
        Me.lblOption2.TabIndex = 207
        Me.lblOption2.Values.Text = "Option 1 :"
        '
        'txtOption2
        '
        Me.txtOption2.Enabled = False
        Me.txtOption2.Location = New System.Drawing.Point(37, 228)
        Me.txtOption2.Name = "txtOption2"
        Me.txtOption2.Size = New System.Drawing.Size(328, 20)
        Me.txtOption2.TabIndex = 5
        '
        'picOption2
        '
        Me.picOption2.BackColor = System.Drawing.Color.Transparent
        Me.picOption2.Enabled = False
        Me.picOption2.Image = CType(resources.GetObject("picOption2.Image"), System.Drawing.Image)
        Me.picOption2.Location = New System.Drawing.Point(15, 230)
        Me.picOption2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picOption2.Name = "picOption2"
        Me.picOption2.Size = New System.Drawing.Size(16, 16)
        Me.picOption2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOption2.TabIndex = 205
        Me.picOption2.TabStop = False
        '
        'lblOption1
        '
        Me.lblOption1.Enabled = False
        Me.lblOption1.Location = New System.Drawing.Point(32, 161)
        Me.lblOption1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblOption1.Name = "lblOption1"
        Me.lblOption1.Size = New System.Drawing.Size(65, 20)
        Me.lblOption1.TabIndex = 204
        Me.lblOption1.Values.Text = "Option 1 :"
        '
        'txtOption1
        '
        Me.txtOption1.Enabled = False
        Me.txtOption1.Location = New System.Drawing.Point(37, 183)
        Me.txtOption1.Name = "txtOption1"
        Me.txtOption1.Size = New System.Drawing.Size(328, 20)
        Me.txtOption1.TabIndex = 4
        '
        'picOption1
        '
        Me.picOption1.BackColor = System.Drawing.Color.Transparent
        Me.picOption1.Enabled = False
        Me.picOption1.Image = CType(resources.GetObject("picOption1.Image"), System.Drawing.Image)
        Me.picOption1.Location = New System.Drawing.Point(15, 185)
        Me.picOption1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picOption1.Name = "picOption1"
        Me.picOption1.Size = New System.Drawing.Size(16, 16)
        Me.picOption1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOption1.TabIndex = 202
        Me.picOption1.TabStop = False
        '
        'cmbFunction
        '
        Me.cmbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction.DropDownWidth = 207
        Me.cmbFunction.Items.AddRange(New Object() {"Cumul", "GetPIDs"})
        Me.cmbFunction.Location = New System.Drawing.Point(37, 124)
        Me.cmbFunction.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbFunction.Name = "cmbFunction"
        Me.cmbFunction.Size = New System.Drawing.Size(254, 21)
        Me.cmbFunction.TabIndex = 3
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(32, 102)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel1.TabIndex = 201
        Me.KryptonLabel1.Values.Text = "Function :"
        '
        'cmbOutputHandle
        '
        Me.cmbOutputHandle.DropDownWidth = 207
        Me.cmbOutputHandle.Location = New System.Drawing.Point(37, 78)
        Me.cmbOutputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbOutputHandle.Name = "cmbOutputHandle"
        Me.cmbOutputHandle.Size = New System.Drawing.Size(254, 21)
        Me.cmbOutputHandle.TabIndex = 2
        '
        'lblDestinationHandle
        '
        Me.lblDestinationHandle.Location = New System.Drawing.Point(32, 56)
        Me.lblDestinationHandle.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblDestinationHandle.Name = "lblDestinationHandle"
        Me.lblDestinationHandle.Size = New System.Drawing.Size(121, 20)
        Me.lblDestinationHandle.TabIndex = 199
        Me.lblDestinationHandle.Values.Text = "Destination Handle :"
        '
        'picOutputHandle
        '
        Me.picOutputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picOutputHandle.Image = CType(resources.GetObject("picOutputHandle.Image"), System.Drawing.Image)
        Me.picOutputHandle.Location = New System.Drawing.Point(15, 81)
        Me.picOutputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picOutputHandle.Name = "picOutputHandle"
        Me.picOutputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picOutputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputHandle.TabIndex = 198
        Me.picOutputHandle.TabStop = False
        '
        'lblSourceHandle
        '
        Me.lblSourceHandle.Location = New System.Drawing.Point(33, 10)
        Me.lblSourceHandle.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblSourceHandle.Name = "lblSourceHandle"
        Me.lblSourceHandle.Size = New System.Drawing.Size(96, 20)
        Me.lblSourceHandle.TabIndex = 197
        Me.lblSourceHandle.Values.Text = "Source Handle :"
        '
        'picInputHandle
        '
        Me.picInputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picInputHandle.Image = CType(resources.GetObject("picInputHandle.Image"), System.Drawing.Image)
        Me.picInputHandle.Location = New System.Drawing.Point(15, 35)
        Me.picInputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picInputHandle.Name = "picInputHandle"
        Me.picInputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picInputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputHandle.TabIndex = 196
        Me.picInputHandle.TabStop = False
        '
        'cmbInputHandle
        '
        Me.cmbInputHandle.DropDownWidth = 207
        Me.cmbInputHandle.Location = New System.Drawing.Point(37, 32)
        Me.cmbInputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbInputHandle.Name = "cmbInputHandle"
        Me.cmbInputHandle.Size = New System.Drawing.Size(254, 21)
        Me.cmbInputHandle.TabIndex = 1
        '
        'picIconSmall
        '
        Me.picIconSmall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 306)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 98
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(254, 313)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 313)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(200, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 306)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 95
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandrsFunction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 352)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandrsFunction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "rsFunction Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picOption3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOption2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOption1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()
        InitializeComponent()
    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmbOutputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblDestinationHandle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picOutputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents lblSourceHandle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picInputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbInputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbFunction As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblOption3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOption3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOption3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOption2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOption2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOption2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblOption1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOption1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOption1 As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
