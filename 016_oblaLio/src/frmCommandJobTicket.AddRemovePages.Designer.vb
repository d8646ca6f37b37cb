Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandJobTicket))
        '
        'pageAdd4
        '
        Me.pageAdd4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd4.Name = "pageAdd4"
        Me.pageAdd4.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd4.Text = "Var4"
        Me.pageAdd4.ToolTipTitle = "Page ToolTip"
        Me.pageAdd4.UniqueName = "8429DC21D63C44438429DC21D63C4443"
        '
        'txtAddVar4
        '
        Me.txtAddVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar4.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar4.Name = "txtAddVar4"
        Me.txtAddVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtAddVar4.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar4.TabIndex = 148
        '
        'txtAddValue4
        '
        Me.txtAddValue4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue4.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue4.Name = "txtAddValue4"
        Me.txtAddValue4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtAddValue4.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue4.TabIndex = 147
        '
        'picAddValue4
        '
        Me.picAddValue4.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue4.Image = My.Resources.pin_blue
        Me.picAddValue4.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue4.Name = "picAddValue4"
        Me.picAddValue4.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue4.TabIndex = 146
        Me.picAddValue4.TabStop = False
        '
        'cmdAddClear4
        '
        Me.cmdAddClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear4.Name = "cmdAddClear4"
        Me.cmdAddClear4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdAddClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear4.TabIndex = 145
        Me.cmdAddClear4.Text = "Clear"
        Me.cmdAddClear4.Values.ExtraText = ""
        Me.cmdAddClear4.Values.Image = CType(resources.GetObject("cmdAddClear4.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear4.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdAddClear4.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdAddClear4.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdAddClear4.Values.Text = "Clear"
        '
        'picAddVar4
        '
        Me.picAddVar4.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar4.Image = My.Resources.pin_blue
        Me.picAddVar4.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar4.Name = "picAddVar4"
        Me.picAddVar4.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar4.TabIndex = 144
        Me.picAddVar4.TabStop = False
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel28.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel28.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel28.TabIndex = 143
        Me.KryptonLabel28.Text = "Value :"
        Me.KryptonLabel28.Values.ExtraText = ""
        Me.KryptonLabel28.Values.Image = Nothing
        Me.KryptonLabel28.Values.Text = "Value :"
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel29.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel29.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel29.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel29.TabIndex = 142
        Me.KryptonLabel29.Text = "Jobticket Variable Name :"
        Me.KryptonLabel29.Values.ExtraText = ""
        Me.KryptonLabel29.Values.Image = Nothing
        Me.KryptonLabel29.Values.Text = "Jobticket Variable Name :"
        '
        'pageAdd5
        '
        Me.pageAdd5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd5.Controls.Add(Me.txtAddVar5)
        Me.pageAdd5.Controls.Add(Me.txtAddValue5)
        Me.pageAdd5.Controls.Add(Me.picAddValue5)
        Me.pageAdd5.Controls.Add(Me.cmdAddClear5)
        Me.pageAdd5.Controls.Add(Me.picAddVar5)
        Me.pageAdd5.Controls.Add(Me.KryptonLabel30)
        Me.pageAdd5.Controls.Add(Me.KryptonLabel31)
        Me.pageAdd5.Flags = 65535
        Me.pageAdd5.ImageSmall = My.Resources.text_code
        Me.pageAdd5.LastVisibleSet = True
        Me.pageAdd5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd5.Name = "pageAdd5"
        Me.pageAdd5.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd5.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd5.Text = "Var5"
        Me.pageAdd5.ToolTipTitle = "Page ToolTip"
        Me.pageAdd5.UniqueName = "4AEBAF6AE569489E4AEBAF6AE569489E"
        '
        'txtAddVar5
        '
        Me.txtAddVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar5.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar5.Name = "txtAddVar5"
        Me.txtAddVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtAddVar5.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar5.TabIndex = 148
        '
        'txtAddValue5
        '
        Me.txtAddValue5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue5.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue5.Name = "txtAddValue5"
        Me.txtAddValue5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtAddValue5.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue5.TabIndex = 147
        '
        'picAddValue5
        '
        Me.picAddValue5.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue5.Image = My.Resources.pin_blue
        Me.picAddValue5.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue5.Name = "picAddValue5"
        Me.picAddValue5.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue5.TabIndex = 146
        Me.picAddValue5.TabStop = False
        '
        'cmdAddClear5
        '
        Me.cmdAddClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear5.Name = "cmdAddClear5"
        Me.cmdAddClear5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdAddClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear5.TabIndex = 145
        Me.cmdAddClear5.Text = "Clear"
        Me.cmdAddClear5.Values.ExtraText = ""
        Me.cmdAddClear5.Values.Image = CType(resources.GetObject("cmdAddClear5.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear5.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdAddClear5.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdAddClear5.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdAddClear5.Values.Text = "Clear"
        '
        'picAddVar5
        '
        Me.picAddVar5.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar5.Image = My.Resources.pin_blue
        Me.picAddVar5.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar5.Name = "picAddVar5"
        Me.picAddVar5.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar5.TabIndex = 144
        Me.picAddVar5.TabStop = False
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel30.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel30.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel30.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel30.TabIndex = 143
        Me.KryptonLabel30.Text = "Value :"
        Me.KryptonLabel30.Values.ExtraText = ""
        Me.KryptonLabel30.Values.Image = Nothing
        Me.KryptonLabel30.Values.Text = "Value :"
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel31.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel31.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel31.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel31.TabIndex = 142
        Me.KryptonLabel31.Text = "Jobticket Variable Name :"
        Me.KryptonLabel31.Values.ExtraText = ""
        Me.KryptonLabel31.Values.Image = Nothing
        Me.KryptonLabel31.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove
        '
        Me.pageRemove.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove.Controls.Add(Me.navRemove)
        Me.pageRemove.Flags = 65535
        Me.pageRemove.ImageSmall = CType(resources.GetObject("pageRemove.ImageSmall"), System.Drawing.Image)
        Me.pageRemove.LastVisibleSet = True
        Me.pageRemove.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove.Name = "pageRemove"
        Me.pageRemove.Size = New System.Drawing.Size(388, 192)
        Me.pageRemove.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove.Text = "Remove"
        Me.pageRemove.ToolTipTitle = "Page ToolTip"
        Me.pageRemove.UniqueName = "1389942D43344BF91389942D43344BF9"
        '
        'navRemove
        '
        Me.navRemove.AllowPageReorder = False
        Me.navRemove.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navRemove.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.CloseButton.ExtraText = ""
        Me.navRemove.Button.CloseButton.Image = Nothing
        Me.navRemove.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.CloseButton.Text = ""
        Me.navRemove.Button.CloseButton.UniqueName = "6AC972B0ADD64E606AC972B0ADD64E60"
        Me.navRemove.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navRemove.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navRemove.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.ContextButton.ExtraText = ""
        Me.navRemove.Button.ContextButton.Image = Nothing
        Me.navRemove.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.ContextButton.Text = ""
        Me.navRemove.Button.ContextButton.UniqueName = "4C3F40FC331540E54C3F40FC331540E5"
        Me.navRemove.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.NextButton.ExtraText = ""
        Me.navRemove.Button.NextButton.Image = Nothing
        Me.navRemove.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.NextButton.Text = ""
        Me.navRemove.Button.NextButton.UniqueName = "CD005B67A85142B7CD005B67A85142B7"
        Me.navRemove.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.PreviousButton.ExtraText = ""
        Me.navRemove.Button.PreviousButton.Image = Nothing
        Me.navRemove.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.PreviousButton.Text = ""
        Me.navRemove.Button.PreviousButton.UniqueName = "AE4AFCFD5706404FAE4AFCFD5706404F"
        Me.navRemove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navRemove.Header.HeaderValuesPrimary.Description = ""
        Me.navRemove.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navRemove.Header.HeaderValuesPrimary.Image = Nothing
        Me.navRemove.Header.HeaderValuesSecondary.Description = ""
        Me.navRemove.Header.HeaderValuesSecondary.Heading = " "
        Me.navRemove.Header.HeaderValuesSecondary.Image = Nothing
        Me.navRemove.Location = New System.Drawing.Point(0, 0)
        Me.navRemove.Name = "navRemove"
        Me.navRemove.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageRemove1, Me.pageRemove2, Me.pageRemove3, Me.pageRemove4, Me.pageRemove5})
        Me.navRemove.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navRemove.SelectedIndex = 0
        Me.navRemove.Size = New System.Drawing.Size(388, 192)
        Me.navRemove.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navRemove.TabIndex = 3
        Me.navRemove.Text = "KryptonNavigator1"
        '
        'pageRemove1
        '
        Me.pageRemove1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove1.Controls.Add(Me.cmbRemoveVar1)
        Me.pageRemove1.Controls.Add(Me.cmdRemoveClear1)
        Me.pageRemove1.Controls.Add(Me.picRemoveVar1)
        Me.pageRemove1.Controls.Add(Me.KryptonLabel32)
        Me.pageRemove1.Flags = 65535
        Me.pageRemove1.ImageSmall = My.Resources.text_code
        Me.pageRemove1.LastVisibleSet = True
        Me.pageRemove1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove1.Name = "pageRemove1"
        Me.pageRemove1.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove1.Text = "Var1"
        Me.pageRemove1.ToolTipTitle = "Page ToolTip"
        Me.pageRemove1.UniqueName = "9C055B4C6D8E49A99C055B4C6D8E49A9"
        '
        'cmbRemoveVar1
        '
        Me.cmbRemoveVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar1.DropDownWidth = 299
        Me.cmbRemoveVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar1.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar1.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar1.Name = "cmbRemoveVar1"
        Me.cmbRemoveVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbRemoveVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar1.TabIndex = 155
        '
        'cmdRemoveClear1
        '
        Me.cmdRemoveClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear1.Name = "cmdRemoveClear1"
        Me.cmdRemoveClear1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRemoveClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear1.TabIndex = 144
        Me.cmdRemoveClear1.Text = "Clear"
        Me.cmdRemoveClear1.Values.ExtraText = ""
        Me.cmdRemoveClear1.Values.Image = CType(resources.GetObject("cmdRemoveClear1.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRemoveClear1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRemoveClear1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRemoveClear1.Values.Text = "Clear"
        '
        'picRemoveVar1
        '
        Me.picRemoveVar1.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar1.Image = My.Resources.pin_blue
        Me.picRemoveVar1.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar1.Name = "picRemoveVar1"
        Me.picRemoveVar1.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar1.TabIndex = 143
        Me.picRemoveVar1.TabStop = False
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel32.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel32.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel32.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel32.TabIndex = 142
        Me.KryptonLabel32.Text = "Jobticket Variable Name :"
        Me.KryptonLabel32.Values.ExtraText = ""
        Me.KryptonLabel32.Values.Image = Nothing
        Me.KryptonLabel32.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove2
        '
        Me.pageRemove2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove2.Controls.Add(Me.cmbRemoveVar2)
        Me.pageRemove2.Controls.Add(Me.cmdRemoveClear2)
        Me.pageRemove2.Controls.Add(Me.picRemoveVar2)
        Me.pageRemove2.Controls.Add(Me.KryptonLabel33)
        Me.pageRemove2.Flags = 65535
        Me.pageRemove2.ImageSmall = My.Resources.text_code
        Me.pageRemove2.LastVisibleSet = True
        Me.pageRemove2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove2.Name = "pageRemove2"
        Me.pageRemove2.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove2.Text = "Var2"
        Me.pageRemove2.ToolTipTitle = "Page ToolTip"
        Me.pageRemove2.UniqueName = "2B1F7741FF3042272B1F7741FF304227"
        '
        'cmbRemoveVar2
        '
        Me.cmbRemoveVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar2.DropDownWidth = 299
        Me.cmbRemoveVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar2.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar2.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar2.Name = "cmbRemoveVar2"
        Me.cmbRemoveVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbRemoveVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar2.TabIndex = 155
        '
        'cmdRemoveClear2
        '
        Me.cmdRemoveClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear2.Name = "cmdRemoveClear2"
        Me.cmdRemoveClear2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRemoveClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear2.TabIndex = 148
        Me.cmdRemoveClear2.Text = "Clear"
        Me.cmdRemoveClear2.Values.ExtraText = ""
        Me.cmdRemoveClear2.Values.Image = CType(resources.GetObject("cmdRemoveClear2.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRemoveClear2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRemoveClear2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRemoveClear2.Values.Text = "Clear"
        '
        'picRemoveVar2
        '
        Me.picRemoveVar2.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar2.Image = My.Resources.pin_blue
        Me.picRemoveVar2.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar2.Name = "picRemoveVar2"
        Me.picRemoveVar2.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar2.TabIndex = 147
        Me.picRemoveVar2.TabStop = False
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel33.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel33.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel33.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel33.TabIndex = 146
        Me.KryptonLabel33.Text = "Jobticket Variable Name :"
        Me.KryptonLabel33.Values.ExtraText = ""
        Me.KryptonLabel33.Values.Image = Nothing
        Me.KryptonLabel33.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove3
        '
        Me.pageRemove3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove3.Controls.Add(Me.cmbRemoveVar3)
        Me.pageRemove3.Controls.Add(Me.cmdRemoveClear3)
        Me.pageRemove3.Controls.Add(Me.picRemoveVar3)
        Me.pageRemove3.Controls.Add(Me.KryptonLabel34)
        Me.pageRemove3.Flags = 65535
        Me.pageRemove3.ImageSmall = My.Resources.text_code
        Me.pageRemove3.LastVisibleSet = True
        Me.pageRemove3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove3.Name = "pageRemove3"
        Me.pageRemove3.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove3.Text = "Var3"
        Me.pageRemove3.ToolTipTitle = "Page ToolTip"
        Me.pageRemove3.UniqueName = "2178617601524CD22178617601524CD2"
        '
        'cmbRemoveVar3
        '
        Me.cmbRemoveVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar3.DropDownWidth = 299
        Me.cmbRemoveVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar3.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar3.Name = "cmbRemoveVar3"
        Me.cmbRemoveVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbRemoveVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar3.TabIndex = 155
        '
        'cmdRemoveClear3
        '
        Me.cmdRemoveClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear3.Name = "cmdRemoveClear3"
        Me.cmdRemoveClear3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRemoveClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear3.TabIndex = 153
        Me.cmdRemoveClear3.Text = "Clear"
        Me.cmdRemoveClear3.Values.ExtraText = ""
        Me.cmdRemoveClear3.Values.Image = CType(resources.GetObject("cmdRemoveClear3.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRemoveClear3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRemoveClear3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRemoveClear3.Values.Text = "Clear"
        '
        'picRemoveVar3
        '
        Me.picRemoveVar3.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar3.Image = My.Resources.pin_blue
        Me.picRemoveVar3.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar3.Name = "picRemoveVar3"
        Me.picRemoveVar3.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar3.TabIndex = 151
        Me.picRemoveVar3.TabStop = False
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel34.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel34.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel34.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel34.TabIndex = 150
        Me.KryptonLabel34.Text = "Jobticket Variable Name :"
        Me.KryptonLabel34.Values.ExtraText = ""
        Me.KryptonLabel34.Values.Image = Nothing
        Me.KryptonLabel34.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove4
        '
        Me.pageRemove4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove4.Controls.Add(Me.cmbRemoveVar4)
        Me.pageRemove4.Controls.Add(Me.cmdRemoveClear4)
        Me.pageRemove4.Controls.Add(Me.picRemoveVar4)
        Me.pageRemove4.Controls.Add(Me.KryptonLabel35)
        Me.pageRemove4.Flags = 65535
        Me.pageRemove4.ImageSmall = My.Resources.text_code
        Me.pageRemove4.LastVisibleSet = True
        Me.pageRemove4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove4.Name = "pageRemove4"
        Me.pageRemove4.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove4.Text = "Var4"
        Me.pageRemove4.ToolTipTitle = "Page ToolTip"
        Me.pageRemove4.UniqueName = "8429DC21D63C44438429DC21D63C4443"
        '
        'cmbRemoveVar4
        '
        Me.cmbRemoveVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar4.DropDownWidth = 299
        Me.cmbRemoveVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar4.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar4.Name = "cmbRemoveVar4"
        Me.cmbRemoveVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbRemoveVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar4.TabIndex = 155
        '
        'cmdRemoveClear4
        '
        Me.cmdRemoveClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear4.Name = "cmdRemoveClear4"
        Me.cmdRemoveClear4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRemoveClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear4.TabIndex = 153
        Me.cmdRemoveClear4.Text = "Clear"
        Me.cmdRemoveClear4.Values.ExtraText = ""
        Me.cmdRemoveClear4.Values.Image = CType(resources.GetObject("cmdRemoveClear4.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear4.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRemoveClear4.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRemoveClear4.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRemoveClear4.Values.Text = "Clear"
        '
        'picRemoveVar4
        '
        Me.picRemoveVar4.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar4.Image = My.Resources.pin_blue
        Me.picRemoveVar4.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar4.Name = "picRemoveVar4"
        Me.picRemoveVar4.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar4.TabIndex = 151
        Me.picRemoveVar4.TabStop = False
        '
        'KryptonLabel35
        '
        Me.KryptonLabel35.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel35.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel35.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel35.Name = "KryptonLabel35"
        Me.KryptonLabel35.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel35.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel35.TabIndex = 150
        Me.KryptonLabel35.Text = "Jobticket Variable Name :"
        Me.KryptonLabel35.Values.ExtraText = ""
        Me.KryptonLabel35.Values.Image = Nothing
        Me.KryptonLabel35.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove5
        '
        Me.pageRemove5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageRemove5.Controls.Add(Me.cmbRemoveVar5)
        Me.pageRemove5.Controls.Add(Me.cmdRemoveClear5)
        Me.pageRemove5.Controls.Add(Me.picRemoveVar5)
        Me.pageRemove5.Controls.Add(Me.KryptonLabel36)
        Me.pageRemove5.Flags = 65535
        Me.pageRemove5.ImageSmall = My.Resources.text_code
        Me.pageRemove5.LastVisibleSet = True
        Me.pageRemove5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageRemove5.Name = "pageRemove5"
        Me.pageRemove5.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove5.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageRemove5.Text = "Var5"
        Me.pageRemove5.ToolTipTitle = "Page ToolTip"
        Me.pageRemove5.UniqueName = "4AEBAF6AE569489E4AEBAF6AE569489E"
        '
        'cmbRemoveVar5
        '
        Me.cmbRemoveVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar5.DropDownWidth = 299
        Me.cmbRemoveVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar5.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar5.Name = "cmbRemoveVar5"
        Me.cmbRemoveVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbRemoveVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar5.TabIndex = 154
        '
        'cmdRemoveClear5
        '
        Me.cmdRemoveClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear5.Name = "cmdRemoveClear5"
        Me.cmdRemoveClear5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRemoveClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear5.TabIndex = 153
        Me.cmdRemoveClear5.Text = "Clear"
        Me.cmdRemoveClear5.Values.ExtraText = ""
        Me.cmdRemoveClear5.Values.Image = CType(resources.GetObject("cmdRemoveClear5.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear5.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRemoveClear5.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRemoveClear5.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRemoveClear5.Values.Text = "Clear"
        '
        'picRemoveVar5
        '
        Me.picRemoveVar5.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar5.Image = My.Resources.pin_blue
        Me.picRemoveVar5.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar5.Name = "picRemoveVar5"
        Me.picRemoveVar5.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar5.TabIndex = 151
        Me.picRemoveVar5.TabStop = False
        '
        'KryptonLabel36
        '
        Me.KryptonLabel36.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel36.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel36.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel36.Name = "KryptonLabel36"
        Me.KryptonLabel36.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel36.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel36.TabIndex = 150
        Me.KryptonLabel36.Text = "Jobticket Variable Name :"
        Me.KryptonLabel36.Values.ExtraText = ""
        Me.KryptonLabel36.Values.Image = Nothing
        Me.KryptonLabel36.Values.Text = "Jobticket Variable Name :"
        '
        'pageInteractive
        '
        Me.pageInteractive.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveRemove)
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveAdd)
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveSave)
        Me.pageInteractive.Controls.Add(Me.txtInteractiveValue)
        Me.pageInteractive.Controls.Add(Me.KryptonLabel37)
        Me.pageInteractive.Controls.Add(Me.cmbInteractiveVariable)
        Me.pageInteractive.Controls.Add(Me.KryptonLabel38)
        Me.pageInteractive.Flags = 65535
        Me.pageInteractive.ImageSmall = CType(resources.GetObject("pageInteractive.ImageSmall"), System.Drawing.Image)
        Me.pageInteractive.LastVisibleSet = True
        Me.pageInteractive.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageInteractive.Name = "pageInteractive"
        Me.pageInteractive.Size = New System.Drawing.Size(388, 192)
        Me.pageInteractive.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageInteractive.Text = "Interactive"
        Me.pageInteractive.ToolTipTitle = "Page ToolTip"
        Me.pageInteractive.UniqueName = "5BE69B9EC48F4F635BE69B9EC48F4F63"
        '
        'cmdInteractiveRemove
        '
        Me.cmdInteractiveRemove.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveRemove.Location = New System.Drawing.Point(279, 130)
        Me.cmdInteractiveRemove.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveRemove.Name = "cmdInteractiveRemove"
        Me.cmdInteractiveRemove.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdInteractiveRemove.Size = New System.Drawing.Size(90, 25)
    End Sub

End Class
