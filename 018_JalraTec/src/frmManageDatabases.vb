''' <summary>
''' Lets the user edit the list of database presets on a working copy, tmpList, which Load fills
''' with clones of gDatabasePresets. Add, Properties, Remove and Clear change only tmpList, and each
''' calls RefreshList to rebuild the list box from it. Ok replaces gDatabasePresets with the tmpList
''' entries and calls gDocument.Changed, while Cancel just closes, so edits made here are dropped.
''' The names INTERNAL, PAIRING and LOGGING are treated as reserved: they get their own colours and
''' icons, Clear keeps them, and MouseDown disables Remove when one of them is selected.
''' </summary>
Public Class frmManageDatabases

    ''' <summary>
    ''' Working copy of the preset list. gDatabasePresets is rebuilt from it only when Ok is
    ''' pressed. Items are copies of the clsDBpreset objects, made in Load.
    ''' </summary>
    Dim tmpList As New Collection
    Dim lSelectedItem As Object

    Private Sub frmManageDatabases_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Recreated on every Load so that a reopened form starts from the current global presets
        ' and not from earlier unsaved edits.
        tmpList = New Collection

        For Each lDatabase As clsDBpreset In gDatabasePresets
            ' Cloning matters because ShowProperties changes tmpList entries in place, and without
            ' copies those edits would reach the global presets even on Cancel.
            tmpList.Add(lDatabase.Clone())
        Next

        RefreshList()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Each preset is stored under its dbName as the Collection key. Collection keys must be
        ' unique, and Add raises an error on a repeated key.
        gDatabasePresets = New Collection
        ' The tmpList objects themselves go into the global collection, with no further copy.
        For Each lDatabase As clsDBpreset In tmpList
            gDatabasePresets.Add(lDatabase, lDatabase.dbName)
        Next
        ' Called only on the Ok path, so Cancel leaves gDocument untouched.
        gDocument.Changed()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the list box and rebuilds it from tmpList. When NameSelect is given, the entry whose
    ''' dbName matches it exactly (case-sensitive) is selected and scrolled into view; an empty
    ''' NameSelect leaves nothing selected.
    ''' </summary>
    Private Sub RefreshList(Optional ByVal NameSelect As String = "")

        Dim tmpItem As LidorSystems.IntegralUI.Lists.ListBoxItem
        ' Created up front so that tmpSelectIdx is never Nothing when EnsureVisible is called
        ' below.
        Dim tmpSelectIdx As New LidorSystems.IntegralUI.Lists.ListBoxItem

        ' Held between SuspendUpdate and ResumeUpdate so the control redraws once for the whole
        ' batch, not once per added item.
        listDatabases.SuspendUpdate()
        listDatabases.Items.Clear()

        For Each lDatabase As clsDBpreset In tmpList
            tmpItem = New LidorSystems.IntegralUI.Lists.ListBoxItem()
            tmpItem.StyleFromParent = False

            tmpItem.NormalStyle.FillStyle = LidorSystems.IntegralUI.Style.FillStyle.SolidColor

            If (lDatabase.dbName = "INTERNAL" Or lDatabase.dbName = "PAIRING" Or lDatabase.dbName = "LOGGING") Then

                tmpItem.NormalStyle.BackColor = colorEnabled
                tmpItem.HoverStyle.BackColor = colorEnabled
                tmpItem.SelectedStyle.BackColor = colorEnabledHL
                tmpItem.FocusedStyle.BackColor = colorEnabledHL

            Else
                tmpItem.NormalStyle.BackColor = colorShared
                tmpItem.HoverStyle.BackColor = colorShared
                tmpItem.SelectedStyle.BackColor = colorSharedHL
                tmpItem.FocusedStyle.BackColor = colorSharedHL
            End If

            tmpItem.Content = CreateContent(lDatabase)
            ' The dbName in TagString is the only link back to the preset. ShowProperties,
            ' MouseDown and cmdRemove look up tmpList entries by it.
            tmpItem.TagString = lDatabase.dbName

            listDatabases.Items.Add(tmpItem)

            If (NameSelect <> "" And lDatabase.dbName = NameSelect) Then
                tmpSelectIdx = tmpItem
                tmpSelectIdx.Selected = True
            End If
        Next

        listDatabases.ResumeUpdate()

        If (NameSelect <> "") Then
            tmpSelectIdx.EnsureVisible()
        End If

        ' Clear is enabled whenever the list has any entries, even if only reserved ones remain.
        If listDatabases.Items.Count > 0 Then
            cmdClear.Enabled = True
        Else
            cmdClear.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the HTML-like markup that the list item renders. Row one holds an icon, the name in
    ''' bold and the driver label in green; row two holds the description across all three columns.
    ''' A driver value not listed in the Select leaves the label empty.
    ''' </summary>
    Private Function CreateContent(ByVal lDatabase As clsDBpreset) As String

        Dim sHTML As String = String.Empty
        Dim sImgIdx As String
        Dim sDriver As String = ""

        Select Case lDatabase.dbDriver

            Case DatabaseDriver.dbOdbc
                sDriver = "ODBC"
            Case DatabaseDriver.dbSQLserver
                sDriver = "SQLserver"
            Case DatabaseDriver.dbOracle
                sDriver = "Oracle"
            Case DatabaseDriver.dbmsOracle
                sDriver = "MS-Oracle"
            Case DatabaseDriver.dbAccess
                sDriver = "MS-Access"

        End Select

        ' Index into the list's image set: 0 for ordinary presets and 1 to 3 for the reserved
        ' names. For example, PAIRING with dbSQLserver gives index "2" and label "SQLserver".
        sImgIdx = "0"
        If lDatabase.dbName = "INTERNAL" Then
            sImgIdx = "1"
        ElseIf lDatabase.dbName = "PAIRING" Then
            sImgIdx = "2"
        ElseIf lDatabase.dbName = "LOGGING" Then
            sImgIdx = "3"
        End If

        ' Chr(34) inserts the double quotes around each attribute value.
        sHTML = "<div><table width=" & Chr(34) & "100%" & Chr(34) & " style=" & Chr(34) & "align:middleleft" & Chr(34) & ">"
        sHTML += "<tr><td width=" & Chr(34) & "40" & Chr(34) & " rowspan=" & Chr(34) & "2" & Chr(34) & " style=" & Chr(34) & "align:topleft" & Chr(34) & "><img width=" & Chr(34) & "24" & Chr(34) & " height=" & Chr(34) & "24" & Chr(34) & " index=" & Chr(34) & sImgIdx & Chr(34) & "></img></td><td width=" & Chr(34) & "100%" & Chr(34) & "><font face=" & Chr(34) & "Arial" & Chr(34) & " size=" & Chr(34) & "10" & Chr(34) & "><b>" & lDatabase.dbName & "</b></font></td><td width=" & Chr(34) & "100" & Chr(34) & " style=" & Chr(34) & "align:topright" & Chr(34) & "><font face=" & Chr(34) & "Arial" & Chr(34) & " size=" & Chr(34) & "10" & Chr(34) & " color=" & Chr(34) & "Green" & Chr(34) & "><b>" & sDriver & "</b></font></td></tr>"
        sHTML += "<tr><td colspan=" & Chr(34) & "3" & Chr(34) & "><font face=" & Chr(34) & "Arial" & Chr(34) & " size=" & Chr(34) & "8" & Chr(34) & " color=" & Chr(34) & "#101010" & Chr(34) & ">" & lDatabase.dbDescription & "</font></td></tr>"
        sHTML += "</table></div>"

        Return sHTML
    End Function

    ''' <summary>
    ''' An empty result, which is also what InputBox returns on Cancel, stops here. A name must pass
    ''' isValidPresetName and must not match an existing name ignoring case, so "mydb" is rejected
    ''' when "MyDB" exists. The new preset is added to tmpList only if the properties dialog returns
    ''' OK.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim sNewName As String
        sNewName = InputBox("Name of new database :", "Add Database")
        If sNewName <> "" Then
            If isValidPresetName(sNewName) Then
                'check name
                For Each lDatabase As clsDBpreset In tmpList
                    If (sNewName.ToUpper = lDatabase.dbName.ToUpper) Then
                        MessageBox.Show("Database [" & sNewName & "] already exists!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                Next
                Dim lNewDatabase As clsDBpreset
                lNewDatabase = New clsDBpreset
                lNewDatabase.dbName = sNewName
                ' Defaults for a new preset: 300 query timeout, 30 connection timeout, ODBC
                ' driver, logon identity on and security info not persisted.
                lNewDatabase.dbQueryTimeout = 300
                lNewDatabase.dbConnectionTimeout = 30
                lNewDatabase.dbDriver = DatabaseDriver.dbOdbc
                lNewDatabase.dbPersistSecurityInfo = False
                lNewDatabase.dbUseLogonIdentity = True
                ' Disposing the default form instance means the next access to
                ' frmDatabaseProperties creates a fresh form with no state left from an earlier
                ' use.
                frmDatabaseProperties.Dispose()
                frmDatabaseProperties.lDatabase = lNewDatabase
                If frmDatabaseProperties.ShowDialog() = DialogResult.OK Then
                    tmpList.Add(frmDatabaseProperties.lDatabase)
                    ' Selects the new entry by the name read back from the dialog, since the name
                    ' may have been changed there.
                    RefreshList(frmDatabaseProperties.lDatabase.dbName)
                End If
            End If
        End If
    End Sub

    Private Sub cmProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmProperties.Click
        ShowProperties()
    End Sub

    ''' <summary>
    ''' Needs a selected item. The double-click handler checks for one, and MouseDown enables the
    ''' context menu only when an item is selected. The matching tmpList entry is handed to the
    ''' dialog, and on OK each field is copied back onto that same entry, so its place in tmpList is
    ''' kept.
    ''' </summary>
    Private Sub ShowProperties()
        Dim lDatabase As New clsDBpreset
        For Each lDatabase In tmpList
            If lDatabase.dbName = listDatabases.SelectedItem.TagString Then
                frmDatabaseProperties.Dispose()
                frmDatabaseProperties.lDatabase = lDatabase
                If frmDatabaseProperties.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'update tmp list
                    lDatabase.dbConnectionTimeout = frmDatabaseProperties.lDatabase.dbConnectionTimeout
                    lDatabase.dbDB = frmDatabaseProperties.lDatabase.dbDB
                    lDatabase.dbDescription = frmDatabaseProperties.lDatabase.dbDescription
                    lDatabase.dbDriver = frmDatabaseProperties.lDatabase.dbDriver
                    lDatabase.dbDSN = frmDatabaseProperties.lDatabase.dbDSN
                    lDatabase.dbMDB = frmDatabaseProperties.lDatabase.dbMDB
                    lDatabase.dbName = frmDatabaseProperties.lDatabase.dbName
                    lDatabase.dbPersistSecurityInfo = frmDatabaseProperties.lDatabase.dbPersistSecurityInfo
                    lDatabase.dbPWD = frmDatabaseProperties.lDatabase.dbPWD
                    lDatabase.dbQueryTimeout = frmDatabaseProperties.lDatabase.dbQueryTimeout
                    lDatabase.dbServer = frmDatabaseProperties.lDatabase.dbServer
                    lDatabase.dbType = frmDatabaseProperties.lDatabase.dbType
                    lDatabase.dbUID = frmDatabaseProperties.lDatabase.dbUID
                    lDatabase.dbUseLogonIdentity = frmDatabaseProperties.lDatabase.dbUseLogonIdentity

                    ' Refreshes using the name that may have just changed, so the edited entry
                    ' stays selected.
                    RefreshList(frmDatabaseProperties.lDatabase.dbName)
                End If
                ' Stops at the first entry whose name matches.
                Exit Sub
            End If
        Next
    End Sub

    Private Sub listDatabases_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listDatabases.DoubleClick
        If listDatabases.SelectedItems.Count > 0 Then
            ShowProperties()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the context menu and Remove in step with the selection every time the mouse is pressed
    ''' on the list.
    ''' </summary>
    Private Sub listDatabases_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listDatabases.MouseDown
        If listDatabases.SelectedItems.Count > 0 Then
            If listDatabases.SelectedItem.TagString = "INTERNAL" Or listDatabases.SelectedItem.TagString = "PAIRING" Or listDatabases.SelectedItem.TagString = "LOGGING" Then
                cmdRemove.Enabled = False
            Else
                cmdRemove.Enabled = True
            End If
            cmMain.Enabled = True
        Else
            cmMain.Enabled = False
            cmdRemove.Enabled = False
        End If
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If MessageBox.Show("Are you sure you want to remove database [" & listDatabases.SelectedItem.TagString & "]?", "Remove Database", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Collection indexes start at 1. Leaving right after the first removal avoids reading
            ' past the list, which is now one shorter than the loop bound.
            For i As Integer = 1 To tmpList.Count
                If tmpList.Item(i).dbName = listDatabases.SelectedItem.TagString Then
                    tmpList.Remove(i)
                    cmdRemove.Enabled = False
                    RefreshList()
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        If MessageBox.Show("Are you sure you want to remove all databases (excluding INTERNAL & PAIRING)?", "Remove All Databases", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Each removal shifts later indexes down and shrinks Count, so the scan starts again
            ' from index 1 after every removal and ends after a full pass that removes nothing.
            ' For example, [INTERNAL, A, PAIRING, B] first loses A, then B (now at index 3), and
            ' the third pass finds nothing to remove.
            Do
                For i As Integer = 1 To tmpList.Count
                    If tmpList.Item(i).dbName <> "INTERNAL" And tmpList.Item(i).dbName <> "PAIRING" And tmpList.Item(i).dbName <> "LOGGING" Then
                        tmpList.Remove(i)
                        Continue Do
                    End If
                Next
                Exit Do
            Loop
            ' The selection is gone after the refresh, so Remove is disabled until MouseDown
            ' enables it again.
            cmdRemove.Enabled = False
            RefreshList()
        End If
    End Sub

End Class
