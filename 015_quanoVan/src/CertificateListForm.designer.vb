Imports esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF
Partial Class CertificateListForm
	Inherits System.Windows.Forms.Form

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	Private mainMenu As System.Windows.Forms.MainMenu
	Private menuOptions As System.Windows.Forms.MenuItem
	Private WithEvents menuOptionsAllNames As System.Windows.Forms.MenuItem
	Private WithEvents menuOptionsAllLocations As System.Windows.Forms.MenuItem
	Private WithEvents listView As System.Windows.Forms.ListView
	Private WithEvents treeView As System.Windows.Forms.TreeView
	Private imageList As System.Windows.Forms.ImageList
	Private lvwTreeView As System.Windows.Forms.ListView
	Private lblStatus As System.Windows.Forms.Label
	Private WithEvents cmdOK As System.Windows.Forms.Button
	Private cmdCancel As System.Windows.Forms.Button
	Private WithEvents panelListView As System.Windows.Forms.Panel
	Private WithEvents menuRefresh As System.Windows.Forms.MenuItem
	Private menuSeparator1 As System.Windows.Forms.MenuItem

	''' <summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	''' </summary>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CertificateListForm))
		Me.listView = New System.Windows.Forms.ListView
		Me.imageList = New System.Windows.Forms.ImageList(Me.components)
		Me.treeView = New System.Windows.Forms.TreeView
		Me.mainMenu = New System.Windows.Forms.MainMenu(Me.components)
		Me.menuOptions = New System.Windows.Forms.MenuItem
		Me.menuOptionsAllLocations = New System.Windows.Forms.MenuItem
		Me.menuOptionsAllNames = New System.Windows.Forms.MenuItem
		Me.menuSeparator1 = New System.Windows.Forms.MenuItem
		Me.menuRefresh = New System.Windows.Forms.MenuItem
		Me.lvwTreeView = New System.Windows.Forms.ListView
		Me.lblStatus = New System.Windows.Forms.Label
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.panelListView = New System.Windows.Forms.Panel
		Me.panelListView.SuspendLayout()
		Me.SuspendLayout()
		'
		'listView
		'
		Me.listView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.listView.FullRowSelect = True
		Me.listView.LargeImageList = Me.imageList
		Me.listView.Location = New System.Drawing.Point(0, 0)
		Me.listView.MultiSelect = False
		Me.listView.Name = eacsfnmlb(8672)
		Me.listView.Size = New System.Drawing.Size(588, 456)
		Me.listView.SmallImageList = Me.imageList
		Me.listView.TabIndex = 1
		Me.listView.UseCompatibleStateImageBehavior = False
		Me.listView.View = System.Windows.Forms.View.Details
		'
		'imageList
		'
		Me.imageList.ImageStream = CType(resources.GetObject(eacsfnmlb(8692)), System.Windows.Forms.ImageListStreamer)
		Me.imageList.TransparentColor = System.Drawing.Color.Transparent
		Me.imageList.Images.SetKeyName(0, eacsfnmlb(8694))
		Me.imageList.Images.SetKeyName(1, eacsfnmlb(8696))
		Me.imageList.Images.SetKeyName(2, eacsfnmlb(8706))
		Me.imageList.Images.SetKeyName(3, eacsfnmlb(8744))
		'
		'treeView
		'
		Me.treeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.treeView.ImageIndex = 0
		Me.treeView.ImageList = Me.imageList
		Me.treeView.Location = New System.Drawing.Point(0, 24)
		Me.treeView.Name = eacsfnmlb(8738)
		Me.treeView.SelectedImageIndex = 0
		Me.treeView.Size = New System.Drawing.Size(192, 432)
		Me.treeView.TabIndex = 0
		'
		'mainMenu
		'
		Me.mainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuOptions})
		'
		'menuOptions
		'
		Me.menuOptions.Index = 0
		Me.menuOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuOptionsAllLocations, Me.menuOptionsAllNames, Me.menuSeparator1, Me.menuRefresh})
		Me.menuOptions.Text = eacsfnmlb(8758)
		'
		'menuOptionsAllLocations
		'
		Me.menuOptionsAllLocations.Index = 0
		Me.menuOptionsAllLocations.Text = eacsfnmlb(8778)
		'
		'menuOptionsAllNames
		'
		Me.menuOptionsAllNames.Index = 1
		Me.menuOptionsAllNames.Text = eacsfnmlb(8832)
		'
		'menuSeparator1
		'
		Me.menuSeparator1.Index = 2
		Me.menuSeparator1.Text = eacsfnmlb(8878)
		'
		'menuRefresh
		'
		Me.menuRefresh.Index = 3
		Me.menuRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
		Me.menuRefresh.Text = eacsfnmlb(8884)
		'
		'lvwTreeView
		'
		Me.lvwTreeView.Location = New System.Drawing.Point(0, 0)
		Me.lvwTreeView.Name = eacsfnmlb(8904)
		Me.lvwTreeView.Size = New System.Drawing.Size(192, 24)
		Me.lvwTreeView.TabIndex = 3
		Me.lvwTreeView.TabStop = False
		Me.lvwTreeView.UseCompatibleStateImageBehavior = False
		Me.lvwTreeView.View = System.Windows.Forms.View.Details
		'
		'lblStatus
		'
		Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblStatus.Location = New System.Drawing.Point(0, 458)
		Me.lblStatus.Name = eacsfnmlb(8930)
		Me.lblStatus.Size = New System.Drawing.Size(636, 24)
		Me.lblStatus.TabIndex = 4
		Me.lblStatus.Text = eacsfnmlb(8952)
		Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmdOK
		'
		Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Enabled = False
		Me.cmdOK.Location = New System.Drawing.Point(448, 460)
		Me.cmdOK.Name = eacsfnmlb(9018)
		Me.cmdOK.Size = New System.Drawing.Size(64, 20)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = eacsfnmlb(9032)
		'
		'cmdCancel
		'
		Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(520, 460)
		Me.cmdCancel.Name = eacsfnmlb(9040)
		Me.cmdCancel.Size = New System.Drawing.Size(64, 20)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = eacsfnmlb(9062)
		'
		'panelListView
		'
		Me.panelListView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.panelListView.Controls.Add(Me.listView)
		Me.panelListView.Controls.Add(Me.cmdCancel)
		Me.panelListView.Controls.Add(Me.cmdOK)
		Me.panelListView.Location = New System.Drawing.Point(192, 0)
		Me.panelListView.Name = eacsfnmlb(9078)
		Me.panelListView.Size = New System.Drawing.Size(588, 482)
		Me.panelListView.TabIndex = 5
		'
		'CertificateListForm
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(780, 482)
		Me.Controls.Add(Me.panelListView)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.lvwTreeView)
		Me.Controls.Add(Me.treeView)
		Me.Icon = DirectCast(resources.GetObject(eacsfnmlb(9108)), System.Drawing.Icon)
		Me.Menu = Me.mainMenu
		Me.MinimumSize = New System.Drawing.Size(400, 300)
		Me.Name = eacsfnmlb(9132)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = eacsfnmlb(9174)
		Me.panelListView.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
