<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchemaProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchemaProperties))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdImportSchema = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.listSchemaEntries = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.cmdEntryRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdEntryAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.panelProperties = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbTextEncoding = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.gridColumns = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.txtSeparator = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lblSeparator = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmbFormat = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.colName = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.colDataType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colWidth = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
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
        CType(Me.panelProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelProperties.SuspendLayout()
        CType(Me.cmbTextEncoding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.gridColumns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(708, 473)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdImportSchema)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.panelProperties)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Size = New System.Drawing.Size(708, 473)
        Me.KryptonGroup1.TabIndex = 0
        '
        'cmdImportSchema
        '
        Me.cmdImportSchema.Location = New System.Drawing.Point(535, 10)
        Me.cmdImportSchema.Name = "cmdImportSchema"
        Me.cmdImportSchema.Size = New System.Drawing.Size(159, 25)
        Me.cmdImportSchema.StateCommon.Content.AdjacentGap = 10
        Me.cmdImportSchema.TabIndex = 157
        Me.cmdImportSchema.Values.Image = CType(resources.GetObject("cmdImportSchema.Values.Image"), System.Drawing.Image)
        Me.cmdImportSchema.Values.Text = "&Import Schema"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator2.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator2.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator2.Location = New System.Drawing.Point(37, 49)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.SelectedIndex = 0
        Me.KryptonNavigator2.Size = New System.Drawing.Size(242, 366)
        Me.KryptonNavigator2.TabIndex = 156
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'KryptonPage2
        '
        Me.KryptonPage2.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage2.Controls.Add(Me.listSchemaEntries)
        Me.KryptonPage2.Controls.Add(Me.cmdEntryRemove)
        Me.KryptonPage2.Controls.Add(Me.cmdEntryAdd)
        Me.KryptonPage2.Flags = 65534
        Me.KryptonPage2.LastVisibleSet = True
        Me.KryptonPage2.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(238, 342)
        Me.KryptonPage2.Text = "Schema Files"
        Me.KryptonPage2.TextTitle = "Schema Files"
        Me.KryptonPage2.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage2.UniqueName = "b8fb04a3145b4ea03aa4afbef43a9593"
        '
        'listSchemaEntries
        '
        Me.listSchemaEntries.Dock = System.Windows.Forms.DockStyle.Top
        Me.listSchemaEntries.Location = New System.Drawing.Point(0, 0)
        Me.listSchemaEntries.Name = "listSchemaEntries"
        Me.listSchemaEntries.Size = New System.Drawing.Size(238, 308)
        Me.listSchemaEntries.Sorted = True
        Me.listSchemaEntries.StateCommon.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.listSchemaEntries.TabIndex = 1
        '
        'cmdEntryRemove
        '
        Me.cmdEntryRemove.Enabled = False
        Me.cmdEntryRemove.Location = New System.Drawing.Point(135, 314)
        Me.cmdEntryRemove.Name = "cmdEntryRemove"
        Me.cmdEntryRemove.Size = New System.Drawing.Size(100, 25)
        Me.cmdEntryRemove.StateCommon.Content.AdjacentGap = 10
        Me.cmdEntryRemove.TabIndex = 3
        Me.cmdEntryRemove.Values.Image = CType(resources.GetObject("cmdEntryRemove.Values.Image"), System.Drawing.Image)
        Me.cmdEntryRemove.Values.Text = "- Remove"
        '
        'cmdEntryAdd
        '
        Me.cmdEntryAdd.Location = New System.Drawing.Point(3, 314)
        Me.cmdEntryAdd.Name = "cmdEntryAdd"
        Me.cmdEntryAdd.Size = New System.Drawing.Size(100, 25)
        Me.cmdEntryAdd.StateCommon.Content.AdjacentGap = 10
        Me.cmdEntryAdd.TabIndex = 2
        Me.cmdEntryAdd.Values.Image = CType(resources.GetObject("cmdEntryAdd.Values.Image"), System.Drawing.Image)
        Me.cmdEntryAdd.Values.Text = "+ Add Entry"
        '
        'panelProperties
        '
        Me.panelProperties.Controls.Add(Me.KryptonLabel8)
        Me.panelProperties.Controls.Add(Me.cmbTextEncoding)
        Me.panelProperties.Controls.Add(Me.KryptonNavigator1)
        Me.panelProperties.Controls.Add(Me.txtSeparator)
        Me.panelProperties.Controls.Add(Me.lblSeparator)
        Me.panelProperties.Controls.Add(Me.KryptonLabel2)
        Me.panelProperties.Controls.Add(Me.cmbFormat)
        Me.panelProperties.Enabled = False
        Me.panelProperties.Location = New System.Drawing.Point(284, 42)
        Me.panelProperties.Name = "panelProperties"
        Me.panelProperties.PanelBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.panelProperties.Size = New System.Drawing.Size(416, 375)
        Me.panelProperties.TabIndex = 155
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(14, 348)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(67, 20)
        Me.KryptonLabel8.TabIndex = 176
        Me.KryptonLabel8.Values.Text = "Text Encoding:"
        '
        'cmbTextEncoding
        '
        Me.cmbTextEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextEncoding.DropDownWidth = 300
        Me.cmbTextEncoding.Location = New System.Drawing.Point(87, 347)
        Me.cmbTextEncoding.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbTextEncoding.Name = "cmbTextEncoding"
        Me.cmbTextEncoding.Size = New System.Drawing.Size(131, 21)
        Me.cmbTextEncoding.TabIndex = 6
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Group.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(5, 7)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = CType(15, ComponentFactory.Krypton.Navigator.NavigatorMode)
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(405, 296)
        Me.KryptonNavigator1.TabIndex = 152
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.gridColumns)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(401, 272)
        Me.KryptonPage1.Text = "Columns"
        Me.KryptonPage1.TextTitle = "Columns"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "e4ced6978d474308e5cb58ab874407a3"
        '
        'gridColumns
        '
        Me.gridColumns.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colName, Me.colDataType, Me.colWidth})
        Me.gridColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridColumns.Location = New System.Drawing.Point(0, 0)
        Me.gridColumns.Name = "gridColumns"
        Me.gridColumns.Size = New System.Drawing.Size(401, 272)
        Me.gridColumns.StateCommon.Background.Color1 = System.Drawing.SystemColors.ControlLightLight
        Me.gridColumns.StateCommon.BackStyle = CType(39, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.gridColumns.TabIndex = 4
        '
        'txtSeparator
        '
        Me.txtSeparator.Location = New System.Drawing.Point(308, 315)
        Me.txtSeparator.Name = "txtSeparator"
        Me.txtSeparator.Size = New System.Drawing.Size(91, 20)
        Me.txtSeparator.TabIndex = 7
        Me.txtSeparator.Text = "&"
        '
        'lblSeparator
        '
        Me.lblSeparator.Location = New System.Drawing.Point(233, 315)
        Me.lblSeparator.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.lblSeparator.Name = "lblSeparator"
        Me.lblSeparator.Size = New System.Drawing.Size(69, 20)
        Me.lblSeparator.TabIndex = 151
        Me.lblSeparator.Values.Text = "Separator:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(26, 315)
        Me.KryptonLabel2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel2.TabIndex = 150
        Me.KryptonLabel2.Values.Text = "Format:"
        '
        'cmbFormat
        '
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.DropDownWidth = 300
        Me.cmbFormat.Items.AddRange(New Object() {"Columnar Text", "Delimited Text", "Custom"})
        Me.cmbFormat.Location = New System.Drawing.Point(87, 315)
        Me.cmbFormat.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(131, 21)
        Me.cmbFormat.TabIndex = 5
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(535, 427)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(157, 32)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Values.Text = "Close"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(10, 427)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(519, 32)
        Me.cmdOk.TabIndex = 8
        Me.cmdOk.Values.Text = "OK"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitleControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(175, 29)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Schema Manager"
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colName.HeaderText = "Names"
        Me.colName.MinimumWidth = 150
        Me.colName.Name = "colName"
        Me.colName.Width = 150
        '
        'colDataType
        '
        Me.colDataType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDataType.HeaderText = "Type"
        Me.colDataType.Items.AddRange(New Object() {"CHAR", "DATE", "DECIMAL", "INT", "LONG", "MATRIX", "RECORDS(", "SHORT", "STRING", "TEXT"})
        Me.colDataType.Name = "colDataType"
        Me.colDataType.Width = 67
        '
        'colWidth
        '
        Me.colWidth.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.NullValue = "1"
        Me.colWidth.DefaultCellStyle = DataGridViewCellStyle2
        Me.colWidth.HeaderText = "Width"
        Me.colWidth.Name = "colWidth"
        Me.colWidth.Width = 143
        '
        'frmSchemaProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 473)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSchemaProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schema Manager - Manage the schema then assign a schema to the data pipe."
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
        CType(Me.panelProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelProperties.ResumeLayout(False)
        Me.panelProperties.PerformLayout()
        CType(Me.cmbTextEncoding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.gridColumns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents gridColumns As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents cmdEntryRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdEntryAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents panelProperties As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtSeparator As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSeparator As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbFormat As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents listSchemaEntries As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTextEncoding As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmdImportSchema As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents colName As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents colDataType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colWidth As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
End Class
