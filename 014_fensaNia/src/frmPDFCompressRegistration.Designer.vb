<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPDFCompressRegistration
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.groupRegister = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txtUserName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdRegister = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtCompanyName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txtSerialNumber = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.groupRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupRegister.Panel.SuspendLayout()
        Me.groupRegister.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.groupRegister)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonPanel.Size = New System.Drawing.Size(442, 190)
        Me.KryptonPanel.TabIndex = 0
        '
        'groupRegister
        '
        Me.groupRegister.CaptionStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.groupRegister.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.groupRegister.Location = New System.Drawing.Point(12, 4)
        Me.groupRegister.Name = "groupRegister"
        '
        'groupRegister.Panel
        '
        Me.groupRegister.Panel.Controls.Add(Me.txtUserName)
        Me.groupRegister.Panel.Controls.Add(Me.cmdRegister)
        Me.groupRegister.Panel.Controls.Add(Me.KryptonLabel1)
        Me.groupRegister.Panel.Controls.Add(Me.KryptonLabel3)
        Me.groupRegister.Panel.Controls.Add(Me.txtCompanyName)
        Me.groupRegister.Panel.Controls.Add(Me.txtSerialNumber)
        Me.groupRegister.Panel.Controls.Add(Me.KryptonLabel2)
        Me.groupRegister.Size = New System.Drawing.Size(418, 175)
        Me.groupRegister.TabIndex = 173
        Me.groupRegister.Values.Heading = "You should register your program"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(124, 10)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(272, 20)
        Me.txtUserName.TabIndex = 1
        '
        'cmdRegister
        '
        Me.cmdRegister.Location = New System.Drawing.Point(124, 110)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(125, 25)
        Me.cmdRegister.TabIndex = 4
        Me.cmdRegister.Values.Text = "Register"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(38, 7)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(83, 26)
        Me.KryptonLabel1.TabIndex = 168
        Me.KryptonLabel1.Values.Text = "User Name:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(18, 73)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(103, 26)
        Me.KryptonLabel3.TabIndex = 172
        Me.KryptonLabel3.Values.Text = "Serial Number:"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(124, 43)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(272, 20)
        Me.txtCompanyName.TabIndex = 2
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.Location = New System.Drawing.Point(124, 76)
        Me.txtSerialNumber.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(272, 20)
        Me.txtSerialNumber.TabIndex = 3
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(9, 40)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(112, 26)
        Me.KryptonLabel2.TabIndex = 170
        Me.KryptonLabel2.Values.Text = "Company Name:"
        '
        'frmPDFCompressRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 190)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPDFCompressRegistration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.groupRegister.Panel.ResumeLayout(False)
        Me.groupRegister.Panel.PerformLayout()
        CType(Me.groupRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupRegister.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSerialNumber As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCompanyName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUserName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdRegister As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents groupRegister As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
End Class
