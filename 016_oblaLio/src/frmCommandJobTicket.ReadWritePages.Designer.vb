Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandJobTicket))
        '
        'pageReadVar3
        '
        Me.pageReadVar3.Controls.Add(Me.picReadVar3)
        Me.pageReadVar3.Controls.Add(Me.KryptonLabel6)
        Me.pageReadVar3.Controls.Add(Me.cmbReadJobticketVar3)
        Me.pageReadVar3.Controls.Add(Me.KryptonLabel7)
        Me.pageReadVar3.Controls.Add(Me.cmbReadVar3)
        Me.pageReadVar3.Flags = 65535
        Me.pageReadVar3.ImageSmall = My.Resources.Resources.text_code
        Me.pageReadVar3.LastVisibleSet = True
        Me.pageReadVar3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageReadVar3.Name = "pageReadVar3"
        Me.pageReadVar3.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageReadVar3.Text = "Var3"
        Me.pageReadVar3.ToolTipTitle = "Page ToolTip"
        Me.pageReadVar3.UniqueName = "2178617601524CD22178617601524CD2"
        '
        'cmdClearReadVar3
        '
        Me.cmdClearReadVar3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar3.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar3.Name = "cmdClearReadVar3"
        Me.cmdClearReadVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClearReadVar3.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar3.TabIndex = 137
        Me.cmdClearReadVar3.Text = "Clear"
        Me.cmdClearReadVar3.Values.ExtraText = ""
        Me.cmdClearReadVar3.Values.Image = CType(resources.GetObject("cmdClearReadVar3.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClearReadVar3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClearReadVar3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClearReadVar3.Values.Text = "Clear"
        '
        'picReadVar3
        '
        Me.picReadVar3.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar3.Image = My.Resources.Resources.pin_blue
        Me.picReadVar3.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar3.Name = "picReadVar3"
        Me.picReadVar3.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar3.TabIndex = 136
        Me.picReadVar3.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel6.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel6.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel6.TabIndex = 134
        Me.KryptonLabel6.Text = "Variable Name :"
        Me.KryptonLabel6.Values.ExtraText = ""
        Me.KryptonLabel6.Values.Image = Nothing
        Me.KryptonLabel6.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar3
        '
        Me.cmbReadJobticketVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar3.DropDownWidth = 299
        Me.cmbReadJobticketVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar3.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar3.Name = "cmbReadJobticketVar3"
        Me.cmbReadJobticketVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadJobticketVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar3.TabIndex = 133
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel7.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel7.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel7.TabIndex = 132
        Me.KryptonLabel7.Text = "Jobticket Variable Name :"
        Me.KryptonLabel7.Values.ExtraText = ""
        Me.KryptonLabel7.Values.Image = Nothing
        Me.KryptonLabel7.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar3
        '
        Me.cmbReadVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar3.DropDownWidth = 299
        Me.cmbReadVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar3.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar3.Name = "cmbReadVar3"
        Me.cmbReadVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar3.TabIndex = 135
        '
        'pageReadVar4
        '
        Me.pageReadVar4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageReadVar4.Controls.Add(Me.cmdClearReadVar4)
        Me.pageReadVar4.Controls.Add(Me.picReadVar4)
        Me.pageReadVar4.Controls.Add(Me.KryptonLabel8)
        Me.pageReadVar4.Controls.Add(Me.cmbReadJobticketVar4)
        Me.pageReadVar4.Controls.Add(Me.KryptonLabel9)
        Me.pageReadVar4.Controls.Add(Me.cmbReadVar4)
        Me.pageReadVar4.Flags = 65535
        Me.pageReadVar4.ImageSmall = My.Resources.Resources.text_code
        Me.pageReadVar4.LastVisibleSet = True
        Me.pageReadVar4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageReadVar4.Name = "pageReadVar4"
        Me.pageReadVar4.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageReadVar4.Text = "Var4"
        Me.pageReadVar4.ToolTipTitle = "Page ToolTip"
        Me.pageReadVar4.UniqueName = "8429DC21D63C44438429DC21D63C4443"
        '
        'cmdClearReadVar4
        '
        Me.cmdClearReadVar4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar4.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar4.Name = "cmdClearReadVar4"
        Me.cmdClearReadVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClearReadVar4.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar4.TabIndex = 143
        Me.cmdClearReadVar4.Text = "Clear"
        Me.cmdClearReadVar4.Values.ExtraText = ""
        Me.cmdClearReadVar4.Values.Image = CType(resources.GetObject("cmdClearReadVar4.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar4.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClearReadVar4.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClearReadVar4.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClearReadVar4.Values.Text = "Clear"
        '
        'picReadVar4
        '
        Me.picReadVar4.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar4.Image = My.Resources.Resources.pin_blue
        Me.picReadVar4.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar4.Name = "picReadVar4"
        Me.picReadVar4.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar4.TabIndex = 142
        Me.picReadVar4.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel8.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel8.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel8.TabIndex = 140
        Me.KryptonLabel8.Text = "Variable Name :"
        Me.KryptonLabel8.Values.ExtraText = ""
        Me.KryptonLabel8.Values.Image = Nothing
        Me.KryptonLabel8.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar4
        '
        Me.cmbReadJobticketVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar4.DropDownWidth = 299
        Me.cmbReadJobticketVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar4.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar4.Name = "cmbReadJobticketVar4"
        Me.cmbReadJobticketVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadJobticketVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar4.TabIndex = 139
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel9.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel9.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel9.TabIndex = 138
        Me.KryptonLabel9.Text = "Jobticket Variable Name :"
        Me.KryptonLabel9.Values.ExtraText = ""
        Me.KryptonLabel9.Values.Image = Nothing
        Me.KryptonLabel9.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar4
        '
        Me.cmbReadVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar4.DropDownWidth = 299
        Me.cmbReadVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar4.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar4.Name = "cmbReadVar4"
        Me.cmbReadVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar4.TabIndex = 141
        '
        'pageReadVar5
        '
        Me.pageReadVar5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageReadVar5.Controls.Add(Me.cmdClearReadVar5)
        Me.pageReadVar5.Controls.Add(Me.picReadVar5)
        Me.pageReadVar5.Controls.Add(Me.KryptonLabel10)
        Me.pageReadVar5.Controls.Add(Me.cmbReadJobticketVar5)
        Me.pageReadVar5.Controls.Add(Me.KryptonLabel11)
        Me.pageReadVar5.Controls.Add(Me.cmbReadVar5)
        Me.pageReadVar5.Flags = 65535
        Me.pageReadVar5.ImageSmall = My.Resources.Resources.text_code
        Me.pageReadVar5.LastVisibleSet = True
        Me.pageReadVar5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageReadVar5.Name = "pageReadVar5"
        Me.pageReadVar5.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar5.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageReadVar5.Text = "Var5"
        Me.pageReadVar5.ToolTipTitle = "Page ToolTip"
        Me.pageReadVar5.UniqueName = "4AEBAF6AE569489E4AEBAF6AE569489E"
        '
        'cmdClearReadVar5
        '
        Me.cmdClearReadVar5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar5.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar5.Name = "cmdClearReadVar5"
        Me.cmdClearReadVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClearReadVar5.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar5.TabIndex = 149
        Me.cmdClearReadVar5.Text = "Clear"
        Me.cmdClearReadVar5.Values.ExtraText = ""
        Me.cmdClearReadVar5.Values.Image = CType(resources.GetObject("cmdClearReadVar5.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar5.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClearReadVar5.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClearReadVar5.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClearReadVar5.Values.Text = "Clear"
        '
        'picReadVar5
        '
        Me.picReadVar5.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar5.Image = My.Resources.Resources.pin_blue
        Me.picReadVar5.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar5.Name = "picReadVar5"
        Me.picReadVar5.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar5.TabIndex = 148
        Me.picReadVar5.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel10.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel10.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel10.TabIndex = 146
        Me.KryptonLabel10.Text = "Variable Name :"
        Me.KryptonLabel10.Values.ExtraText = ""
        Me.KryptonLabel10.Values.Image = Nothing
        Me.KryptonLabel10.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar5
        '
        Me.cmbReadJobticketVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar5.DropDownWidth = 299
        Me.cmbReadJobticketVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar5.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar5.Name = "cmbReadJobticketVar5"
        Me.cmbReadJobticketVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadJobticketVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar5.TabIndex = 145
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel11.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel11.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel11.TabIndex = 144
        Me.KryptonLabel11.Text = "Jobticket Variable Name :"
        Me.KryptonLabel11.Values.ExtraText = ""
        Me.KryptonLabel11.Values.Image = Nothing
        Me.KryptonLabel11.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar5
        '
        Me.cmbReadVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar5.DropDownWidth = 299
        Me.cmbReadVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar5.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar5.Name = "cmbReadVar5"
        Me.cmbReadVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbReadVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar5.TabIndex = 147
        '
        'pageWrite
        '
        Me.pageWrite.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite.Controls.Add(Me.navWrite)
        Me.pageWrite.Flags = 65535
        Me.pageWrite.ImageSmall = CType(resources.GetObject("pageWrite.ImageSmall"), System.Drawing.Image)
        Me.pageWrite.LastVisibleSet = True
        Me.pageWrite.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite.Name = "pageWrite"
        Me.pageWrite.Size = New System.Drawing.Size(388, 192)
        Me.pageWrite.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite.Text = "Write"
        Me.pageWrite.ToolTipTitle = "Page ToolTip"
        Me.pageWrite.UniqueName = "8F5B25573EDC40828F5B25573EDC4082"
        '
        'navWrite
        '
        Me.navWrite.AllowPageReorder = False
        Me.navWrite.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navWrite.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.CloseButton.ExtraText = ""
        Me.navWrite.Button.CloseButton.Image = Nothing
        Me.navWrite.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.CloseButton.Text = ""
        Me.navWrite.Button.CloseButton.UniqueName = "6AC972B0ADD64E606AC972B0ADD64E60"
        Me.navWrite.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navWrite.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navWrite.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.ContextButton.ExtraText = ""
        Me.navWrite.Button.ContextButton.Image = Nothing
        Me.navWrite.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.ContextButton.Text = ""
        Me.navWrite.Button.ContextButton.UniqueName = "4C3F40FC331540E54C3F40FC331540E5"
        Me.navWrite.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.NextButton.ExtraText = ""
        Me.navWrite.Button.NextButton.Image = Nothing
        Me.navWrite.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.NextButton.Text = ""
        Me.navWrite.Button.NextButton.UniqueName = "CD005B67A85142B7CD005B67A85142B7"
        Me.navWrite.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.PreviousButton.ExtraText = ""
        Me.navWrite.Button.PreviousButton.Image = Nothing
        Me.navWrite.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.PreviousButton.Text = ""
        Me.navWrite.Button.PreviousButton.UniqueName = "AE4AFCFD5706404FAE4AFCFD5706404F"
        Me.navWrite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navWrite.Header.HeaderValuesPrimary.Description = ""
        Me.navWrite.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navWrite.Header.HeaderValuesPrimary.Image = Nothing
        Me.navWrite.Header.HeaderValuesSecondary.Description = ""
        Me.navWrite.Header.HeaderValuesSecondary.Heading = " "
        Me.navWrite.Header.HeaderValuesSecondary.Image = Nothing
        Me.navWrite.Location = New System.Drawing.Point(0, 0)
        Me.navWrite.Name = "navWrite"
        Me.navWrite.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageWrite1, Me.pageWrite2, Me.pageWrite3, Me.pageWrite4, Me.pageWrite5})
        Me.navWrite.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.navWrite.SelectedIndex = 0
        Me.navWrite.Size = New System.Drawing.Size(388, 192)
        Me.navWrite.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navWrite.TabIndex = 1
        Me.navWrite.Text = "KryptonNavigator1"
        '
        'pageWrite1
        '
        Me.pageWrite1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite1.Controls.Add(Me.txtWriteValue1)
        Me.pageWrite1.Controls.Add(Me.picWriteValue1)
        Me.pageWrite1.Controls.Add(Me.cmdWriteClear1)
        Me.pageWrite1.Controls.Add(Me.picWriteVar1)
        Me.pageWrite1.Controls.Add(Me.KryptonLabel12)
        Me.pageWrite1.Controls.Add(Me.cmbWriteJobticketVar1)
        Me.pageWrite1.Controls.Add(Me.KryptonLabel13)
        Me.pageWrite1.Flags = 65535
        Me.pageWrite1.ImageSmall = My.Resources.Resources.text_code
        Me.pageWrite1.LastVisibleSet = True
        Me.pageWrite1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite1.Name = "pageWrite1"
        Me.pageWrite1.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite1.Text = "Var1"
        Me.pageWrite1.ToolTipTitle = "Page ToolTip"
        Me.pageWrite1.UniqueName = "9C055B4C6D8E49A99C055B4C6D8E49A9"
        '
        'txtWriteValue1
        '
        Me.txtWriteValue1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue1.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue1.Name = "txtWriteValue1"
        Me.txtWriteValue1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtWriteValue1.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue1.TabIndex = 133
        '
        'picWriteValue1
        '
        Me.picWriteValue1.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue1.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue1.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue1.Name = "picWriteValue1"
        Me.picWriteValue1.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue1.TabIndex = 132
        Me.picWriteValue1.TabStop = False
        '
        'cmdWriteClear1
        '
        Me.cmdWriteClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear1.Name = "cmdWriteClear1"
        Me.cmdWriteClear1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdWriteClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear1.TabIndex = 131
        Me.cmdWriteClear1.Text = "Clear"
        Me.cmdWriteClear1.Values.ExtraText = ""
        Me.cmdWriteClear1.Values.Image = CType(resources.GetObject("cmdWriteClear1.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdWriteClear1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdWriteClear1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdWriteClear1.Values.Text = "Clear"
        '
        'picWriteVar1
        '
        Me.picWriteVar1.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar1.Image = My.Resources.Resources.pin_blue
        Me.picWriteVar1.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar1.Name = "picWriteVar1"
        Me.picWriteVar1.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar1.TabIndex = 130
        Me.picWriteVar1.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel12.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel12.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel12.TabIndex = 128
        Me.KryptonLabel12.Text = "New Value :"
        Me.KryptonLabel12.Values.ExtraText = ""
        Me.KryptonLabel12.Values.Image = Nothing
        Me.KryptonLabel12.Values.Text = "New Value :"
        '
        'cmbWriteJobticketVar1
        '
        Me.cmbWriteJobticketVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWriteJobticketVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar1.DropDownWidth = 299
        Me.cmbWriteJobticketVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWriteJobticketVar1.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar1.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar1.Name = "cmbWriteJobticketVar1"
        Me.cmbWriteJobticketVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWriteJobticketVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar1.TabIndex = 127
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel13.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel13.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel13.TabIndex = 126
        Me.KryptonLabel13.Text = "Jobticket Variable Name :"
        Me.KryptonLabel13.Values.ExtraText = ""
        Me.KryptonLabel13.Values.Image = Nothing
        Me.KryptonLabel13.Values.Text = "Jobticket Variable Name :"
        '
        'pageWrite2
        '
        Me.pageWrite2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite2.Controls.Add(Me.txtWriteValue2)
        Me.pageWrite2.Controls.Add(Me.picWriteValue2)
        Me.pageWrite2.Controls.Add(Me.cmdWriteClear2)
        Me.pageWrite2.Controls.Add(Me.picWriteVar2)
        Me.pageWrite2.Controls.Add(Me.KryptonLabel14)
        Me.pageWrite2.Controls.Add(Me.cmbWriteJobticketVar2)
        Me.pageWrite2.Controls.Add(Me.KryptonLabel15)
        Me.pageWrite2.Flags = 65535
        Me.pageWrite2.ImageSmall = My.Resources.Resources.text_code
        Me.pageWrite2.LastVisibleSet = True
        Me.pageWrite2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite2.Name = "pageWrite2"
        Me.pageWrite2.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite2.Text = "Var2"
        Me.pageWrite2.ToolTipTitle = "Page ToolTip"
        Me.pageWrite2.UniqueName = "2B1F7741FF3042272B1F7741FF304227"
        '
        'txtWriteValue2
        '
        Me.txtWriteValue2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue2.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue2.Name = "txtWriteValue2"
        Me.txtWriteValue2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtWriteValue2.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue2.TabIndex = 140
        '
        'picWriteValue2
        '
        Me.picWriteValue2.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue2.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue2.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue2.Name = "picWriteValue2"
        Me.picWriteValue2.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue2.TabIndex = 139
        Me.picWriteValue2.TabStop = False
        '
        'cmdWriteClear2
        '
        Me.cmdWriteClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear2.Name = "cmdWriteClear2"
        Me.cmdWriteClear2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdWriteClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear2.TabIndex = 138
        Me.cmdWriteClear2.Text = "Clear"
        Me.cmdWriteClear2.Values.ExtraText = ""
        Me.cmdWriteClear2.Values.Image = CType(resources.GetObject("cmdWriteClear2.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdWriteClear2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdWriteClear2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdWriteClear2.Values.Text = "Clear"
        '
        'picWriteVar2
        '
        Me.picWriteVar2.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar2.Image = My.Resources.Resources.pin_blue
        Me.picWriteVar2.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar2.Name = "picWriteVar2"
        Me.picWriteVar2.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar2.TabIndex = 137
        Me.picWriteVar2.TabStop = False
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel14.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel14.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel14.TabIndex = 136
        Me.KryptonLabel14.Text = "New Value :"
        Me.KryptonLabel14.Values.ExtraText = ""
        Me.KryptonLabel14.Values.Image = Nothing
        Me.KryptonLabel14.Values.Text = "New Value :"
        '
        'cmbWriteJobticketVar2
        '
        Me.cmbWriteJobticketVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWriteJobticketVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar2.DropDownWidth = 299
        Me.cmbWriteJobticketVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWriteJobticketVar2.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar2.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar2.Name = "cmbWriteJobticketVar2"
        Me.cmbWriteJobticketVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmbWriteJobticketVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar2.TabIndex = 135
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel15.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonLabel15.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel15.TabIndex = 134
        Me.KryptonLabel15.Text = "Jobticket Variable Name :"
        Me.KryptonLabel15.Values.ExtraText = ""
        Me.KryptonLabel15.Values.Image = Nothing
        Me.KryptonLabel15.Values.Text = "Jobticket Variable Name :"
        '
        'pageWrite3
        '
        Me.pageWrite3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite3.Controls.Add(Me.txtWriteValue3)
        Me.pageWrite3.Controls.Add(Me.picWriteValue3)
        Me.pageWrite3.Controls.Add(Me.cmdWriteClear3)
        Me.pageWrite3.Controls.Add(Me.picWriteVar3)
        Me.pageWrite3.Controls.Add(Me.KryptonLabel16)
        Me.pageWrite3.Controls.Add(Me.cmbWriteJobticketVar3)
        Me.pageWrite3.Controls.Add(Me.KryptonLabel17)
        Me.pageWrite3.Flags = 65535
        Me.pageWrite3.ImageSmall = My.Resources.Resources.text_code
        Me.pageWrite3.LastVisibleSet = True
        Me.pageWrite3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite3.Name = "pageWrite3"
        Me.pageWrite3.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite3.Text = "Var3"
        Me.pageWrite3.ToolTipTitle = "Page ToolTip"
        Me.pageWrite3.UniqueName = "2178617601524CD22178617601524CD2"
        '
        'txtWriteValue3
        '
        Me.txtWriteValue3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue3.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue3.Name = "txtWriteValue3"
        Me.txtWriteValue3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.txtWriteValue3.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue3.TabIndex = 147
        '
        'picWriteValue3
        '
        Me.picWriteValue3.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue3.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue3.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue3.Name = "picWriteValue3"
        Me.picWriteValue3.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue3.TabIndex = 146
        Me.picWriteValue3.TabStop = False
        '
        'cmdWriteClear3
        '
        Me.cmdWriteClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear3.Name = "cmdWriteClear3"
        Me.cmdWriteClear3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdWriteClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear3.TabIndex = 145
        Me.cmdWriteClear3.Text = "Clear"
        Me.cmdWriteClear3.Values.ExtraText = ""
        Me.cmdWriteClear3.Values.Image = CType(resources.GetObject("cmdWriteClear3.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdWriteClear3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdWriteClear3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdWriteClear3.Values.Text = "Clear"
        '
        'picWriteVar3
        '
        Me.picWriteVar3.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar3.Image = My.Resources.Resources.pin_blue
        Me.picWriteVar3.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar3.Name = "picWriteVar3"
    End Sub

End Class
