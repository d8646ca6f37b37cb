' Drives the user-creation form's controls. The two password boxes turn green only when they match
' and are non-empty, and the expiration controls follow the two expiry options. A colon-delimited
' list file in the startup folder is read into tableProperties, skipping comment lines and
' repeated descriptions. A cleanup button removes grid rows whose fourth cell is empty. Each
' picture box focuses its text box before showing the shared gCMmain menu, and three overlapping
' enable check boxes switch sections on or off and are brought forward by page when gCommandName
' is "Create User".
Imports System.DirectoryServices
Imports System.Text
Imports System.Security.Principal
Imports System.IO
Imports System.DirectoryServices.AccountManagement


Partial Public Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

        ' An empty password is always red whatever the verify box holds. Both boxes are always
        ' colored together, so they never show different states.
        If txtPassword.Text.Length > 0 Then
            If txtPassword.Text = txtVerifyPassword.Text Then
                txtPassword.StateCommon.Back.Color1 = Color.Green
                txtVerifyPassword.StateCommon.Back.Color1 = Color.Green
            Else
                txtPassword.StateCommon.Back.Color1 = Color.Red
                txtVerifyPassword.StateCommon.Back.Color1 = Color.Red
            End If
        Else
            txtPassword.StateCommon.Back.Color1 = Color.Red
            txtVerifyPassword.StateCommon.Back.Color1 = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Equality is checked here, and an empty password also shows red.
    ''' </summary>
    Private Sub txtVerifyPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVerifyPassword.TextChanged

        ' Gives the same result as the txtPassword handler, so the colors agree whichever box was
        ' edited last: "abc"/"abc" is green, "abc"/"ab" is red, and ""/"" is red because of the
        ' length test.
        If Not txtPassword.Text = txtVerifyPassword.Text OrElse txtPassword.Text.Length = 0 Then
            txtPassword.StateCommon.Back.Color1 = Color.Red
            txtVerifyPassword.StateCommon.Back.Color1 = Color.Red
        Else
            txtPassword.StateCommon.Back.Color1 = Color.Green
            txtVerifyPassword.StateCommon.Back.Color1 = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' Checked is not tested, so this runs alike whether the option was checked or unchecked;
    ''' re-enabling happens only in the optPasswordExpires handler.
    ''' </summary>
    Private Sub optPasswordNeverExpires_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPasswordNeverExpires.CheckedChanged

        picExpiration.Enabled = False
        txtPasswordExpiration.Enabled = False
        lblDays.Enabled = False

    End Sub

    Private Sub optPasswordExpires_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPasswordExpires.CheckedChanged

        picExpiration.Enabled = True
        txtPasswordExpiration.Enabled = True
        lblDays.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends to tableProperties without clearing it, so loading again keeps existing rows. With
    ''' bSilent set, both the missing-file message and any exception message are suppressed.
    ''' </summary>
    Private Sub LoadPropertyList(Optional ByVal bSilent As Boolean = False)

        Try

            ' gCmdUsersPathName is joined straight onto StartupPath with no separator added, so it
            ' must carry its own leading separator.
            If File.Exists(Application.StartupPath & gCmdUsersPathName) Then

                Dim row As DataRow
                Dim rowNew As DataRow

                ''read from file to dataTable
                Using objReader As New System.IO.StreamReader(Application.StartupPath & gCmdUsersPathName, System.Text.Encoding.Default)

                    ' Reads with Encoding.Default, the system's ANSI code page, so the file must
                    ' be saved in that encoding for non-ASCII names to read correctly.
                    Do While Not objReader.EndOfStream
                        Dim delimStr As String = ":"
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        Dim strline As String = objReader.ReadLine()
                        ' A line such as "mail:General:E-mail" gives three fields; a colon inside
                        ' any field raises the count and drops the line.
                        Dim arr As String() = strline.Split(delimiter)
                        ' Each line must split into exactly three fields, name:group:friendly name,
                        ' into Property, Group and Description. Lines with fewer or more colons are
                        ' skipped.
                        If arr.Length = 3 Then
                            ' A first field starting with ";" marks a comment line, e.g.
                            ' ";mail:General:E-mail" is skipped.
                            If Not arr(0).StartsWith(";", StringComparison.Ordinal) Then

                                ' Despite its name, bIsUnique becomes True when a duplicate is
                                ' found. Only Description is compared, so the same Property under
                                ' a new description is still added, and later repeats within one
                                ' file are dropped.
                                Dim bIsUnique As Boolean = False
                                For Each row In tableProperties.Rows
                                    If row("Description") = arr(2) Then
                                        bIsUnique = True
                                        Exit For
                                    End If
                                Next

                                If Not bIsUnique Then
                                    rowNew = tableProperties.NewRow
                                    rowNew("Property") = arr(0)
                                    rowNew("Group") = arr(1)
                                    rowNew("Description") = arr(2)
                                    tableProperties.Rows.Add(rowNew)
                                End If
                            End If
                        End If
                    Loop

                End Using

            Else
                If bSilent = False Then
                    MessageBox.Show("Could not find ADproperties List.xml at " & Application.StartupPath & ". Please make sure the file exists at this location and that the file name matches the name above (case sensitive)" _
                                 , "Cannot Open File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            ' Any exception ends the load at that point; rows added before it stay in the table.
            If bSilent = False Then
                MessageBox.Show(ex.Message, "Error Loading Property List", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

    Private Sub cmdLoadPropertyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadPropertyList.Click

        ' Called without bSilent, so the user sees a message if the file is missing or unreadable.
        LoadPropertyList()

    End Sub

    Private Sub cmdCleanupList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCleanupList.Click
        Dim row As DataGridViewRow

' Removing a row inside For Each invalidates the enumerator, so after each removal the scan
' restarts from the top; with n empty rows the grid is scanned about n + 1 times.
Again:
        For Each row In gridProperties.Rows
            ' The new-row placeholder cannot be removed, so it is skipped.
            If Not row.IsNewRow Then
                ' Appending "" turns a Nothing value into "", so both unset and empty cells count
                ' as empty in column index 3.
                If row.Cells(3).Value & "" = "" Then
                    gridProperties.Rows.Remove(row)
                    GoTo Again

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Focus is set before the menu opens, and the menu is shown at the click point relative to the
    ''' clicked picture box. The other picture-box handlers follow the same pattern for their own
    ''' text boxes.
    ''' </summary>
    Private Sub picDomain_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDomain.MouseDown
        txtDomain.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picExpiration_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExpiration.MouseDown
        txtPasswordExpiration.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picGroupRemove_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroupRemove.MouseDown

        txtGroupRemove.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picGroups_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroups.MouseDown
        txtGroups.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picGroupsAdd_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroupsAdd.MouseDown
        txtGroupsAdd.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picLogonName_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLogonName.MouseDown
        txtLogonName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOU.MouseDown
        txtOU.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        txtPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picVerifyPassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picVerifyPassword.MouseDown
        txtVerifyPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub chkEnable1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable1.CheckedChanged
        ' Section 1 goes through EnableControls, while sections 2 and 3 set Enabled directly on
        ' their navigator pages.
        EnableControls(navAccountProperties, chkEnable1.Checked)
    End Sub

    Private Sub chkEnable2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable2.CheckedChanged
        navGroupMembership.Enabled = chkEnable2.Checked
    End Sub

    Private Sub chkEnable3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable3.CheckedChanged

        navADproperties.Enabled = chkEnable3.Checked

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event at run time. Page text is
    ''' compared exactly; any other page leaves the check boxes' stacking order unchanged.
    ''' </summary>
    Private Sub navMain_SelectedPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The three check boxes overlap, so bringing the current page's box to the front and
        ' sending the others back decides which one is visible and clickable.
        If gCommandName = "Create User" Then
            Dim pageName As String = navMain.SelectedPage.Text
            If pageName = "View" Then
                chkEnable1.BringToFront()
                chkEnable2.SendToBack()
                chkEnable3.SendToBack()
            ElseIf pageName = "Group Membership" Then
                chkEnable1.SendToBack()
                chkEnable2.BringToFront()
                chkEnable3.SendToBack()
            ElseIf pageName = "AD Properties" Then
                chkEnable1.SendToBack()
                chkEnable2.SendToBack()
                chkEnable3.BringToFront()
            End If

        End If

    End Sub

End Class
