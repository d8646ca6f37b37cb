<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandrsOutput2Database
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommandrsOutput2Database))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.navInput = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picInputHandle = New System.Windows.Forms.PictureBox
        Me.cmbInputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.navOutput = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdRetrieveTables = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkTruncate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.optAppend = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optCreate = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDestinationTable = New System.Windows.Forms.PictureBox
        Me.cmbDestinationTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picOutputHandle = New System.Windows.Forms.PictureBox
        Me.cmbOutputHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.navOptions = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.cmdRetrieveColumns = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmbConversionTable = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picConversionTable = New System.Windows.Forms.PictureBox
        Me.txtRecnumStart = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picRecnumStart = New System.Windows.Forms.PictureBox
        Me.cmbRecnum = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picRecnum = New System.Windows.Forms.PictureBox
        Me.picIconSmall = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navMain.SuspendLayout()
        CType(Me.navInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navInput.SuspendLayout()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navOutput.SuspendLayout()
        CType(Me.picDestinationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDestinationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navOptions.SuspendLayout()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecnumStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRecnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRecnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(311, 252)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.navMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIconSmall)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(311, 252)
        Me.KryptonGroup1.TabIndex = 0
        '
        'navMain
        '
        Me.navMain.Button.ButtonDisplayLogic = CType(0, ComponentFactory.Krypton.Navigator.ButtonDisplayLogic)
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.navMain.Location = New System.Drawing.Point(3, 3)
        Me.navMain.Name = "navMain"
        Me.navMain.NavigatorMode = CType(2, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.navInput, Me.navOutput, Me.navOptions})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(301, 198)
        Me.navMain.TabIndex = 178
        Me.navMain.Text = "KryptonNavigator1"
        '
        'navInput
        '
        Me.navInput.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navInput.Controls.Add(Me.KryptonLabel2)
        Me.navInput.Controls.Add(Me.picInputHandle)
        Me.navInput.Controls.Add(Me.cmbInputHandle)
        Me.navInput.Flags = 65535
        Me.navInput.ImageSmall = CType(resources.GetObject("navInput.ImageSmall"), System.Drawing.Image)
        Me.navInput.LastVisibleSet = True
        Me.navInput.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navInput.Name = "navInput"
        Me.navInput.Size = New System.Drawing.Size(297, 167)
        Me.navInput.Text = "Source"
        Me.navInput.ToolTipTitle = "Page ToolTip"
        Me.navInput.UniqueName = "1988F553322C46AB1988F553322C46AB"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(30, 13)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(96, 20)
        Me.KryptonLabel2.TabIndex = 172
        Me.KryptonLabel2.Values.Text = "Source Handle :"
        '
        'picInputHandle
        '
        Me.picInputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picInputHandle.Image = CType(resources.GetObject("picInputHandle.Image"), System.Drawing.Image)
        Me.picInputHandle.Location = New System.Drawing.Point(12, 38)
        Me.picInputHandle.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picInputHandle.Name = "picInputHandle"
        Me.picInputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picInputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picInputHandle.TabIndex = 171
        Me.picInputHandle.TabStop = False
        '
        'cmbInputHandle
        '
        Me.cmbInputHandle.DropDownWidth = 207
        Me.cmbInputHandle.Location = New System.Drawing.Point(34, 35)
        Me.cmbInputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbInputHandle.Name = "cmbInputHandle"
        Me.cmbInputHandle.Size = New System.Drawing.Size(248, 21)
        Me.cmbInputHandle.TabIndex = 170
        '
        'navOutput
        '
        Me.navOutput.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navOutput.Controls.Add(Me.cmdRetrieveTables)
        Me.navOutput.Controls.Add(Me.chkTruncate)
        Me.navOutput.Controls.Add(Me.optAppend)
        Me.navOutput.Controls.Add(Me.optCreate)
        Me.navOutput.Controls.Add(Me.KryptonLabel3)
        Me.navOutput.Controls.Add(Me.picDestinationTable)
        Me.navOutput.Controls.Add(Me.cmbDestinationTable)
        Me.navOutput.Controls.Add(Me.KryptonLabel1)
        Me.navOutput.Controls.Add(Me.picOutputHandle)
        Me.navOutput.Controls.Add(Me.cmbOutputHandle)
        Me.navOutput.Flags = 65535
        Me.navOutput.ImageSmall = CType(resources.GetObject("navOutput.ImageSmall"), System.Drawing.Image)
        Me.navOutput.LastVisibleSet = True
        Me.navOutput.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navOutput.Name = "navOutput"
        Me.navOutput.Size = New System.Drawing.Size(297, 167)
        Me.navOutput.Text = "Destination"
        Me.navOutput.ToolTipTitle = "Page ToolTip"
        Me.navOutput.UniqueName = "29A67B11850A42CE29A67B11850A42CE"
        '
        'cmdRetrieveTables
        '
        Me.cmdRetrieveTables.Enabled = False
        Me.cmdRetrieveTables.Location = New System.Drawing.Point(258, 81)
        Me.cmdRetrieveTables.Name = "cmdRetrieveTables"
        Me.cmdRetrieveTables.Size = New System.Drawing.Size(24, 24)
        Me.cmdRetrieveTables.TabIndex = 182
        Me.cmdRetrieveTables.Values.Image = CType(resources.GetObject("cmdRetrieveTables.Values.Image"), System.Drawing.Image)
        Me.cmdRetrieveTables.Values.Text = ""
        '
        'chkTruncate
        '
        Me.chkTruncate.Enabled = False
        Me.chkTruncate.Location = New System.Drawing.Point(184, 137)
        Me.chkTruncate.Name = "chkTruncate"
        Me.chkTruncate.Size = New System.Drawing.Size(104, 20)
        Me.chkTruncate.TabIndex = 181
        Me.chkTruncate.Values.Text = "Truncate Table"
        '
        'optAppend
        '
        Me.optAppend.Location = New System.Drawing.Point(34, 137)
        Me.optAppend.Name = "optAppend"
        Me.optAppend.Size = New System.Drawing.Size(144, 20)
        Me.optAppend.TabIndex = 180
        Me.optAppend.Values.Text = "Append Existing Table"
        '
        'optCreate
        '
        Me.optCreate.Checked = True
        Me.optCreate.Location = New System.Drawing.Point(34, 111)
        Me.optCreate.Name = "optCreate"
        Me.optCreate.Size = New System.Drawing.Size(138, 20)
        Me.optCreate.TabIndex = 179
        Me.optCreate.Values.Text = "Create/Replace Table"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(30, 62)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(112, 20)
        Me.KryptonLabel3.TabIndex = 178
        Me.KryptonLabel3.Values.Text = "Destination Table :"
        '
        'picDestinationTable
        '
        Me.picDestinationTable.BackColor = System.Drawing.Color.Transparent
        Me.picDestinationTable.Image = CType(resources.GetObject("picDestinationTable.Image"), System.Drawing.Image)
        Me.picDestinationTable.Location = New System.Drawing.Point(12, 87)
        Me.picDestinationTable.Name = "picDestinationTable"
        Me.picDestinationTable.Size = New System.Drawing.Size(16, 16)
        Me.picDestinationTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDestinationTable.TabIndex = 177
        Me.picDestinationTable.TabStop = False
        '
        'cmbDestinationTable
        '
        Me.cmbDestinationTable.DropDownWidth = 207
        Me.cmbDestinationTable.Location = New System.Drawing.Point(34, 84)
        Me.cmbDestinationTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbDestinationTable.Name = "cmbDestinationTable"
        Me.cmbDestinationTable.Size = New System.Drawing.Size(218, 21)
        Me.cmbDestinationTable.TabIndex = 176
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(29, 13)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(121, 20)
        Me.KryptonLabel1.TabIndex = 175
        Me.KryptonLabel1.Values.Text = "Destination Handle :"
        '
        'picOutputHandle
        '
        Me.picOutputHandle.BackColor = System.Drawing.Color.Transparent
        Me.picOutputHandle.Image = CType(resources.GetObject("picOutputHandle.Image"), System.Drawing.Image)
        Me.picOutputHandle.Location = New System.Drawing.Point(12, 38)
        Me.picOutputHandle.Name = "picOutputHandle"
        Me.picOutputHandle.Size = New System.Drawing.Size(16, 16)
        Me.picOutputHandle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picOutputHandle.TabIndex = 174
        Me.picOutputHandle.TabStop = False
        '
        'cmbOutputHandle
        '
        Me.cmbOutputHandle.DropDownWidth = 207
        Me.cmbOutputHandle.Location = New System.Drawing.Point(34, 35)
        Me.cmbOutputHandle.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbOutputHandle.Name = "cmbOutputHandle"
        Me.cmbOutputHandle.Size = New System.Drawing.Size(248, 21)
        Me.cmbOutputHandle.TabIndex = 173
        '
        'navOptions
        '
        Me.navOptions.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.navOptions.Controls.Add(Me.cmdRetrieveColumns)
        Me.navOptions.Controls.Add(Me.cmbConversionTable)
        Me.navOptions.Controls.Add(Me.KryptonLabel6)
        Me.navOptions.Controls.Add(Me.picConversionTable)
        Me.navOptions.Controls.Add(Me.txtRecnumStart)
        Me.navOptions.Controls.Add(Me.KryptonLabel5)
        Me.navOptions.Controls.Add(Me.picRecnumStart)
        Me.navOptions.Controls.Add(Me.cmbRecnum)
        Me.navOptions.Controls.Add(Me.KryptonLabel4)
        Me.navOptions.Controls.Add(Me.picRecnum)
        Me.navOptions.Flags = 65535
        Me.navOptions.ImageSmall = CType(resources.GetObject("navOptions.ImageSmall"), System.Drawing.Image)
        Me.navOptions.LastVisibleSet = True
        Me.navOptions.MinimumSize = New System.Drawing.Size(50, 50)
        Me.navOptions.Name = "navOptions"
        Me.navOptions.Size = New System.Drawing.Size(297, 165)
        Me.navOptions.Text = "Options"
        Me.navOptions.ToolTipTitle = "Page ToolTip"
        Me.navOptions.UniqueName = "5A3EB8B6498B453C5A3EB8B6498B453C"
        '
        'cmdRetrieveColumns
        '
        Me.cmdRetrieveColumns.Enabled = False
        Me.cmdRetrieveColumns.Location = New System.Drawing.Point(258, 32)
        Me.cmdRetrieveColumns.Name = "cmdRetrieveColumns"
        Me.cmdRetrieveColumns.Size = New System.Drawing.Size(24, 24)
        Me.cmdRetrieveColumns.TabIndex = 186
        Me.cmdRetrieveColumns.Values.Image = CType(resources.GetObject("cmdRetrieveColumns.Values.Image"), System.Drawing.Image)
        Me.cmdRetrieveColumns.Values.Text = ""
        '
        'cmbConversionTable
        '
        Me.cmbConversionTable.DropDownWidth = 207
        Me.cmbConversionTable.Location = New System.Drawing.Point(34, 130)
        Me.cmbConversionTable.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbConversionTable.Name = "cmbConversionTable"
        Me.cmbConversionTable.Size = New System.Drawing.Size(248, 21)
        Me.cmbConversionTable.TabIndex = 185
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(29, 108)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(155, 20)
        Me.KryptonLabel6.TabIndex = 184
        Me.KryptonLabel6.Values.Text = "Internal Conversion Table :"
        '
        'picConversionTable
        '
        Me.picConversionTable.BackColor = System.Drawing.Color.Transparent
        Me.picConversionTable.Image = CType(resources.GetObject("picConversionTable.Image"), System.Drawing.Image)
        Me.picConversionTable.Location = New System.Drawing.Point(12, 133)
        Me.picConversionTable.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picConversionTable.Name = "picConversionTable"
        Me.picConversionTable.Size = New System.Drawing.Size(16, 16)
        Me.picConversionTable.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picConversionTable.TabIndex = 183
        Me.picConversionTable.TabStop = False
        '
        'txtRecnumStart
        '
        Me.txtRecnumStart.Location = New System.Drawing.Point(180, 69)
        Me.txtRecnumStart.Name = "txtRecnumStart"
        Me.txtRecnumStart.Size = New System.Drawing.Size(102, 20)
        Me.txtRecnumStart.TabIndex = 182
        Me.txtRecnumStart.Text = "1"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(28, 69)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(127, 20)
        Me.KryptonLabel5.TabIndex = 181
        Me.KryptonLabel5.Values.Text = "Recordnumber Start :"
        '
        'picRecnumStart
        '
        Me.picRecnumStart.BackColor = System.Drawing.Color.Transparent
        Me.picRecnumStart.Image = CType(resources.GetObject("picRecnumStart.Image"), System.Drawing.Image)
        Me.picRecnumStart.Location = New System.Drawing.Point(157, 71)
        Me.picRecnumStart.Name = "picRecnumStart"
        Me.picRecnumStart.Size = New System.Drawing.Size(16, 16)
        Me.picRecnumStart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecnumStart.TabIndex = 180
        Me.picRecnumStart.TabStop = False
        '
        'cmbRecnum
        '
        Me.cmbRecnum.DropDownWidth = 207
        Me.cmbRecnum.Location = New System.Drawing.Point(34, 35)
        Me.cmbRecnum.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbRecnum.Name = "cmbRecnum"
        Me.cmbRecnum.Size = New System.Drawing.Size(218, 21)
        Me.cmbRecnum.TabIndex = 177
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(29, 13)
        Me.KryptonLabel4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(178, 20)
        Me.KryptonLabel4.TabIndex = 174
        Me.KryptonLabel4.Values.Text = "Put Recordnumber in Column :"
        '
        'picRecnum
        '
        Me.picRecnum.BackColor = System.Drawing.Color.Transparent
        Me.picRecnum.Image = CType(resources.GetObject("picRecnum.Image"), System.Drawing.Image)
        Me.picRecnum.Location = New System.Drawing.Point(12, 38)
        Me.picRecnum.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRecnum.Name = "picRecnum"
        Me.picRecnum.Size = New System.Drawing.Size(16, 16)
        Me.picRecnum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecnum.TabIndex = 173
        Me.picRecnum.TabStop = False
        '
        'picIconSmall
        '
        Me.picIconSmall.BackColor = System.Drawing.Color.Transparent
        Me.picIconSmall.Image = CType(resources.GetObject("picIconSmall.Image"), System.Drawing.Image)
        Me.picIconSmall.Location = New System.Drawing.Point(48, 207)
        Me.picIconSmall.Name = "picIconSmall"
        Me.picIconSmall.Size = New System.Drawing.Size(16, 16)
        Me.picIconSmall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIconSmall.TabIndex = 177
        Me.picIconSmall.TabStop = False
        Me.picIconSmall.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(186, 214)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 176
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(48, 214)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(132, 25)
        Me.cmdOk.TabIndex = 175
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(10, 207)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 174
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandrsOutput2Database
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 252)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandrsOutput2Database"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "rsOutput2Database Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.navInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navInput.ResumeLayout(False)
        Me.navInput.PerformLayout()
        CType(Me.picInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navOutput.ResumeLayout(False)
        Me.navOutput.PerformLayout()
        CType(Me.picDestinationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDestinationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOutputHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navOptions.ResumeLayout(False)
        Me.navOptions.PerformLayout()
        CType(Me.cmbConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picConversionTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecnumStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRecnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRecnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIconSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navInput As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navOutput As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picInputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbInputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picOutputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbOutputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDestinationTable As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDestinationTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents chkTruncate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optAppend As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optCreate As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picRecnum As System.Windows.Forms.PictureBox
    Friend WithEvents cmbRecnum As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmbConversionTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picConversionTable As System.Windows.Forms.PictureBox
    Friend WithEvents txtRecnumStart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picRecnumStart As System.Windows.Forms.PictureBox
    Friend WithEvents cmdRetrieveTables As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRetrieveColumns As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
