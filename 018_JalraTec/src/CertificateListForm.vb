' Lets the user browse certificate stores in a tree grouped by location, list the certificates of
' the chosen store, and pick one. BuildTree always adds CurrentUser and LocalMachine, then replays
' the saved option flags by clicking the option menu items, which add the extra locations and
' store names. Location nodes carry their location value in Tag, and store nodes carry the opened
' CertificateStore, which AfterSelect reads to fill the list view. OK copies the chosen
' certificate and the text of its location and name columns into public fields before closing.
Imports Briderix.PowerTCP.Ftp

Public Class CertificateListForm

    ''' <summary>
    ''' Reassigned by AddStore each time a store is constructed, so it holds the last store opened,
    ''' not the selected one.
    ''' </summary>
    Public store As CertificateStore
    ''' <summary>
    ''' Set only by cmdOK_Click, from the Location and Name columns, so they hold the enum names as
    ''' text.
    ''' </summary>
    Public storeLocation, storeName As String

    ''' <summary>
    ''' Snapshots of the option checks taken by menuRefresh_Click and replayed by BuildTree.
    ''' </summary>
    Private allLocations, allNames As Boolean
    ''' <summary>
    ''' Matched against node text in Load to preselect a store; when startLocation is null or empty,
    ''' Load selects the first store instead.
    ''' </summary>
    Private startLocation, startName As String

    Private Sub CertificateListForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lvwTreeView.Columns.Add("", Me.lvwTreeView.Width - 4, HorizontalAlignment.Left)

        ' Raises these controls above any overlapping controls in the z-order.
        Me.treeView.BringToFront()
        Me.lblStatus.BringToFront()

        ' AfterSelect adds sub-items in this column order, and cmdOK_Click reads indexes 7 and 8
        ' as Location and Name, so reordering columns breaks both.
        Me.listView.Columns.Add("Issued To", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Issued By", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("E-mail", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Expires", 75, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Subject", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Serial Number", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Usage", 200, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Location", 150, HorizontalAlignment.Left)
        Me.listView.Columns.Add("Name", 150, HorizontalAlignment.Left)

        BuildTree()

        ' Example: startLocation "LocalMachine" with an empty startName selects that location's
        ' first store node, or the location node itself if it has no children.
        If Not String.IsNullOrEmpty(startLocation) Then
            For Each locationNode As TreeNode In Me.treeView.Nodes
                If locationNode.Text = startLocation Then
                    If Not String.IsNullOrEmpty(startName) Then
                        For Each nameNode As TreeNode In locationNode.Nodes
                            If nameNode.Text = startName Then
                                Me.treeView.SelectedNode = nameNode
                                Exit For
                            End If
                        Next
                    Else
                        If locationNode.Nodes.Count > 0 Then
                            Me.treeView.SelectedNode = locationNode.Nodes(0)
                        Else
                            Me.treeView.SelectedNode = locationNode
                        End If
                    End If
                    Exit For
                End If
            Next
            ' A start location that matches no node leaves nothing selected instead of falling
            ' back to the default selection below.
            Exit Sub
        End If

        If Me.treeView.Nodes.Count > 0 Then
            ' Right after a build, TopNode is the first location and FirstNode is its first store,
            ' so selecting it makes AfterSelect fill the list.
            Me.treeView.SelectedNode = Me.treeView.TopNode.FirstNode
        End If
    End Sub


    Private Sub BuildTree()
        ' BeginUpdate and EndUpdate stop redraws while nodes are added, and Clear drops the old
        ' nodes along with the stores in their tags.
        Cursor.Current = Cursors.WaitCursor
        Me.treeView.BeginUpdate()
        Me.treeView.Nodes.Clear()

        AddLocation(CertificateStoreLocation.CurrentUser)
        AddLocation(CertificateStoreLocation.LocalMachine)

        ' PerformClick toggles Checked before acting, so this replay turns the option on only
        ' because menuRefresh_Click clears the checks before calling.
        If allLocations Then
            menuOptionsAllLocations.PerformClick()
        End If

        ' Names are replayed after locations so the All Names handler can rebuild any extra
        ' locations with their full store sets.
        If allNames Then
            menuOptionsAllNames.PerformClick()
        End If

        Me.treeView.EndUpdate()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub menuOptionsAllLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuOptionsAllLocations.Click
        ' Checked is toggled first because AddLocation and the All Names handler read it to decide
        ' what to add.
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
            For Each locationNode As TreeNode In Me.treeView.Nodes
                AddStores(locationNode)
            Next

            ' The extra locations are removed and added again while All Names is checked, so
            ' AddLocation gives each one its full store set and they stay after the two default
            ' locations.
            If menuOptionsAllLocations.Checked Then
                RemoveLocations()
                AddLocations()
            End If
        Else
            ' Unchecking prunes every location down to its None store; RemoveStores also removes a
            ' location node left with no stores.
            For Each locationNode As TreeNode In treeView.Nodes
                RemoveStores(locationNode)
            Next
        End If
    End Sub

    Private Sub AddLocations()
        Cursor.Current = Cursors.WaitCursor

        ' These locations are appended after the defaults, and each appears only if at least one
        ' of its stores opens.
        AddLocation(CertificateStoreLocation.CurrentService)
        AddLocation(CertificateStoreLocation.CurrentUserGroupPolicy)
        AddLocation(CertificateStoreLocation.LocalMachineEnterprise)
        AddLocation(CertificateStoreLocation.LocalMachineGroupPolicy)
        AddLocation(CertificateStoreLocation.Services)
        AddLocation(CertificateStoreLocation.Users)
    End Sub

    Private Sub AddLocation(ByVal location As CertificateStoreLocation)
        ' Image index 2 is used for both the normal and selected states; Tag keeps the location
        ' value that RemoveLocations and AddStores read back.
        Dim locationNode As New TreeNode(location.ToString(), 2, 2)
        locationNode.Tag = location

        ' Store name None is always tried, so each location gets at least that node if it can be
        ' opened.
        AddStore(locationNode, location, CertificateStoreName.None)

        If menuOptionsAllNames.Checked Then
            AddStores(locationNode)
        End If

        ' A location with no openable store is never added to the tree.
        If locationNode.Nodes.Count > 0 Then
            treeView.Nodes.Add(locationNode)
        End If
    End Sub

    Private Sub RemoveLocations()
        ' Walks backwards so RemoveAt does not shift the indexes still to be visited.
        Dim locationIndex As Integer = treeView.Nodes.Count - 1

        ' Keeps CurrentUser and LocalMachine, the locations BuildTree adds before any extra ones;
        ' either is missing where none of its stores opened.
        While locationIndex >= 0
            Select Case CType(treeView.Nodes(locationIndex).Tag, CertificateStoreLocation)
                Case CertificateStoreLocation.CurrentUser, CertificateStoreLocation.LocalMachine
                Case Else
                    treeView.Nodes.RemoveAt(locationIndex)
            End Select
            locationIndex -= 1
        End While
    End Sub

    Private Sub AddStores(ByVal node As TreeNode)
        ' The node must be a location node, since its Tag is cast to CertificateStoreLocation.
        Dim location As CertificateStoreLocation = CType(node.Tag, CertificateStoreLocation)
        Cursor.Current = Cursors.WaitCursor

        ' The order of these calls is the order the stores appear under the location.
        AddStore(node, location, CertificateStoreName.Disallowed)
        AddStore(node, location, CertificateStoreName.Trust)
        AddStore(node, location, CertificateStoreName.My)
        AddStore(node, location, CertificateStoreName.Untrusted)
        AddStore(node, location, CertificateStoreName.SmartCardRoot)
        AddStore(node, location, CertificateStoreName.Root)
        AddStore(node, location, CertificateStoreName.CA)
        AddStore(node, location, CertificateStoreName.AddressBook)
        AddStore(node, location, CertificateStoreName.Request)
        AddStore(node, location, CertificateStoreName.AuthRoot)
        AddStore(node, location, CertificateStoreName.TrustedPeople)
        AddStore(node, location, CertificateStoreName.TrustedPublisher)
    End Sub

    Private Sub AddStore(ByVal parent As TreeNode, ByVal location As CertificateStoreLocation, ByVal name As CertificateStoreName)
        Try
            ' A store that fails to open is caught by the empty Catch and simply gets no node.
            store = New CertificateStore(location, name)

            ' Empty stores are hidden, except name None, which is shown even with no certificates.
            If store.Count > 0 OrElse name = CertificateStoreName.None Then
                Dim storeNode As New TreeNode(name.ToString(), 0, 1)

                parent.Nodes.Add(storeNode)
                ' LastNode is the node just added, so the open store ends up in its Tag for
                ' AfterSelect and menuRefresh_Click.
                parent.LastNode.Tag = store
            End If
        Catch
        End Try
    End Sub

    Private Sub RemoveStores(ByVal node As TreeNode)
        ' Counts down so removing a child does not skip the next one.
        Dim storeIndex As Integer = node.Nodes.Count - 1

        While storeIndex >= 0
            ' Store nodes are matched by display text, so name None survives and only the extra
            ' stores are removed.
            If node.Nodes(storeIndex).Text <> CertificateStoreName.None.ToString() Then
                node.Nodes(storeIndex).Remove()
            End If
            storeIndex -= 1
        End While

        If node.Nodes.Count = 0 Then
            Me.treeView.Nodes.Remove(node)
        End If
    End Sub

    Private Sub treeView_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeView.AfterSelect
        listView.Items.Clear()

        ' Location nodes hold an enum in Tag, so selecting one only shows the prompt.
        If TypeOf e.Node.Tag Is CertificateStore Then
            ' This local shadows the store field, so the field is left unchanged.
            Dim store As CertificateStore = DirectCast(e.Node.Tag, CertificateStore)

            For Each certificate As Certificate In store
                ' The item text fills the first column; image index 3 is used for every
                ' certificate.
                Dim item As ListViewItem = listView.Items.Add(certificate.IssuedTo, 3)

                item.SubItems.Add(certificate.IssuerName)
                item.SubItems.Add(certificate.EmailAddress)
                item.SubItems.Add(certificate.ExpirationDate.ToShortDateString())
                item.SubItems.Add(certificate.Name)
                item.SubItems.Add(certificate.SerialNumber)
                item.SubItems.Add(certificate.KeyUsage.ToString())
                item.SubItems.Add(store.Location.ToString())
                item.SubItems.Add(store.Name.ToString())

                item.Tag = certificate
            Next

            ' Example: one certificate in My gives "Found 1 certificate in store 'My'"; an empty
            ' None store gives "Found 0 certificates in store 'None'".
            If store.Count = 1 Then
                Me.lblStatus.Text = "Found 1 certificate"
            Else
                Me.lblStatus.Text = "Found " & CStr(store.Count) & " certificates"
            End If

            Me.lblStatus.Text = Me.lblStatus.Text & " in store '" & store.Name.ToString() & "'"
        Else
            Me.lblStatus.Text = "Select a certificate store to receive the certificate"
        End If
    End Sub

    Private Sub listView_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles listView.SelectedIndexChanged
        ' OK is enabled only while an item is selected, which cmdOK_Click needs because it reads
        ' SelectedItems(0).
        If listView.SelectedIndices.Count > 0 Then
            cmdOK.Enabled = True
            Me.lblStatus.Text = "Use certificate: '" & listView.SelectedItems(0).Text & "'"
        Else
            cmdOK.Enabled = False
            Me.lblStatus.Text = "Select a certificate store to receive the certificate"
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list panel clears the selection and disables OK, so a selection must be remade
    ''' before confirming.
    ''' </summary>
    Private Sub panelListView_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles panelListView.Leave
        listView.SelectedItems.Clear()
        Me.lblStatus.Text = "Select a certificate store to receive the certificate"
        Me.cmdOK.Enabled = False
    End Sub

    ''' <summary>
    ''' Set only by cmdOK_Click; stays Nothing if the form is closed any other way.
    ''' </summary>
    Public SelectedCertificate As Certificate

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        SelectedCertificate = DirectCast(listView.SelectedItems(0).Tag, Certificate)

        ' Sub-item 0 is the item text, so index 7 is the Location column and 8 is the Name column.
        storeLocation = listView.SelectedItems(0).SubItems(7).Text
        storeName = listView.SelectedItems(0).SubItems(8).Text

        Me.Close()
    End Sub

    Private Sub listView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles listView.DoubleClick
        If listView.SelectedItems.Count > 0 Then
            Me.cmdOK.PerformClick()
        End If
    End Sub

    Private Sub menuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRefresh.Click
        ' The selection is remembered by node text plus store location, because the rebuild
        ' replaces every node.
        Dim selectedNodeText As String = ""
        ' If no store node is selected, this new store remains and its Location decides which
        ' location is searched after the rebuild.
        Dim store As New CertificateStore()
        Dim location As CertificateStoreLocation

        If Me.treeView.SelectedNode IsNot Nothing Then
            selectedNodeText = Me.treeView.SelectedNode.Text

            If TypeOf Me.treeView.SelectedNode.Tag Is CertificateStore Then
                store = DirectCast(Me.treeView.SelectedNode.Tag, CertificateStore)
                location = store.Location
            End If
        End If

        ' The checks are saved and then cleared so BuildTree's PerformClick calls turn them back
        ' on rather than off.
        allLocations = menuOptionsAllLocations.Checked
        allNames = menuOptionsAllNames.Checked

        menuOptionsAllLocations.Checked = False
        menuOptionsAllNames.Checked = False

        BuildTree()

        ' Example: with My under LocalMachine selected, the rebuild finds the LocalMachine node
        ' and reselects its My child.
        For Each locationNode As TreeNode In Me.treeView.Nodes
            location = CType(locationNode.Tag, CertificateStoreLocation)

            If store.Location = location Then
                For Each storeNode As TreeNode In locationNode.Nodes
                    If storeNode.Text = selectedNodeText Then
                        Me.treeView.SelectedNode = storeNode
                        Exit Sub
                    End If
                Next
            End If
        Next

        ' Falls back to the first store when the old store is gone, for example because it is now
        ' empty and hidden.
        If Me.treeView.Nodes.Count > 0 Then
            Me.treeView.SelectedNode = Me.treeView.TopNode.FirstNode
        End If
    End Sub
End Class
