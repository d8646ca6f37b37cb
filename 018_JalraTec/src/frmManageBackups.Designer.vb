<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageBackups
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
        Dim BorderCornerShape1 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape()
        Dim WatermarkImage1 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageBackups))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.listBackups = New LidorSystems.IntegralUI.Lists.ListBox()
        Me.cmBackups = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeDescription = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuProtect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ilList = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRegular = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDeleteProtected = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.listBackups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmBackups.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.cmdClose)
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 24)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelStandalone
        Me.KryptonPanel.Size = New System.Drawing.Size(472, 511)
        Me.KryptonPanel.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClose.Location = New System.Drawing.Point(3, 483)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClose.Size = New System.Drawing.Size(466, 25)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.Values.ExtraText = ""
        Me.cmdClose.Values.Image = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClose.Values.Text = "&Close"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator1.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator1.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.CloseButton.Text = ""
        Me.KryptonNavigator1.Button.CloseButton.UniqueName = "E3872BC518C04524E3872BC518C04524"
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator1.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.ContextButton.Text = ""
        Me.KryptonNavigator1.Button.ContextButton.UniqueName = "4115D8FAE3C94BB64115D8FAE3C94BB6"
        Me.KryptonNavigator1.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.NextButton.Image = Nothing
        Me.KryptonNavigator1.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.NextButton.Text = ""
        Me.KryptonNavigator1.Button.NextButton.UniqueName = "5D16C6782F91498A5D16C6782F91498A"
        Me.KryptonNavigator1.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator1.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator1.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.Text = ""
        Me.KryptonNavigator1.Button.PreviousButton.UniqueName = "A983F845D4414146A983F845D4414146"
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ButtonLowProfile
        Me.KryptonNavigator1.Header.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.KryptonNavigator1.Header.HeaderValuesPrimary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Description = ""
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Heading = " "
        Me.KryptonNavigator1.Header.HeaderValuesSecondary.Image = Nothing
        Me.KryptonNavigator1.Header.HeaderVisibleSecondary = False
        Me.KryptonNavigator1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.HeaderGroup
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(466, 477)
        Me.KryptonNavigator1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.Controls.Add(Me.listBackups)
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(462, 451)
        Me.KryptonPage1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Available Backups"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "F29DC6045F514911F29DC6045F514911"
        '
        'listBackups
        '
        Me.listBackups.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.listBackups.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.listBackups.ContentPanel.Name = ""
        Me.listBackups.ContentPanel.Size = New System.Drawing.Size(458, 447)
        Me.listBackups.ContentPanel.TabIndex = 3
        Me.listBackups.ContentPanel.TabStop = False
        Me.listBackups.ContextMenuStrip = Me.cmBackups
        Me.listBackups.Cursor = System.Windows.Forms.Cursors.Default
        Me.listBackups.Dock = System.Windows.Forms.DockStyle.Fill
        BorderCornerShape1.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape1.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape1.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Round
        BorderCornerShape1.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Round
        ControlFormatStyle1.BorderCornerShape = BorderCornerShape1
        ControlFormatStyle1.BorderLineStyle = LidorSystems.IntegralUI.Style.LineStyle.Solid
        ControlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listBackups.FormatStyle = ControlFormatStyle1
        Me.listBackups.ImageList = Me.ilList
        Me.listBackups.Location = New System.Drawing.Point(0, 0)
        Me.listBackups.Name = "listBackups"
        Me.listBackups.Size = New System.Drawing.Size(462, 451)
        Me.listBackups.TabIndex = 3
        Me.listBackups.Text = "ListBox1"
        Me.listBackups.WatermarkImage = WatermarkImage1
        '
        'cmBackups
        '
        Me.cmBackups.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmBackups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestore, Me.ToolStripSeparator2, Me.mnuChangeDescription, Me.ToolStripSeparator3, Me.mnuProtect, Me.mnuDelete})
        Me.cmBackups.Name = "cmBackups"
        Me.cmBackups.Size = New System.Drawing.Size(179, 104)
        '
        'mnuRestore
        '
        Me.mnuRestore.Name = "mnuRestore"
        Me.mnuRestore.Size = New System.Drawing.Size(178, 22)
        Me.mnuRestore.Text = "Restore"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(175, 6)
        '
        'mnuChangeDescription
        '
        Me.mnuChangeDescription.Name = "mnuChangeDescription"
        Me.mnuChangeDescription.Size = New System.Drawing.Size(178, 22)
        Me.mnuChangeDescription.Text = "Change Description"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(175, 6)
        '
        'mnuProtect
        '
        Me.mnuProtect.Name = "mnuProtect"
        Me.mnuProtect.Size = New System.Drawing.Size(178, 22)
        Me.mnuProtect.Text = "Protect"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(178, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ilList
        '
        Me.ilList.ImageStream = CType(resources.GetObject("ilList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilList.TransparentColor = System.Drawing.Color.Transparent
        Me.ilList.Images.SetKeyName(0, "lock_open.png")
        Me.ilList.Images.SetKeyName(1, "lock.png")
        '
        'mnuMain
        '
        Me.mnuMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(472, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteRegular, Me.ToolStripSeparator1, Me.mnuDeleteProtected})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'mnuDeleteRegular
        '
        Me.mnuDeleteRegular.Name = "mnuDeleteRegular"
        Me.mnuDeleteRegular.Size = New System.Drawing.Size(225, 22)
        Me.mnuDeleteRegular.Text = "Delete All Regular Backups"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(222, 6)
        '
        'mnuDeleteProtected
        '
        Me.mnuDeleteProtected.Name = "mnuDeleteProtected"
        Me.mnuDeleteProtected.Size = New System.Drawing.Size(225, 22)
        Me.mnuDeleteProtected.Text = "Delete All Protected Backups"
        '
        'frmManageBackups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 535)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmManageBackups"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Backups"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.listBackups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmBackups.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDeleteProtected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents listBackups As LidorSystems.IntegralUI.Lists.ListBox
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ilList As System.Windows.Forms.ImageList
    Friend WithEvents cmBackups As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChangeDescription As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProtect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
End Class
