' Lists the backups kept as subdirectories of the configured backup directory and lets the user
' relabel, protect, delete or restore them. ListRefresh always rebuilds the whole list from disk,
' and every action except Restore calls it after changing files. Each list item's TagString packs
' the protected flag, directory name, description and timestamp, separated by ~, and the handlers
' split it back apart. A backup counts as protected when its directory name starts with P, so
' protecting one is a rename. Restore copies the backup's ini files into the application's Config
' folder and then closes the form.
Option Explicit On
Imports System
Imports System.IO

Public Class frmManageBackups

    ''' <summary>
    ''' Directory name of the last backup clicked with the mouse. Protect and Restore act on it,
    ''' and it is empty until a click and again after each refresh of the list, which may have
    ''' deleted or renamed that directory. Change Description and Delete act on the
    ''' selected backup, which the arrow keys can move away from it.
    ''' </summary>
    Dim strBackupID As String = ""
    ''' <summary>
    ''' Holds one backup's full path so the collection can be handed to SortCollection by the field
    ''' name strDirectory.
    ''' </summary>
    Private Class clsBackup
        Public strDirectory As String
        Public myKey As String
    End Class
    ''' <summary>
    ''' Replaced by a new collection at the start of every ListFiles call, so it only holds the
    ''' backups of the kind last listed.
    ''' </summary>
    Dim gDirs As New Collection

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calling ListFiles with True and then False places all protected backups above the regular
    ''' ones.
    ''' </summary>
    Private Sub ListRefresh()
        listBackups.Items.Clear()
        strBackupID = ""
        ListFiles(True)
        ListFiles(False)
    End Sub

    ''' <summary>
    ''' Adds one item per backup of the requested kind: a directory counts as protected when its
    ''' name starts with an uppercase P, and it is skipped unless it contains a file named info.
    ''' </summary>
    Private Sub ListFiles(ByVal bProtected As Boolean)


        Dim BackupDirectory As New DirectoryInfo(gConfiguration.BackupDirectory)
        Dim oReader As StreamReader
        Dim oItem As clsBackup
        Dim myListItem As LidorSystems.IntegralUI.Lists.ListBoxItem
        Dim myFile As FileInfo
        Dim myDir As DirectoryInfo
        Dim strDescription As String = ""
        Dim strTimestamp As String = ""

        gDirs = New Collection


        For Each myDir In BackupDirectory.GetDirectories()
            If (bProtected And myDir.Name.Substring(0, 1) = "P") Or (bProtected = False And myDir.Name.Substring(0, 1) <> "P") Then
                If File.Exists(myDir.FullName & "\info") Then
                    oItem = New clsBackup
                    oItem.strDirectory = myDir.FullName
                    gDirs.Add(oItem)
                End If
            End If
        Next

        SortCollection(gDirs, "strDirectory", True, "")

        ' The name test and info check repeat those of the first loop, so an item is added only if
        ' its info file still exists when this pass reaches it.
        For Each oItem In gDirs

            myFile = New FileInfo(oItem.strDirectory)
            If (bProtected And myFile.Name.Substring(0, 1) = "P") Or (bProtected = False And myFile.Name.Substring(0, 1) <> "P") Then
                If File.Exists(myFile.FullName & "\info") Then

                    'Fill items
                    oReader = New StreamReader(myFile.FullName & "\info", System.Text.Encoding.Default)
                    ' The info file's first line is the description and its second is the
                    ' timestamp, the same layout ChangeDescription writes back.
                    strDescription = oReader.ReadLine
                    strTimestamp = oReader.ReadLine
                    oReader.Close()

                    myListItem = New LidorSystems.IntegralUI.Lists.ListBoxItem
                    myListItem.Content = CreateContent(bProtected, strDescription, strTimestamp)

                    If bProtected Then
                        myListItem.TagString = "1~"
                    Else
                        myListItem.TagString = "0~"
                    End If
                    ' Example: protected directory P03 with description Before update and
                    ' timestamp T gives 1~P03~Before update~T. MouseDown, ChangeDescription and
                    ' BackupDelete split this on ~, so index 1 is the directory name, 2 the
                    ' description and 3 the timestamp.
                    myListItem.TagString = String.Concat(myListItem.TagString, myFile.Name, "~", strDescription, "~", strTimestamp)
                    listBackups.Items.Add(myListItem)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Protected backups get two rows holding an image, a Protected label and the timestamp below.
    ''' Regular backups get one row with the timestamp at the right. An empty description is shown
    ''' as autobackup, while the TagString keeps it empty.
    ''' </summary>
    Private Function CreateContent(ByVal bProtected As Boolean, ByVal strDescription As String, ByVal strTimestamp As String) As String

        Dim strHTML As String = String.Empty

        If strDescription = "" Then strDescription = "autobackup"
        ' The description goes through EncodeItemText before it is placed in the markup, while the
        ' timestamp is inserted exactly as read.
        strDescription = EncodeItemText(strDescription)

        If bProtected = True Then
            strHTML = "<div><table width=""100%"" style=""align:middleleft"">"
            strHTML = strHTML & "<tr><td width=""30"" rowspan=""2""><img width=""24"" height=""24"" index=""1""></img></td><td width=""100%""><font face=""Arial"" size=""9""><b>" & strDescription & "</b></font></td><td width=""100"" style=""align:topright""><font face=""Arial"" size=""10"" color=""Maroon""><b>Protected</b></font></td></tr>"
            strHTML = strHTML & "<tr><td colspan=""3""><font face=""Arial"" size=""9"" color=""#404040"">" & strTimestamp & "</font></td></tr>"
            strHTML = strHTML & "</table></div>"
        Else
            strHTML = "<div><table width=""100%"" style=""align:middleleft"">"
            strHTML = strHTML & "<tr><td width=""30"" style=""align:topleft""></td><td width=""100%""><font face=""Arial"" size=""9""><b>" & strDescription & "</b></font></td><td width=""150"" style=""align:topright""><font face=""Arial"" size=""9"" color=""DarkGray"">" & strTimestamp & "</font></td></tr>"
            strHTML = strHTML & "</table></div>"
        End If

        Return strHTML

    End Function

    ''' <summary>
    ''' If the configured backup directory is missing, the form shows a message and closes before
    ''' anything is listed.
    ''' </summary>
    Private Sub frmManageBackups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check if backup folder exist
        If Directory.Exists(gConfiguration.BackupDirectory) = False Then
            MessageBox.Show("Backup directory does not exist!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        Else
            ListRefresh()
        End If
    End Sub

    Private Sub listBackups_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles listBackups.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                ChangeDescription()
            Case Keys.Delete
                BackupDelete()
        End Select
    End Sub

    Private Sub listBackups_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listBackups.MouseDown
        ' Reads whichever item is selected when the button goes down. A click that leaves nothing
        ' selected keeps strBackupID as it was.
        If listBackups.SelectedItem Is Nothing Then Exit Sub
        Dim split() As String
        split = listBackups.SelectedItem.TagString.Split("~"c)
        strBackupID = split(1)
        ' split(0) is the string 1 or 0, which converts to True or False, so Protect is disabled
        ' for backups that are already protected.
        If split(0) Then
            mnuProtect.Enabled = False
        Else
            mnuProtect.Enabled = True
        End If
    End Sub

    Private Sub mnuProtect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtect.Click
        Dim BackupDirectory As New DirectoryInfo(gConfiguration.BackupDirectory)
        Dim myDir As DirectoryInfo
        Dim highestNumber As Integer = 1
        If strBackupID = "" Then Exit Sub

        ' Example: with P01 and P07 present the loop leaves 7, and the backup becomes P08. With no
        ' P directories the value stays 1, so the first protected backup becomes P02. Values above
        ' 99 are not padded, so 100 gives P100.
        For Each myDir In BackupDirectory.GetDirectories("P*", SearchOption.TopDirectoryOnly)
            If CInt(myDir.Name.Substring(1, myDir.Name.Length - 1)) > highestNumber Then highestNumber = myDir.Name.Substring(1, myDir.Name.Length - 1)
        Next

        highestNumber = highestNumber + 1
        ' The rename alone marks the backup protected. Its files and info file are left as they
        ' are.
        Directory.Move(gConfiguration.BackupDirectory & "\" & strBackupID, gConfiguration.BackupDirectory & "\P" & highestNumber.ToString.PadLeft(2, "0"c))

        ListRefresh()
    End Sub

    Private Sub mnuChangeDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeDescription.Click
        ChangeDescription()
    End Sub


    Private Sub ChangeDescription()
        If listBackups.SelectedItem Is Nothing Then Exit Sub
        Dim split() As String
        split = listBackups.SelectedItem.TagString.Split("~"c)
        Dim writer As StreamWriter
        ' The current description is passed to GetUserInput, and gUserInput is read only when that
        ' call returns True.
        If GetUserInput("Change Backup Description", "Description :", split(2)) Then
            ' A ~ would shift the fields of the TagString that ListFiles builds, so descriptions
            ' containing it are refused.
            If gUserInput.Contains("~") Then
                MessageBox.Show("Description must not contain the ~ sign!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                'Save new description
                writer = New StreamWriter(gConfiguration.BackupDirectory & "\" & split(1) & "\info", False, System.Text.Encoding.Default)
                ' Overwrites the info file with the new description and the original timestamp,
                ' keeping the two-line layout that ListFiles reads.
                writer.WriteLine(gUserInput)
                writer.WriteLine(split(3))
                writer.Close()
                ListRefresh()
            End If
        End If
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        BackupDelete()
    End Sub

    Private Sub BackupDelete()
        ' Does nothing until a backup has been selected.
        If listBackups.SelectedItem Is Nothing Then Exit Sub
        If MessageBox.Show("Are you sure you want to delete the selected backup?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Removes the whole directory and its contents. The name comes from the selected item,
            ' not from strBackupID.
            Directory.Delete(gConfiguration.BackupDirectory & "\" & listBackups.SelectedItem.TagString.Split("~"c)(1), True)
            ListRefresh()
        End If
    End Sub

    Private Sub mnuDeleteProtected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteProtected.Click
        If MessageBox.Show("Are you sure you want to delete all protected backups?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim BackupDirectory As New DirectoryInfo(gConfiguration.BackupDirectory)
            Dim myDir As DirectoryInfo
            Dim highestNumber As Integer = 1

            ' Every top-level directory matching P* is removed recursively.
            For Each myDir In BackupDirectory.GetDirectories("P*", SearchOption.TopDirectoryOnly)
                Directory.Delete(myDir.FullName, True)
            Next

            ListRefresh()
        End If
    End Sub

    Private Sub mnuDeleteRegular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRegular.Click
        If MessageBox.Show("Are you sure you want to delete all regular backups?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim BackupDirectory As New DirectoryInfo(gConfiguration.BackupDirectory)
            Dim myDir As DirectoryInfo
            Dim highestNumber As Integer = 1

            For Each myDir In BackupDirectory.GetDirectories("*", SearchOption.TopDirectoryOnly)
                ' Every other top-level directory is removed, including any without an info file
                ' that the list never showed.
                If myDir.Name.Substring(0, 1) <> "P" Then
                    Directory.Delete(myDir.FullName, True)
                End If
            Next

            ListRefresh()
        End If
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        If strBackupID = "" Then Exit Sub
        If MessageBox.Show("Are you sure you want to restore the selected backup?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            frmMessage.lbMessage.Text = "Restoring backup....."
            frmMessage.Show()
            ' Polls every 50 ms and pumps messages so the status form can appear before the copy
            ' starts.
            While frmMessage.isShown = False
                Threading.Thread.Sleep(50)
                Application.DoEvents()
            End While
            Threading.Thread.Sleep(250)

            Dim BackupDirectory As New DirectoryInfo(gConfiguration.BackupDirectory & "\" & strBackupID)
            Dim myFile As FileInfo

            ' Only the .ini files directly inside the backup directory are copied. Each one
            ' overwrites the file of the same name in the Config folder under the startup
            ' directory, and other files there are left untouched.
            For Each myFile In BackupDirectory.GetFiles("*.ini", SearchOption.TopDirectoryOnly)
                File.Copy(myFile.FullName, gInfo.StartupDir & "\Config\" & myFile.Name, True)
            Next
            frmMessage.Close()
            ' Reload runs after the copy, and the form then closes without refreshing the list.
            Reload()
            Me.Close()
        End If
    End Sub
End Class
