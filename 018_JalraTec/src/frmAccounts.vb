Partial Public Class frmAccounts
	''' <summary>
	''' lAccounts holds every clsUserRights record read from the account file plus those added in
	''' this dialog. It is a VB Collection, so it is indexed from 1, which cmdRemove_Click relies
	''' on. SaveAccounts writes it out in the order the records were added.
	''' </summary>
	Dim lAccounts As New Collection
	''' <summary>
	''' currentAccount is the record that the checkbox, text box, password and daemon-list handlers
	''' write into directly. Each of those handlers assumes it has already been set by a selection
	''' in listAccounts.
	''' </summary>
	Dim currentAccount As modManagerCommon.clsUserRights

	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()
		' Selection changes in listAccounts are routed to listAccounts_SelectedIndexChanged
		' through this handler, which is attached at construction rather than through a Handles
		' clause.
		AddHandler listAccounts.SelectedIndexChanged, AddressOf listAccounts_SelectedIndexChanged
	End Sub

	''' <summary>
	''' On load, the title shows the remote server name, the accounts are read, and one list entry
	''' is built per daemon from 1 to gInfo.NumDaemons. Each entry is labelled with a two-digit
	''' zero-padded number, so daemon 3 becomes "daemon #03".
	''' </summary>
	Private Sub frmAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------
        'loads system accounts
        '---------------------------------------
        With frmAccounts
            'load user accounts
            Me.Text = "user accounts: " & frmMain.lRemoteServer
            ' LoadAccounts fills lAccounts and listAccounts before the daemon list is rebuilt.
            LoadAccounts()
            .listDaemons.Items.Clear()

            'load daemons
            For i = 1 To gInfo.NumDaemons
                Dim daemon As New ComponentFactory.Krypton.Toolkit.KryptonListItem
                daemon.ShortText = "daemon #" & i.ToString.PadLeft(2, "0")
                ' Daemon display names come from the remote server when connected, and from the
                ' local registry otherwise.
                If gRemoteConnected Then
                    ' When connected but frmMain.server is Nothing, LongText is left unset for
                    ' this item.
                    If Not frmMain.server Is Nothing Then daemon.LongText = "daemon " & frmMain.server.DaemonInfo(Environment.MachineName, i) & ""
                Else
                    ' Registry.GetValue returns the supplied default when the Name value is
                    ' missing; for daemon 3 that default is the service name followed by "#03". If
                    ' the key itself is absent GetValue returns Nothing, and concatenating it with
                    ' & leaves just "daemon ".
                    daemon.LongText = "daemon " & My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\fenvatix\ZaldeVo daemon\" & gInfo.ServiceName & i.ToString, "Name", gInfo.ServiceName & "#" & i.ToString.PadLeft(2, "0")) & ""
                End If
                ' picService serves here only as the source of the item image.
                daemon.Image = picService.Image
                .listDaemons.Items.Add(daemon)
            Next
        End With
	End Sub

    ''' <summary>
    ''' Reads ZaldeVoMan.dat and decrypts each non-empty line with the machine ID, then splits it on
    ''' tabs. Every record whose first field is "USER" becomes a clsUserRights that is added to both
    ''' lAccounts and listAccounts, so the two stay in the same order.
    ''' </summary>
    Private Sub LoadAccounts()
        '------------------------------------
        'loads user accounts
        '------------------------------------
        Try
            Dim strConfigFile As String
            strConfigFile = Application.StartupPath & "\" & "ZaldeVoMan.dat"
            ' In remote mode the file lives in the dat subfolder, the same path SaveAccounts
            ' writes and uploads from.
            If gRemoteConnected Then strConfigFile = Application.StartupPath & "\dat\" & "ZaldeVoMan.dat"
            If IO.File.Exists(strConfigFile) Then
                Using objReader As New System.IO.StreamReader(strConfigFile, System.Text.Encoding.Default)
                    ' The text is split on CRLF, so the line break WriteLine leaves after the last
                    ' record yields a final empty element, which is skipped below.
                    Dim lines() As String = Split(objReader.ReadToEnd, vbCrLf, -1, CompareMethod.Text)

                    For i As Integer = 0 To lines.Length - 1
                        Dim line As String = lines(i)
                        If line = "" Then Continue For
                        ' Field layout: 0 record type, 1 enabled flag, 2 username, 3 password, 4
                        ' description, 5 authorized-daemons string, 6 ten-character rights string.
                        ' Lines with any other type in field 0 are ignored.
                        Dim entries() As String = Split(DecryptString128Bit(line, GetMachineID), vbTab, -1, CompareMethod.Text)
                        If entries(0) = "USER" Then
                            Dim account As New modManagerCommon.clsUserRights
                            With account
                                ' The enabled flag is the literal "True" or "False" that
                                ' SaveAccounts writes.
                                .Enabled = CBool(entries(1))
                                .Username = entries(2)
                                ' The password is kept exactly as it appears in the record; it was
                                ' already encrypted on its own when it was set in cmdAdd_Click or
                                ' cmdChangePassword_Click.
                                .Password = entries(3)
                                .Description = entries(4)
                                .AuthorizedDaemons = entries(5)
                                ' Each right is one character of field 6, at a fixed position in
                                ' the same order SaveAccounts appends them. A rights field shorter
                                ' than ten characters makes Substring throw, which ends the load
                                ' at the Catch below.
                                .CreateWorkflows = CBool(entries(6).Substring(0, 1))
                                .DeleteWorkflows = CBool(entries(6).Substring(1, 1))
                                .EditVariables = CBool(entries(6).Substring(2, 1))
                                .ManageBackups = CBool(entries(6).Substring(3, 1))
                                .ManageDatabases = CBool(entries(6).Substring(4, 1))
                                .ManageServices = CBool(entries(6).Substring(5, 1))
                                .QueryDatabase = CBool(entries(6).Substring(6, 1))
                                .SaveConfiguration = CBool(entries(6).Substring(7, 1))
                                .MultiInstance = CBool(entries(6).Substring(8, 1))
                                .EditSharedVariables = CBool(entries(6).Substring(9, 1))
                            End With
                            ' Adding to lAccounts and then to listAccounts keeps matching
                            ' positions, with the collection at index 1 and the list at index 0.
                            lAccounts.Add(account)
                            Dim listItem As New ComponentFactory.Krypton.Toolkit.KryptonListItem
                            listItem.ShortText = account.Username
                            listItem.Image = picUser.Image
                            listAccounts.Items.Add(listItem)
                        End If
                    Next
                End Using
            End If
        Catch ex As Exception
            ' Any failure, such as a short record, a missing field or a decrypt error, stops the
            ' loop. Accounts already added stay in both lists.
            MessageBox.Show(ex.Message, gERRORMSG, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the old file text in memory, deletes the file, and rewrites one encrypted line per
    ''' account in lAccounts. If the rewrite fails, the old text is written back. In remote mode the
    ''' file contents are then sent to the server.
    ''' </summary>
    Private Sub SaveAccounts()
        '------------------------------------
        'saves user accounts
        '------------------------------------
        Dim lines As String = ""

        'read accounts and make a backup copy
        Dim strConfigFile As String = Application.StartupPath & "\ZaldeVoMan.dat"
        If gRemoteConnected Then strConfigFile = Application.StartupPath & "\dat\ZaldeVoMan.dat"
        Try
            If IO.File.Exists(strConfigFile) Then
                Using objReader As New System.IO.StreamReader(strConfigFile, System.Text.Encoding.Default)
                    ' lines is the backup the Catch block restores from. It stays "" when no file
                    ' existed, and in that case nothing is restored.
                    lines = objReader.ReadToEnd
                End Using
                ' Because the file is deleted first, it does not exist between this point and the
                ' StreamWriter below.
                IO.File.Delete(strConfigFile)
            End If

            'write updated accounts
            Using sw As New IO.StreamWriter(strConfigFile, False, System.Text.Encoding.Default)
                For Each account As modManagerCommon.clsUserRights In lAccounts
                    ' The record layout matches what LoadAccounts parses: USER, enabled, username,
                    ' password, description, authorized daemons and rights, each followed by a
                    ' tab.
                    Dim accountLine As String = "USER"
                    If account.Enabled = True Then
                        accountLine = accountLine & vbTab & "True" & vbTab
                    Else
                        accountLine = accountLine & vbTab & "False" & vbTab
                    End If
                    accountLine = accountLine & account.Username & vbTab & account.Password & vbTab & account.Description & vbTab & account.AuthorizedDaemons & vbTab
                    ' Ten rights characters are appended in the positional order LoadAccounts
                    ' reads. For example, an account with only CreateWorkflows and
                    ' SaveConfiguration set gives "tfffffftff".
                    If account.CreateWorkflows Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.DeleteWorkflows Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.EditVariables Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.ManageBackups Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.ManageDatabases Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.ManageServices Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.QueryDatabase Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.SaveConfiguration Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.MultiInstance Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    If account.EditSharedVariables Then accountLine = accountLine & "t" Else accountLine = accountLine & "f"
                    accountLine = accountLine & vbTab
                    ' Each line is encrypted with the machine ID, the same key LoadAccounts
                    ' decrypts with.
                    sw.WriteLine(EncryptString128Bit(accountLine, GetMachineID))
                Next
            End Using

        Catch ex As Exception
            'restore previous accounts
            If lines <> "" Then
                ' The backup is the previous file text, already encrypted line by line. WriteLine
                ' adds one more CRLF, which LoadAccounts skips as an empty line.
                Using swRestore As New IO.StreamWriter(strConfigFile, False, System.Text.Encoding.Default)
                    swRestore.WriteLine(lines)
                End Using
            End If
            MessageBox.Show(ex.Message, gERRORMSG, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The Finally block runs after both a successful and a failed write, so in remote mode
            ' the upload is attempted either way.
            If gRemoteConnected Then
                If Not frmMain.server Is Nothing Then

                    frmMessage.lbMessage.Text = "storing configuration" & vbCrLf & "please wait..."
                    frmMessage.Show()
                    frmMessage.Refresh()
                    ' Messages are pumped until frmMessage reports it is shown, so the notice is
                    ' painted before the blocking server call.
                    While frmMessage.isShown = False
                        Threading.Thread.Sleep(50)
                        Application.DoEvents()
                    End While
                    Threading.Thread.Sleep(250)
                    Using objReader As New System.IO.StreamReader(strConfigFile, System.Text.Encoding.Default)
                        ' The file's full text goes through DecryptString128Bit in one call before
                        ' it is handed to the server under the name ZaldeVoMan.dat. A False result
                        ' only shows a warning.
                        If frmMain.server.SaveConfiguration(Environment.MachineName, "ZaldeVoMan.dat", DecryptString128Bit(objReader.ReadToEnd, GetMachineID)) = False Then
                            MessageBox.Show("failed to save configuration", gERRORMSG, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End Using
                    frmMessage.Close()
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The file is left untouched, so edits made to records in lAccounts during this dialog are not
    ''' stored.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '----------------------------------------
        'discard changes
        '----------------------------------------
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        '----------------------------------------
        'save accounts
        '----------------------------------------
        SaveAccounts()
		' The dialog returns OK whether or not SaveAccounts reported an error.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub

	''' <summary>
	''' The new password is encrypted with a fixed prefix joined to a key: the server's eKey for
	''' this machine when connected, or the local machine ID otherwise. The result is stored on
	''' currentAccount and only reaches disk when OK runs SaveAccounts.
	''' </summary>
	Private Sub cmdChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangePassword.Click
        '----------------------------------------
        'change user's password
        '----------------------------------------
        If frmChangePassword.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If gRemoteConnected Then
                If Not frmMain.server Is Nothing Then
                    ' If frmMain.server is Nothing, the password on currentAccount is left
                    ' unchanged.
                    currentAccount.Password = EncryptString128Bit(frmChangePassword.Password, "nK3vF-Xmm!@mJ6Bj" & frmMain.server.eKey(Environment.MachineName))
                End If
            Else
                currentAccount.Password = EncryptString128Bit(frmChangePassword.Password, "nK3vF-Xmm!@mJ6Bj" & GetMachineID)
            End If
            MessageBox.Show("password changed successfully", gOKMSG, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        frmChangePassword.Close()
    End Sub

	''' <summary>
	''' Unchecking disables the whole rights frame as well as flagging the account as disabled.
	''' </summary>
	Private Sub chkEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnabled.CheckedChanged
		'=====================================
		'enable or disable user
		'=====================================
		frameUserRights.Enabled = chkEnabled.Checked
		currentAccount.Enabled = chkEnabled.Checked
	End Sub

	''' <summary>
	''' A new account is created only if the input dialog is confirmed, the name is non-empty, no
	''' existing list entry matches it case-insensitively, and CheckUsername accepts its characters.
	''' </summary>
	Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        '=====================================
        'adds a new record in the accounts list
        '=====================================

        'prepares config form
        '====================
        If Not (GetUserInput("def username", "new username", "")) Then GoTo BQUIT
        ' gUserInput is a shared value filled by GetUserInput. It is read again at the end of this
        ' method to find the new list item.
        If gUserInput = "" Then GoTo BQUIT

        'validates username to be unique
        For i = 0 To listAccounts.Items.Count - 1
            ' Both sides are upper-cased, so "Admin" and "ADMIN" count as duplicates. The check
            ' relies on the list item's ToString returning the username.
            If gUserInput.ToUpper = listAccounts.Items(i).ToString.ToUpper Then
                MessageBox.Show("username """ & gUserInput & """ is not unique", gERRORMSG, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next

        'creates a new record
        If CheckUsername(gUserInput) Then
            Dim newAccount As New modManagerCommon.clsUserRights
            newAccount.Username = gUserInput
            newAccount.Enabled = True
            ' A new account gets one "1" per daemon, so with 4 daemons AuthorizedDaemons becomes
            ' "1111".
            For i = 1 To gInfo.NumDaemons
                'adds daemon to list of authorized daemons for user
                newAccount.AuthorizedDaemons = newAccount.AuthorizedDaemons & "1"
            Next
            frmChangePassword.Close()
            If frmChangePassword.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Here the key is always the local machine ID, whatever gRemoteConnected is.
                newAccount.Password = EncryptString128Bit(frmChangePassword.Password, "nK3vF-Xmm!@mJ6Bj" & GetMachineID)
            Else
                ' Without a password the account is still added, with Password left at its
                ' default.
                MessageBox.Show("no password was set" & vbCrLf & "BE SURE TO SET A PASSWORD FOR THIS USER", gERROR2MSG, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            lAccounts.Add(newAccount)
            Dim newItem As New ComponentFactory.Krypton.Toolkit.KryptonListItem
            newItem.ShortText = newAccount.Username
            newItem.Image = frmAccounts.picUser.Image
            listAccounts.Items.Add(newItem)
        Else
            GoTo BQUIT
        End If

        'selects the new record
        listAccounts.ClearSelected()
        ' The new entry is found by exact, case-sensitive text match. Setting SelectedItem raises
        ' SelectedIndexChanged.
        For Each item As Object In listAccounts.Items
            If item.ToString = gUserInput Then
                listAccounts.SelectedItem = item
                Exit For
            End If
        Next
BQUIT:
    End Sub

	Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
		'=======================================
		'user full name or description
		'=======================================
		currentAccount.Description = txtDescription.Text
	End Sub

    ''' <summary>
    ''' AuthorizedDaemons is rebuilt only when the daemon list loses focus: one character per item
    ''' in list order, "1" if checked and "0" if not. For example, checking items 1 and 3 of 3 gives
    ''' "101".
    ''' </summary>
    Private Sub listDaemons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles listDaemons.LostFocus
        '==========================================
        'updates list of authorized daemons 
        '==========================================
        With currentAccount
            .AuthorizedDaemons = ""
            For i = 0 To listDaemons.Items.Count - 1
                If listDaemons.GetItemChecked(i) Then
                    .AuthorizedDaemons = .AuthorizedDaemons & "1"
                Else
                    .AuthorizedDaemons = .AuthorizedDaemons & "0"
                End If
            Next
        End With
    End Sub

	Private Sub chkBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBackup.CheckedChanged
		'=======================================
		'can manage backups
		'=======================================
		currentAccount.ManageBackups = chkBackup.Checked
	End Sub

	Private Sub chkCreateWorkflows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateWorkflows.CheckedChanged
		'=======================================
		'can create workflows
		'=======================================
		currentAccount.CreateWorkflows = chkCreateWorkflows.Checked
	End Sub

	Private Sub chkDatabases_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatabases.CheckedChanged
		'=======================================
		'can manage databases
		'=======================================
		currentAccount.ManageDatabases = chkDatabases.Checked
	End Sub

	Private Sub chkDeleteWorkflows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleteWorkflows.CheckedChanged
		'=======================================
		'can delete workflows
		'=======================================
		currentAccount.DeleteWorkflows = chkDeleteWorkflows.Checked
	End Sub

	Private Sub chkEditVariables_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditVariables.CheckedChanged
		'=======================================
		'can edit variables
		'=======================================
		currentAccount.EditVariables = chkEditVariables.Checked
	End Sub

	Private Sub chkQueryDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkQueryDatabase.CheckedChanged
		'=======================================
		'can query databases
		'=======================================
		currentAccount.QueryDatabase = chkQueryDatabase.Checked
	End Sub

	Private Sub chkSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSave.CheckedChanged
		'=======================================
		'can save the configuration
		'=======================================
		currentAccount.SaveConfiguration = chkSave.Checked
	End Sub

	Private Sub chkServices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkServices.CheckedChanged
		'=======================================
		'can manage services
		'=======================================
		currentAccount.ManageServices = chkServices.Checked
	End Sub

    Private Sub chkMultiInstance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiInstance.CheckedChanged
        '=======================================
        'allow multiple instances of application
        '=======================================
        currentAccount.MultiInstance = chkMultiInstance.Checked
    End Sub

    ''' <summary>
    ''' This marks every daemon as checked; the account's AuthorizedDaemons string follows these
    ''' states only through listDaemons_LostFocus.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        For i = 0 To listDaemons.Items.Count - 1
            listDaemons.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        For i = 0 To listDaemons.Items.Count - 1
            listDaemons.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Removes the first record in lAccounts whose username equals currentAccount's (compared
    ''' case-sensitively), then the selected list item. The edit controls are disabled until another
    ''' account is selected.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        '=====================================
        'removes the selected user account
        '=====================================
        If MessageBox.Show("remove user """ & listAccounts.SelectedItem.ToString & """ ?", "remove user", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' The loop runs from 1 because Collection indexes start at 1. Exiting right after
            ' Remove means the loop never reads past the shortened count.
            For i = 1 To lAccounts.Count
                If lAccounts(i).Username = currentAccount.Username Then
                    lAccounts.Remove(i)
                    listAccounts.Items.Remove(listAccounts.SelectedItem)
                    cmdRemove.Enabled = False
                    chkEnabled.Enabled = False
                    cmdChangePassword.Enabled = False
                    frameUserRights.Enabled = False
                    Exit For
                End If
            Next
        End If
    End Sub

	'=================================================================================================================
	'utilities
	'=================================================================================================================
	Private Function CheckUsername(ByVal strName As String) As Boolean
		'=============================================
		'returns true if a valid username
		'=============================================
		Try
			' Only ASCII letters, digits and @ - _ $ # are allowed.
			Dim sValid As String = "qwertyuiopasdfghjklzxcvbnmQWERTYUIOPASDFGHJKLZXCVBNM1234567890@-_$#"
			Dim sBadChars As String = ""
			Dim sChar As Char
			' Every offending character is collected, repeats included, and shown together. For
			' example, "jo hn!" reports a space and "!".
			For Each sChar In strName
				If sValid.Contains(sChar) = False Then
					sBadChars = sBadChars & sChar
				End If
			Next
			If sBadChars <> "" Then
				MessageBox.Show("invalid characters in username" & vbLf & vbLf & sBadChars, gERROR2MSG, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				GoTo BQUIT
			End If
			' Exit Function skips the BQUIT label, so the True result is kept.
			CheckUsername = True
			Exit Function
BQUIT:
			CheckUsername = False
		Catch ex As Exception
			' After an exception the function returns its default value, False.
			MessageBox.Show(ex.Message, gERRORMSG, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Function

	Private Sub chkEditSharedVariables_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEditSharedVariables.CheckedChanged
		' Like the other rights handlers, this writes straight into currentAccount; the value is
		' saved as the tenth rights character.
		currentAccount.EditSharedVariables = chkEditSharedVariables.Checked
	End Sub

End Class
