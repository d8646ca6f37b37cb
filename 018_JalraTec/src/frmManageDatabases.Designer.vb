<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageDatabases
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
        Dim ControlFormatStyle1 As LidorSystems.IntegralUI.Style.ControlFormatStyle = New LidorSystems.IntegralUI.Style.ControlFormatStyle()
        Dim BorderCornerShape5 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape()
        Dim WatermarkImage2 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageDatabases))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdClear = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdRemove = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.listDatabases = New LidorSystems.IntegralUI.Lists.ListBox()
        Me.cmMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.listDatabases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(465, 331)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdClear)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdRemove)
        Me.KryptonGroup1.Panel.Controls.Add(Me.listDatabases)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdAdd)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Size = New System.Drawing.Size(465, 331)
        Me.KryptonGroup1.TabIndex = 9
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(376, 263)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(76, 25)
        Me.cmdClear.TabIndex = 9
        Me.cmdClear.Values.Text = "Clear"
        '
        'cmdRemove
        '
        Me.cmdRemove.Enabled = False
        Me.cmdRemove.Location = New System.Drawing.Point(93, 263)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(76, 25)
        Me.cmdRemove.TabIndex = 8
        Me.cmdRemove.Values.Text = "Remove"
        '
        'listDatabases
        '
        Me.listDatabases.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.listDatabases.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.listDatabases.ContentPanel.Name = ""
        Me.listDatabases.ContentPanel.Size = New System.Drawing.Size(459, 253)
        Me.listDatabases.ContentPanel.TabIndex = 3
        Me.listDatabases.ContentPanel.TabStop = False
        Me.listDatabases.ContextMenuStrip = Me.cmMain
        Me.listDatabases.Cursor = System.Windows.Forms.Cursors.Default
        Me.listDatabases.Dock = System.Windows.Forms.DockStyle.Top
        BorderCornerShape5.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Square
        BorderCornerShape5.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Square
        BorderCornerShape5.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Square
        BorderCornerShape5.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Square
        ControlFormatStyle1.BorderCornerShape = BorderCornerShape5
        ControlFormatStyle1.BorderLineStyle = LidorSystems.IntegralUI.Style.LineStyle.None
        ControlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listDatabases.FormatStyle = ControlFormatStyle1
        Me.listDatabases.ImageList = Me.ImageList1
        Me.listDatabases.Location = New System.Drawing.Point(0, 0)
        Me.listDatabases.Name = "listDatabases"
        Me.listDatabases.Size = New System.Drawing.Size(463, 257)
        Me.listDatabases.TabIndex = 3
        Me.listDatabases.Text = "ListBox1"
        Me.listDatabases.WatermarkImage = WatermarkImage2
        '
        'cmMain
        '
        Me.cmMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmProperties})
        Me.cmMain.Name = "cmMain"
        Me.cmMain.Size = New System.Drawing.Size(133, 26)
        '
        'cmProperties
        '
        Me.cmProperties.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.cmProperties.Name = "cmProperties"
        Me.cmProperties.Size = New System.Drawing.Size(132, 22)
        Me.cmProperties.Text = "Properties"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "data_preferences_32xp.png")
        Me.ImageList1.Images.SetKeyName(1, "data_ok.png")
        Me.ImageList1.Images.SetKeyName(2, "data_replace_32xp.png")
        Me.ImageList1.Images.SetKeyName(3, "data_edit_32.png")
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(11, 263)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(76, 25)
        Me.cmdAdd.TabIndex = 7
        Me.cmdAdd.Values.Text = "Add"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(11, 294)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(318, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Values.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(335, 294)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(117, 25)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'frmManageDatabases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 331)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmManageDatabases"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Databases"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.listDatabases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents listDatabases As LidorSystems.IntegralUI.Lists.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
End Class
