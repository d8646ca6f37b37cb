<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQueryOutput2Database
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQueryOutput2Database))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.chkBrackets = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.chkReplaceChars = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.txtReplaceChars = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdRetrieveColumns = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbConversionTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbRecnum = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txtRecnumStart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbOutputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbDatatype = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdRetrieveTables = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmbDestinationTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.chkTruncate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.optAppend = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.optCreate = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage2.SuspendLayout()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRecnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDatatype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDestinationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(608, 327)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonCluster
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(608, 327)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(416, 288)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(178, 25)
        Me.cmdCancel.TabIndex = 184
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(48, 288)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(362, 25)
        Me.cmdOk.TabIndex = 183
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 281)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 185
        Me.picIcon.TabStop = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonCluster
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(305, 10)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabOnly
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(289, 264)
        Me.KryptonNavigator2.TabIndex = 182
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.chkBrackets)
        Me.KryptonPage2.Controls.Add(Me.chkReplaceChars)
        Me.KryptonPage2.Controls.Add(Me.txtReplaceChars)
        Me.KryptonPage2.Controls.Add(Me.cmdRetrieveColumns)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Controls.Add(Me.cmbConversionTable)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPage2.Controls.Add(Me.cmbRecnum)
        Me.KryptonPage2.Controls.Add(Me.txtRecnumStart)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.ImageSmall = CType(resources.GetObject("KryptonPage2.ImageSmall"), System.Drawing.Image)
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(285, 240)
        Me.KryptonPage2.Text = "Options"
        Me.KryptonPage2.TextTitle = "Page2 Text"
        Me.KryptonPage2.ToolTipTitle = "Page Tooltip"
        Me.KryptonPage2.UniqueName = "aa57e5cb5a9c41a8b7dfff4f6cf97541"
        '
        'chkBrackets
        '
        Me.chkBrackets.Location = New System.Drawing.Point(19, 214)
        Me.chkBrackets.Name = "chkBrackets"
        Me.chkBrackets.Size = New System.Drawing.Size(152, 20)
        Me.chkBrackets.TabIndex = 14
        Me.chkBrackets.Values.Text = "Remove Brackets"
        '
        'chkReplaceChars
        '
        Me.chkReplaceChars.Location = New System.Drawing.Point(19, 164)
        Me.chkReplaceChars.Name = "chkReplaceChars"
        Me.chkReplaceChars.Size = New System.Drawing.Size(209, 20)
        Me.chkReplaceChars.TabIndex = 12
        Me.chkReplaceChars.Values.Text = "Replace Characters"
        '
        'txtReplaceChars
        '
        Me.txtReplaceChars.Enabled = False
        Me.txtReplaceChars.Location = New System.Drawing.Point(19, 188)
        Me.txtReplaceChars.Name = "txtReplaceChars"
        Me.txtReplaceChars.Size = New System.Drawing.Size(248, 20)
        Me.txtReplaceChars.TabIndex = 13
        Me.txtReplaceChars.Text = ","
        '
        'cmdRetrieveColumns
        '
        Me.cmdRetrieveColumns.Enabled = False
        Me.cmdRetrieveColumns.Location = New System.Drawing.Point(243, 33)
        Me.cmdRetrieveColumns.Name = "cmdRetrieveColumns"
        Me.cmdRetrieveColumns.Size = New System.Drawing.Size(24, 24)
        Me.cmdRetrieveColumns.TabIndex = 9
        Me.cmdRetrieveColumns.Values.Image = CType(resources.GetObject("cmdRetrieveColumns.Values.Image"), System.Drawing.Image)
        Me.cmdRetrieveColumns.Values.Text = ""
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(14, 14)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(178, 20)
        Me.KryptonLabel4.TabIndex = 194
        Me.KryptonLabel4.Values.Text = "Import column from Handle"
        '
        'cmbConversionTable
        '
        Me.cmbConversionTable.DropDownWidth = 207
        Me.cmbConversionTable.Location = New System.Drawing.Point(19, 131)
        Me.cmbConversionTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbConversionTable.Name = "cmbConversionTable"
        Me.cmbConversionTable.Size = New System.Drawing.Size(248, 21)
        Me.cmbConversionTable.Sorted = True
        Me.cmbConversionTable.TabIndex = 11
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(14, 109)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(155, 20)
        Me.KryptonLabel6.TabIndex = 198
        Me.KryptonLabel6.Values.Text = "Conversion Table"
        '
        'cmbRecnum
        '
        Me.cmbRecnum.DropDownWidth = 207
        Me.cmbRecnum.Location = New System.Drawing.Point(19, 36)
        Me.cmbRecnum.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbRecnum.Name = "cmbRecnum"
        Me.cmbRecnum.Size = New System.Drawing.Size(218, 21)
        Me.cmbRecnum.TabIndex = 8
        '
        'txtRecnumStart
        '
        Me.txtRecnumStart.Location = New System.Drawing.Point(143, 70)
        Me.txtRecnumStart.Name = "txtRecnumStart"
        Me.txtRecnumStart.Size = New System.Drawing.Size(94, 20)
        Me.txtRecnumStart.TabIndex = 10
        Me.txtRecnumStart.Text = "1"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(13, 70)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(127, 20)
        Me.KryptonLabel5.TabIndex = 196
        Me.KryptonLabel5.Values.Text = "Recnum start from"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonCluster
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarRibbonTabOnly
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(289, 264)
        Me.KryptonNavigator1.TabIndex = 181
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPage1.Controls.Add(Me.cmbOutputHandle)
        Me.KryptonPage1.Controls.Add(Me.cmbDatatype)
        Me.KryptonPage1.Controls.Add(Me.cmdRetrieveTables)
        Me.KryptonPage1.Controls.Add(Me.cmbDestinationTable)
        Me.KryptonPage1.Controls.Add(Me.chkTruncate)
        Me.KryptonPage1.Controls.Add(Me.optAppend)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage1.Controls.Add(Me.optCreate)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.ImageSmall = CType(resources.GetObject("KryptonPage1.ImageSmall"), System.Drawing.Image)
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(285, 240)
        Me.KryptonPage1.Text = "Output Options"
        Me.KryptonPage1.TextTitle = "Page1 Text"
        Me.KryptonPage1.ToolTipTitle = "Page Tooltip"
        Me.KryptonPage1.UniqueName = "c910283a76394026b0d4ad6673a3a787"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(14, 166)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLabel7.TabIndex = 198
        Me.KryptonLabel7.Values.Text = "Datatype OF DB:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(13, 14)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(121, 20)
        Me.KryptonLabel1.TabIndex = 194
        Me.KryptonLabel1.Values.Text = "Destination Handle"
        '
        'cmbOutputHandle
        '
        Me.cmbOutputHandle.DropDownWidth = 207
        Me.cmbOutputHandle.Location = New System.Drawing.Point(18, 36)
        Me.cmbOutputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbOutputHandle.Name = "cmbOutputHandle"
        Me.cmbOutputHandle.Size = New System.Drawing.Size(248, 21)
        Me.cmbOutputHandle.Sorted = True
        Me.cmbOutputHandle.TabIndex = 1
        '
        'cmbDatatype
        '
        Me.cmbDatatype.DropDownWidth = 207
        Me.cmbDatatype.Location = New System.Drawing.Point(19, 188)
        Me.cmbDatatype.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDatatype.Name = "cmbDatatype"
        Me.cmbDatatype.Size = New System.Drawing.Size(248, 21)
        Me.cmbDatatype.TabIndex = 7
        '
        'cmdRetrieveTables
        '
        Me.cmdRetrieveTables.Enabled = False
        Me.cmdRetrieveTables.Location = New System.Drawing.Point(242, 82)
        Me.cmdRetrieveTables.Name = "cmdRetrieveTables"
        Me.cmdRetrieveTables.Size = New System.Drawing.Size(24, 24)
        Me.cmdRetrieveTables.TabIndex = 3
        Me.cmdRetrieveTables.Values.Image = CType(resources.GetObject("cmdRetrieveTables.Values.Image"), System.Drawing.Image)
        Me.cmdRetrieveTables.Values.Text = ""
        '
        'cmbDestinationTable
        '
        Me.cmbDestinationTable.DropDownWidth = 207
        Me.cmbDestinationTable.Location = New System.Drawing.Point(18, 85)
        Me.cmbDestinationTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDestinationTable.Name = "cmbDestinationTable"
        Me.cmbDestinationTable.Size = New System.Drawing.Size(218, 21)
        Me.cmbDestinationTable.Sorted = True
        Me.cmbDestinationTable.TabIndex = 2
        '
        'chkTruncate
        '
        Me.chkTruncate.Enabled = False
        Me.chkTruncate.Location = New System.Drawing.Point(171, 138)
        Me.chkTruncate.Name = "chkTruncate"
        Me.chkTruncate.Size = New System.Drawing.Size(104, 20)
        Me.chkTruncate.TabIndex = 6
        Me.chkTruncate.Values.Text = "Truncate"
        '
        'optAppend
        '
        Me.optAppend.Location = New System.Drawing.Point(18, 138)
        Me.optAppend.Name = "optAppend"
        Me.optAppend.Size = New System.Drawing.Size(144, 20)
        Me.optAppend.TabIndex = 5
        Me.optAppend.Values.Text = "Append"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(14, 63)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(112, 20)
        Me.KryptonLabel3.TabIndex = 196
        Me.KryptonLabel3.Values.Text = "Destination Table"
        '
        'optCreate
        '
        Me.optCreate.Checked = True
        Me.optCreate.Location = New System.Drawing.Point(18, 112)
        Me.optCreate.Name = "optCreate"
        Me.optCreate.Size = New System.Drawing.Size(138, 20)
        Me.optCreate.TabIndex = 4
        Me.optCreate.Values.Text = "Create / Replace"
        '
        'frmQueryOutput2Database
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 327)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmQueryOutput2Database"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Query to Database"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.KryptonPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage2.ResumeLayout(False)
        Me.KryptonPage2.PerformLayout()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRecnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonPage1.PerformLayout()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDatatype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDestinationTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbOutputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbDatatype As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmdRetrieveTables As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbDestinationTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkTruncate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optAppend As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optCreate As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkReplaceChars As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtReplaceChars As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdRetrieveColumns As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbConversionTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbRecnum As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents txtRecnumStart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents chkBrackets As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
