''' <summary>
''' Lets the user pick a certificate from the machine's certificate stores, using a two-level tree
''' of store locations and store names beside a list of the selected store's certificates. BuildTree
''' fills the tree through AddLocation and AddStore, and the two options menus widen or narrow it in
''' place by adding or removing location and store nodes. Location nodes carry their
''' CertificateStoreLocation in Tag and store nodes carry their opened CertificateStore, which is
''' how selection, removal and refresh tell them apart. Choosing OK fills SelectedCertificate,
''' storeLocation and storeName from the selected list row and closes the form.
''' </summary>
Public Class CertificateListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every AddStore call that constructs a store assigns it here, so after a build this holds the
    ''' last store constructed. The store a node shows lives in that node's Tag.
    ''' </summary>
    Public store As Briderix.PowerTCP.Ftp.CertificateStore
    ''' <summary>
    ''' storeLocation and storeName are set only by cmdOK_Click, as the text of the selected row's
    ''' Location and Store Name columns.
    ''' </summary>
    Public storeLocation As String
    Public storeName As String

    Private allLocations As Boolean
    Private allNames As Boolean
    ''' <summary>
    ''' These hold enum names as text, which the Load handler matches against node text to choose
    ''' the first selection.
    ''' </summary>
    Private startLocation As String
    Private startName As String

    ''' <summary>
    ''' allLocations and allNames decide whether the extra menu options start checked; the
    ''' location and name give the store to select on load.
    ''' </summary>
    Public Sub New(ByVal allLocations As Boolean, ByVal allNames As Boolean, ByVal location As Briderix.PowerTCP.Ftp.CertificateStoreLocation, ByVal name As Briderix.PowerTCP.Ftp.CertificateStoreName)
        InitializeComponent()
        ' BuildTree reads these flags and turns each true flag into a click on the matching
        ' options menu item.
        Me.allLocations = allLocations
        Me.allNames = allNames
        startLocation = location.ToString()
        startName = name.ToString()
    End Sub

    Private Sub CertificateListForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        treeView.BringToFront()
        lblStatus.BringToFront()

        lvwTreeView.Columns.Add("", lvwTreeView.Width - 4, HorizontalAlignment.Left)

        listView.Columns.Add("Common Name", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Issuer Name", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Email Address", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Expiration Date", 75, HorizontalAlignment.Left)
        listView.Columns.Add("Name", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Serial Number", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Key Usage", 200, HorizontalAlignment.Left)
        listView.Columns.Add("Location", 150, HorizontalAlignment.Left)

        ' cmdOK_Click reads Location and Store Name back as SubItems(7) and SubItems(8), because
        ' SubItems(0) is the Common Name text. Inserting a column before them shifts those
        ' indices.
        listView.Columns.Add("Store Name", 150, HorizontalAlignment.Left)

        ' The tree must exist before the selection search below can find nodes.
        BuildTree()

        ' Example: LocalMachine with Root selects LocalMachine > Root. If Root has no node,
        ' because it was empty or failed to open, nothing is selected. An empty name selects the
        ' location's first child.
        If startLocation IsNot String.Empty Then
            For Each nodeLocation As TreeNode In treeView.Nodes
                If nodeLocation.Text = startLocation Then
                    If startName IsNot String.Empty Then

                        For Each nodeStore As TreeNode In nodeLocation.Nodes
                            If nodeStore.Text = startName Then
                                treeView.SelectedNode = nodeStore
                                Exit For
                            End If
                        Next

                    Else

                        If nodeLocation.Nodes.Count > 0 Then
                            treeView.SelectedNode = nodeLocation.Nodes(0)
                        Else
                            treeView.SelectedNode = nodeLocation
                        End If

                    End If
                    Exit For
                End If
            Next

        ElseIf treeView.Nodes.Count > 0 Then
            ' With no start location, the first child of the top location node is selected.
            treeView.SelectedNode = treeView.TopNode.FirstNode
        End If
    End Sub

    Private Sub BuildTree()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' BeginUpdate defers repainting while nodes are cleared and added, and the cursor is
        ' restored after EndUpdate.
        treeView.BeginUpdate()
        treeView.Nodes.Clear()

        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentUser)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.LocalMachine)

        ' PerformClick toggles Checked, so this relies on both options being unchecked on entry,
        ' which is why menuRefresh_Click clears them first. AllLocations runs first so the
        ' AllNames handler sees it checked and rebuilds the extra locations with every name.
        If allLocations Then
            menuOptionsAllLocations.PerformClick()
        End If

        If allNames Then
            menuOptionsAllNames.PerformClick()
        End If

        treeView.EndUpdate()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub menuOptionsAllLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllLocations.Click
        ' The handler flips Checked itself, so each click or PerformClick alternates between
        ' adding and removing.
        menuOptionsAllLocations.Checked = Not menuOptionsAllLocations.Checked

        If (menuOptionsAllLocations.Checked) Then
            AddLocations()
        Else
            RemoveLocations()
        End If
    End Sub

    Private Sub menuOptionsAllNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllNames.Click
        menuOptionsAllNames.Checked = Not menuOptionsAllNames.Checked

        If (menuOptionsAllNames.Checked) Then
            For Each nodeLocation As TreeNode In treeView.Nodes
                AddStores(nodeLocation)
            Next

            ' Extra locations are rebuilt here. The AddStores pass above gave them duplicate store
            ' nodes. Locations left out earlier because None didn't open can now appear through
            ' the other names.
            If (menuOptionsAllLocations.Checked) Then
                RemoveLocations()
                AddLocations()
            End If
        Else
            For Each nodeLocation As TreeNode In treeView.Nodes
                RemoveStores(nodeLocation)
            Next
        End If
    End Sub

    Private Sub AddLocations()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Each location below gets a node only if at least one of its stores opens. With All Names
        ' off, that means only its None store.
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentService)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentUserGroupPolicy)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.LocalMachineEnterprise)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.LocalMachineGroupPolicy)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.Services)
        AddLocation(Briderix.PowerTCP.Ftp.CertificateStoreLocation.Users)
    End Sub

    Private Sub AddLocation(ByVal location As Briderix.PowerTCP.Ftp.CertificateStoreLocation)
        Dim nodeLocation As TreeNode

        ' Image index 2 serves both states. Tag keeps the enum so RemoveLocations and AddStores
        ' can read the location without parsing the node text.
        nodeLocation = New TreeNode(location.ToString(), 2, 2)
        nodeLocation.Tag = location

        ' Store name None is always tried regardless of its count. Every location that opens
        ' therefore gets at least this node, and RemoveStores keeps it.
        AddStore(nodeLocation, location, Briderix.PowerTCP.Ftp.CertificateStoreName.None)

        If (menuOptionsAllNames.Checked) Then
            AddStores(nodeLocation)
        End If

        ' A location with no store added is left out entirely, for example one whose None store
        ' throws while All Names is off.
        If (nodeLocation.Nodes.Count > 0) Then
            treeView.Nodes.Add(nodeLocation)
        End If

    End Sub

    Private Sub RemoveLocations()
        Dim i As Integer

        ' Everything but CurrentUser and LocalMachine from BuildTree was added by AddLocations;
        ' either of the two is missing where none of its stores opened. Running backwards keeps
        ' the unvisited indices valid.
        For i = treeView.Nodes.Count - 1 To 0 Step -1
            ' Every root node is a location node, so this cast holds for each index.
            Select Case CType(treeView.Nodes(i).Tag, Briderix.PowerTCP.Ftp.CertificateStoreLocation)
                Case Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentUser, Briderix.PowerTCP.Ftp.CertificateStoreLocation.LocalMachine
                Case Else
                    treeView.Nodes.RemoveAt(i)
            End Select
        Next
    End Sub

    Private Sub AddStores(ByVal node As TreeNode)
        ' The caller must pass a location node; a store node's Tag would fail this cast.
        Dim location As Briderix.PowerTCP.Ftp.CertificateStoreLocation = CType(node.Tag, Briderix.PowerTCP.Ftp.CertificateStoreLocation)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.Disallowed)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.Trust)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.My)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.Untrusted)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.SmartCardRoot)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.Root)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.CA)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.AddressBook)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.Request)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.AuthRoot)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.TrustedPeople)
        AddStore(node, location, Briderix.PowerTCP.Ftp.CertificateStoreName.TrustedPublisher)
    End Sub

    Private Sub AddStore(ByVal parent As TreeNode, _
        ByVal location As Briderix.PowerTCP.Ftp.CertificateStoreLocation, _
        ByVal name As Briderix.PowerTCP.Ftp.CertificateStoreName)

        Try
            ' If the constructor or Count throws, the empty Catch skips this name and no node is
            ' added.
            store = New Briderix.PowerTCP.Ftp.CertificateStore(location, name)
            ' Empty stores are skipped, except name None.
            If store.Count > 0 OrElse name = Briderix.PowerTCP.Ftp.CertificateStoreName.None Then
                Dim newNode As New TreeNode(name.ToString, 0, 1)

                parent.Nodes.Add(newNode)
                ' LastNode is the node just added. Tagging it with the store lets AfterSelect list
                ' that store's certificates.
                parent.LastNode.Tag = store
            End If
        Catch
        End Try
    End Sub

    Private Sub RemoveStores(ByVal node As TreeNode)
        Dim i As Integer
        ' Backwards so removal doesn't shift the indices still to visit. Only the None node
        ' survives.
        For i = node.Nodes.Count - 1 To 0 Step -1
            ' Store nodes are matched by text, so only the node whose text is None survives.
            If node.Nodes(i).Text <> Briderix.PowerTCP.Ftp.CertificateStoreName.None.ToString Then
                node.Nodes(i).Remove()
            End If
        Next

        ' A location that got nodes only through other names has no None node. Removing all of
        ' them empties it, so the location node goes too.
        If node.Nodes.Count = 0 Then
            treeView.Nodes.Remove(node)
        End If
    End Sub

    Private Sub treeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeView.AfterSelect

        ' The list is cleared first, so selecting a location node leaves the list empty and shows
        ' the prompt.
        listView.Items.Clear()

        If TypeOf e.Node.Tag Is Briderix.PowerTCP.Ftp.CertificateStore Then
            Dim store As Briderix.PowerTCP.Ftp.CertificateStore = CType(e.Node.Tag, Briderix.PowerTCP.Ftp.CertificateStore)

            Dim Item As ListViewItem
            ' Subitems are added in header order; cmdOK_Click depends on Location and Store Name
            ' being the eighth and ninth columns.
            For Each certificate As Briderix.PowerTCP.Ftp.Certificate In store

                ' Image index 3 is used for each certificate row.
                Item = listView.Items.Add(certificate.IssuedTo, 3)

                Item.SubItems.Add(certificate.IssuerName)
                Item.SubItems.Add(certificate.EmailAddress)
                Item.SubItems.Add(certificate.ExpirationDate.ToShortDateString)
                Item.SubItems.Add(certificate.Name)
                Item.SubItems.Add(certificate.SerialNumber)
                Item.SubItems.Add(certificate.KeyUsage.ToString())
                Item.SubItems.Add(store.Location.ToString())
                Item.SubItems.Add(store.Name.ToString)
                Item.Tag = certificate
            Next
            ' Examples: a count of 1 in My gives "1 Certificate in My store", and a count of 3 in
            ' Root gives "3 Certificates in Root store".
            If store.Count = 1 Then
                lblStatus.Text = "1 Certificate"
            Else
                lblStatus.Text = store.Count & " Certificates"
            End If
            lblStatus.Text = lblStatus.Text & " in " & store.Name.ToString() & " store"
        Else
            lblStatus.Text = "Select a store to view the certificates"
        End If
    End Sub

    Private Sub listView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.SelectedIndexChanged
        If listView.SelectedIndices.Count > 0 Then
            ' OK is enabled only while a row is selected, which cmdOK_Click needs before it reads
            ' SelectedItems(0).
            cmdOK.Enabled = True
            lblStatus.Text = "Selected certificate:  " & listView.SelectedItems(0).Text
        Else
            cmdOK.Enabled = False
            lblStatus.Text = "No certificate selected"
        End If
    End Sub

    Private Sub panelListView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelListView.Leave
        ' Leaving the list panel drops the selection and disables OK, so OK can only act on a row
        ' chosen in the list.
        listView.SelectedItems.Clear()
        lblStatus.Text = "No certificate selected"
        cmdOK.Enabled = False
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The row's Tag holds the Certificate that AfterSelect stored there.
        Me.SelectedCertificate = CType(listView.SelectedItems(0).Tag, Briderix.PowerTCP.Ftp.Certificate)

        storeLocation = listView.SelectedItems(0).SubItems(7).Text
        storeName = listView.SelectedItems(0).SubItems(8).Text()

        Me.Close()
    End Sub

    ''' <summary>
    ''' This stays Nothing unless OK is clicked, so a caller can tell a cancelled dialog from a
    ''' chosen certificate.
    ''' </summary>
    Public SelectedCertificate As Briderix.PowerTCP.Ftp.Certificate

    Private Sub listView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.DoubleClick
        ' The guard keeps a double-click on empty space from reaching cmdOK_Click with nothing
        ' selected.
        If listView.SelectedItems.Count > 0 Then
            cmdOK.PerformClick()
        End If
    End Sub

    Private Sub menuRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuRefresh.Click
        Dim name As String = ""
        ' If no store node is selected, store stays this parameterless instance and name stays
        ' empty. The search below then normally falls through to the default selection.
        Dim store As New Briderix.PowerTCP.Ftp.CertificateStore()
        Dim location As Briderix.PowerTCP.Ftp.CertificateStoreLocation

        If treeView.SelectedNode IsNot Nothing Then
            name = treeView.SelectedNode.Text
            If TypeOf treeView.SelectedNode.Tag Is Briderix.PowerTCP.Ftp.CertificateStore Then
                store = CType(treeView.SelectedNode.Tag, Briderix.PowerTCP.Ftp.CertificateStore)
                location = store.Location
            End If
        End If

        ' The current option states are saved into the flags and the menus are cleared, so
        ' BuildTree's PerformClick calls turn them back on.
        allLocations = menuOptionsAllLocations.Checked
        allNames = menuOptionsAllNames.Checked
        menuOptionsAllLocations.Checked = False
        menuOptionsAllNames.Checked = False

        BuildTree()

        ' The same location and name are searched for in the rebuilt tree. Example: Root under
        ' CurrentUser is reselected if it still has certificates.
        For Each nodeLocation As TreeNode In treeView.Nodes
            location = CType(nodeLocation.Tag, Briderix.PowerTCP.Ftp.CertificateStoreLocation)

            If store.Location = location Then
                Dim nodeName As TreeNode
                For Each nodeName In nodeLocation.Nodes
                    If nodeName.Text = name Then
                        treeView.SelectedNode = nodeName
                        Exit Sub
                    End If
                Next
            End If
        Next

        ' If the earlier store is gone, the first child of the top location node is selected, as
        ' on load.
        If treeView.Nodes.Count > 0 Then
            treeView.SelectedNode = treeView.TopNode.FirstNode
        End If

    End Sub

End Class
