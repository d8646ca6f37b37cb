<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXMLconfiguration
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmXMLconfiguration))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cmdClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txtTag = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdInsert = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdChange = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdRight = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdLeft = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ksMain = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.ksTop = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.lstTables = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.lstColumns = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.KryptonHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.lstConfig = New ComponentFactory.Krypton.Toolkit.KryptonListBox()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdImportXML = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.ksMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksMain.Panel1.SuspendLayout()
        Me.ksMain.Panel2.SuspendLayout()
        Me.ksMain.SuspendLayout()
        CType(Me.ksTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ksTop.Panel1.SuspendLayout()
        Me.ksTop.Panel2.SuspendLayout()
        Me.ksTop.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.KryptonHeaderGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup3.Panel.SuspendLayout()
        Me.KryptonHeaderGroup3.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(707, 520)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdImportXML)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdClear)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTag)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdDelete)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdInsert)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdChange)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdAdd)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdRight)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdLeft)
        Me.KryptonGroup1.Panel.Controls.Add(Me.ksMain)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Size = New System.Drawing.Size(707, 520)
        Me.KryptonGroup1.TabIndex = 0
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 424)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(64, 20)
        Me.KryptonLabel1.TabIndex = 130
        Me.KryptonLabel1.Values.Text = "Tag/Wert:"
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.Location = New System.Drawing.Point(603, 450)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(90, 25)
        Me.cmdClear.TabIndex = 136
        Me.cmdClear.Values.Text = "Clear"
        '
        'txtTag
        '
        Me.txtTag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTag.Location = New System.Drawing.Point(80, 424)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Size = New System.Drawing.Size(613, 20)
        Me.txtTag.TabIndex = 128
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(438, 450)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 25)
        Me.cmdDelete.TabIndex = 134
        Me.cmdDelete.Values.Text = "Delete"
        '
        'cmdInsert
        '
        Me.cmdInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdInsert.Location = New System.Drawing.Point(342, 450)
        Me.cmdInsert.Name = "cmdInsert"
        Me.cmdInsert.Size = New System.Drawing.Size(90, 25)
        Me.cmdInsert.TabIndex = 133
        Me.cmdInsert.Values.Text = "Insert"
        '
        'cmdChange
        '
        Me.cmdChange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdChange.Location = New System.Drawing.Point(246, 450)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(90, 25)
        Me.cmdChange.TabIndex = 132
        Me.cmdChange.Values.Text = "Update"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(150, 450)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(90, 25)
        Me.cmdAdd.TabIndex = 131
        Me.cmdAdd.Values.Text = "Add"
        '
        'cmdRight
        '
        Me.cmdRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRight.Location = New System.Drawing.Point(74, 450)
        Me.cmdRight.Name = "cmdRight"
        Me.cmdRight.Size = New System.Drawing.Size(58, 25)
        Me.cmdRight.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.cmdRight, "Insert parameter or table field")
        Me.cmdRight.Values.Text = "->"
        '
        'cmdLeft
        '
        Me.cmdLeft.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLeft.Location = New System.Drawing.Point(10, 450)
        Me.cmdLeft.Name = "cmdLeft"
        Me.cmdLeft.Size = New System.Drawing.Size(58, 25)
        Me.cmdLeft.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.cmdLeft, "Remove parameter")
        Me.cmdLeft.Values.Text = "<-"
        '
        'ksMain
        '
        Me.ksMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ksMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.ksMain.Location = New System.Drawing.Point(10, 10)
        Me.ksMain.Name = "ksMain"
        Me.ksMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ksMain.Panel1
        '
        Me.ksMain.Panel1.Controls.Add(Me.ksTop)
        '
        'ksMain.Panel2
        '
        Me.ksMain.Panel2.Controls.Add(Me.KryptonHeaderGroup3)
        Me.ksMain.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.ksMain.Size = New System.Drawing.Size(683, 408)
        Me.ksMain.SplitterDistance = 100
        Me.ksMain.TabIndex = 121
        '
        'ksTop
        '
        Me.ksTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.ksTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ksTop.Location = New System.Drawing.Point(0, 0)
        Me.ksTop.Name = "ksTop"
        '
        'ksTop.Panel1
        '
        Me.ksTop.Panel1.Controls.Add(Me.KryptonHeaderGroup1)
        '
        'ksTop.Panel2
        '
        Me.ksTop.Panel2.Controls.Add(Me.KryptonHeaderGroup2)
        Me.ksTop.SeparatorStyle = ComponentFactory.Krypton.Toolkit.SeparatorStyle.HighProfile
        Me.ksTop.Size = New System.Drawing.Size(683, 100)
        Me.ksTop.SplitterDistance = 339
        Me.ksTop.TabIndex = 0
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.lstTables)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(339, 100)
        Me.KryptonHeaderGroup1.TabIndex = 0
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Tables"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'lstTables
        '
        Me.lstTables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTables.Location = New System.Drawing.Point(0, 0)
        Me.lstTables.Name = "lstTables"
        Me.lstTables.Size = New System.Drawing.Size(337, 77)
        Me.lstTables.Sorted = True
        Me.lstTables.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.lstTables, "Doubleclick on table to insert table name")
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lstColumns)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(339, 100)
        Me.KryptonHeaderGroup2.TabIndex = 1
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Columns"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'lstColumns
        '
        Me.lstColumns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstColumns.Location = New System.Drawing.Point(0, 0)
        Me.lstColumns.Name = "lstColumns"
        Me.lstColumns.Size = New System.Drawing.Size(337, 77)
        Me.lstColumns.Sorted = True
        Me.lstColumns.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.lstColumns, "Doubleclick on column to insert field as parameter")
        '
        'KryptonHeaderGroup3
        '
        Me.KryptonHeaderGroup3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonHeaderGroup3.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup3.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup3.Location = New System.Drawing.Point(0, 0)
        Me.KryptonHeaderGroup3.Name = "KryptonHeaderGroup3"
        '
        'KryptonHeaderGroup3.Panel
        '
        Me.KryptonHeaderGroup3.Panel.Controls.Add(Me.lstConfig)
        Me.KryptonHeaderGroup3.Size = New System.Drawing.Size(683, 303)
        Me.KryptonHeaderGroup3.TabIndex = 1
        Me.KryptonHeaderGroup3.ValuesPrimary.Heading = "Konfiguration"
        Me.KryptonHeaderGroup3.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup3.ValuesPrimary.Image"), System.Drawing.Image)
        '
        'lstConfig
        '
        Me.lstConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstConfig.Location = New System.Drawing.Point(0, 0)
        Me.lstConfig.Name = "lstConfig"
        Me.lstConfig.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstConfig.Size = New System.Drawing.Size(681, 280)
        Me.lstConfig.StateCommon.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.lstConfig.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.lstConfig.TabIndex = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(513, 481)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(180, 25)
        Me.cmdCancel.TabIndex = 138
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(10, 481)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(497, 25)
        Me.cmdOk.TabIndex = 137
        Me.cmdOk.Values.Text = "Ok"
        '
        'cmdImportXML
        '
        Me.cmdImportXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImportXML.AutoSize = True
        Me.cmdImportXML.Location = New System.Drawing.Point(534, 450)
        Me.cmdImportXML.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.cmdImportXML.Name = "cmdImportXML"
        Me.cmdImportXML.Size = New System.Drawing.Size(25, 25)
        Me.cmdImportXML.TabIndex = 135
        Me.ToolTip1.SetToolTip(Me.cmdImportXML, "Import XML configuration")
        Me.cmdImportXML.Values.Image = My.Resources.Resources.hotfolder_16xp
        Me.cmdImportXML.Values.Text = ""
        '
        'frmXMLconfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 520)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmXMLconfiguration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XML Configuration"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        Me.ksMain.Panel1.ResumeLayout(False)
        Me.ksMain.Panel2.ResumeLayout(False)
        CType(Me.ksMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksMain.ResumeLayout(False)
        Me.ksTop.Panel1.ResumeLayout(False)
        Me.ksTop.Panel2.ResumeLayout(False)
        CType(Me.ksTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ksTop.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        Me.KryptonHeaderGroup3.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ksMain As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ksTop As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonHeaderGroup3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents cmdLeft As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lstConfig As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cmdDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdInsert As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdChange As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRight As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtTag As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents cmdClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lstTables As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents lstColumns As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents cmdImportXML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
