<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandOnCondition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandOnCondition))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkCase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmbOperator = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtData2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picData2 = New System.Windows.Forms.PictureBox
        Me.txtData1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.picData1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup3.Panel.SuspendLayout()
        Me.KryptonGroup3.SuspendLayout()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup2.Panel.SuspendLayout()
        Me.KryptonGroup2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup3)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonPanel.PanelBackStyle = CType(56, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel.Size = New System.Drawing.Size(592, 261)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup3
        '
        Me.KryptonGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup3.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup3.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup3.Name = "KryptonGroup3"
        Me.KryptonGroup3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        '
        'KryptonGroup3.Panel
        '
        Me.KryptonGroup3.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonGroup2)
        Me.KryptonGroup3.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Panel6)
        Me.KryptonGroup3.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup3.Panel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonGroup3.Panel.Controls.Add(Me.Panel5)
        Me.KryptonGroup3.Size = New System.Drawing.Size(592, 261)
        Me.KryptonGroup3.TabIndex = 1
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(45, 217)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 76
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator2.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator2.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.CloseButton.Text = ""
        Me.KryptonNavigator2.Button.CloseButton.UniqueName = "01DB8755BB9F414001DB8755BB9F4140"
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator2.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.ContextButton.Text = ""
        Me.KryptonNavigator2.Button.ContextButton.UniqueName = "E621ED06BAA34C59E621ED06BAA34C59"
        Me.KryptonNavigator2.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator2.Button.NextButton.Image = Nothing
        Me.KryptonNavigator2.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.NextButton.Text = ""
        Me.KryptonNavigator2.Button.NextButton.UniqueName = "BFE7FDCC466A4A14BFE7FDCC466A4A14"
        Me.KryptonNavigator2.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator2.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator2.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator2.Button.PreviousButton.Text = ""
        Me.KryptonNavigator2.Button.PreviousButton.UniqueName = "04E4334812F344C104E4334812F344C1"
        Me.KryptonNavigator2.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator2.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator2.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(111, 12)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(373, 123)
        Me.KryptonNavigator2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator2.TabIndex = 61
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkCase)
        Me.KryptonPage2.Controls.Add(Me.cmbOperator)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage2.Controls.Add(Me.txtData2)
        Me.KryptonPage2.Controls.Add(Me.picData2)
        Me.KryptonPage2.Controls.Add(Me.txtData1)
        Me.KryptonPage2.Controls.Add(Me.picData1)
        Me.KryptonPage2.Flags = 65535
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(369, 99)
        Me.KryptonPage2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage2.Text = "KryptonPage2"
        Me.KryptonPage2.TextTitle = "Condition"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "825A32111DAE468F825A32111DAE468F"
        '
        'chkCase
        '
        Me.chkCase.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCase.Location = New System.Drawing.Point(255, 41)
        Me.chkCase.Name = "chkCase"
        Me.chkCase.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.chkCase.Size = New System.Drawing.Size(101, 20)
        Me.chkCase.TabIndex = 28
        Me.chkCase.Text = "Case-sensitive"
        Me.chkCase.Values.ExtraText = ""
        Me.chkCase.Values.Image = Nothing
        Me.chkCase.Values.Text = "Case-sensitive"
        '
        'cmbOperator
        '
        Me.cmbOperator.DropBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.cmbOperator.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperator.DropDownWidth = 150
        Me.cmbOperator.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbOperator.Items.AddRange(New Object() {"ContainsString", "DirectoryExists", "Equals", "EqualsString", "FileContainsString", "FileExists", "GreaterEquals", "GreaterEqualsString", "GreaterThen", "GreaterThenString", "IsEven", "IsOdd", "Left", "LessEquals", "LessEqualsString", "LessThen", "LessThenString", "NotEquals", "NotEqualsString", "ProcesRunning", "RegExpTest", "Right", "ServiceRunning", "SubString", "WindowExists"})
        Me.cmbOperator.ItemStyle = CType(12, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbOperator.Location = New System.Drawing.Point(99, 40)
        Me.cmbOperator.Name = "cmbOperator"
        Me.cmbOperator.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbOperator.Size = New System.Drawing.Size(150, 21)
        Me.cmbOperator.TabIndex = 27
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(6, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(25, 37)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel1.Size = New System.Drawing.Size(72, 26)
        Me.KryptonLabel1.TabIndex = 26
        Me.KryptonLabel1.Text = "Operator :"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "Operator :"
        '
        'txtData2
        '
        Me.txtData2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData2.Location = New System.Drawing.Point(27, 70)
        Me.txtData2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtData2.Name = "txtData2"
        Me.txtData2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtData2.Size = New System.Drawing.Size(325, 20)
        Me.txtData2.TabIndex = 25
        '
        'picData2
        '
        Me.picData2.BackColor = System.Drawing.Color.Transparent
        Me.picData2.Image = CType(resources.GetObject("picData2.Image"), System.Drawing.Image)
        Me.picData2.Location = New System.Drawing.Point(5, 72)
        Me.picData2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picData2.Name = "picData2"
        Me.picData2.Size = New System.Drawing.Size(16, 16)
        Me.picData2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData2.TabIndex = 24
        Me.picData2.TabStop = False
        '
        'txtData1
        '
        Me.txtData1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData1.Location = New System.Drawing.Point(27, 10)
        Me.txtData1.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtData1.Name = "txtData1"
        Me.txtData1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtData1.Size = New System.Drawing.Size(325, 20)
        Me.txtData1.TabIndex = 23
        '
        'picData1
        '
        Me.picData1.BackColor = System.Drawing.Color.Transparent
        Me.picData1.Image = CType(resources.GetObject("picData1.Image"), System.Drawing.Image)
        Me.picData1.Location = New System.Drawing.Point(5, 12)
        Me.picData1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picData1.Name = "picData1"
        Me.picData1.Size = New System.Drawing.Size(16, 16)
        Me.picData1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData1.TabIndex = 22
        Me.picData1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(468, 225)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 60
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.ExtraText = ""
        Me.cmdCancel.Values.Image = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'KryptonGroup2
        '
        Me.KryptonGroup2.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup2.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup2.Location = New System.Drawing.Point(297, 160)
        Me.KryptonGroup2.Name = "KryptonGroup2"
        Me.KryptonGroup2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        '
        'KryptonGroup2.Panel
        '
        Me.KryptonGroup2.Panel.Controls.Add(Me.Panel3)
        Me.KryptonGroup2.Size = New System.Drawing.Size(283, 44)
        Me.KryptonGroup2.TabIndex = 65
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel3.Controls.Add(Me.KryptonLabel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(279, 40)
        Me.Panel3.TabIndex = 64
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel5.Size = New System.Drawing.Size(279, 40)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.DarkRed
        Me.KryptonLabel5.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel5.TabIndex = 0
        Me.KryptonLabel5.Text = "Execute Red Branch on False"
        Me.KryptonLabel5.Values.ExtraText = ""
        Me.KryptonLabel5.Values.Image = Nothing
        Me.KryptonLabel5.Values.Text = "Execute Red Branch on False"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(45, 225)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdOk.Size = New System.Drawing.Size(417, 25)
        Me.cmdOk.TabIndex = 59
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.ExtraText = ""
        Me.cmdOk.Values.Image = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdOk.Values.Text = "&Ok"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.DarkRed
        Me.Panel6.Location = New System.Drawing.Point(383, 90)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(3, 3, 200, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(3, 88)
        Me.Panel6.TabIndex = 67
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(7, 218)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 58
        Me.picIcon.TabStop = False
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(7, 160)
        Me.KryptonGroup1.Margin = New System.Windows.Forms.Padding(3, 20, 3, 3)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.Panel1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(283, 44)
        Me.KryptonGroup1.TabIndex = 62
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.KryptonLabel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(279, 40)
        Me.Panel1.TabIndex = 63
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel2.Size = New System.Drawing.Size(279, 40)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel2.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel2.TabIndex = 0
        Me.KryptonLabel2.Text = "Execute Green Branch on True"
        Me.KryptonLabel2.Values.ExtraText = ""
        Me.KryptonLabel2.Values.Image = Nothing
        Me.KryptonLabel2.Values.Text = "Execute Green Branch on True"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Green
        Me.Panel5.Location = New System.Drawing.Point(207, 90)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(200, 3, 3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(3, 88)
        Me.Panel5.TabIndex = 66
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel2.Controls.Add(Me.KryptonLabel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 52)
        Me.Panel2.TabIndex = 63
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel3.Size = New System.Drawing.Size(281, 52)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel3.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel3.TabIndex = 0
        Me.KryptonLabel3.Text = "Execute Green Branch on True"
        Me.KryptonLabel3.Values.ExtraText = ""
        Me.KryptonLabel3.Values.Image = Nothing
        Me.KryptonLabel3.Values.Text = "Execute Green Branch on True"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel4.Controls.Add(Me.KryptonLabel4)
        Me.Panel4.Location = New System.Drawing.Point(27, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(155, 48)
        Me.Panel4.TabIndex = 63
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldControl
        Me.KryptonLabel4.Location = New System.Drawing.Point(17, 27)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel4.Size = New System.Drawing.Size(275, 29)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Green
        Me.KryptonLabel4.StateCommon.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Center
        Me.KryptonLabel4.TabIndex = 0
        Me.KryptonLabel4.Text = "Execute Green Branch on True"
        Me.KryptonLabel4.Values.ExtraText = ""
        Me.KryptonLabel4.Values.Image = Nothing
        Me.KryptonLabel4.Values.Text = "Execute Green Branch on True"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandOnCondition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 261)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandOnCondition"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OnCondition Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.Panel.ResumeLayout(False)
        Me.KryptonGroup3.Panel.PerformLayout()
        CType(Me.KryptonGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup3.ResumeLayout(False)
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbOperator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbOperator As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtData2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picData1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkCase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
End Class
