<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandReschedule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandReschedule))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.picIconSmall = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picValue = New System.Windows.Forms.PictureBox()
        Me.optDate = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optTomorrow = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPlusMonths = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPlusWW = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPlusDD = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPlusHH = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optPlusMM = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optInterval = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picValue, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(300, 179)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtValue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picValue)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optDate)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optTomorrow)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPlusMonths)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPlusWW)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPlusDD)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPlusHH)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optPlusMM)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optInterval)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(300, 179)
        Me.KryptonGroup1.TabIndex = 0
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(46, 136)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 78
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(61, 107)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel1.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel1.TabIndex = 77
        Me.KryptonLabel1.Text = "Value :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Value :"
        '
        'txtValue
        '
        Me.txtValue.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtValue.Location = New System.Drawing.Point(132, 107)
        Me.txtValue.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtValue.Size = New System.Drawing.Size(140, 20)
        Me.txtValue.TabIndex = 76
        '
        'picValue
        '
        Me.picValue.BackColor = System.Drawing.Color.Transparent
        Me.picValue.Image = CType(resources.GetObject("picValue.Image"), System.Drawing.Image)
        Me.picValue.Location = New System.Drawing.Point(110, 109)
        Me.picValue.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picValue.Name = "picValue"
        Me.picValue.Size = New System.Drawing.Size(16, 16)
        Me.picValue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picValue.TabIndex = 75
        Me.picValue.TabStop = False
        '
        'optDate
        '
        Me.optDate.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optDate.Location = New System.Drawing.Point(132, 77)
        Me.optDate.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optDate.Name = "optDate"
        Me.optDate.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optDate.Size = New System.Drawing.Size(160, 20)
        Me.optDate.TabIndex = 74
        Me.optDate.Text = "At dd-mmm-yyyy hh:mm"
        Me.optDate.Values.ExtraText = ""
        Me.optDate.Values.Image = Nothing
        Me.optDate.Values.Text = "At dd-mmm-yyyy hh:mm"
        '
        'optTomorrow
        '
        Me.optTomorrow.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optTomorrow.Location = New System.Drawing.Point(132, 54)
        Me.optTomorrow.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optTomorrow.Name = "optTomorrow"
        Me.optTomorrow.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optTomorrow.Size = New System.Drawing.Size(134, 20)
        Me.optTomorrow.TabIndex = 73
        Me.optTomorrow.Text = "Tomorrow at hh:mm"
        Me.optTomorrow.Values.ExtraText = ""
        Me.optTomorrow.Values.Image = Nothing
        Me.optTomorrow.Values.Text = "Tomorrow at hh:mm"
        '
        'optPlusMonths
        '
        Me.optPlusMonths.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlusMonths.Location = New System.Drawing.Point(132, 31)
        Me.optPlusMonths.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optPlusMonths.Name = "optPlusMonths"
        Me.optPlusMonths.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlusMonths.Size = New System.Drawing.Size(100, 20)
        Me.optPlusMonths.TabIndex = 72
        Me.optPlusMonths.Text = "Plus n Months"
        Me.optPlusMonths.Values.ExtraText = ""
        Me.optPlusMonths.Values.Image = Nothing
        Me.optPlusMonths.Values.Text = "Plus n Months"
        '
        'optPlusWW
        '
        Me.optPlusWW.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlusWW.Location = New System.Drawing.Point(132, 8)
        Me.optPlusWW.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optPlusWW.Name = "optPlusWW"
        Me.optPlusWW.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlusWW.Size = New System.Drawing.Size(94, 20)
        Me.optPlusWW.TabIndex = 71
        Me.optPlusWW.Text = "Plus n Weeks"
        Me.optPlusWW.Values.ExtraText = ""
        Me.optPlusWW.Values.Image = Nothing
        Me.optPlusWW.Values.Text = "Plus n Weeks"
        '
        'optPlusDD
        '
        Me.optPlusDD.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlusDD.Location = New System.Drawing.Point(8, 77)
        Me.optPlusDD.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optPlusDD.Name = "optPlusDD"
        Me.optPlusDD.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlusDD.Size = New System.Drawing.Size(85, 20)
        Me.optPlusDD.TabIndex = 70
        Me.optPlusDD.Text = "Plus n Days"
        Me.optPlusDD.Values.ExtraText = ""
        Me.optPlusDD.Values.Image = Nothing
        Me.optPlusDD.Values.Text = "Plus n Days"
        '
        'optPlusHH
        '
        Me.optPlusHH.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlusHH.Location = New System.Drawing.Point(8, 54)
        Me.optPlusHH.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optPlusHH.Name = "optPlusHH"
        Me.optPlusHH.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlusHH.Size = New System.Drawing.Size(91, 20)
        Me.optPlusHH.TabIndex = 69
        Me.optPlusHH.Text = "Plus n Hours"
        Me.optPlusHH.Values.ExtraText = ""
        Me.optPlusHH.Values.Image = Nothing
        Me.optPlusHH.Values.Text = "Plus n Hours"
        '
        'optPlusMM
        '
        Me.optPlusMM.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optPlusMM.Location = New System.Drawing.Point(8, 31)
        Me.optPlusMM.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.optPlusMM.Name = "optPlusMM"
        Me.optPlusMM.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optPlusMM.Size = New System.Drawing.Size(102, 20)
        Me.optPlusMM.TabIndex = 68
        Me.optPlusMM.Text = "Plus n Minutes"
        Me.optPlusMM.Values.ExtraText = ""
        Me.optPlusMM.Values.Image = Nothing
        Me.optPlusMM.Values.Text = "Plus n Minutes"
        '
        'optInterval
        '
        Me.optInterval.Checked = True
        Me.optInterval.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optInterval.Location = New System.Drawing.Point(8, 8)
        Me.optInterval.Name = "optInterval"
        Me.optInterval.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.optInterval.Size = New System.Drawing.Size(118, 20)
        Me.optInterval.TabIndex = 67
        Me.optInterval.Text = "Interval (seconds)"
        Me.optInterval.Values.ExtraText = ""
        Me.optInterval.Values.Image = Nothing
        Me.optInterval.Values.Text = "Interval (seconds)"
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(202, 142)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdCancel.Size = New System.Drawing.Size(85, 25)
        Me.cmdCancel.TabIndex = 66
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(46, 142)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdOk.Size = New System.Drawing.Size(150, 25)
        Me.cmdOk.TabIndex = 65
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(8, 135)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 64
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandReschedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 179)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandReschedule"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reschedule Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents optDate As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optTomorrow As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPlusMonths As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPlusWW As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPlusDD As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPlusHH As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPlusMM As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optInterval As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtValue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picValue As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
End Class
