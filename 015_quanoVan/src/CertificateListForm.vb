' Lets the user browse certificate stores as a tree of locations and store names and pick one
' certificate from a list. BuildTree fills the tree through AddLocation and AddStore. Each
' location node is tagged with its CertificateStoreLocation, and each store node is tagged with
' its opened CertificateStore. The two menu options add or remove extra locations and extra store
' names on top of that tree. Selecting a store node fills the list view with one row per
' certificate; OK copies that certificate and its row's location and name text into public fields
' and closes the form.
Imports Briderix.PowerTCP.Ftp
Imports esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF

Partial Public Class CertificateListForm : Inherits Form

	''' <summary>
	''' Every AddStore call assigns this, so after the tree is built it holds the last store opened;
	''' the list reads stores from node tags instead.
	''' </summary>
	Public store As CertificateStore
	''' <summary>
	''' Set only by cmdOK_Click, from the location and name columns of the chosen row.
	''' </summary>
	Public storeLocation As String
	Public storeName As String
    ''' <summary>
    ''' Options replayed by BuildTree; menuRefresh_Click copies the menu check states into these
    ''' before rebuilding.
    ''' </summary>
    Private allLocations As Boolean
    Private allNames As Boolean
    ''' <summary>
    ''' Compared against node Text on load, which AddLocation and AddStore set from the same enum
    ''' ToString.
    ''' </summary>
    Private startLocation As String
    Private startName As String
	''' <summary>
	''' Stays Nothing unless OK is clicked.
	''' </summary>
	Public SelectedCertificate As Certificate

    ''' <summary>
    ''' allLocations and allNames decide whether the extra menu options start checked; location and
    ''' name give the store selected on load.
    ''' </summary>
    Public Sub New(ByVal allLocations As Boolean, ByVal allNames As Boolean, ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)
        InitializeComponent()
        Me.allLocations = allLocations
        Me.allNames = allNames
        startLocation = location.ToString()
        startName = name.ToString()
    End Sub

    Private Sub CertificateListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One column spanning the tree panel's width, less a small margin.
        Me.lvwTreeView.Columns.Add(eacsfnmlb(9216), Me.lvwTreeView.Width - 4, HorizontalAlignment.Left)
        Me.treeView.BringToFront()
        Me.lblStatus.BringToFront()

        ' Nine columns in the order treeView_AfterSelect adds subitems; cmdOK_Click reads indexes
        ' 7 and 8 back as location and name, so a reorder must change both places.
        listView.Columns.Add(eacsfnmlb(9256), 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add(eacsfnmlb(9278), 150, HorizontalAlignment.Left)
        listView.Columns.Add(eacsfnmlb(9300), 150, HorizontalAlignment.Left)
        listView.Columns.Add(eacsfnmlb(9330), 75, HorizontalAlignment.Left)

        listView.Columns.Add(eacsfnmlb(9348), 150, HorizontalAlignment.Left)
        listView.Columns.Add(eacsfnmlb(9368), 150, HorizontalAlignment.Left)

        listView.Columns.Add(eacsfnmlb(9388), 200, HorizontalAlignment.Left)
        listView.Columns.Add(eacsfnmlb(9402), 150, HorizontalAlignment.Left)
        listView.Columns.Add(eacsfnmlb(9422), 150, HorizontalAlignment.Left)

        BuildTree()

        ' If the location matches but no child has startName, the Exit Sub after the inner loop
        ' leaves nothing selected. If no location matches, nothing is selected either.
        If Not String.IsNullOrEmpty(Me.startLocation) Then
            ' if specific starting store is selected, find it and display
            For Each locationNode As TreeNode In treeView.Nodes
                If locationNode.Text = startLocation Then
                    If Not String.IsNullOrEmpty(Me.startName) Then
                        For Each storeNode As TreeNode In locationNode.Nodes
                            If storeNode.Text = Me.startName Then
                                treeView.SelectedNode = storeNode
                                Exit Sub
                            End If
                        Next
                        Exit Sub
                    Else
                        ' With no store name requested, the first child is taken, which is the
                        ' None store when it opened.
                        If locationNode.Nodes.Count > 0 Then
                            Me.treeView.SelectedNode = locationNode.Nodes.Item(0)
                        Else
                            treeView.SelectedNode = locationNode
                        End If
                        Exit Sub
                    End If
                End If
            Next
        Else
            ' else, select first node
            If Me.treeView.Nodes.Count > 0 Then
                ' TopNode is the first visible root and FirstNode its first child, e.g. the None
                ' store under CurrentUser on a fresh tree.
                treeView.SelectedNode = Me.treeView.TopNode.FirstNode
            End If
        End If

    End Sub

    ''' <summary>
    ''' The menu click handlers flip Checked, so the items must start unchecked; they do on a new
    ''' form, and menuRefresh_Click unchecks them before calling this.
    ''' </summary>
    Private Sub BuildTree()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.treeView.BeginUpdate()
        Me.treeView.Nodes.Clear()
        Me.AddLocation(CertificateStoreLocation.CurrentUser)
        Me.AddLocation(CertificateStoreLocation.LocalMachine)
        If Me.allLocations Then
            Me.menuOptionsAllLocations.PerformClick()
        End If
        If Me.allNames Then
            Me.menuOptionsAllNames.PerformClick()
        End If

        Me.treeView.EndUpdate()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checked is read before it is toggled, so unchecked means add the extra locations, then mark
    ''' checked.
    ''' </summary>
    Private Sub menuOptionsAllLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllLocations.Click

        If Not menuOptionsAllLocations.Checked Then
            Me.AddLocations()
        Else
            RemoveLocations()
        End If

        menuOptionsAllLocations.Checked = Not menuOptionsAllLocations.Checked

    End Sub

    Private Sub menuOptionsAllNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllNames.Click

        ' Toggled first here, so the test below sees the new state.
        Me.menuOptionsAllNames.Checked = Not Me.menuOptionsAllNames.Checked

        If menuOptionsAllNames.Checked Then
            For Each node As TreeNode In treeView.Nodes
                AddStores(node)
            Next
            ' update all containing locations as well
            If menuOptionsAllLocations.Checked Then
                RemoveLocations()
                Me.AddLocations()
            End If
        Else
            ' Leaves only each location's None store and drops locations left with no children.
            For Each node As TreeNode In treeView.Nodes
                RemoveStores(node)
            Next
        End If

    End Sub

    ''' <summary>
    ''' The six locations beyond the two from BuildTree; each appears only if at least one of its
    ''' stores opens.
    ''' </summary>
    Private Sub AddLocations()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        AddLocation(CertificateStoreLocation.CurrentService)
        AddLocation(CertificateStoreLocation.CurrentUserGroupPolicy)
        AddLocation(CertificateStoreLocation.LocalMachineEnterprise)
        AddLocation(CertificateStoreLocation.LocalMachineGroupPolicy)
        AddLocation(CertificateStoreLocation.Services)
        AddLocation(CertificateStoreLocation.Users)
    End Sub

    Private Sub AddLocation(ByVal location As CertificateStoreLocation)
        Dim locationNode As TreeNode
        ' Image index 2 is used both unselected and selected.
        locationNode = New TreeNode(location.ToString, 2, 2)
        locationNode.Tag = location
        ' The None store goes first so it is child 0. A location joins the tree only if it ends up
        ' with at least one child.
        Me.AddStore(locationNode, location, CertificateStoreName.None)
        If Me.menuOptionsAllNames.Checked Then
            AddStores(locationNode)
        End If
        If locationNode.Nodes.Count > 0 Then
            treeView.Nodes.Add(locationNode)
        End If
    End Sub

    Private Sub RemoveLocations()
        Dim n As Integer
        ' Keeps the CurrentUser and LocalMachine nodes, which BuildTree adds. Either is missing
        ' when none of its stores opens, so the extra locations are told apart by their tag.
        For n = Me.treeView.Nodes.Count - 1 To 0 Step -1
            If Not {CertificateStoreLocation.CurrentUser, CertificateStoreLocation.LocalMachine}.Contains(CType(treeView.Nodes(n).Tag, CertificateStoreLocation)) Then
                treeView.Nodes.RemoveAt(n)
            End If
        Next
    End Sub

	''' <summary>
	''' The node's Tag must be a CertificateStoreLocation, as on nodes made by AddLocation. The call
	''' order here sets the order of the store children.
	''' </summary>
	Private Sub AddStores(ByVal node As TreeNode)
        Dim location As CertificateStoreLocation
        location = CType(node.Tag, CertificateStoreLocation)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        AddStore(node, location, CertificateStoreName.Disallowed)

		AddStore(node, location, CertificateStoreName.Root)
        AddStore(node, location, CertificateStoreName.Addressbook)
        AddStore(node, location, CertificateStoreName.Trust)

        AddStore(node, location, CertificateStoreName.CertificateAuthority)
        AddStore(node, location, CertificateStoreName.AuthRoot)
        AddStore(node, location, CertificateStoreName.Dns)
        AddStore(node, location, CertificateStoreName.Host)
        AddStore(node, location, CertificateStoreName.My)
        AddStore(node, location, CertificateStoreName.SmartcardRoot)
        AddStore(node, location, CertificateStoreName.Trustedpeople)
        AddStore(node, location, CertificateStoreName.Trustedpublisher)
	End Sub

	''' <summary>
	''' Empty stores are skipped, except None, which is kept even with no certificates. Any
	''' exception while opening or counting is swallowed, and then no node is added.
	''' </summary>
	Private Sub AddStore(ByVal parent As TreeNode, ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)

        Dim locationNode As TreeNode
        Try
            store = New CertificateStore(location, name)

            If store.Count > 0 OrElse name = CertificateStoreName.None Then
                locationNode = New TreeNode(name.ToString, 0, 1)
                parent.Nodes.Add(locationNode)
                ' LastNode is the node just added, so it receives the opened store as its tag.
                parent.LastNode.Tag = store
            End If

        Catch
        End Try
	End Sub

    ''' <summary>
    ''' Counts down, keeping only the child named None. If that is absent too, the location node
    ''' itself is removed from the tree.
    ''' </summary>
    Private Sub RemoveStores(ByVal node As TreeNode)
        Dim n As Integer
        n = node.Nodes.Count - 1
        Do Until n < 0
            If Not node.Nodes.Item(n).Text = CertificateStoreName.None.ToString Then
                node.Nodes(n).Remove()
            End If
            n = n - 1
        Loop
        If node.Nodes.Count = 0 Then
            Me.treeView.Nodes.Remove(node)
        End If
    End Sub

    Private Sub treeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeView.AfterSelect

        Dim store As CertificateStore
        Dim c As Certificate
        Dim item As ListViewItem

        ' Cleared first, so selecting a location node leaves the list empty.
        listView.Items.Clear()
        If TypeOf e.Node.Tag Is CertificateStore Then
            store = CType(e.Node.Tag, CertificateStore)
            For Each c In store
                ' Image 3, then subitems in column order; the tag carries the certificate object
                ' for cmdOK_Click.
                item = listView.Items.Add(c.IssuedTo, 3)
                item.SubItems.Add(c.IssuerName)
                item.SubItems.Add(c.EmailAddress)
                item.SubItems.Add(c.ExpirationDate.ToShortDateString)
                item.SubItems.Add(c.Name)
                item.SubItems.Add(c.SerialNumber)
                item.SubItems.Add(c.KeyUsage.ToString)
                item.SubItems.Add(store.Location.ToString)
                item.SubItems.Add(store.Name.ToString)
                item.Tag = c
            Next
            ' Exactly one certificate gets its own text. Otherwise the count sits between two text
            ' pieces; for 5 certificates this gives piece 9482, then "5", then piece 9506. The
            ' store name is appended after either form.
            If store.Count = 1 Then
                lblStatus.Text = eacsfnmlb(9434)
            Else
                lblStatus.Text = eacsfnmlb(9482) & CStr(store.Count) & eacsfnmlb(9506)
            End If
            lblStatus.Text = lblStatus.Text & eacsfnmlb(9536) & store.Name.ToString() & eacsfnmlb(9570)
        Else
            lblStatus.Text = eacsfnmlb(9576)
        End If
    End Sub

    Private Sub listView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.SelectedIndexChanged

        ' OK is enabled only while a row is selected, which lets cmdOK_Click read
        ' SelectedItems(0).
        If listView.SelectedIndices.Count > 0 Then

            Me.cmdOK.Enabled = True
            lblStatus.Text = eacsfnmlb(9672) & listView.SelectedItems.Item(0).Text & eacsfnmlb(9716)

        Else
            Me.cmdOK.Enabled = False
            lblStatus.Text = eacsfnmlb(9722)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list panel drops the selection and disables OK, so focus elsewhere cannot
    ''' confirm a stale row.
    ''' </summary>
    Private Sub panelListView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelListView.Leave
        Me.cmdOK.Enabled = False
        listView.SelectedItems.Clear()
        lblStatus.Text = eacsfnmlb(9788)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.SelectedCertificate = CType(Me.listView.SelectedItems.Item(0).Tag, Certificate)
        ' Subitems 7 and 8 hold the location and name text written by treeView_AfterSelect.
        Me.storeLocation = Me.listView.SelectedItems.Item(0).SubItems.Item(7).Text
        Me.storeName = Me.listView.SelectedItems.Item(0).SubItems.Item(8).Text

        Me.Close()

    End Sub

    Private Sub listView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.DoubleClick

        ' Double-clicking confirms only when a row is selected, through the same path as the OK
        ' button.
        If Me.listView.SelectedItems.Count > 0 Then
            cmdOK.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Records the selected node's text and, for a store node, its location. After rebuilding, it
    ''' looks for that location's child with the same text; e.g. "My" under LocalMachine is
    ''' reselected if it still has certificates. Otherwise the first store of the top node is
    ''' selected.
    ''' </summary>
    Private Sub menuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRefresh.Click

        Dim savedName As String = ""
        Dim currentLocation As New CertificateStore
        Dim position As CertificateStoreLocation

        If Me.treeView.SelectedNode IsNot Nothing Then
            savedName = Me.treeView.SelectedNode.Text
            If TypeOf Me.treeView.SelectedNode.Tag Is CertificateStore Then
                currentLocation = CType(Me.treeView.SelectedNode.Tag, CertificateStore)
                position = currentLocation.Location
            End If
        End If

        ' The current options go into the fields, and the menu items are unchecked, so BuildTree's
        ' PerformClick calls toggle them back on.
        Me.allLocations = Me.menuOptionsAllLocations.Checked
        Me.allNames = Me.menuOptionsAllNames.Checked
        Me.menuOptionsAllLocations.Checked = False
        Me.menuOptionsAllNames.Checked = False
        BuildTree()
        For Each node As TreeNode In Me.treeView.Nodes
            position = CType(node.Tag, CertificateStoreLocation)
            If currentLocation.Location = position Then
                For Each locationNode As TreeNode In node.Nodes
                    If locationNode.Text = savedName Then
                        Me.treeView.SelectedNode = locationNode
                        Exit Sub
                    End If
                Next
            End If
        Next
        If Me.treeView.Nodes.Count > 0 Then
            Me.treeView.SelectedNode = Me.treeView.TopNode.FirstNode
        End If
    End Sub

End Class
