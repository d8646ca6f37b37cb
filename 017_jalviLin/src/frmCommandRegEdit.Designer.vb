<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommandRegEdit
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.panelDELETESUBKEY = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.chkDeleteTree = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtSubkeyName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picSubkeyName = New System.Windows.Forms.PictureBox()
        Me.optDeleteSubkey = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.panelREAD = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmbReadVarname = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtReadKeyname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picReadKeyname = New System.Windows.Forms.PictureBox()
        Me.panelDELETE = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtDeleteKeyname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picDeleteKeyname = New System.Windows.Forms.PictureBox()
        Me.panelWRITE = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteValue = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteValue = New System.Windows.Forms.PictureBox()
        Me.cmbWriteType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picWriteType = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtWriteName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picWriteName = New System.Windows.Forms.PictureBox()
        Me.optDelete = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optWrite = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optRead = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.opt4 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txtKey = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.picKey = New System.Windows.Forms.PictureBox()
        Me.opt3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.opt1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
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
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.panelDELETESUBKEY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDELETESUBKEY.SuspendLayout()
        CType(Me.picSubkeyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelREAD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelREAD.SuspendLayout()
        CType(Me.cmbReadVarname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReadKeyname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelDELETE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDELETE.SuspendLayout()
        CType(Me.picDeleteKeyname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelWRITE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelWRITE.SuspendLayout()
        CType(Me.picWriteValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWriteType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWriteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.picKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(412, 401)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(412, 401)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(10, 183)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(388, 164)
        Me.KryptonNavigator2.TabIndex = 115
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.panelREAD)
        Me.KryptonPage2.Controls.Add(Me.panelWRITE)
        Me.KryptonPage2.Controls.Add(Me.optWrite)
        Me.KryptonPage2.Controls.Add(Me.panelDELETE)
        Me.KryptonPage2.Controls.Add(Me.panelDELETESUBKEY)
        Me.KryptonPage2.Controls.Add(Me.optDeleteSubkey)
        Me.KryptonPage2.Controls.Add(Me.optDelete)
        Me.KryptonPage2.Controls.Add(Me.optRead)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(384, 140)
        Me.KryptonPage2.Text = "Page1"
        Me.KryptonPage2.TextTitle = "Page1"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "297EDB43BDBA4530ECFCD3C8E8FE19E1"
        '
        'panelDELETESUBKEY
        '
        Me.panelDELETESUBKEY.Controls.Add(Me.chkDeleteTree)
        Me.panelDELETESUBKEY.Controls.Add(Me.KryptonLabel9)
        Me.panelDELETESUBKEY.Controls.Add(Me.txtSubkeyName)
        Me.panelDELETESUBKEY.Controls.Add(Me.picSubkeyName)
        Me.panelDELETESUBKEY.Location = New System.Drawing.Point(3, 36)
        Me.panelDELETESUBKEY.Name = "panelDELETESUBKEY"
        Me.panelDELETESUBKEY.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.panelDELETESUBKEY.Size = New System.Drawing.Size(378, 101)
        Me.panelDELETESUBKEY.TabIndex = 125
        '
        'chkDeleteTree
        '
        Me.chkDeleteTree.Location = New System.Drawing.Point(31, 51)
        Me.chkDeleteTree.Name = "chkDeleteTree"
        Me.chkDeleteTree.Size = New System.Drawing.Size(125, 20)
        Me.chkDeleteTree.TabIndex = 12
        Me.chkDeleteTree.Values.Text = "Delete Tree"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(27, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(90, 20)
        Me.KryptonLabel9.TabIndex = 124
        Me.KryptonLabel9.Values.Text = "Subkey name:"
        '
        'txtSubkeyName
        '
        Me.txtSubkeyName.Location = New System.Drawing.Point(31, 25)
        Me.txtSubkeyName.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtSubkeyName.Name = "txtSubkeyName"
        Me.txtSubkeyName.Size = New System.Drawing.Size(335, 20)
        Me.txtSubkeyName.TabIndex = 11
        '
        'picSubkeyName
        '
        Me.picSubkeyName.BackColor = System.Drawing.Color.Transparent
        Me.picSubkeyName.Image = My.Resources.Resources.pin_blue
        Me.picSubkeyName.Location = New System.Drawing.Point(9, 27)
        Me.picSubkeyName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picSubkeyName.Name = "picSubkeyName"
        Me.picSubkeyName.Size = New System.Drawing.Size(16, 16)
        Me.picSubkeyName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubkeyName.TabIndex = 123
        Me.picSubkeyName.TabStop = False
        '
        'optDeleteSubkey
        '
        Me.optDeleteSubkey.Location = New System.Drawing.Point(222, 10)
        Me.optDeleteSubkey.Name = "optDeleteSubkey"
        Me.optDeleteSubkey.Size = New System.Drawing.Size(101, 20)
        Me.optDeleteSubkey.TabIndex = 10
        Me.optDeleteSubkey.Values.Text = "Delete subkey"
        '
        'panelREAD
        '
        Me.panelREAD.Controls.Add(Me.cmbReadVarname)
        Me.panelREAD.Controls.Add(Me.KryptonLabel4)
        Me.panelREAD.Controls.Add(Me.KryptonLabel3)
        Me.panelREAD.Controls.Add(Me.txtReadKeyname)
        Me.panelREAD.Controls.Add(Me.picReadKeyname)
        Me.panelREAD.Location = New System.Drawing.Point(3, 36)
        Me.panelREAD.Name = "panelREAD"
        Me.panelREAD.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.panelREAD.Size = New System.Drawing.Size(378, 101)
        Me.panelREAD.TabIndex = 4
        '
        'cmbReadVarname
        '
        Me.cmbReadVarname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVarname.DropDownWidth = 202
        Me.cmbReadVarname.Location = New System.Drawing.Point(29, 73)
        Me.cmbReadVarname.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.cmbReadVarname.Name = "cmbReadVarname"
        Me.cmbReadVarname.Size = New System.Drawing.Size(337, 21)
        Me.cmbReadVarname.TabIndex = 17
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(27, 51)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(135, 20)
        Me.KryptonLabel4.TabIndex = 126
        Me.KryptonLabel4.Values.Text = "Varname/Keyname:"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(27, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(81, 20)
        Me.KryptonLabel3.TabIndex = 124
        Me.KryptonLabel3.Values.Text = "Keyname:"
        '
        'txtReadKeyname
        '
        Me.txtReadKeyname.Location = New System.Drawing.Point(31, 25)
        Me.txtReadKeyname.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtReadKeyname.Name = "txtReadKeyname"
        Me.txtReadKeyname.Size = New System.Drawing.Size(335, 20)
        Me.txtReadKeyname.TabIndex = 16
        '
        'picReadKeyname
        '
        Me.picReadKeyname.BackColor = System.Drawing.Color.Transparent
        Me.picReadKeyname.Image = My.Resources.Resources.pin_blue
        Me.picReadKeyname.Location = New System.Drawing.Point(9, 27)
        Me.picReadKeyname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picReadKeyname.Name = "picReadKeyname"
        Me.picReadKeyname.Size = New System.Drawing.Size(16, 16)
        Me.picReadKeyname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadKeyname.TabIndex = 123
        Me.picReadKeyname.TabStop = False
        '
        'panelDELETE
        '
        Me.panelDELETE.Controls.Add(Me.KryptonLabel8)
        Me.panelDELETE.Controls.Add(Me.txtDeleteKeyname)
        Me.panelDELETE.Controls.Add(Me.picDeleteKeyname)
        Me.panelDELETE.Location = New System.Drawing.Point(3, 36)
        Me.panelDELETE.Name = "panelDELETE"
        Me.panelDELETE.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.panelDELETE.Size = New System.Drawing.Size(378, 101)
        Me.panelDELETE.TabIndex = 123
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(27, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(81, 20)
        Me.KryptonLabel8.TabIndex = 130
        Me.KryptonLabel8.Values.Text = "Keyname:"
        '
        'txtDeleteKeyname
        '
        Me.txtDeleteKeyname.Location = New System.Drawing.Point(31, 25)
        Me.txtDeleteKeyname.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtDeleteKeyname.Name = "txtDeleteKeyname"
        Me.txtDeleteKeyname.Size = New System.Drawing.Size(335, 20)
        Me.txtDeleteKeyname.TabIndex = 13
        '
        'picDeleteKeyname
        '
        Me.picDeleteKeyname.BackColor = System.Drawing.Color.Transparent
        Me.picDeleteKeyname.Image = My.Resources.Resources.pin_blue
        Me.picDeleteKeyname.Location = New System.Drawing.Point(9, 27)
        Me.picDeleteKeyname.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picDeleteKeyname.Name = "picDeleteKeyname"
        Me.picDeleteKeyname.Size = New System.Drawing.Size(16, 16)
        Me.picDeleteKeyname.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDeleteKeyname.TabIndex = 129
        Me.picDeleteKeyname.TabStop = False
        '
        'panelWRITE
        '
        Me.panelWRITE.Controls.Add(Me.KryptonLabel7)
        Me.panelWRITE.Controls.Add(Me.txtWriteValue)
        Me.panelWRITE.Controls.Add(Me.picWriteValue)
        Me.panelWRITE.Controls.Add(Me.cmbWriteType)
        Me.panelWRITE.Controls.Add(Me.KryptonLabel6)
        Me.panelWRITE.Controls.Add(Me.picWriteType)
        Me.panelWRITE.Controls.Add(Me.KryptonLabel5)
        Me.panelWRITE.Controls.Add(Me.txtWriteName)
        Me.panelWRITE.Controls.Add(Me.picWriteName)
        Me.panelWRITE.Location = New System.Drawing.Point(3, 36)
        Me.panelWRITE.Name = "panelWRITE"
        Me.panelWRITE.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelLowProfile
        Me.panelWRITE.Size = New System.Drawing.Size(378, 101)
        Me.panelWRITE.TabIndex = 122
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(27, 51)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel7.TabIndex = 134
        Me.KryptonLabel7.Values.Text = "Value:"
        '
        'txtWriteValue
        '
        Me.txtWriteValue.Location = New System.Drawing.Point(31, 73)
        Me.txtWriteValue.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtWriteValue.Name = "txtWriteValue"
        Me.txtWriteValue.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue.TabIndex = 15
        '
        'picWriteValue
        '
        Me.picWriteValue.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue.Image = My.Resources.Resources.pin_blue
        Me.picWriteValue.Location = New System.Drawing.Point(9, 75)
        Me.picWriteValue.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue.Name = "picWriteValue"
        Me.picWriteValue.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue.TabIndex = 133
        Me.picWriteValue.TabStop = False
        '
        'cmbWriteType
        '
        Me.cmbWriteType.DropDownWidth = 122
        Me.cmbWriteType.Items.AddRange(New Object() {"REG_NONE", "REG_SZ", "REG_DWORD", "REG_MULTI_SZ"})
        Me.cmbWriteType.Location = New System.Drawing.Point(244, 24)
        Me.cmbWriteType.Name = "cmbWriteType"
        Me.cmbWriteType.Size = New System.Drawing.Size(122, 21)
        Me.cmbWriteType.TabIndex = 14
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(240, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(74, 20)
        Me.KryptonLabel6.TabIndex = 130
        Me.KryptonLabel6.Values.Text = "Value type:"
        '
        'picWriteType
        '
        Me.picWriteType.BackColor = System.Drawing.Color.Transparent
        Me.picWriteType.Image = My.Resources.Resources.pin_blue
        Me.picWriteType.Location = New System.Drawing.Point(222, 27)
        Me.picWriteType.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteType.Name = "picWriteType"
        Me.picWriteType.Size = New System.Drawing.Size(16, 16)
        Me.picWriteType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteType.TabIndex = 129
        Me.picWriteType.TabStop = False
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(27, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(81, 20)
        Me.KryptonLabel5.TabIndex = 127
        Me.KryptonLabel5.Values.Text = "Keyname:"
        '
        'txtWriteName
        '
        Me.txtWriteName.Location = New System.Drawing.Point(31, 25)
        Me.txtWriteName.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtWriteName.Name = "txtWriteName"
        Me.txtWriteName.Size = New System.Drawing.Size(186, 20)
        Me.txtWriteName.TabIndex = 13
        '
        'picWriteName
        '
        Me.picWriteName.BackColor = System.Drawing.Color.Transparent
        Me.picWriteName.Image = My.Resources.Resources.pin_blue
        Me.picWriteName.Location = New System.Drawing.Point(9, 27)
        Me.picWriteName.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteName.Name = "picWriteName"
        Me.picWriteName.Size = New System.Drawing.Size(16, 16)
        Me.picWriteName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteName.TabIndex = 126
        Me.picWriteName.TabStop = False
        '
        'optDelete
        '
        Me.optDelete.Location = New System.Drawing.Point(124, 10)
        Me.optDelete.Name = "optDelete"
        Me.optDelete.Size = New System.Drawing.Size(92, 20)
        Me.optDelete.TabIndex = 9
        Me.optDelete.Values.Text = "DeleteValue"
        '
        'optWrite
        '
        Me.optWrite.Location = New System.Drawing.Point(66, 10)
        Me.optWrite.Name = "optWrite"
        Me.optWrite.Size = New System.Drawing.Size(52, 20)
        Me.optWrite.TabIndex = 8
        Me.optWrite.Values.Text = "Write"
        '
        'optRead
        '
        Me.optRead.Checked = True
        Me.optRead.Location = New System.Drawing.Point(10, 10)
        Me.optRead.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.optRead.Name = "optRead"
        Me.optRead.Size = New System.Drawing.Size(50, 20)
        Me.optRead.TabIndex = 7
        Me.optRead.Values.Text = "Read"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.GroupPanel
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(388, 167)
        Me.KryptonNavigator1.TabIndex = 114
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.opt4)
        Me.KryptonPage1.Controls.Add(Me.opt5)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.txtKey)
        Me.KryptonPage1.Controls.Add(Me.picKey)
        Me.KryptonPage1.Controls.Add(Me.opt3)
        Me.KryptonPage1.Controls.Add(Me.opt2)
        Me.KryptonPage1.Controls.Add(Me.opt1)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(384, 143)
        Me.KryptonPage1.Text = "Page1"
        Me.KryptonPage1.TextTitle = "Page1"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "EC82B7089BA9431F722DD80C91301004"
        '
        'opt4
        '
        Me.opt4.Location = New System.Drawing.Point(175, 10)
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(142, 20)
        Me.opt4.TabIndex = 4
        Me.opt4.Values.Text = "HKEY_CURRENT_USER"
        '
        'opt5
        '
        Me.opt5.Location = New System.Drawing.Point(175, 36)
        Me.opt5.Name = "opt5"
        Me.opt5.Size = New System.Drawing.Size(92, 20)
        Me.opt5.TabIndex = 5
        Me.opt5.Values.Text = "HKEY_USERS"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(30, 89)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(70, 20)
        Me.KryptonLabel1.TabIndex = 118
        Me.KryptonLabel1.Values.Text = "Keyname:"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(34, 111)
        Me.txtKey.Margin = New System.Windows.Forms.Padding(3, 10, 20, 3)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(335, 20)
        Me.txtKey.TabIndex = 6
        Me.txtKey.Text = "\"
        '
        'picKey
        '
        Me.picKey.BackColor = System.Drawing.Color.Transparent
        Me.picKey.Image = My.Resources.Resources.pin_blue
        Me.picKey.Location = New System.Drawing.Point(12, 113)
        Me.picKey.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picKey.Name = "picKey"
        Me.picKey.Size = New System.Drawing.Size(16, 16)
        Me.picKey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picKey.TabIndex = 117
        Me.picKey.TabStop = False
        '
        'opt3
        '
        Me.opt3.Location = New System.Drawing.Point(10, 62)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(159, 20)
        Me.opt3.TabIndex = 3
        Me.opt3.Values.Text = "HKEY_LOCAL_MACHINE"
        '
        'opt2
        '
        Me.opt2.Location = New System.Drawing.Point(10, 36)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(143, 20)
        Me.opt2.TabIndex = 2
        Me.opt2.Values.Text = "HKEY_CLASSES_ROOT"
        '
        'opt1
        '
        Me.opt1.Checked = True
        Me.opt1.Location = New System.Drawing.Point(10, 10)
        Me.opt1.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(153, 20)
        Me.opt1.TabIndex = 1
        Me.opt1.Values.Text = "HKEY_CURRENT_CONFIG"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_RegEdit
        Me.PictureBox1.Location = New System.Drawing.Point(46, 355)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 112
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(287, 362)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(46, 362)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(234, 25)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_RegEdit
        Me.picIcon.Location = New System.Drawing.Point(10, 355)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 111
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandRegEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 401)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandRegEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCommandRegEdit"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.panelDELETESUBKEY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDELETESUBKEY.ResumeLayout(False)
        Me.panelDELETESUBKEY.PerformLayout()
        CType(Me.picSubkeyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelREAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelREAD.ResumeLayout(False)
        Me.panelREAD.PerformLayout()
        CType(Me.cmbReadVarname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReadKeyname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelDELETE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDELETE.ResumeLayout(False)
        Me.panelDELETE.PerformLayout()
        CType(Me.picDeleteKeyname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelWRITE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelWRITE.ResumeLayout(False)
        Me.panelWRITE.PerformLayout()
        CType(Me.picWriteValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.picKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents opt1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtKey As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picKey As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optDelete As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optWrite As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRead As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents panelREAD As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtReadKeyname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picReadKeyname As System.Windows.Forms.PictureBox
    Friend WithEvents panelDELETE As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents panelWRITE As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmbReadVarname As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbWriteType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picWriteType As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWriteName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWriteName As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWriteValue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWriteValue As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDeleteKeyname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDeleteKeyname As System.Windows.Forms.PictureBox
    Friend WithEvents opt4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents opt5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents panelDELETESUBKEY As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSubkeyName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubkeyName As System.Windows.Forms.PictureBox
    Friend WithEvents optDeleteSubkey As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkDeleteTree As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
