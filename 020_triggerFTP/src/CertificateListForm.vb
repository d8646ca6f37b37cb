' Shows a dialog for picking a certificate: certificate stores are grouped by store location in a
' tree, and the certificates of the selected store appear in a list. BuildTree fills the tree with
' the CurrentUser and LocalMachine locations, and two Options menu toggles add or remove the extra
' locations and the extra store names. Each location node's Tag holds its location value, and each
' store node's Tag holds its opened CertificateStore. The list handlers read these tags. Clicking
' OK copies the chosen certificate, plus its location and store name text, into the public fields
' before closing.
Imports Briderix.PowerTCP.Ftp

Public Class CertificateListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AddStore reassigns this on each store it constructs, so it holds the last store opened, not
    ''' the one the user selected.
    ''' </summary>
    Public store As CertificateStore

    ''' <summary>
    ''' Filled only by cmdOK_Click, from the list item's Location and store name columns; it stays
    ''' empty if the dialog closes another way.
    ''' </summary>
    Public storeLocation As String = ""
    Public storeName As String = ""

    Private allLocations As Boolean = False
    Private allNames As Boolean = False
    ''' <summary>
    ''' Kept as the enum ToString text because the Load handler compares it with node Text, which
    ''' AddLocation and AddStore also build from ToString.
    ''' </summary>
    Private startLocation As String = ""
    Private startName As String = ""
    ''' <summary>
    ''' Stays Nothing unless the OK button is clicked.
    ''' </summary>
    Public SelectedCertificate As Certificate = Nothing
#Region " Windows Form Designer generated code "

    Public Sub New(ByVal allLocations As Boolean, ByVal allNames As Boolean, ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.allLocations = allLocations
        Me.allNames = allNames
        startLocation = location.ToString()
        startName = name.ToString()
    End Sub

#End Region

    Private Sub CertificateListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the single unnamed column 4 pixels narrower than the control.
        lvwTreeView.Columns.Add("", lvwTreeView.Width - 4, HorizontalAlignment.Left)

        ' In Mono, treeView does not paint properly unless we add
        ' it after the listView, so we'll do that to be sure in 
        ' both environments
        treeView.BringToFront()
        lblStatus.BringToFront()

        listView.Columns.Add("Issued To", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Issuer's Name", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Email", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Expiration Date", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Name", 200, HorizontalAlignment.Left)
        listView.Columns.Add("Serial", 75, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Key usage", 150, HorizontalAlignment.Left)
        listView.Columns.Add("Location", 150, HorizontalAlignment.Left)

        ' The unnamed last column holds the store name, which cmdOK_Click reads back as
        ' SubItems(8).
        listView.Columns.Add("", 150, HorizontalAlignment.Left)

        BuildTree()

        ' Selects the start store under the start location. If that location exists but lacks the
        ' named store, Return leaves nothing selected.
        If startLocation IsNot String.Empty Then
            For Each location As TreeNode In treeView.Nodes
                If location.Text = startLocation Then
                    If startName IsNot String.Empty Then
                        Dim certStore As TreeNode
                        For Each certStore In location.Nodes
                            If certStore.Text = startName Then
                                treeView.SelectedNode = certStore
                                Return
                            End If
                        Next certStore
                        Return
                    Else
                        ' With no start name, picks the location's first store, or the location
                        ' itself when it has no stores.
                        If location.Nodes.Count > 0 Then
                            treeView.SelectedNode = location.Nodes(0)
                        Else
                            treeView.SelectedNode = location
                        End If
                        Return
                    End If
                End If
            Next location
        ElseIf treeView.Nodes.Count > 0 Then
            ' TopNode.FirstNode is the first store under the top location.
            treeView.SelectedNode = treeView.TopNode.FirstNode
        End If
    End Sub

    Private Sub BuildTree()
        Cursor.Current = Cursors.WaitCursor

        treeView.BeginUpdate()
        treeView.Nodes.Clear()

        AddLocation(CertificateStoreLocation.CurrentUser)

        AddLocation(CertificateStoreLocation.LocalMachine)


        ' PerformClick fires the toggle handler, so an option is switched on only while its item
        ' is unchecked; menuRefresh_Click clears both checks before calling here. AllLocations
        ' runs first, and the AllNames handler then re-adds the extra locations with every store
        ' name.
        If allLocations Then
            menuOptionsAllLocations.PerformClick()
        End If
        If allNames Then
            menuOptionsAllNames.PerformClick()
        End If
        treeView.EndUpdate()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub menuOptionsAllLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOptionsAllLocations.Click
        ' The handler flips Checked itself, so each click or PerformClick toggles the option.
        menuOptionsAllLocations.Checked = Not menuOptionsAllLocations.Checked
        If menuOptionsAllLocations.Checked Then
            AddLocations()
        Else
            RemoveLocations()
        End If
    End Sub

    Private Sub menuOptionsAllNames_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllNames.Click
        menuOptionsAllNames.Checked = Not menuOptionsAllNames.Checked

        If menuOptionsAllNames.Checked Then
            Dim node As TreeNode
            For Each node In treeView.Nodes
                AddStores(node)
            Next node
            ' AddLocation skips a location with no stores, so the extra locations are rebuilt now
            ' that every store name is tried.
            If menuOptionsAllLocations.Checked = True Then
                RemoveLocations()
                AddLocations()
            End If
        Else
            Dim node As TreeNode
            For Each node In treeView.Nodes
                RemoveStores(node)
            Next node
        End If
    End Sub

    Private Sub AddLocations()
        Cursor.Current = Cursors.WaitCursor

        AddLocation(CertificateStoreLocation.CurrentService)
        AddLocation(CertificateStoreLocation.CurrentUserGroupPolicy)

        AddLocation(CertificateStoreLocation.LocalMachineEnterprise)
        AddLocation(CertificateStoreLocation.LocalMachineGroupPolicy)
        AddLocation(CertificateStoreLocation.Services)
        AddLocation(CertificateStoreLocation.Users)

    End Sub

    ''' <summary>
    ''' A location node is added only if at least one store under it opened. Since My is kept even
    ''' when empty, the node is dropped only when opening its My store throws.
    ''' </summary>
    Private Sub AddLocation(ByVal location As CertificateStoreLocation)
        Dim node As TreeNode
        node = New TreeNode(location.ToString(), 2, 2)
        node.Tag = location
        AddStore(node, location, CertificateStoreName.My)
        If menuOptionsAllNames.Checked = True Then
            AddStores(node)
        End If
        If node.Nodes.Count > 0 Then
            treeView.Nodes.Add(node)
        End If
    End Sub

    Private Sub RemoveLocations()
        Dim index As Integer

        index = treeView.Nodes.Count - 1
        ' Keep the CurrentUser and LocalMachine locations that BuildTree adds first; either is
        ' missing where none of its stores opened. Extra locations are appended after them.
        While index >= 0
            Select Case CType(treeView.Nodes(index).Tag, CertificateStoreLocation)
                Case CertificateStoreLocation.CurrentUser, CertificateStoreLocation.LocalMachine
                Case Else
                    treeView.Nodes.RemoveAt(index)
            End Select
            index -= 1
        End While
    End Sub

    ''' <summary>
    ''' Relies on the node's Tag being the location value that AddLocation set.
    ''' </summary>
    Private Sub AddStores(ByVal node As TreeNode)
        Dim location As CertificateStoreLocation

        location = CType(node.Tag, CertificateStoreLocation)
        Cursor.Current = Cursors.WaitCursor

        AddStore(node, location, CertificateStoreName.TrustedPublisher)
        AddStore(node, location, CertificateStoreName.ClientAuthIssuer)
        AddStore(node, location, CertificateStoreName.Root)
        AddStore(node, location, CertificateStoreName.AddressBook)
        AddStore(node, location, CertificateStoreName.TrustedPeople)
        AddStore(node, location, CertificateStoreName.AuthRoot)
        AddStore(node, location, CertificateStoreName.UserDS)
        AddStore(node, location, CertificateStoreName.Trust)
        AddStore(node, location, CertificateStoreName.Disallowed)
        AddStore(node, location, CertificateStoreName.CA)
        AddStore(node, location, CertificateStoreName.Request)
        AddStore(node, location, CertificateStoreName.SmartCardRoot)
    End Sub

    Private Sub AddStore(ByVal parent As TreeNode, ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)
        Try
            Dim node As TreeNode

            store = New CertificateStore(location, name)
            ' Empty stores are hidden except My, which stays as the one store every shown location
            ' keeps.
            If store.Count > 0 OrElse name = CertificateStoreName.My Then
                ' Image 0 is shown normally and image 1 when selected; location nodes use image 2.
                node = New TreeNode(name.ToString(), 0, 1)
                parent.Nodes.Add(node)
                ' LastNode is the node just added, so the store becomes the Tag of its own tree
                ' node.
                parent.LastNode.Tag = store
            End If
        Catch
        End Try

    End Sub

    Private Sub RemoveStores(ByVal node As TreeNode)
        Dim childIndex As Integer

        ' Walks backward so removing a child does not shift the ones still unvisited. Only the My
        ' store survives, and a location left with no stores is removed.
        childIndex = node.Nodes.Count - 1
        While childIndex >= 0
            If node.Nodes(childIndex).Text <> CertificateStoreName.My.ToString() Then
                node.Nodes(childIndex).Remove()
            End If
            childIndex -= 1
        End While
        If node.Nodes.Count = 0 Then
            treeView.Nodes.Remove(node)
        End If
    End Sub

    Private Sub treeView_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeView.AfterSelect
        Dim store As CertificateStore
        Dim cert As Certificate
        Dim item As ListViewItem

        listView.Items.Clear()

        ' Location nodes carry a location value rather than a store, so selecting one just empties
        ' the list.
        If e.Node.Tag Is Nothing OrElse (Not TypeOf e.Node.Tag Is CertificateStore) Then
            lblStatus.Text = ""
            Return
        End If

        store = CType(e.Node.Tag, CertificateStore)

        For Each cert In store
            ' Subitem order must match the column order, because cmdOK_Click reads the location
            ' and store name at indices 7 and 8.
            item = listView.Items.Add(cert.IssuedTo, 3)
            item.SubItems.Add(cert.IssuerName)
            item.SubItems.Add(cert.EmailAddress)
            item.SubItems.Add(cert.ExpirationDate.ToShortDateString())
            item.SubItems.Add(cert.Name)
            item.SubItems.Add(cert.SerialNumber)
            item.SubItems.Add(cert.KeyUsage.ToString)
            item.SubItems.Add(store.Location.ToString())
            item.SubItems.Add(store.Name.ToString())

            item.Tag = cert
        Next cert

        ' For example, a My store with 3 certificates shows "Store contains 3 certificates --
        ' Selected Store My: ".
        If store.Count = 1 Then
            lblStatus.Text = "Store contains 1 certificate"
        Else
            lblStatus.Text = "Store contains " + CStr(store.Count) + " certificates"
        End If

        lblStatus.Text += " -- " + "Selected Store " + store.Name.ToString() + ": "
    End Sub

    Private Sub listView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.SelectedIndexChanged
        If listView.SelectedIndices.Count > 0 Then
            ' OK is enabled only while an item is selected, which lets cmdOK_Click read
            ' SelectedItems(0) without a check.
            cmdOK.Enabled = True
            lblStatus.Text = "Selected certificate: " + listView.SelectedItems(0).Text
        Else
            cmdOK.Enabled = False
            lblStatus.Text = ""
        End If
    End Sub

    Private Sub panelListView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panelListView.Leave
        ' Leaving the list panel drops the selection and disables OK again.
        listView.SelectedItems.Clear()
        lblStatus.Text = ""
        cmdOK.Enabled = False
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The item's Tag is the certificate set in treeView_AfterSelect.
        Me.SelectedCertificate = CType(listView.SelectedItems(0).Tag, Certificate)
        storeLocation = listView.SelectedItems(0).SubItems(7).Text
        storeName = listView.SelectedItems(0).SubItems(8).Text
        Close()
    End Sub


    Private Sub listView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listView.DoubleClick
        ' The count check matters because cmdOK_Click indexes the first selected item.
        If listView.SelectedItems.Count > 0 Then
            cmdOK.PerformClick()
        End If
    End Sub

    Private Sub menuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRefresh.Click
        Dim store As CertificateStore
        Dim nameString As String
        Dim location As CertificateStoreLocation
        nameString = ""
        ' If the selected node is a location rather than a store, store stays this new instance,
        ' so only its default Location takes part in the match below.
        store = New CertificateStore()
        If treeView.SelectedNode IsNot Nothing Then
            nameString = treeView.SelectedNode.Text
            If TypeOf treeView.SelectedNode.Tag Is CertificateStore Then
                store = CType(treeView.SelectedNode.Tag, CertificateStore)
                location = store.Location
            End If
        End If
        ' Saves the current toggles for BuildTree to re-apply, then unchecks both so that its
        ' PerformClick calls turn them back on rather than off.
        allLocations = menuOptionsAllLocations.Checked
        allNames = menuOptionsAllNames.Checked
        menuOptionsAllLocations.Checked = False
        menuOptionsAllNames.Checked = False

        BuildTree()
        'Try to reset the selected subnode of treenode
        For Each node As TreeNode In treeView.Nodes

            ' Reuses location for each top-level node's Tag, overwriting the value saved above.
            location = CType(node.Tag, CertificateStoreLocation)
            If store.Location = location Then
                For Each subnode As TreeNode In node.Nodes
                    If subnode.Text = nameString Then
                        treeView.SelectedNode = subnode
                        Exit Sub
                    End If
                Next
            End If
        Next
        ' Falls back to the first store under the top location when the old store is not found.
        If treeView.Nodes.Count > 0 Then treeView.SelectedNode = treeView.TopNode.FirstNode
    End Sub
End Class
