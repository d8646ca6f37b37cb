<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManageServices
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
        Dim ControlFormatStyle1 As LidorSystems.IntegralUI.Style.ControlFormatStyle = New LidorSystems.IntegralUI.Style.ControlFormatStyle
        Dim BorderCornerShape1 As LidorSystems.IntegralUI.Style.BorderCornerShape = New LidorSystems.IntegralUI.Style.BorderCornerShape
        Dim WatermarkImage1 As LidorSystems.IntegralUI.Style.WatermarkImage = New LidorSystems.IntegralUI.Style.WatermarkImage
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManageServices))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdClose = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdRefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.listServices = New LidorSystems.IntegralUI.Lists.ListBox
        Me.cmServices = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuServiceStart = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuServiceStop = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuServiceRestart = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuServiceChangeDescription = New System.Windows.Forms.ToolStripMenuItem
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStartAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStopAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRestartAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrTimeout = New System.Windows.Forms.Timer(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.listServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmServices.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel.Controls.Add(Me.cmdClose)
        Me.KryptonPanel.Controls.Add(Me.cmdRefresh)
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 24)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.KryptonPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel.Size = New System.Drawing.Size(482, 474)
        Me.KryptonPanel.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 452)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(482, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stLabel
        '
        Me.stLabel.Name = "stLabel"
        Me.stLabel.Size = New System.Drawing.Size(467, 17)
        Me.stLabel.Spring = True
        Me.stLabel.Text = "Manage Services"
        Me.stLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdClose
        '
        Me.cmdClose.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClose.Location = New System.Drawing.Point(389, 424)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdClose.Size = New System.Drawing.Size(90, 25)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.Values.ExtraText = ""
        Me.cmdClose.Values.Image = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdClose.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdClose.Values.Text = "&Close"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRefresh.Location = New System.Drawing.Point(3, 424)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
        Me.cmdRefresh.Size = New System.Drawing.Size(380, 25)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "&Refresh"
        Me.cmdRefresh.Values.ExtraText = ""
        Me.cmdRefresh.Values.Image = Nothing
        Me.cmdRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.cmdRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.cmdRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.cmdRefresh.Values.Text = "&Refresh"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.KryptonNavigator1.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.CloseButton.ExtraText = ""
        Me.KryptonNavigator1.Button.CloseButton.Image = Nothing
        Me.KryptonNavigator1.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.CloseButton.Text = ""
        Me.KryptonNavigator1.Button.CloseButton.UniqueName = "3AA0F423C8A945B33AA0F423C8A945B3"
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.ContextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.ContextButton.Image = Nothing
        Me.KryptonNavigator1.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.ContextButton.Text = ""
        Me.KryptonNavigator1.Button.ContextButton.UniqueName = "E734F4B37BE64881E734F4B37BE64881"
        Me.KryptonNavigator1.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.NextButton.ExtraText = ""
        Me.KryptonNavigator1.Button.NextButton.Image = Nothing
        Me.KryptonNavigator1.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.NextButton.Text = ""
        Me.KryptonNavigator1.Button.NextButton.UniqueName = "BC5B8840CA43439DBC5B8840CA43439D"
        Me.KryptonNavigator1.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.ExtraText = ""
        Me.KryptonNavigator1.Button.PreviousButton.Image = Nothing
        Me.KryptonNavigator1.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.KryptonNavigator1.Button.PreviousButton.Text = ""
        Me.KryptonNavigator1.Button.PreviousButton.UniqueName = "EAE529F0D3DD4A4EEAE529F0D3DD4A4E"
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderAlternate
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
        Me.KryptonNavigator1.Size = New System.Drawing.Size(476, 415)
        Me.KryptonNavigator1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.listServices)
        Me.KryptonPage1.Flags = 65535
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(472, 389)
        Me.KryptonPage1.StateCommon.Metrics.PageButtonSpecPadding = New System.Windows.Forms.Padding(-1)
        Me.KryptonPage1.Text = "KryptonPage1"
        Me.KryptonPage1.TextTitle = "Services"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "C965F262ED484C5DC965F262ED484C5D"
        '
        'listServices
        '
        Me.listServices.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.listServices.ContentPanel.Location = New System.Drawing.Point(2, 2)
        Me.listServices.ContentPanel.Name = ""
        Me.listServices.ContentPanel.Size = New System.Drawing.Size(468, 385)
        Me.listServices.ContentPanel.TabIndex = 3
        Me.listServices.ContentPanel.TabStop = False
        Me.listServices.ContextMenuStrip = Me.cmServices
        Me.listServices.Cursor = System.Windows.Forms.Cursors.Default
        Me.listServices.Dock = System.Windows.Forms.DockStyle.Fill
        BorderCornerShape1.BottomLeft = LidorSystems.IntegralUI.Style.CornerShape.Squared
        BorderCornerShape1.BottomRight = LidorSystems.IntegralUI.Style.CornerShape.Squared
        BorderCornerShape1.TopLeft = LidorSystems.IntegralUI.Style.CornerShape.Squared
        BorderCornerShape1.TopRight = LidorSystems.IntegralUI.Style.CornerShape.Squared
        ControlFormatStyle1.BorderCornerShape = BorderCornerShape1
        ControlFormatStyle1.BorderLineStyle = LidorSystems.IntegralUI.Style.LineStyle.None
        ControlFormatStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listServices.FormatStyle = ControlFormatStyle1
        Me.listServices.ImageList = Me.imList
        Me.listServices.Location = New System.Drawing.Point(0, 0)
        Me.listServices.Name = "listServices"
        Me.listServices.Size = New System.Drawing.Size(472, 389)
        Me.listServices.TabIndex = 2
        Me.listServices.Text = "ListBox1"
        Me.listServices.WatermarkImage = WatermarkImage1
        '
        'cmServices
        '
        Me.cmServices.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cmServices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuServiceStart, Me.mnuServiceStop, Me.ToolStripSeparator2, Me.mnuServiceRestart, Me.ToolStripSeparator3, Me.mnuServiceChangeDescription})
        Me.cmServices.Name = "cmServices"
        Me.cmServices.Size = New System.Drawing.Size(179, 104)
        '
        'mnuServiceStart
        '
        Me.mnuServiceStart.Name = "mnuServiceStart"
        Me.mnuServiceStart.Size = New System.Drawing.Size(178, 22)
        Me.mnuServiceStart.Text = "Start"
        '
        'mnuServiceStop
        '
        Me.mnuServiceStop.Name = "mnuServiceStop"
        Me.mnuServiceStop.Size = New System.Drawing.Size(178, 22)
        Me.mnuServiceStop.Text = "Stop"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(175, 6)
        '
        'mnuServiceRestart
        '
        Me.mnuServiceRestart.Name = "mnuServiceRestart"
        Me.mnuServiceRestart.Size = New System.Drawing.Size(178, 22)
        Me.mnuServiceRestart.Text = "Restart"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(175, 6)
        '
        'mnuServiceChangeDescription
        '
        Me.mnuServiceChangeDescription.Name = "mnuServiceChangeDescription"
        Me.mnuServiceChangeDescription.Size = New System.Drawing.Size(178, 22)
        Me.mnuServiceChangeDescription.Text = "Change Description"
        '
        'imList
        '
        Me.imList.ImageStream = CType(resources.GetObject("imList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        Me.imList.Images.SetKeyName(0, "gear_delete.png")
        Me.imList.Images.SetKeyName(1, "gear_stop.png")
        Me.imList.Images.SetKeyName(2, "gear_pause.png")
        Me.imList.Images.SetKeyName(3, "gear_run.png")
        Me.imList.Images.SetKeyName(4, "gear_refresh.png")
        Me.imList.Images.SetKeyName(5, "gear_forbidden.png")
        '
        'mnuMain
        '
        Me.mnuMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(482, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStartAll, Me.mnuStopAll, Me.ToolStripSeparator1, Me.mnuRestartAll})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'mnuStartAll
        '
        Me.mnuStartAll.Name = "mnuStartAll"
        Me.mnuStartAll.Size = New System.Drawing.Size(172, 22)
        Me.mnuStartAll.Text = "&Start All Servives"
        '
        'mnuStopAll
        '
        Me.mnuStopAll.Name = "mnuStopAll"
        Me.mnuStopAll.Size = New System.Drawing.Size(172, 22)
        Me.mnuStopAll.Text = "St&op All Services"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'mnuRestartAll
        '
        Me.mnuRestartAll.Name = "mnuRestartAll"
        Me.mnuRestartAll.Size = New System.Drawing.Size(172, 22)
        Me.mnuRestartAll.Text = "&Restart All Services"
        '
        'tmrTimeout
        '
        Me.tmrTimeout.Interval = 45000
        '
        'frmManageServices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 498)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmManageServices"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Services"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        CType(Me.listServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmServices.ResumeLayout(False)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStartAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStopAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRestartAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents listServices As LidorSystems.IntegralUI.Lists.ListBox
    Friend WithEvents cmdClose As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdRefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents imList As System.Windows.Forms.ImageList
    Friend WithEvents cmServices As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuServiceStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuServiceStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuServiceRestart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuServiceChangeDescription As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrTimeout As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
