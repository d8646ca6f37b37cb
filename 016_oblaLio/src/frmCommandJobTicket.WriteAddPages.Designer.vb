Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandJobTicket))
        Me.picWriteVar3.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar3.TabIndex = 144
        Me.picWriteVar3.TabStop = False
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel16.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel16.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel16.TabIndex = 143
        Me.KryptonLabel16.Text = "New Value :"
        Me.KryptonLabel16.Values.ExtraText = ""
        Me.KryptonLabel16.Values.Image = Nothing
        Me.KryptonLabel16.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar3.DropDownWidth = 299
        Me.cmbWriteJobticketVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar3.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar3.Name = "cmbWriteJobticketVar3"
        Me.cmbWriteJobticketVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar3.TabIndex = 142
        Me.KryptonLabel17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel17.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel17.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel17.TabIndex = 141
        Me.KryptonLabel17.Text = "Jobticket Variable Name :"
        Me.KryptonLabel17.Values.ExtraText = ""
        Me.KryptonLabel17.Values.Image = Nothing
        Me.KryptonLabel17.Values.Text = "Jobticket Variable Name :"
        Me.pageWrite4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite4.Controls.Add(Me.txtWriteValue4)
        Me.pageWrite4.Controls.Add(Me.picWriteValue4)
        Me.pageWrite4.Controls.Add(Me.cmdWriteClear4)
        Me.pageWrite4.Controls.Add(Me.picWriteVar4)
        Me.pageWrite4.Controls.Add(Me.KryptonLabel18)
        Me.pageWrite4.Controls.Add(Me.cmbWriteJobticketVar4)
        Me.pageWrite4.Controls.Add(Me.KryptonLabel19)
        Me.pageWrite4.Flags = 65535
        Me.pageWrite4.ImageSmall = My.Resources.Resources.text_code
        Me.pageWrite4.LastVisibleSet = True
        Me.pageWrite4.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite4.Name = "pageWrite4"
        Me.pageWrite4.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite4.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite4.Text = "Var4"
        Me.pageWrite4.ToolTipTitle = "Page ToolTip"
        Me.pageWrite4.UniqueName = "8429DC21D63C44438429DC21D63C4443"
        Me.txtWriteValue4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue4.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue4.Name = "txtWriteValue4"
        Me.txtWriteValue4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtWriteValue4.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue4.TabIndex = 154
        Me.picWriteValue4.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue4.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue4.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue4.Name = "picWriteValue4"
        Me.picWriteValue4.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue4.TabIndex = 153
        Me.picWriteValue4.TabStop = False
        Me.cmdWriteClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear4.Name = "cmdWriteClear4"
        Me.cmdWriteClear4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdWriteClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear4.TabIndex = 152
        Me.cmdWriteClear4.Text = "Clear"
        Me.cmdWriteClear4.Values.ExtraText = ""
        Me.cmdWriteClear4.Values.Image = CType(resources.GetObject("cmdWriteClear4.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear4.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdWriteClear4.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdWriteClear4.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdWriteClear4.Values.Text = "Clear"
        Me.picWriteVar4.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar4.Image = My.Resources.Resources.pin_blue
        Me.picWriteVar4.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar4.Name = "picWriteVar4"
        Me.picWriteVar4.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar4.TabIndex = 151
        Me.picWriteVar4.TabStop = False
        Me.KryptonLabel18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel18.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel18.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel18.TabIndex = 150
        Me.KryptonLabel18.Text = "New Value :"
        Me.KryptonLabel18.Values.ExtraText = ""
        Me.KryptonLabel18.Values.Image = Nothing
        Me.KryptonLabel18.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar4.DropDownWidth = 299
        Me.cmbWriteJobticketVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar4.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar4.Name = "cmbWriteJobticketVar4"
        Me.cmbWriteJobticketVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar4.TabIndex = 149
        Me.KryptonLabel19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel19.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel19.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel19.TabIndex = 148
        Me.KryptonLabel19.Text = "Jobticket Variable Name :"
        Me.KryptonLabel19.Values.ExtraText = ""
        Me.KryptonLabel19.Values.Image = Nothing
        Me.KryptonLabel19.Values.Text = "Jobticket Variable Name :"
        Me.pageWrite5.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageWrite5.Controls.Add(Me.txtWriteValue5)
        Me.pageWrite5.Controls.Add(Me.picWriteValue5)
        Me.pageWrite5.Controls.Add(Me.cmdWriteClear5)
        Me.pageWrite5.Controls.Add(Me.picWriteVar5)
        Me.pageWrite5.Controls.Add(Me.KryptonLabel20)
        Me.pageWrite5.Controls.Add(Me.cmbWriteJobticketVar5)
        Me.pageWrite5.Controls.Add(Me.KryptonLabel21)
        Me.pageWrite5.Flags = 65535
        Me.pageWrite5.ImageSmall = My.Resources.Resources.text_code
        Me.pageWrite5.LastVisibleSet = True
        Me.pageWrite5.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageWrite5.Name = "pageWrite5"
        Me.pageWrite5.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite5.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageWrite5.Text = "Var5"
        Me.pageWrite5.ToolTipTitle = "Page ToolTip"
        Me.pageWrite5.UniqueName = "4AEBAF6AE569489E4AEBAF6AE569489E"
        Me.txtWriteValue5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue5.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue5.Name = "txtWriteValue5"
        Me.txtWriteValue5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtWriteValue5.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue5.TabIndex = 161
        Me.picWriteValue5.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue5.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue5.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue5.Name = "picWriteValue5"
        Me.picWriteValue5.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue5.TabIndex = 160
        Me.picWriteValue5.TabStop = False
        Me.cmdWriteClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear5.Name = "cmdWriteClear5"
        Me.cmdWriteClear5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdWriteClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear5.TabIndex = 159
        Me.cmdWriteClear5.Text = "Clear"
        Me.cmdWriteClear5.Values.ExtraText = ""
        Me.cmdWriteClear5.Values.Image = CType(resources.GetObject("cmdWriteClear5.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear5.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdWriteClear5.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdWriteClear5.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdWriteClear5.Values.Text = "Clear"
        Me.picWriteVar5.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar5.Image = My.Resources.Resources.pin_blue
        Me.picWriteVar5.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar5.Name = "picWriteVar5"
        Me.picWriteVar5.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar5.TabIndex = 158
        Me.picWriteVar5.TabStop = False
        Me.KryptonLabel20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel20.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel20.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel20.TabIndex = 157
        Me.KryptonLabel20.Text = "New Value :"
        Me.KryptonLabel20.Values.ExtraText = ""
        Me.KryptonLabel20.Values.Image = Nothing
        Me.KryptonLabel20.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar5.DropDownWidth = 299
        Me.cmbWriteJobticketVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar5.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar5.Name = "cmbWriteJobticketVar5"
        Me.cmbWriteJobticketVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar5.TabIndex = 156
        Me.KryptonLabel21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel21.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel21.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel21.TabIndex = 155
        Me.KryptonLabel21.Text = "Jobticket Variable Name :"
        Me.KryptonLabel21.Values.ExtraText = ""
        Me.KryptonLabel21.Values.Image = Nothing
        Me.KryptonLabel21.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd.Controls.Add(Me.navAdd)
        Me.pageAdd.Flags = 65535
        Me.pageAdd.ImageSmall = CType(resources.GetObject("pageAdd.ImageSmall"), System.Drawing.Image)
        Me.pageAdd.LastVisibleSet = True
        Me.pageAdd.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd.Name = "pageAdd"
        Me.pageAdd.Size = New System.Drawing.Size(388, 192)
        Me.pageAdd.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd.Text = "Add"
        Me.pageAdd.ToolTipTitle = "Page ToolTip"
        Me.pageAdd.UniqueName = "EAACCDD228FF42A9EAACCDD228FF42A9"
        Me.navAdd.AllowPageReorder = False
        Me.navAdd.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navAdd.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.CloseButton.ExtraText = ""
        Me.navAdd.Button.CloseButton.Image = Nothing
        Me.navAdd.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.CloseButton.Text = ""
        Me.navAdd.Button.CloseButton.UniqueName = "6AC972B0ADD64E606AC972B0ADD64E60"
        Me.navAdd.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navAdd.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navAdd.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.ContextButton.ExtraText = ""
        Me.navAdd.Button.ContextButton.Image = Nothing
        Me.navAdd.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.ContextButton.Text = ""
        Me.navAdd.Button.ContextButton.UniqueName = "4C3F40FC331540E54C3F40FC331540E5"
        Me.navAdd.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.NextButton.ExtraText = ""
        Me.navAdd.Button.NextButton.Image = Nothing
        Me.navAdd.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.NextButton.Text = ""
        Me.navAdd.Button.NextButton.UniqueName = "CD005B67A85142B7CD005B67A85142B7"
        Me.navAdd.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.PreviousButton.ExtraText = ""
        Me.navAdd.Button.PreviousButton.Image = Nothing
        Me.navAdd.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.PreviousButton.Text = ""
        Me.navAdd.Button.PreviousButton.UniqueName = "AE4AFCFD5706404FAE4AFCFD5706404F"
        Me.navAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navAdd.Header.HeaderValuesPrimary.Description = ""
        Me.navAdd.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navAdd.Header.HeaderValuesPrimary.Image = Nothing
        Me.navAdd.Header.HeaderValuesSecondary.Description = ""
        Me.navAdd.Header.HeaderValuesSecondary.Heading = " "
        Me.navAdd.Header.HeaderValuesSecondary.Image = Nothing
        Me.navAdd.Location = New System.Drawing.Point(0, 0)
        Me.navAdd.Name = "navAdd"
        Me.navAdd.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageAdd1, Me.pageAdd2, Me.pageAdd3, Me.pageAdd4, Me.pageAdd5})
        Me.navAdd.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.navAdd.SelectedIndex = 0
        Me.navAdd.Size = New System.Drawing.Size(388, 192)
        Me.navAdd.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.navAdd.TabIndex = 2
        Me.navAdd.Text = "KryptonNavigator1"
        Me.pageAdd1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd1.Controls.Add(Me.txtAddVar1)
        Me.pageAdd1.Controls.Add(Me.txtAddValue1)
        Me.pageAdd1.Controls.Add(Me.picAddValue1)
        Me.pageAdd1.Controls.Add(Me.cmdAddClear1)
        Me.pageAdd1.Controls.Add(Me.picAddVar1)
        Me.pageAdd1.Controls.Add(Me.KryptonLabel22)
        Me.pageAdd1.Controls.Add(Me.KryptonLabel23)
        Me.pageAdd1.Flags = 65535
        Me.pageAdd1.ImageSmall = My.Resources.Resources.text_code
        Me.pageAdd1.LastVisibleSet = True
        Me.pageAdd1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd1.Name = "pageAdd1"
        Me.pageAdd1.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd1.Text = "Var1"
        Me.pageAdd1.ToolTipTitle = "Page ToolTip"
        Me.pageAdd1.UniqueName = "9C055B4C6D8E49A99C055B4C6D8E49A9"
        Me.txtAddVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar1.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar1.Name = "txtAddVar1"
        Me.txtAddVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar1.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar1.TabIndex = 141
        Me.txtAddValue1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue1.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue1.Name = "txtAddValue1"
        Me.txtAddValue1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue1.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue1.TabIndex = 140
        Me.picAddValue1.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue1.Image = My.Resources.Resources.pin_blue
        Me.picAddValue1.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue1.Name = "picAddValue1"
        Me.picAddValue1.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue1.TabIndex = 139
        Me.picAddValue1.TabStop = False
        Me.cmdAddClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear1.Name = "cmdAddClear1"
        Me.cmdAddClear1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear1.TabIndex = 138
        Me.cmdAddClear1.Text = "Clear"
        Me.cmdAddClear1.Values.ExtraText = ""
        Me.cmdAddClear1.Values.Image = CType(resources.GetObject("cmdAddClear1.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdAddClear1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdAddClear1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdAddClear1.Values.Text = "Clear"
        Me.picAddVar1.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar1.Image = My.Resources.Resources.pin_blue
        Me.picAddVar1.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar1.Name = "picAddVar1"
        Me.picAddVar1.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar1.TabIndex = 137
        Me.picAddVar1.TabStop = False
        Me.KryptonLabel22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel22.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel22.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel22.TabIndex = 136
        Me.KryptonLabel22.Text = "Value :"
        Me.KryptonLabel22.Values.ExtraText = ""
        Me.KryptonLabel22.Values.Image = Nothing
        Me.KryptonLabel22.Values.Text = "Value :"
        Me.KryptonLabel23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel23.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel23.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel23.TabIndex = 134
        Me.KryptonLabel23.Text = "Jobticket Variable Name :"
        Me.KryptonLabel23.Values.ExtraText = ""
        Me.KryptonLabel23.Values.Image = Nothing
        Me.KryptonLabel23.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd2.Controls.Add(Me.txtAddVar2)
        Me.pageAdd2.Controls.Add(Me.txtAddValue2)
        Me.pageAdd2.Controls.Add(Me.picAddValue2)
        Me.pageAdd2.Controls.Add(Me.cmdAddClear2)
        Me.pageAdd2.Controls.Add(Me.picAddVar2)
        Me.pageAdd2.Controls.Add(Me.KryptonLabel24)
        Me.pageAdd2.Controls.Add(Me.KryptonLabel25)
        Me.pageAdd2.Flags = 65535
        Me.pageAdd2.ImageSmall = My.Resources.Resources.text_code
        Me.pageAdd2.LastVisibleSet = True
        Me.pageAdd2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd2.Name = "pageAdd2"
        Me.pageAdd2.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd2.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd2.Text = "Var2"
        Me.pageAdd2.ToolTipTitle = "Page ToolTip"
        Me.pageAdd2.UniqueName = "2B1F7741FF3042272B1F7741FF304227"
        Me.txtAddVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar2.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar2.Name = "txtAddVar2"
        Me.txtAddVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar2.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar2.TabIndex = 148
        Me.txtAddValue2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue2.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue2.Name = "txtAddValue2"
        Me.txtAddValue2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue2.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue2.TabIndex = 147
        Me.picAddValue2.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue2.Image = My.Resources.Resources.pin_blue
        Me.picAddValue2.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue2.Name = "picAddValue2"
        Me.picAddValue2.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue2.TabIndex = 146
        Me.picAddValue2.TabStop = False
        Me.cmdAddClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear2.Name = "cmdAddClear2"
        Me.cmdAddClear2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear2.TabIndex = 145
        Me.cmdAddClear2.Text = "Clear"
        Me.cmdAddClear2.Values.ExtraText = ""
        Me.cmdAddClear2.Values.Image = CType(resources.GetObject("cmdAddClear2.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdAddClear2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdAddClear2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdAddClear2.Values.Text = "Clear"
        Me.picAddVar2.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar2.Image = My.Resources.Resources.pin_blue
        Me.picAddVar2.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar2.Name = "picAddVar2"
        Me.picAddVar2.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar2.TabIndex = 144
        Me.picAddVar2.TabStop = False
        Me.KryptonLabel24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel24.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel24.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel24.TabIndex = 143
        Me.KryptonLabel24.Text = "Value :"
        Me.KryptonLabel24.Values.ExtraText = ""
        Me.KryptonLabel24.Values.Image = Nothing
        Me.KryptonLabel24.Values.Text = "Value :"
        Me.KryptonLabel25.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel25.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel25.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel25.TabIndex = 142
        Me.KryptonLabel25.Text = "Jobticket Variable Name :"
        Me.KryptonLabel25.Values.ExtraText = ""
        Me.KryptonLabel25.Values.Image = Nothing
        Me.KryptonLabel25.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd3.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd3.Controls.Add(Me.txtAddVar3)
        Me.pageAdd3.Controls.Add(Me.txtAddValue3)
        Me.pageAdd3.Controls.Add(Me.picAddValue3)
        Me.pageAdd3.Controls.Add(Me.cmdAddClear3)
        Me.pageAdd3.Controls.Add(Me.picAddVar3)
        Me.pageAdd3.Controls.Add(Me.KryptonLabel26)
        Me.pageAdd3.Controls.Add(Me.KryptonLabel27)
        Me.pageAdd3.Flags = 65535
        Me.pageAdd3.ImageSmall = My.Resources.Resources.text_code
        Me.pageAdd3.LastVisibleSet = True
        Me.pageAdd3.MinimumSize = New System.Drawing.Size(50, 50)
        Me.pageAdd3.Name = "pageAdd3"
        Me.pageAdd3.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd3.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.pageAdd3.Text = "Var3"
        Me.pageAdd3.ToolTipTitle = "Page ToolTip"
        Me.pageAdd3.UniqueName = "2178617601524CD22178617601524CD2"
        Me.txtAddVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar3.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar3.Name = "txtAddVar3"
        Me.txtAddVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar3.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar3.TabIndex = 148
        Me.txtAddValue3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue3.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue3.Name = "txtAddValue3"
        Me.txtAddValue3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue3.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue3.TabIndex = 147
        Me.picAddValue3.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue3.Image = My.Resources.Resources.pin_blue
        Me.picAddValue3.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue3.Name = "picAddValue3"
        Me.picAddValue3.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue3.TabIndex = 146
        Me.picAddValue3.TabStop = False
        Me.cmdAddClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear3.Name = "cmdAddClear3"
        Me.cmdAddClear3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear3.TabIndex = 145
        Me.cmdAddClear3.Text = "Clear"
        Me.cmdAddClear3.Values.ExtraText = ""
        Me.cmdAddClear3.Values.Image = CType(resources.GetObject("cmdAddClear3.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdAddClear3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdAddClear3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdAddClear3.Values.Text = "Clear"
        Me.picAddVar3.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar3.Image = My.Resources.Resources.pin_blue
        Me.picAddVar3.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar3.Name = "picAddVar3"
        Me.picAddVar3.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar3.TabIndex = 144
        Me.picAddVar3.TabStop = False
        Me.KryptonLabel26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel26.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel26.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel26.TabIndex = 143
        Me.KryptonLabel26.Text = "Value :"
        Me.KryptonLabel26.Values.ExtraText = ""
        Me.KryptonLabel26.Values.Image = Nothing
        Me.KryptonLabel26.Values.Text = "Value :"
        Me.KryptonLabel27.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel27.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel27.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel27.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel27.TabIndex = 142
        Me.KryptonLabel27.Text = "Jobticket Variable Name :"
        Me.KryptonLabel27.Values.ExtraText = ""
        Me.KryptonLabel27.Values.Image = Nothing
        Me.KryptonLabel27.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd4.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.pageAdd4.Controls.Add(Me.txtAddVar4)
        Me.pageAdd4.Controls.Add(Me.txtAddValue4)
        Me.pageAdd4.Controls.Add(Me.picAddValue4)
        Me.pageAdd4.Controls.Add(Me.cmdAddClear4)
        Me.pageAdd4.Controls.Add(Me.picAddVar4)
        Me.pageAdd4.Controls.Add(Me.KryptonLabel28)
        Me.pageAdd4.Controls.Add(Me.KryptonLabel29)
        Me.pageAdd4.Flags = 65535
        Me.pageAdd4.ImageSmall = My.Resources.Resources.text_code
        Me.pageAdd4.LastVisibleSet = True
    End Sub

End Class
