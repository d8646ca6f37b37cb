Imports LidorSystems.IntegralUI.Style
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Dim controlFormatStyle1 As LidorSystems.IntegralUI.Style.ControlFormatStyle = New LidorSystems.IntegralUI.Style.ControlFormatStyle
        Dim borderCornerShape1 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape
        Dim watermarkImage1 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.cmdREfilter = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkMatchCase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.listResult = New LidorSystems.IntegralUI.Lists.ListBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmOpenFile = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdFind = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkSearchAll = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txtSearch = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stLabel = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.listResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.cmdREfilter)
        Me.KryptonPanel.Controls.Add(Me.chkMatchCase)
        Me.KryptonPanel.Controls.Add(Me.listResult)
        Me.KryptonPanel.Controls.Add(Me.cmdFind)
        Me.KryptonPanel.Controls.Add(Me.chkSearchAll)
        Me.KryptonPanel.Controls.Add(Me.cmdClose)
        Me.KryptonPanel.Controls.Add(Me.txtSearch)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormBare
        Me.KryptonPanel.Size = New System.Drawing.Size(372, 370)
        Me.KryptonPanel.TabIndex = 0
        '
        'cmdREfilter
        '
        Me.cmdREfilter.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ButtonSpec
        Me.cmdREfilter.Location = New System.Drawing.Point(337, 32)
        Me.cmdREfilter.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdREfilter.Name = "cmdREfilter"
        Me.cmdREfilter.Size = New System.Drawing.Size(23, 22)
        Me.cmdREfilter.TabIndex = 56
        Me.cmdREfilter.Values.Image = CType(resources.GetObject("cmdREfilter.Values.Image"), System.Drawing.Image)
        Me.cmdREfilter.Values.Text = ""
        '
        'chkMatchCase
        '
        Me.chkMatchCase.Location = New System.Drawing.Point(12, 83)
        Me.chkMatchCase.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.Size = New System.Drawing.Size(87, 22)
        Me.chkMatchCase.TabIndex = 55
        Me.chkMatchCase.Values.Text = "Match Case"
        '
        'listResult
        '
        Me.listResult.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.listResult.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.listResult.ContentPanel.Name = ""
        Me.listResult.ContentPanel.Size = New System.Drawing.Size(344, 198)
        Me.listResult.ContentPanel.TabIndex = 3
        Me.listResult.ContentPanel.TabStop = False
        Me.listResult.ContextMenuStrip = Me.ContextMenuStrip1
        Me.listResult.Cursor = System.Windows.Forms.Cursors.Default
        borderCornerShape1.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Boxed
        borderCornerShape1.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Boxed
        borderCornerShape1.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Boxed
        borderCornerShape1.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Boxed
        controlFormatStyle1.BorderCornerShape = borderCornerShape1
        controlFormatStyle1.BorderLineStyle = LidorSystems.IntegralUI.Style.LineStyle.[Single]
        controlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listResult.FormatStyle = controlFormatStyle1
        Me.listResult.Location = New System.Drawing.Point(12, 109)
        Me.listResult.Name = "listResult"
        Me.listResult.Size = New System.Drawing.Size(348, 202)
        Me.listResult.TabIndex = 54
        Me.listResult.Text = "ListBox1"
        Me.listResult.WatermarkImage = watermarkImage1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmOpenFile})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 26)
        '
        'cmOpenFile
        '
        Me.cmOpenFile.Name = "cmOpenFile"
        Me.cmOpenFile.Size = New System.Drawing.Size(180, 22)
        Me.cmOpenFile.Text = "Open Configuration"
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(234, 60)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(103, 25)
        Me.cmdFind.TabIndex = 53
        Me.cmdFind.Values.Text = "&Find"
        '
        'chkSearchAll
        '
        Me.chkSearchAll.Location = New System.Drawing.Point(12, 60)
        Me.chkSearchAll.Name = "chkSearchAll"
        Me.chkSearchAll.Size = New System.Drawing.Size(161, 22)
        Me.chkSearchAll.TabIndex = 28
        Me.chkSearchAll.Values.Text = "Search All Configurations"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(12, 317)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(348, 25)
        Me.cmdClose.TabIndex = 27
        Me.cmdClose.Values.Text = "&Close"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(12, 34)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(325, 20)
        Me.txtSearch.TabIndex = 1
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(201, 22)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.Text = "Search String (regular-expression) :"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 348)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(372, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stLabel
        '
        Me.stLabel.Name = "stLabel"
        Me.stLabel.Size = New System.Drawing.Size(357, 17)
        Me.stLabel.Spring = True
        Me.stLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 370)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Workflows"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.listResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtSearch As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkSearchAll As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdFind As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents listResult As LidorSystems.IntegralUI.Lists.ListBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkMatchCase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdREfilter As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
