' Provides a dialog for editing the shared xmlTagTree collection, in which each clsTagTree entry
' holds a tag text and a nesting Offset starting at 1. RefreshTagTree redraws lstConfig from that
' collection, and every editing button changes the collection first and then calls it. Collection
' positions start at 1 and list positions at 0, so handlers add 1 to lstConfig indices. The table
' and column lists feed names into the tag text box. A plain text file with three spaces per level
' can replace the whole tree.
Imports ComponentFactory.Krypton.Toolkit
Imports System.IO

Public Class frmXMLconfiguration
    ''' <summary>
    ''' Offset given to tags added with cmdAdd. It starts at 1 and then follows the last left or
    ''' right shift, so new tags appear at the level last worked on.
    ''' </summary>
    Private lastOffset As Integer

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmXMLconfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        ' The list controls expose an inner ListBox, and its DoubleClick is wired here by hand
        ' instead of with Handles.
        AddHandler lstTables.ListBox.DoubleClick, AddressOf lstTables_DoubleClick
        AddHandler lstColumns.ListBox.DoubleClick, AddressOf lstColumns_DoubleClick
        lastOffset = 1

        Call LoadTables()
        Call RefreshTagTree()
    End Sub

    Public Sub RefreshTagTree()
        Try
            Dim xmlLast As Long
            xmlLast = lstConfig.SelectedIndex
            lstConfig.Items.Clear()
            For Each xmlTag As clsTagTree In xmlTagTree
                Dim xmlValue As String = ""
                ' Each level past the first adds three spaces, so Offset 3 gives 6 leading spaces.
                ' An Offset of 1 or less gives none.
                Dim xmlCnt As Integer = (xmlTag.Offset - 1) * 3
                If xmlCnt > 0 Then
                    For i As Integer = 1 To xmlCnt
                        xmlValue += " "
                    Next
                End If
                xmlValue &= xmlTag.Tag
                lstConfig.Items.Add(xmlValue)
            Next
            Try
                ' Restores the previous selection. If the list got shorter, the selection moves to
                ' the last row. Selection errors are ignored so the redraw itself still counts as
                ' done.
                If xmlLast <> -1 Then
                    If xmlLast > lstConfig.Items.Count - 1 Then
                        lstConfig.SelectedIndex = lstConfig.Items.Count - 1
                    Else
                        lstConfig.SelectedIndex = CInt(xmlLast)
                    End If
                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' No message box is shown while xmlIsRunning is set.
            If xmlIsRunning = False Then
                MessageBox.Show("Error on refresh XML Tag tree:" & vbNewLine & ex.Message, "Extract to Database", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click
        If lstConfig.SelectedItem Is Nothing Then Exit Sub
        ' The level never drops below 1.
        If xmlTagTree(lstConfig.SelectedIndex + 1).Offset > 1 Then
            xmlTagTree(lstConfig.SelectedIndex + 1).Offset = xmlTagTree(lstConfig.SelectedIndex + 1).Offset - 1
            lastOffset = xmlTagTree(lstConfig.SelectedIndex + 1).Offset
            Call RefreshTagTree()
        End If
    End Sub

    Private Sub cmdRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRight.Click
        If Not lstConfig.SelectedItem Is Nothing Then
            ' This has no upper limit, unlike cmdLeft.
            xmlTagTree(lstConfig.SelectedIndex + 1).Offset = xmlTagTree(lstConfig.SelectedIndex + 1).Offset + 1
            lastOffset = xmlTagTree(lstConfig.SelectedIndex + 1).Offset
            Call RefreshTagTree()
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim xmlTag As New clsTagTree
        xmlTag.Tag = txtTag.Text
        xmlTag.Offset = lastOffset
        xmlTagTree.Add(xmlTag)
        Call RefreshTagTree()
        ' Selects the new tag, which is always the last row.
        lstConfig.SelectedIndex = lstConfig.Items.Count - 1
    End Sub

    Private Sub cmdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChange.Click
        ' Does nothing when no row is selected or when more than one row is selected.
        If lstConfig.SelectedItem Is Nothing Or lstConfig.SelectedItems.Count > 1 Then Exit Sub
        xmlTagTree(lstConfig.SelectedIndex + 1).Tag = txtTag.Text
        Call RefreshTagTree()
    End Sub

    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        Dim xmlTag As clsTagTree
        If lstConfig.SelectedItem IsNot Nothing Then
            xmlTag = New clsTagTree
        Else
            Exit Sub
        End If
        ' An inserted tag always starts at level 1 and ignores lastOffset.
        xmlTag.Offset = 1
        xmlTag.Tag = txtTag.Text
        ' Passing the 1-based position as Before puts the new tag above the selected row.
        xmlTagTree.Add(xmlTag, , lstConfig.SelectedIndex + 1)
        Call RefreshTagTree()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstConfig.SelectedItem Is Nothing Then Exit Sub
        Dim i As Integer = lstConfig.SelectedIndices.Count - 1
        ' Removes from the highest selected index down. A forward loop would shift the later
        ' positions after each removal and delete the wrong entries.
        For i = i To 0 Step -1
            xmlTagTree.Remove(lstConfig.SelectedIndices(i) + 1)
        Next
        lstConfig.SelectedItems.Clear()
        Call RefreshTagTree()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        If MessageBox.Show("Do you really want to delete all configurations?", "Extract to Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            xmlTagTree = New Collection
            Call RefreshTagTree()
        End If

    End Sub

    Private Sub lstConfig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstConfig.SelectedIndexChanged
        If lstConfig.SelectedItem Is Nothing Then Exit Sub
        ' The text box shows a tag only when exactly one row is selected, so cmdChange has one
        ' clear target.
        If lstConfig.SelectedItems.Count = 1 Then
            txtTag.Text = xmlTagTree(lstConfig.SelectedIndex + 1).Tag
        Else
            txtTag.Text = ""
        End If
    End Sub


    Private Sub lstTables_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If lstTables.SelectedItem Is Nothing Then Exit Sub
        txtTag.Focus()
        ' The name is typed as keystrokes into the focused text box at the caret, so it can be
        ' combined with text already there.
        Call SendKeys.Send(lstTables.SelectedItem.ToString())
    End Sub


    Private Sub lstTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTables.SelectedIndexChanged
        Call LoadFields(lstTables.SelectedItem.ToString)
    End Sub

    Private Sub lstColumns_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If lstColumns.SelectedItem Is Nothing Then Exit Sub
        txtTag.Focus()
        Call SendKeys.Send(lstColumns.SelectedItem.ToString())
    End Sub


    Private Sub cmdImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportXML.Click
        With OpenFileDialog1
            .Filter = "XML configuration file (*.xml)|*.xml|All files|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK AndAlso MessageBox.Show("Do you want to clear the existing configuration and load the new one?", "Extract to Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Rows are filled from the raw file lines, indentation included, without calling
                ' RefreshTagTree.
                lstConfig.Items.Clear()
                xmlTagTree = New Collection
                Dim importFile() As String = System.IO.File.ReadAllLines(.FileName)
                For i As Integer = 0 To importFile.Length - 1
                    Dim tagText As String = importFile(i)
                    ' Empty lines are skipped. A line made only of spaces is still loaded, as an
                    ' empty tag.
                    If tagText = "" Then Continue For
                    lstConfig.Items.Add(tagText)
                    Dim tagItem As New clsTagTree
                    Dim indentLength As Integer = tagText.Length - tagText.TrimStart(" "c).Length
                    ' Every three leading spaces add one level, and leftover spaces are dropped.
                    ' For example, 7 spaces give 7 \ 3 + 1 = 3.
                    tagItem.Offset = indentLength \ 3 + 1
                    tagItem.Tag = tagText.TrimStart(" "c)
                    xmlTagTree.Add(tagItem)
                Next
            End If
        End With
    End Sub

End Class
