<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandSetVariable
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
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkLogOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.navFunctions = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageFunction1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageFunction2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageFunction3 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageFunction4 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageFunction5 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.lblVariable1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVariable1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblFunction1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFunction1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblData11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData11 = New System.Windows.Forms.PictureBox()
        Me.txtData11 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData12 = New System.Windows.Forms.PictureBox()
        Me.txtData12 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData13 = New System.Windows.Forms.PictureBox()
        Me.txtData13 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData14 = New System.Windows.Forms.PictureBox()
        Me.txtData14 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdClear1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblVariable2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVariable2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblFunction2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFunction2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblData21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData21 = New System.Windows.Forms.PictureBox()
        Me.txtData21 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData22 = New System.Windows.Forms.PictureBox()
        Me.txtData22 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData23 = New System.Windows.Forms.PictureBox()
        Me.txtData23 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData24 = New System.Windows.Forms.PictureBox()
        Me.txtData24 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdClear2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblVariable3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVariable3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblFunction3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFunction3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblData31 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData31 = New System.Windows.Forms.PictureBox()
        Me.txtData31 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData32 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData32 = New System.Windows.Forms.PictureBox()
        Me.txtData32 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData33 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData33 = New System.Windows.Forms.PictureBox()
        Me.txtData33 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData34 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData34 = New System.Windows.Forms.PictureBox()
        Me.txtData34 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdClear3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblVariable4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVariable4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblFunction4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFunction4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblData41 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData41 = New System.Windows.Forms.PictureBox()
        Me.txtData41 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData42 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData42 = New System.Windows.Forms.PictureBox()
        Me.txtData42 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData43 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData43 = New System.Windows.Forms.PictureBox()
        Me.txtData43 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData44 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData44 = New System.Windows.Forms.PictureBox()
        Me.txtData44 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdClear4 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lblVariable5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbVariable5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblFunction5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFunction5 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.lblData51 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData51 = New System.Windows.Forms.PictureBox()
        Me.txtData51 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData52 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData52 = New System.Windows.Forms.PictureBox()
        Me.txtData52 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData53 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData53 = New System.Windows.Forms.PictureBox()
        Me.txtData53 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblData54 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picData54 = New System.Windows.Forms.PictureBox()
        Me.txtData54 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdClear5 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.navFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navFunctions.SuspendLayout()
        CType(Me.pageFunction1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFunction1.SuspendLayout()
        CType(Me.pageFunction2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFunction2.SuspendLayout()
        CType(Me.pageFunction3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFunction3.SuspendLayout()
        CType(Me.pageFunction4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFunction4.SuspendLayout()
        CType(Me.pageFunction5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageFunction5.SuspendLayout()
        CType(Me.picData11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picData54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.chkLogOnly)
        Me.KryptonPanel.Controls.Add(Me.navFunctions)
        Me.KryptonPanel.Controls.Add(Me.picIcon)
        Me.KryptonPanel.Controls.Add(Me.cmdOk)
        Me.KryptonPanel.Controls.Add(Me.cmdCancel)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(414, 336)
        Me.KryptonPanel.TabIndex = 0
        '
        'chkLogOnly
        '
        Me.chkLogOnly.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkLogOnly.Location = New System.Drawing.Point(12, 8)
        Me.chkLogOnly.Name = "chkLogOnly"
        Me.chkLogOnly.Size = New System.Drawing.Size(280, 20)
        Me.chkLogOnly.TabIndex = 1
        Me.chkLogOnly.Values.Text = "Log only function, variable and result"
        '
        'navFunctions
        '
        Me.navFunctions.AllowPageReorder = False
        Me.navFunctions.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navFunctions.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navFunctions.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navFunctions.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageFunction1, Me.pageFunction2, Me.pageFunction3, Me.pageFunction4, Me.pageFunction5})
        Me.navFunctions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navFunctions.SelectedIndex = 0
        Me.navFunctions.Location = New System.Drawing.Point(12, 32)
        Me.navFunctions.Name = "navFunctions"
        Me.navFunctions.Size = New System.Drawing.Size(390, 248)
        Me.navFunctions.TabIndex = 2
        '
        'pageFunction1
        '
        Me.pageFunction1.Controls.Add(Me.lblVariable1)
        Me.pageFunction1.Controls.Add(Me.cmbVariable1)
        Me.pageFunction1.Controls.Add(Me.lblFunction1)
        Me.pageFunction1.Controls.Add(Me.cmbFunction1)
        Me.pageFunction1.Controls.Add(Me.lblData11)
        Me.pageFunction1.Controls.Add(Me.picData11)
        Me.pageFunction1.Controls.Add(Me.txtData11)
        Me.pageFunction1.Controls.Add(Me.lblData12)
        Me.pageFunction1.Controls.Add(Me.picData12)
        Me.pageFunction1.Controls.Add(Me.txtData12)
        Me.pageFunction1.Controls.Add(Me.lblData13)
        Me.pageFunction1.Controls.Add(Me.picData13)
        Me.pageFunction1.Controls.Add(Me.txtData13)
        Me.pageFunction1.Controls.Add(Me.lblData14)
        Me.pageFunction1.Controls.Add(Me.picData14)
        Me.pageFunction1.Controls.Add(Me.txtData14)
        Me.pageFunction1.Controls.Add(Me.cmdClear1)
        Me.pageFunction1.Flags = 65535
        Me.pageFunction1.ImageSmall = My.Resources.Resources.text_code
        Me.pageFunction1.LastVisibleSet = True
        Me.pageFunction1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFunction1.Name = "pageFunction1"
        Me.pageFunction1.Size = New System.Drawing.Size(388, 221)
        Me.pageFunction1.Text = "Function 1"
        Me.pageFunction1.UniqueName = "3E41E3BCDC000E8B3E41E3BCDC000E8B"
        '
        'lblVariable1
        '
        Me.lblVariable1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblVariable1.Location = New System.Drawing.Point(30, 12)
        Me.lblVariable1.Name = "lblVariable1"
        Me.lblVariable1.Size = New System.Drawing.Size(165, 20)
        Me.lblVariable1.TabIndex = 10
        Me.lblVariable1.Values.Text = "Variable :"
        '
        'cmbVariable1
        '
        Me.cmbVariable1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbVariable1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable1.DropDownWidth = 172
        Me.cmbVariable1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbVariable1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbVariable1.Location = New System.Drawing.Point(198, 12)
        Me.cmbVariable1.Name = "cmbVariable1"
        Me.cmbVariable1.Size = New System.Drawing.Size(172, 21)
        Me.cmbVariable1.TabIndex = 11
        '
        'lblFunction1
        '
        Me.lblFunction1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFunction1.Location = New System.Drawing.Point(30, 42)
        Me.lblFunction1.Name = "lblFunction1"
        Me.lblFunction1.Size = New System.Drawing.Size(165, 20)
        Me.lblFunction1.TabIndex = 12
        Me.lblFunction1.Values.Text = "Function :"
        '
        'cmbFunction1
        '
        Me.cmbFunction1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbFunction1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction1.DropDownWidth = 172
        Me.cmbFunction1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbFunction1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbFunction1.Location = New System.Drawing.Point(198, 42)
        Me.cmbFunction1.Name = "cmbFunction1"
        Me.cmbFunction1.Size = New System.Drawing.Size(172, 21)
        Me.cmbFunction1.TabIndex = 13
        '
        'lblData11
        '
        Me.lblData11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData11.Location = New System.Drawing.Point(30, 72)
        Me.lblData11.Name = "lblData11"
        Me.lblData11.Size = New System.Drawing.Size(165, 20)
        Me.lblData11.TabIndex = 14
        Me.lblData11.Values.Text = "Data 1 :"
        '
        'picData11
        '
        Me.picData11.BackColor = System.Drawing.Color.Transparent
        Me.picData11.Image = My.Resources.Resources.pin_blue
        Me.picData11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData11.TabStop = False
        Me.picData11.Location = New System.Drawing.Point(10, 74)
        Me.picData11.Name = "picData11"
        Me.picData11.Size = New System.Drawing.Size(16, 16)
        Me.picData11.TabIndex = 15
        '
        'txtData11
        '
        Me.txtData11.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData11.Location = New System.Drawing.Point(198, 72)
        Me.txtData11.Name = "txtData11"
        Me.txtData11.Size = New System.Drawing.Size(172, 20)
        Me.txtData11.TabIndex = 16
        '
        'lblData12
        '
        Me.lblData12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData12.Location = New System.Drawing.Point(30, 102)
        Me.lblData12.Name = "lblData12"
        Me.lblData12.Size = New System.Drawing.Size(165, 20)
        Me.lblData12.TabIndex = 17
        Me.lblData12.Values.Text = "Data 2 :"
        '
        'picData12
        '
        Me.picData12.BackColor = System.Drawing.Color.Transparent
        Me.picData12.Image = My.Resources.Resources.pin_blue
        Me.picData12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData12.TabStop = False
        Me.picData12.Location = New System.Drawing.Point(10, 104)
        Me.picData12.Name = "picData12"
        Me.picData12.Size = New System.Drawing.Size(16, 16)
        Me.picData12.TabIndex = 18
        '
        'txtData12
        '
        Me.txtData12.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData12.Location = New System.Drawing.Point(198, 102)
        Me.txtData12.Name = "txtData12"
        Me.txtData12.Size = New System.Drawing.Size(172, 20)
        Me.txtData12.TabIndex = 19
        '
        'lblData13
        '
        Me.lblData13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData13.Location = New System.Drawing.Point(30, 132)
        Me.lblData13.Name = "lblData13"
        Me.lblData13.Size = New System.Drawing.Size(165, 20)
        Me.lblData13.TabIndex = 20
        Me.lblData13.Values.Text = "Data 3 :"
        '
        'picData13
        '
        Me.picData13.BackColor = System.Drawing.Color.Transparent
        Me.picData13.Image = My.Resources.Resources.pin_blue
        Me.picData13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData13.TabStop = False
        Me.picData13.Location = New System.Drawing.Point(10, 134)
        Me.picData13.Name = "picData13"
        Me.picData13.Size = New System.Drawing.Size(16, 16)
        Me.picData13.TabIndex = 21
        '
        'txtData13
        '
        Me.txtData13.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData13.Location = New System.Drawing.Point(198, 132)
        Me.txtData13.Name = "txtData13"
        Me.txtData13.Size = New System.Drawing.Size(172, 20)
        Me.txtData13.TabIndex = 22
        '
        'lblData14
        '
        Me.lblData14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData14.Location = New System.Drawing.Point(30, 162)
        Me.lblData14.Name = "lblData14"
        Me.lblData14.Size = New System.Drawing.Size(165, 20)
        Me.lblData14.TabIndex = 23
        Me.lblData14.Values.Text = "Data 4 :"
        '
        'picData14
        '
        Me.picData14.BackColor = System.Drawing.Color.Transparent
        Me.picData14.Image = My.Resources.Resources.pin_blue
        Me.picData14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData14.TabStop = False
        Me.picData14.Location = New System.Drawing.Point(10, 164)
        Me.picData14.Name = "picData14"
        Me.picData14.Size = New System.Drawing.Size(16, 16)
        Me.picData14.TabIndex = 24
        '
        'txtData14
        '
        Me.txtData14.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData14.Location = New System.Drawing.Point(198, 162)
        Me.txtData14.Name = "txtData14"
        Me.txtData14.Size = New System.Drawing.Size(172, 20)
        Me.txtData14.TabIndex = 25
        '
        'cmdClear1
        '
        Me.cmdClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClear1.Location = New System.Drawing.Point(305, 196)
        Me.cmdClear1.Name = "cmdClear1"
        Me.cmdClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear1.TabIndex = 26
        Me.cmdClear1.Values.Text = "Clear"
        '
        'pageFunction2
        '
        Me.pageFunction2.Controls.Add(Me.lblVariable2)
        Me.pageFunction2.Controls.Add(Me.cmbVariable2)
        Me.pageFunction2.Controls.Add(Me.lblFunction2)
        Me.pageFunction2.Controls.Add(Me.cmbFunction2)
        Me.pageFunction2.Controls.Add(Me.lblData21)
        Me.pageFunction2.Controls.Add(Me.picData21)
        Me.pageFunction2.Controls.Add(Me.txtData21)
        Me.pageFunction2.Controls.Add(Me.lblData22)
        Me.pageFunction2.Controls.Add(Me.picData22)
        Me.pageFunction2.Controls.Add(Me.txtData22)
        Me.pageFunction2.Controls.Add(Me.lblData23)
        Me.pageFunction2.Controls.Add(Me.picData23)
        Me.pageFunction2.Controls.Add(Me.txtData23)
        Me.pageFunction2.Controls.Add(Me.lblData24)
        Me.pageFunction2.Controls.Add(Me.picData24)
        Me.pageFunction2.Controls.Add(Me.txtData24)
        Me.pageFunction2.Controls.Add(Me.cmdClear2)
        Me.pageFunction2.Flags = 65535
        Me.pageFunction2.ImageSmall = My.Resources.Resources.text_code
        Me.pageFunction2.LastVisibleSet = True
        Me.pageFunction2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFunction2.Name = "pageFunction2"
        Me.pageFunction2.Size = New System.Drawing.Size(388, 221)
        Me.pageFunction2.Text = "Function 2"
        Me.pageFunction2.UniqueName = "5B9FEEC17922F4E35B9FEEC17922F4E3"
        '
        'lblVariable2
        '
        Me.lblVariable2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblVariable2.Location = New System.Drawing.Point(30, 12)
        Me.lblVariable2.Name = "lblVariable2"
        Me.lblVariable2.Size = New System.Drawing.Size(165, 20)
        Me.lblVariable2.TabIndex = 27
        Me.lblVariable2.Values.Text = "Variable :"
        '
        'cmbVariable2
        '
        Me.cmbVariable2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbVariable2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable2.DropDownWidth = 172
        Me.cmbVariable2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbVariable2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbVariable2.Location = New System.Drawing.Point(198, 12)
        Me.cmbVariable2.Name = "cmbVariable2"
        Me.cmbVariable2.Size = New System.Drawing.Size(172, 21)
        Me.cmbVariable2.TabIndex = 28
        '
        'lblFunction2
        '
        Me.lblFunction2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFunction2.Location = New System.Drawing.Point(30, 42)
        Me.lblFunction2.Name = "lblFunction2"
        Me.lblFunction2.Size = New System.Drawing.Size(165, 20)
        Me.lblFunction2.TabIndex = 29
        Me.lblFunction2.Values.Text = "Function :"
        '
        'cmbFunction2
        '
        Me.cmbFunction2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbFunction2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction2.DropDownWidth = 172
        Me.cmbFunction2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbFunction2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbFunction2.Location = New System.Drawing.Point(198, 42)
        Me.cmbFunction2.Name = "cmbFunction2"
        Me.cmbFunction2.Size = New System.Drawing.Size(172, 21)
        Me.cmbFunction2.TabIndex = 30
        '
        'lblData21
        '
        Me.lblData21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData21.Location = New System.Drawing.Point(30, 72)
        Me.lblData21.Name = "lblData21"
        Me.lblData21.Size = New System.Drawing.Size(165, 20)
        Me.lblData21.TabIndex = 31
        Me.lblData21.Values.Text = "Data 1 :"
        '
        'picData21
        '
        Me.picData21.BackColor = System.Drawing.Color.Transparent
        Me.picData21.Image = My.Resources.Resources.pin_blue
        Me.picData21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData21.TabStop = False
        Me.picData21.Location = New System.Drawing.Point(10, 74)
        Me.picData21.Name = "picData21"
        Me.picData21.Size = New System.Drawing.Size(16, 16)
        Me.picData21.TabIndex = 32
        '
        'txtData21
        '
        Me.txtData21.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData21.Location = New System.Drawing.Point(198, 72)
        Me.txtData21.Name = "txtData21"
        Me.txtData21.Size = New System.Drawing.Size(172, 20)
        Me.txtData21.TabIndex = 33
        '
        'lblData22
        '
        Me.lblData22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData22.Location = New System.Drawing.Point(30, 102)
        Me.lblData22.Name = "lblData22"
        Me.lblData22.Size = New System.Drawing.Size(165, 20)
        Me.lblData22.TabIndex = 34
        Me.lblData22.Values.Text = "Data 2 :"
        '
        'picData22
        '
        Me.picData22.BackColor = System.Drawing.Color.Transparent
        Me.picData22.Image = My.Resources.Resources.pin_blue
        Me.picData22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData22.TabStop = False
        Me.picData22.Location = New System.Drawing.Point(10, 104)
        Me.picData22.Name = "picData22"
        Me.picData22.Size = New System.Drawing.Size(16, 16)
        Me.picData22.TabIndex = 35
        '
        'txtData22
        '
        Me.txtData22.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData22.Location = New System.Drawing.Point(198, 102)
        Me.txtData22.Name = "txtData22"
        Me.txtData22.Size = New System.Drawing.Size(172, 20)
        Me.txtData22.TabIndex = 36
        '
        'lblData23
        '
        Me.lblData23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData23.Location = New System.Drawing.Point(30, 132)
        Me.lblData23.Name = "lblData23"
        Me.lblData23.Size = New System.Drawing.Size(165, 20)
        Me.lblData23.TabIndex = 37
        Me.lblData23.Values.Text = "Data 3 :"
        '
        'picData23
        '
        Me.picData23.BackColor = System.Drawing.Color.Transparent
        Me.picData23.Image = My.Resources.Resources.pin_blue
        Me.picData23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData23.TabStop = False
        Me.picData23.Location = New System.Drawing.Point(10, 134)
        Me.picData23.Name = "picData23"
        Me.picData23.Size = New System.Drawing.Size(16, 16)
        Me.picData23.TabIndex = 38
        '
        'txtData23
        '
        Me.txtData23.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData23.Location = New System.Drawing.Point(198, 132)
        Me.txtData23.Name = "txtData23"
        Me.txtData23.Size = New System.Drawing.Size(172, 20)
        Me.txtData23.TabIndex = 39
        '
        'lblData24
        '
        Me.lblData24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData24.Location = New System.Drawing.Point(30, 162)
        Me.lblData24.Name = "lblData24"
        Me.lblData24.Size = New System.Drawing.Size(165, 20)
        Me.lblData24.TabIndex = 40
        Me.lblData24.Values.Text = "Data 4 :"
        '
        'picData24
        '
        Me.picData24.BackColor = System.Drawing.Color.Transparent
        Me.picData24.Image = My.Resources.Resources.pin_blue
        Me.picData24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData24.TabStop = False
        Me.picData24.Location = New System.Drawing.Point(10, 164)
        Me.picData24.Name = "picData24"
        Me.picData24.Size = New System.Drawing.Size(16, 16)
        Me.picData24.TabIndex = 41
        '
        'txtData24
        '
        Me.txtData24.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData24.Location = New System.Drawing.Point(198, 162)
        Me.txtData24.Name = "txtData24"
        Me.txtData24.Size = New System.Drawing.Size(172, 20)
        Me.txtData24.TabIndex = 42
        '
        'cmdClear2
        '
        Me.cmdClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClear2.Location = New System.Drawing.Point(305, 196)
        Me.cmdClear2.Name = "cmdClear2"
        Me.cmdClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear2.TabIndex = 43
        Me.cmdClear2.Values.Text = "Clear"
        '
        'pageFunction3
        '
        Me.pageFunction3.Controls.Add(Me.lblVariable3)
        Me.pageFunction3.Controls.Add(Me.cmbVariable3)
        Me.pageFunction3.Controls.Add(Me.lblFunction3)
        Me.pageFunction3.Controls.Add(Me.cmbFunction3)
        Me.pageFunction3.Controls.Add(Me.lblData31)
        Me.pageFunction3.Controls.Add(Me.picData31)
        Me.pageFunction3.Controls.Add(Me.txtData31)
        Me.pageFunction3.Controls.Add(Me.lblData32)
        Me.pageFunction3.Controls.Add(Me.picData32)
        Me.pageFunction3.Controls.Add(Me.txtData32)
        Me.pageFunction3.Controls.Add(Me.lblData33)
        Me.pageFunction3.Controls.Add(Me.picData33)
        Me.pageFunction3.Controls.Add(Me.txtData33)
        Me.pageFunction3.Controls.Add(Me.lblData34)
        Me.pageFunction3.Controls.Add(Me.picData34)
        Me.pageFunction3.Controls.Add(Me.txtData34)
        Me.pageFunction3.Controls.Add(Me.cmdClear3)
        Me.pageFunction3.Flags = 65535
        Me.pageFunction3.ImageSmall = My.Resources.Resources.text_code
        Me.pageFunction3.LastVisibleSet = True
        Me.pageFunction3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFunction3.Name = "pageFunction3"
        Me.pageFunction3.Size = New System.Drawing.Size(388, 221)
        Me.pageFunction3.Text = "Function 3"
        Me.pageFunction3.UniqueName = "0C250C63F5A2E6720C250C63F5A2E672"
        '
        'lblVariable3
        '
        Me.lblVariable3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblVariable3.Location = New System.Drawing.Point(30, 12)
        Me.lblVariable3.Name = "lblVariable3"
        Me.lblVariable3.Size = New System.Drawing.Size(165, 20)
        Me.lblVariable3.TabIndex = 44
        Me.lblVariable3.Values.Text = "Variable :"
        '
        'cmbVariable3
        '
        Me.cmbVariable3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbVariable3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable3.DropDownWidth = 172
        Me.cmbVariable3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbVariable3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbVariable3.Location = New System.Drawing.Point(198, 12)
        Me.cmbVariable3.Name = "cmbVariable3"
        Me.cmbVariable3.Size = New System.Drawing.Size(172, 21)
        Me.cmbVariable3.TabIndex = 45
        '
        'lblFunction3
        '
        Me.lblFunction3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFunction3.Location = New System.Drawing.Point(30, 42)
        Me.lblFunction3.Name = "lblFunction3"
        Me.lblFunction3.Size = New System.Drawing.Size(165, 20)
        Me.lblFunction3.TabIndex = 46
        Me.lblFunction3.Values.Text = "Function :"
        '
        'cmbFunction3
        '
        Me.cmbFunction3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbFunction3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction3.DropDownWidth = 172
        Me.cmbFunction3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbFunction3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbFunction3.Location = New System.Drawing.Point(198, 42)
        Me.cmbFunction3.Name = "cmbFunction3"
        Me.cmbFunction3.Size = New System.Drawing.Size(172, 21)
        Me.cmbFunction3.TabIndex = 47
        '
        'lblData31
        '
        Me.lblData31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData31.Location = New System.Drawing.Point(30, 72)
        Me.lblData31.Name = "lblData31"
        Me.lblData31.Size = New System.Drawing.Size(165, 20)
        Me.lblData31.TabIndex = 48
        Me.lblData31.Values.Text = "Data 1 :"
        '
        'picData31
        '
        Me.picData31.BackColor = System.Drawing.Color.Transparent
        Me.picData31.Image = My.Resources.Resources.pin_blue
        Me.picData31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData31.TabStop = False
        Me.picData31.Location = New System.Drawing.Point(10, 74)
        Me.picData31.Name = "picData31"
        Me.picData31.Size = New System.Drawing.Size(16, 16)
        Me.picData31.TabIndex = 49
        '
        'txtData31
        '
        Me.txtData31.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData31.Location = New System.Drawing.Point(198, 72)
        Me.txtData31.Name = "txtData31"
        Me.txtData31.Size = New System.Drawing.Size(172, 20)
        Me.txtData31.TabIndex = 50
        '
        'lblData32
        '
        Me.lblData32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData32.Location = New System.Drawing.Point(30, 102)
        Me.lblData32.Name = "lblData32"
        Me.lblData32.Size = New System.Drawing.Size(165, 20)
        Me.lblData32.TabIndex = 51
        Me.lblData32.Values.Text = "Data 2 :"
        '
        'picData32
        '
        Me.picData32.BackColor = System.Drawing.Color.Transparent
        Me.picData32.Image = My.Resources.Resources.pin_blue
        Me.picData32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData32.TabStop = False
        Me.picData32.Location = New System.Drawing.Point(10, 104)
        Me.picData32.Name = "picData32"
        Me.picData32.Size = New System.Drawing.Size(16, 16)
        Me.picData32.TabIndex = 52
        '
        'txtData32
        '
        Me.txtData32.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData32.Location = New System.Drawing.Point(198, 102)
        Me.txtData32.Name = "txtData32"
        Me.txtData32.Size = New System.Drawing.Size(172, 20)
        Me.txtData32.TabIndex = 53
        '
        'lblData33
        '
        Me.lblData33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData33.Location = New System.Drawing.Point(30, 132)
        Me.lblData33.Name = "lblData33"
        Me.lblData33.Size = New System.Drawing.Size(165, 20)
        Me.lblData33.TabIndex = 54
        Me.lblData33.Values.Text = "Data 3 :"
        '
        'picData33
        '
        Me.picData33.BackColor = System.Drawing.Color.Transparent
        Me.picData33.Image = My.Resources.Resources.pin_blue
        Me.picData33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData33.TabStop = False
        Me.picData33.Location = New System.Drawing.Point(10, 134)
        Me.picData33.Name = "picData33"
        Me.picData33.Size = New System.Drawing.Size(16, 16)
        Me.picData33.TabIndex = 55
        '
        'txtData33
        '
        Me.txtData33.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData33.Location = New System.Drawing.Point(198, 132)
        Me.txtData33.Name = "txtData33"
        Me.txtData33.Size = New System.Drawing.Size(172, 20)
        Me.txtData33.TabIndex = 56
        '
        'lblData34
        '
        Me.lblData34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData34.Location = New System.Drawing.Point(30, 162)
        Me.lblData34.Name = "lblData34"
        Me.lblData34.Size = New System.Drawing.Size(165, 20)
        Me.lblData34.TabIndex = 57
        Me.lblData34.Values.Text = "Data 4 :"
        '
        'picData34
        '
        Me.picData34.BackColor = System.Drawing.Color.Transparent
        Me.picData34.Image = My.Resources.Resources.pin_blue
        Me.picData34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData34.TabStop = False
        Me.picData34.Location = New System.Drawing.Point(10, 164)
        Me.picData34.Name = "picData34"
        Me.picData34.Size = New System.Drawing.Size(16, 16)
        Me.picData34.TabIndex = 58
        '
        'txtData34
        '
        Me.txtData34.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData34.Location = New System.Drawing.Point(198, 162)
        Me.txtData34.Name = "txtData34"
        Me.txtData34.Size = New System.Drawing.Size(172, 20)
        Me.txtData34.TabIndex = 59
        '
        'cmdClear3
        '
        Me.cmdClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClear3.Location = New System.Drawing.Point(305, 196)
        Me.cmdClear3.Name = "cmdClear3"
        Me.cmdClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear3.TabIndex = 60
        Me.cmdClear3.Values.Text = "Clear"
        '
        'pageFunction4
        '
        Me.pageFunction4.Controls.Add(Me.lblVariable4)
        Me.pageFunction4.Controls.Add(Me.cmbVariable4)
        Me.pageFunction4.Controls.Add(Me.lblFunction4)
        Me.pageFunction4.Controls.Add(Me.cmbFunction4)
        Me.pageFunction4.Controls.Add(Me.lblData41)
        Me.pageFunction4.Controls.Add(Me.picData41)
        Me.pageFunction4.Controls.Add(Me.txtData41)
        Me.pageFunction4.Controls.Add(Me.lblData42)
        Me.pageFunction4.Controls.Add(Me.picData42)
        Me.pageFunction4.Controls.Add(Me.txtData42)
        Me.pageFunction4.Controls.Add(Me.lblData43)
        Me.pageFunction4.Controls.Add(Me.picData43)
        Me.pageFunction4.Controls.Add(Me.txtData43)
        Me.pageFunction4.Controls.Add(Me.lblData44)
        Me.pageFunction4.Controls.Add(Me.picData44)
        Me.pageFunction4.Controls.Add(Me.txtData44)
        Me.pageFunction4.Controls.Add(Me.cmdClear4)
        Me.pageFunction4.Flags = 65535
        Me.pageFunction4.ImageSmall = My.Resources.Resources.text_code
        Me.pageFunction4.LastVisibleSet = True
        Me.pageFunction4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFunction4.Name = "pageFunction4"
        Me.pageFunction4.Size = New System.Drawing.Size(388, 221)
        Me.pageFunction4.Text = "Function 4"
        Me.pageFunction4.UniqueName = "C7E1EF1A35EB893CC7E1EF1A35EB893C"
        '
        'lblVariable4
        '
        Me.lblVariable4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblVariable4.Location = New System.Drawing.Point(30, 12)
        Me.lblVariable4.Name = "lblVariable4"
        Me.lblVariable4.Size = New System.Drawing.Size(165, 20)
        Me.lblVariable4.TabIndex = 61
        Me.lblVariable4.Values.Text = "Variable :"
        '
        'cmbVariable4
        '
        Me.cmbVariable4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbVariable4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable4.DropDownWidth = 172
        Me.cmbVariable4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbVariable4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbVariable4.Location = New System.Drawing.Point(198, 12)
        Me.cmbVariable4.Name = "cmbVariable4"
        Me.cmbVariable4.Size = New System.Drawing.Size(172, 21)
        Me.cmbVariable4.TabIndex = 62
        '
        'lblFunction4
        '
        Me.lblFunction4.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFunction4.Location = New System.Drawing.Point(30, 42)
        Me.lblFunction4.Name = "lblFunction4"
        Me.lblFunction4.Size = New System.Drawing.Size(165, 20)
        Me.lblFunction4.TabIndex = 63
        Me.lblFunction4.Values.Text = "Function :"
        '
        'cmbFunction4
        '
        Me.cmbFunction4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbFunction4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction4.DropDownWidth = 172
        Me.cmbFunction4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbFunction4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbFunction4.Location = New System.Drawing.Point(198, 42)
        Me.cmbFunction4.Name = "cmbFunction4"
        Me.cmbFunction4.Size = New System.Drawing.Size(172, 21)
        Me.cmbFunction4.TabIndex = 64
        '
        'lblData41
        '
        Me.lblData41.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData41.Location = New System.Drawing.Point(30, 72)
        Me.lblData41.Name = "lblData41"
        Me.lblData41.Size = New System.Drawing.Size(165, 20)
        Me.lblData41.TabIndex = 65
        Me.lblData41.Values.Text = "Data 1 :"
        '
        'picData41
        '
        Me.picData41.BackColor = System.Drawing.Color.Transparent
        Me.picData41.Image = My.Resources.Resources.pin_blue
        Me.picData41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData41.TabStop = False
        Me.picData41.Location = New System.Drawing.Point(10, 74)
        Me.picData41.Name = "picData41"
        Me.picData41.Size = New System.Drawing.Size(16, 16)
        Me.picData41.TabIndex = 66
        '
        'txtData41
        '
        Me.txtData41.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData41.Location = New System.Drawing.Point(198, 72)
        Me.txtData41.Name = "txtData41"
        Me.txtData41.Size = New System.Drawing.Size(172, 20)
        Me.txtData41.TabIndex = 67
        '
        'lblData42
        '
        Me.lblData42.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData42.Location = New System.Drawing.Point(30, 102)
        Me.lblData42.Name = "lblData42"
        Me.lblData42.Size = New System.Drawing.Size(165, 20)
        Me.lblData42.TabIndex = 68
        Me.lblData42.Values.Text = "Data 2 :"
        '
        'picData42
        '
        Me.picData42.BackColor = System.Drawing.Color.Transparent
        Me.picData42.Image = My.Resources.Resources.pin_blue
        Me.picData42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData42.TabStop = False
        Me.picData42.Location = New System.Drawing.Point(10, 104)
        Me.picData42.Name = "picData42"
        Me.picData42.Size = New System.Drawing.Size(16, 16)
        Me.picData42.TabIndex = 69
        '
        'txtData42
        '
        Me.txtData42.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData42.Location = New System.Drawing.Point(198, 102)
        Me.txtData42.Name = "txtData42"
        Me.txtData42.Size = New System.Drawing.Size(172, 20)
        Me.txtData42.TabIndex = 70
        '
        'lblData43
        '
        Me.lblData43.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData43.Location = New System.Drawing.Point(30, 132)
        Me.lblData43.Name = "lblData43"
        Me.lblData43.Size = New System.Drawing.Size(165, 20)
        Me.lblData43.TabIndex = 71
        Me.lblData43.Values.Text = "Data 3 :"
        '
        'picData43
        '
        Me.picData43.BackColor = System.Drawing.Color.Transparent
        Me.picData43.Image = My.Resources.Resources.pin_blue
        Me.picData43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData43.TabStop = False
        Me.picData43.Location = New System.Drawing.Point(10, 134)
        Me.picData43.Name = "picData43"
        Me.picData43.Size = New System.Drawing.Size(16, 16)
        Me.picData43.TabIndex = 72
        '
        'txtData43
        '
        Me.txtData43.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData43.Location = New System.Drawing.Point(198, 132)
        Me.txtData43.Name = "txtData43"
        Me.txtData43.Size = New System.Drawing.Size(172, 20)
        Me.txtData43.TabIndex = 73
        '
        'lblData44
        '
        Me.lblData44.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData44.Location = New System.Drawing.Point(30, 162)
        Me.lblData44.Name = "lblData44"
        Me.lblData44.Size = New System.Drawing.Size(165, 20)
        Me.lblData44.TabIndex = 74
        Me.lblData44.Values.Text = "Data 4 :"
        '
        'picData44
        '
        Me.picData44.BackColor = System.Drawing.Color.Transparent
        Me.picData44.Image = My.Resources.Resources.pin_blue
        Me.picData44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData44.TabStop = False
        Me.picData44.Location = New System.Drawing.Point(10, 164)
        Me.picData44.Name = "picData44"
        Me.picData44.Size = New System.Drawing.Size(16, 16)
        Me.picData44.TabIndex = 75
        '
        'txtData44
        '
        Me.txtData44.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData44.Location = New System.Drawing.Point(198, 162)
        Me.txtData44.Name = "txtData44"
        Me.txtData44.Size = New System.Drawing.Size(172, 20)
        Me.txtData44.TabIndex = 76
        '
        'cmdClear4
        '
        Me.cmdClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClear4.Location = New System.Drawing.Point(305, 196)
        Me.cmdClear4.Name = "cmdClear4"
        Me.cmdClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear4.TabIndex = 77
        Me.cmdClear4.Values.Text = "Clear"
        '
        'pageFunction5
        '
        Me.pageFunction5.Controls.Add(Me.lblVariable5)
        Me.pageFunction5.Controls.Add(Me.cmbVariable5)
        Me.pageFunction5.Controls.Add(Me.lblFunction5)
        Me.pageFunction5.Controls.Add(Me.cmbFunction5)
        Me.pageFunction5.Controls.Add(Me.lblData51)
        Me.pageFunction5.Controls.Add(Me.picData51)
        Me.pageFunction5.Controls.Add(Me.txtData51)
        Me.pageFunction5.Controls.Add(Me.lblData52)
        Me.pageFunction5.Controls.Add(Me.picData52)
        Me.pageFunction5.Controls.Add(Me.txtData52)
        Me.pageFunction5.Controls.Add(Me.lblData53)
        Me.pageFunction5.Controls.Add(Me.picData53)
        Me.pageFunction5.Controls.Add(Me.txtData53)
        Me.pageFunction5.Controls.Add(Me.lblData54)
        Me.pageFunction5.Controls.Add(Me.picData54)
        Me.pageFunction5.Controls.Add(Me.txtData54)
        Me.pageFunction5.Controls.Add(Me.cmdClear5)
        Me.pageFunction5.Flags = 65535
        Me.pageFunction5.ImageSmall = My.Resources.Resources.text_code
        Me.pageFunction5.LastVisibleSet = True
        Me.pageFunction5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageFunction5.Name = "pageFunction5"
        Me.pageFunction5.Size = New System.Drawing.Size(388, 221)
        Me.pageFunction5.Text = "Function 5"
        Me.pageFunction5.UniqueName = "1E4C2778D34E29B71E4C2778D34E29B7"
        '
        'lblVariable5
        '
        Me.lblVariable5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblVariable5.Location = New System.Drawing.Point(30, 12)
        Me.lblVariable5.Name = "lblVariable5"
        Me.lblVariable5.Size = New System.Drawing.Size(165, 20)
        Me.lblVariable5.TabIndex = 78
        Me.lblVariable5.Values.Text = "Variable :"
        '
        'cmbVariable5
        '
        Me.cmbVariable5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbVariable5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVariable5.DropDownWidth = 172
        Me.cmbVariable5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbVariable5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbVariable5.Location = New System.Drawing.Point(198, 12)
        Me.cmbVariable5.Name = "cmbVariable5"
        Me.cmbVariable5.Size = New System.Drawing.Size(172, 21)
        Me.cmbVariable5.TabIndex = 79
        '
        'lblFunction5
        '
        Me.lblFunction5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFunction5.Location = New System.Drawing.Point(30, 42)
        Me.lblFunction5.Name = "lblFunction5"
        Me.lblFunction5.Size = New System.Drawing.Size(165, 20)
        Me.lblFunction5.TabIndex = 80
        Me.lblFunction5.Values.Text = "Function :"
        '
        'cmbFunction5
        '
        Me.cmbFunction5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbFunction5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction5.DropDownWidth = 172
        Me.cmbFunction5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbFunction5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbFunction5.Location = New System.Drawing.Point(198, 42)
        Me.cmbFunction5.Name = "cmbFunction5"
        Me.cmbFunction5.Size = New System.Drawing.Size(172, 21)
        Me.cmbFunction5.TabIndex = 81
        '
        'lblData51
        '
        Me.lblData51.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData51.Location = New System.Drawing.Point(30, 72)
        Me.lblData51.Name = "lblData51"
        Me.lblData51.Size = New System.Drawing.Size(165, 20)
        Me.lblData51.TabIndex = 82
        Me.lblData51.Values.Text = "Data 1 :"
        '
        'picData51
        '
        Me.picData51.BackColor = System.Drawing.Color.Transparent
        Me.picData51.Image = My.Resources.Resources.pin_blue
        Me.picData51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData51.TabStop = False
        Me.picData51.Location = New System.Drawing.Point(10, 74)
        Me.picData51.Name = "picData51"
        Me.picData51.Size = New System.Drawing.Size(16, 16)
        Me.picData51.TabIndex = 83
        '
        'txtData51
        '
        Me.txtData51.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData51.Location = New System.Drawing.Point(198, 72)
        Me.txtData51.Name = "txtData51"
        Me.txtData51.Size = New System.Drawing.Size(172, 20)
        Me.txtData51.TabIndex = 84
        '
        'lblData52
        '
        Me.lblData52.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData52.Location = New System.Drawing.Point(30, 102)
        Me.lblData52.Name = "lblData52"
        Me.lblData52.Size = New System.Drawing.Size(165, 20)
        Me.lblData52.TabIndex = 85
        Me.lblData52.Values.Text = "Data 2 :"
        '
        'picData52
        '
        Me.picData52.BackColor = System.Drawing.Color.Transparent
        Me.picData52.Image = My.Resources.Resources.pin_blue
        Me.picData52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData52.TabStop = False
        Me.picData52.Location = New System.Drawing.Point(10, 104)
        Me.picData52.Name = "picData52"
        Me.picData52.Size = New System.Drawing.Size(16, 16)
        Me.picData52.TabIndex = 86
        '
        'txtData52
        '
        Me.txtData52.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData52.Location = New System.Drawing.Point(198, 102)
        Me.txtData52.Name = "txtData52"
        Me.txtData52.Size = New System.Drawing.Size(172, 20)
        Me.txtData52.TabIndex = 87
        '
        'lblData53
        '
        Me.lblData53.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData53.Location = New System.Drawing.Point(30, 132)
        Me.lblData53.Name = "lblData53"
        Me.lblData53.Size = New System.Drawing.Size(165, 20)
        Me.lblData53.TabIndex = 88
        Me.lblData53.Values.Text = "Data 3 :"
        '
        'picData53
        '
        Me.picData53.BackColor = System.Drawing.Color.Transparent
        Me.picData53.Image = My.Resources.Resources.pin_blue
        Me.picData53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData53.TabStop = False
        Me.picData53.Location = New System.Drawing.Point(10, 134)
        Me.picData53.Name = "picData53"
        Me.picData53.Size = New System.Drawing.Size(16, 16)
        Me.picData53.TabIndex = 89
        '
        'txtData53
        '
        Me.txtData53.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData53.Location = New System.Drawing.Point(198, 132)
        Me.txtData53.Name = "txtData53"
        Me.txtData53.Size = New System.Drawing.Size(172, 20)
        Me.txtData53.TabIndex = 90
        '
        'lblData54
        '
        Me.lblData54.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblData54.Location = New System.Drawing.Point(30, 162)
        Me.lblData54.Name = "lblData54"
        Me.lblData54.Size = New System.Drawing.Size(165, 20)
        Me.lblData54.TabIndex = 91
        Me.lblData54.Values.Text = "Data 4 :"
        '
        'picData54
        '
        Me.picData54.BackColor = System.Drawing.Color.Transparent
        Me.picData54.Image = My.Resources.Resources.pin_blue
        Me.picData54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picData54.TabStop = False
        Me.picData54.Location = New System.Drawing.Point(10, 164)
        Me.picData54.Name = "picData54"
        Me.picData54.Size = New System.Drawing.Size(16, 16)
        Me.picData54.TabIndex = 92
        '
        'txtData54
        '
        Me.txtData54.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtData54.Location = New System.Drawing.Point(198, 162)
        Me.txtData54.Name = "txtData54"
        Me.txtData54.Size = New System.Drawing.Size(172, 20)
        Me.txtData54.TabIndex = 93
        '
        'cmdClear5
        '
        Me.cmdClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClear5.Location = New System.Drawing.Point(305, 196)
        Me.cmdClear5.Name = "cmdClear5"
        Me.cmdClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear5.TabIndex = 94
        Me.cmdClear5.Values.Text = "Clear"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_SetVariable
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabStop = False
        Me.picIcon.Location = New System.Drawing.Point(11, 292)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.TabIndex = 95
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(49, 299)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 96
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(290, 299)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 97
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandSetVariable
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(414, 336)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandSetVariable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SetVariable Properties"
        CType(Me.pageFunction5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFunction5.ResumeLayout(False)
        Me.pageFunction5.PerformLayout()
        CType(Me.pageFunction4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFunction4.ResumeLayout(False)
        Me.pageFunction4.PerformLayout()
        CType(Me.pageFunction3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFunction3.ResumeLayout(False)
        Me.pageFunction3.PerformLayout()
        CType(Me.pageFunction2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFunction2.ResumeLayout(False)
        Me.pageFunction2.PerformLayout()
        CType(Me.pageFunction1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageFunction1.ResumeLayout(False)
        Me.pageFunction1.PerformLayout()
        CType(Me.navFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navFunctions.ResumeLayout(False)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.picData11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picData54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkLogOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navFunctions As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFunction1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageFunction2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageFunction3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageFunction4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageFunction5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents lblVariable1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVariable1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunction1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFunction1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData11 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData11 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData12 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData12 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData13 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData13 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData14 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData14 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblVariable2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVariable2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunction2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFunction2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData21 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData21 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData22 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData22 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData23 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData23 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData24 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData24 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblVariable3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVariable3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunction3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFunction3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData31 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData31 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData31 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData32 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData32 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData32 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData33 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData33 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData33 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData34 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData34 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData34 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblVariable4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVariable4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunction4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFunction4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData41 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData41 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData41 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData42 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData42 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData42 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData43 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData43 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData43 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData44 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData44 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData44 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblVariable5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbVariable5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblFunction5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFunction5 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblData51 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData51 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData51 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData52 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData52 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData52 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData53 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData53 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData53 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblData54 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picData54 As System.Windows.Forms.PictureBox
    Friend WithEvents txtData54 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider

End Class
