<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestRE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestRE))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtResult = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdReplace = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtReplaceString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtRE = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtTestString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel11)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel12)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel13)
        Me.KryptonPanel.Controls.Add(Me.cmdClose)
        Me.KryptonPanel.Controls.Add(Me.txtResult)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.cmdReplace)
        Me.KryptonPanel.Controls.Add(Me.cmdTest)
        Me.KryptonPanel.Controls.Add(Me.txtReplaceString)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel.Controls.Add(Me.txtRE)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.txtTestString)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(518, 641)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel15.Location = New System.Drawing.Point(15, 574)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(282, 14)
        Me.KryptonLabel15.TabIndex = 86
        Me.KryptonLabel15.Values.Text = "Example: \. will turn the metacharacter . in a literal ."
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel14.Location = New System.Drawing.Point(12, 548)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(402, 26)
        Me.KryptonLabel14.TabIndex = 85
        Me.KryptonLabel14.Values.Text = "Use a backslash to turn any special character into a literal character"
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel10.Location = New System.Drawing.Point(15, 526)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(235, 14)
        Me.KryptonLabel10.TabIndex = 84
        Me.KryptonLabel10.Values.Text = "(?i:string) Case-insensitive match for string"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel8.Location = New System.Drawing.Point(12, 500)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(133, 26)
        Me.KryptonLabel8.TabIndex = 83
        Me.KryptonLabel8.Values.Text = "Helpful Expressions :"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel9.Location = New System.Drawing.Point(15, 206)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(379, 46)
        Me.KryptonLabel9.TabIndex = 82
        Me.KryptonLabel9.Values.Text = ". Matches any one character " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[...] Matches any character listed between the brackets " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[^..." & _
            ".] Matches any character except those listed between the brackets"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel7.Location = New System.Drawing.Point(12, 180)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(202, 26)
        Me.KryptonLabel7.TabIndex = 81
        Me.KryptonLabel7.Values.Text = "Single-Character Metacharacters"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel6.Location = New System.Drawing.Point(12, 388)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(84, 26)
        Me.KryptonLabel6.TabIndex = 80
        Me.KryptonLabel6.Values.Text = "Quantifiers :"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = CType(1, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel5.Location = New System.Drawing.Point(10, 152)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(236, 29)
        Me.KryptonLabel5.TabIndex = 79
        Me.KryptonLabel5.Values.Text = "Regular Expression Basics"
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel11.Location = New System.Drawing.Point(15, 414)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(502, 78)
        Me.KryptonLabel11.TabIndex = 78
        Me.KryptonLabel11.Values.Text = resources.GetString("KryptonLabel11.Values.Text")
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel12.Location = New System.Drawing.Point(12, 260)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(67, 26)
        Me.KryptonLabel12.TabIndex = 77
        Me.KryptonLabel12.Values.Text = "Anchors :"
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = CType(7, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel13.Location = New System.Drawing.Point(15, 286)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(346, 94)
        Me.KryptonLabel13.TabIndex = 76
        Me.KryptonLabel13.Values.Text = resources.GetString("KryptonLabel13.Values.Text")
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(10, 606)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(498, 25)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Values.Text = "&Close"
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(125, 121)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(383, 20)
        Me.txtResult.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.TabIndex = 9
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(77, 121)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(50, 20)
        Me.KryptonLabel4.TabIndex = 8
        Me.KryptonLabel4.Values.Text = "Result :"
        '
        'cmdReplace
        '
        Me.cmdReplace.Location = New System.Drawing.Point(221, 90)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(90, 25)
        Me.cmdReplace.TabIndex = 7
        Me.cmdReplace.Values.Text = "&Replace"
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(125, 90)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(90, 25)
        Me.cmdTest.TabIndex = 6
        Me.cmdTest.Values.Text = "&Test"
        '
        'txtReplaceString
        '
        Me.txtReplaceString.Location = New System.Drawing.Point(125, 64)
        Me.txtReplaceString.Name = "txtReplaceString"
        Me.txtReplaceString.Size = New System.Drawing.Size(383, 20)
        Me.txtReplaceString.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceString.TabIndex = 5
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(32, 64)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLabel3.TabIndex = 4
        Me.KryptonLabel3.Values.Text = "Replace String :"
        '
        'txtRE
        '
        Me.txtRE.Location = New System.Drawing.Point(125, 38)
        Me.txtRE.Name = "txtRE"
        Me.txtRE.Size = New System.Drawing.Size(383, 20)
        Me.txtRE.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRE.TabIndex = 3
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 38)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(119, 20)
        Me.KryptonLabel2.TabIndex = 2
        Me.KryptonLabel2.Values.Text = "Regular Expression :"
        '
        'txtTestString
        '
        Me.txtTestString.Location = New System.Drawing.Point(125, 12)
        Me.txtTestString.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.txtTestString.Name = "txtTestString"
        Me.txtTestString.Size = New System.Drawing.Size(383, 20)
        Me.txtTestString.StateCommon.Content.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTestString.TabIndex = 1
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(52, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Test String :"
        '
        'frmTestRE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 641)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmTestRE"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Regular-Expressions"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTestString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtRE As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtReplaceString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtResult As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdReplace As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
