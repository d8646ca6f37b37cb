' Lets the user choose an Outlook folder path and lists Outlook profiles from the registry for the
' receive-mail command, and keeps dependent controls enabled or disabled to match their options.
' cmdBrowseFolder_Click asks for confirmation and then calls SelectOutlookFolders. That method
' logs on with the chosen profile and shows the top-level folders for the user to check. It then
' fills a second dialog through the recursive ListFolders and copies the picked path into
' txtInboxFolder. ListFolders writes into the form-level lOutlookFolders, so that form must be
' created before it runs.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Redemption
Imports Microsoft.Office.Interop


#End Region

Partial Public Class frmCommandOutlookReceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Methods"

    Private Sub SelectOutlookFolders()
        Dim lOutlookNameSpace As Outlook.NameSpace
        Dim lOutlookApp As Outlook.Application
        Dim lListViewItem As ListViewItem
        Dim lOutlookFolder As Outlook.MAPIFolder

        lOutlookApp = New Outlook.Application
        lOutlookNameSpace = lOutlookApp.GetNamespace(gOutlook)

        Try
            ' Both dialogs are recreated on every call, so entries from an earlier browse never
            ' carry over; ListFolders needs lOutlookFolders to exist before the loop below calls
            ' it.
            lSelectOutlookFolders = New frmSelectOutlookFolders
            lOutlookFolders = New frmOutlookFolders

            ' Logs on with the profile named in the combo box; the third argument, 1, is Logon's
            ' ShowDialog parameter, so Outlook may show its own logon prompt.
            lOutlookNameSpace.Logon(cmbOutlookProfile.Text, , 1)
            With lSelectOutlookFolders.tvFolders
                ' Entries hold only the FolderPath text, which is why checked entries are later
                ' matched back to folders by comparing paths.
                For Each lOutlookFolder In lOutlookNameSpace.Folders
                    lListViewItem = New ListViewItem
                    lListViewItem.Text = lOutlookFolder.FolderPath
                    .Nodes.Add(lListViewItem)
                Next
            End With

            ' Continues only when the user confirms with OK and there is at least one top-level
            ' folder to choose from.
            If lSelectOutlookFolders.ShowDialog = Windows.Forms.DialogResult.OK AndAlso lSelectOutlookFolders.tvFolders.Nodes.Count > 0 Then
                For Each lListViewItem In lSelectOutlookFolders.tvFolders.Nodes
                    If lListViewItem.Checked Then
                        ' A checked top-level folder contributes its subfolders, not itself. For
                        ' example, checking "\\Mailbox" lists "\\Mailbox\Inbox", then that
                        ' folder's children, and so on.
                        For Each lOutlookFolder In lOutlookNameSpace.Folders
                            If lOutlookFolder.FolderPath = lListViewItem.Text Then
                                ListFolders(lOutlookFolder.Folders)
                            End If

                        Next
                    End If
                Next

                ' Because of Exit For, the first selected item is used; if nothing is selected,
                ' txtInboxFolder keeps its previous value.
                If lOutlookFolders.ShowDialog = Windows.Forms.DialogResult.OK Then
                    For Each lListViewItem In lOutlookFolders.lvFolders.Items
                        If lListViewItem.Selected Then
                            txtInboxFolder.Text = lListViewItem.Text
                            Exit For
                        End If
                    Next
                End If

                lOutlookFolders.Close()
            End If

            lSelectOutlookFolders.Close()

            ' Logs off before the Outlook application COM object is released, since the namespace
            ' was obtained from that object.
            lOutlookNameSpace.Logoff()

            ReleaseComObject(lOutlookApp)
            lOutlookApp = Nothing
            lOutlookNameSpace = Nothing

        Catch ex As Exception
            ' On failure the user sees the error text, then a best-effort Logoff and Quit run, and
            ' any errors from that cleanup are ignored.
            MessageBox.Show(gOutlookFolderError & ex.Message & ".", gOutlookFolder, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Try
                lOutlookNameSpace.Logoff()
                lOutlookApp.Quit()
            Catch ex1 As Exception

            End Try
            lOutlookApp = Nothing
            lOutlookNameSpace = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Adds folders depth-first, each folder before its descendants, so the list reads parent, then
    ''' children. Items are appended and never cleared, so several checked stores add up in one
    ''' list.
    ''' </summary>
    Private Sub ListFolders(ByVal lFldr As Outlook.Folders)
        Dim lListViewItem As ListViewItem
        Dim lOutlookFolder As Outlook.MAPIFolder
        For Each lOutlookFolder In lFldr
            lListViewItem = New ListViewItem
            lListViewItem.Text = lOutlookFolder.FolderPath
            lOutlookFolders.lvFolders.Items.Add(lListViewItem)
            ListFolders(lOutlookFolder.Folders)
        Next
    End Sub

    ''' <summary>
    ''' Returns the subkey names under the Office profiles key, which serve as the profile names. It
    ''' reads them only when the NT profiles key also exists and otherwise returns an empty
    ''' collection. On error it shows the message and logs it, then still returns whatever was
    ''' collected before the failure.
    ''' </summary>
    Private Function LoadOutlookProfiles() As Collection

        Dim lOutlookProfilesCollection As New Collection
        Dim lStringArray As Array
        Dim lString As String

        Try

            Using lProfilesKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(gCurrentUser & gOutlookProfilesNTKey)
            If lProfilesKey IsNot Nothing Then
                Using lRegistryKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(gCurrentUser & gOutlookProfilesNTOfficeKey)
                    ' A missing Office key gives an empty array, so the loop adds nothing instead
                    ' of failing.
                    lStringArray = If(lRegistryKey IsNot Nothing, lRegistryKey.GetSubKeyNames(), New String() {})
                    For Each lString In lStringArray
                        lOutlookProfilesCollection.Add(lString)
                    Next
                End Using

            End If
            End Using

        Catch ex As Exception
            MessageBox.Show(gOutlookProfilesError & ex.Message, gOutlookProfiles, MessageBoxButtons.OK, MessageBoxIcon.Error)
            SendToLogCommandOutlookProfilesError()
        Finally
            ' Runs on both the success and the error path.
            My.Computer.Registry.CurrentUser.Close()
        End Try

        Return lOutlookProfilesCollection

    End Function

    Private Sub chkEnableForward_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableForward.CheckedChanged
        ' Forwarding settings can be edited only while forwarding is checked.
        navForward.Enabled = chkEnableForward.Checked
    End Sub

    ''' <summary>
    ''' optFolder and optDefaultInbox toggle the same pair of controls, so a custom folder path can
    ''' be typed or browsed only when optFolder is chosen.
    ''' </summary>
    Private Sub optFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFolder.CheckedChanged
        txtInboxFolder.Enabled = True
        cmdBrowseFolder.Enabled = True
    End Sub

    Private Sub optDefaultInbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultInbox.CheckedChanged
        txtInboxFolder.Enabled = False
        cmdBrowseFolder.Enabled = False
    End Sub


    ''' <summary>
    ''' Each pic handler focuses its related input first, then opens the shared context menu gCMmain
    ''' at the click point.
    ''' </summary>
    Private Sub picAddress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAddress.MouseDown
        txtFilterSenderAddress.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picDirectory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDirectory.MouseDown
        txtDirectory.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picMessageFilename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMessageFilename.MouseDown
        txtMessageBodyFilename.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picRecipients_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRecipients.MouseDown
        txtForwardRecipients.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSenderName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSenderName.MouseDown
        txtFilterSenderName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSubject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSubject.MouseDown
        txtFilterSubject.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picProfile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProfile.MouseDown
        cmbOutlookProfile.Focus()
        ' Clears any text highlighted when the combo box takes focus.
        cmbOutlookProfile.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub
#End Region

    
    Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
        With FolderBrowserDialog1
            ' Seeds the dialog with the directory part of the current text, so "C:\Data\out" opens
            ' at "C:\Data". An empty value or one containing ",," starts the dialog with no path
            ' set.
            If txtDirectory.Text <> "" And Not txtDirectory.Text.Contains(",,") Then
                .SelectedPath = Path.GetDirectoryName(txtDirectory.Text)
            Else
                .SelectedPath = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtDirectory.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub cmdBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFolder.Click
        ' The Outlook folder browse runs only if the user answers Yes.
        If MessageBox.Show(gFoldersListBox, gOutlookFolder, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            SelectOutlookFolders()
        End If
    End Sub

    Private Sub chkWait4Outlook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWait4Outlook.CheckedChanged
        ' The timeout box, its picture and its seconds label are enabled only while waiting for
        ' Outlook is checked.
        txtTimeout.Enabled = chkWait4Outlook.Checked
        picTimeout.Enabled = chkWait4Outlook.Checked
        lblSec.Enabled = chkWait4Outlook.Checked
    End Sub
End Class
