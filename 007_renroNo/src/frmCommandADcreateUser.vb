' Edits the settings for an Active Directory "create user" or "modify user" command, chosen by
' gCommandName, in the shared string array gData. On load, each gData slot (0 to 17) fills a
' control, and the encoded properties in slot 12 become rows of tableProperties. On OK, the domain
' and logon name must be filled in; then every slot is rebuilt from the controls using the same
' encodings, and DialogResult is set. Slots must keep matching indexes and encodings in both
' directions, or values land in the wrong controls when the form is reopened.
Imports System.DirectoryServices.AccountManagement
Imports System.DirectoryServices

Partial Public Class frmCommandADcreateUser
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	Private Sub frmCommandADModifyUser_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Dim oDataRow As DataRow
		Dim oNewRow As DataRow
		Dim sProperties() As String
		Dim sProperty As String
		Dim sValues() As String
		Dim bFound As Boolean

		With Me
			' Create mode hides the unlock and per-section enable checkboxes and keeps every
			' section enabled. Modify mode shows unlock and only reorders the enable checkboxes.
			Select Case gCommandName
				Case "ADcreateUser"

					TopLabelUserAdd(Me, "Create new User")
					Me.picIcon.Visible = True
					Me.ilModifyUser.Visible = False
					Me.pageGroupMembershipCreate.Visible = True
					Me.pageGroupMembershipModify.Visible = False
					Me.chkUnlock.Visible = False
					Me.chkEnable1.Visible = False
					Me.navAccountProperties.Enabled = True
					Me.chkEnable2.Visible = False
					Me.navGroupMembership.Enabled = True
					Me.chkEnable3.Visible = False
					Me.navADproperties.Enabled = True

				Case "ADmodifyUser"
					Me.Text = "Modify User"
					Me.picIcon.Visible = False
					Me.ilModifyUser.Visible = True
					Me.pageGroupMembershipCreate.Visible = False
					Me.pageGroupMembershipModify.Visible = True
					Me.chkUnlock.Visible = True
					Me.chkEnable1.BringToFront()
					Me.chkEnable2.SendToBack()
					Me.chkEnable3.SendToBack()

			End Select

			' This assumes gData already holds at least 18 elements, because slots up to 17 are
			' read without a bounds check.
			.txtDomain.Text = gData(0)
			' An empty slot leaves the checkbox at its designer default instead of forcing it off.
			If gData(1) <> "" Then
				.chkLocalMachine.Checked = (gData(1) = "LOCAL_MACHINE")
			End If
			.txtLogonName.Text = gData(2)
			.txtOU.Text = gData(3)

			' Any value other than "DISABLE_ACCOUNT", including an empty one, selects the enabled
			' option.
			If gData(4) = "DISABLE_ACCOUNT" Then
				.optDisableAccount.Checked = True
			Else
				.optEnableAccount.Checked = True
			End If

			If gData(5) <> "" Then
				.chkChangePassword.Checked = (gData(5) = "TRUE")
			End If
			' Both boxes get the stored password, so a reloaded password already matches its
			' verification.
			.txtPassword.Text = gData(6)
			.txtVerifyPassword.Text = gData(6)

			If gData(7) = "PASSWORD_EXPIRES" Then
				.optPasswordExpires.Checked = True
			Else
				.optPasswordNeverExpires.Checked = True
			End If
			.txtPasswordExpiration.Text = gData(8)

			If gData(9) <> "" Then
				' CInt("1") converts to True and CInt("0") to False. Non-numeric text would raise
				' a conversion error.
				.chkMustChangePassword.Checked = CInt(gData(9))
			End If
			If gData(10) <> "" Then
				.chkNoChangePassword.Checked = CInt(gData(10))
			End If
			If gData(11) <> "" Then
				.chkUnlock.Checked = CInt(gData(11))
			End If

			'Load properties table.
			If gData(12) <> "" Then
				' Properties are stored as Group!!Description!!Property!!Value records, each followed
				' by "^^". For example, "a!!b!!c!!d^^" splits into {"a!!b!!c!!d", ""}, so the
				' trailing empty piece is skipped below.
				sProperties = Split(gData(12), "^^", -1, CompareMethod.Text)
				For Each sProperty In sProperties
					If sProperty <> "" Then
						sValues = Split(sProperty, "!!", -1, CompareMethod.Text)
						bFound = False
						' A record whose Property is already in tableProperties is not added again,
						' so loading twice adds no duplicate rows.
						For Each oDataRow In tableProperties.Rows
							If oDataRow.Item("Property") = sValues(2) Then
								bFound = True
								Exit For
							End If
						Next
						If Not bFound Then
							oNewRow = tableProperties.NewRow()
							oNewRow.Item("Group") = sValues(0)
							oNewRow.Item("Description") = sValues(1)
							oNewRow.Item("Property") = sValues(2)
							oNewRow.Item("Value") = sValues(3)
							tableProperties.Rows.Add(oNewRow)
						End If
					End If
				Next
			End If

			' Slot 13 means groups to join when creating, but groups to add when modifying; slot
			' 14 is only used when modifying.
			Select Case gCommandName
				Case "ADcreateUser"
					If gData(13) <> "" Then
						' Group names are stored one per line separated by Chr(10) and are shown
						' with CR LF so the multiline box breaks the lines.
						.txtGroups.Text = gData(13).Replace(Chr(10), vbNewLine)
					End If
				Case "ADmodifyUser"
					If gData(13) <> "" Then
						.txtGroupsAdd.Text = gData(13).Replace(Chr(10), vbNewLine)
					End If
					If gData(14) <> "" Then
						.txtGroupRemove.Text = gData(14).Replace(Chr(10), vbNewLine)
					End If
			End Select

			If gData(15) <> "" Then
				.chkEnable1.Checked = CInt(gData(15))
			End If
			If gData(16) <> "" Then
				.chkEnable2.Checked = CInt(gData(16))
			End If
			If gData(17) <> "" Then
				.chkEnable3.Checked = CInt(gData(17))
			End If
		End With

	End Sub
	''' <summary>
	''' If a check fails, the handler returns before DialogResult is set, so the dialog stays open
	''' with the error icon shown.
	''' </summary>
	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

		'* Write all data to array, and return to main form.

		If Me.txtDomain.Text = "" Then
			ErrorProvider1.SetError(txtDomain, "You must provide a domain name.")
			Return
		Else
			ErrorProvider1.SetError(txtDomain, "")
		End If

		If Me.txtLogonName.Text = "" Then
			ErrorProvider1.SetError(txtLogonName, "You must provide a logon name.")
			Return
		Else
			ErrorProvider1.SetError(txtLogonName, "")
		End If
		' ReDim discards the old contents. In create mode slot 14 is therefore left as Nothing.
		ReDim gData(17)

		gData(0) = txtDomain.Text
		If chkLocalMachine.Checked = True Then
			gData(1) = "LOCAL_MACHINE"
		Else
			gData(1) = "LOCAL_DOMAIN"
		End If
		gData(2) = Me.txtLogonName.Text
		gData(3) = Me.txtOU.Text

		'Account: enabled/disabled
		If optEnableAccount.Checked = True Then
			gData(4) = "ENABLE_ACCOUNT"
		Else
			gData(4) = "DISABLE_ACCOUNT"
		End If

		'Change Password: enabled/disabled
		If chkChangePassword.Checked = True Then
			gData(5) = "TRUE"
		Else
			gData(5) = "FALSE"
		End If

		'Password.
		gData(6) = txtPassword.Text

		If optPasswordExpires.Checked = True Then
			gData(7) = "PASSWORD_EXPIRES"
		Else
			gData(7) = "PASSWORD_NEVER_EXPIRES"
		End If

		gData(8) = txtPasswordExpiration.Text

		If chkMustChangePassword.Checked = True Then
			gData(9) = "1"
		Else
			gData(9) = "0"
		End If

		If chkNoChangePassword.Checked = True Then
			gData(10) = "1"
		Else
			gData(10) = "0"
		End If

		If chkUnlock.Checked = True Then
			gData(11) = "1"
		Else
			gData(11) = "0"
		End If

		'Properties.
		gData(12) = ""

		' The grid's placeholder row for new entries is skipped. Each row is written in the format
		' the load step parses: cells "G","D","P","V" give "G!!D!!P!!V^^".
		For Each row As DataGridViewRow In gridProperties.Rows
			If Not row.IsNewRow Then

				gData(12) &= row.Cells(0).Value & "!!" & row.Cells(1).Value & "!!" & row.Cells(2).Value & "!!" & _
							 row.Cells(3).Value & "^^"

			End If
		Next row

		Select Case gCommandName
			Case "ADcreateUser"
				' CR LF line breaks are turned back into Chr(10), the reverse of the load step.
				gData(13) = txtGroups.Text.Replace(vbNewLine, Chr(10))

			Case "ADmodifyUser"
				gData(13) = txtGroupsAdd.Text.Replace(vbNewLine, Chr(10))
				gData(14) = txtGroupRemove.Text.Replace(vbNewLine, Chr(10))

		End Select

		If chkEnable1.Checked = True Then
			gData(15) = "1"
		Else
			gData(15) = "0"
		End If

		If chkEnable2.Checked = True Then
			gData(16) = "1"
		Else
			gData(16) = "0"
		End If

		If chkEnable3.Checked = True Then
			gData(17) = "1"
		Else
			gData(17) = "0"
		End If

		' Setting DialogResult closes the modal form, and the caller reads gData.
		Me.DialogResult = Windows.Forms.DialogResult.OK 'Return control to main form.

	End Sub
	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

		Me.DialogResult = Windows.Forms.DialogResult.Cancel

	End Sub


	Private Sub chkLocalMachine_CheckedChanged(sender As Object, e As EventArgs) Handles chkLocalMachine.CheckedChanged

		' Checking the box disables manual domain entry and puts "." in the domain box. Unchecking
		' it re-enables the box but leaves "." in place.
		Me.picDomain.Enabled = Not chkLocalMachine.Checked
		Me.txtDomain.Enabled = Not chkLocalMachine.Checked

		Select Case chkLocalMachine.Checked

			Case True
				Me.txtDomain.Text = "."

		End Select

	End Sub
	Private Sub chkChangePassword_CheckedChanged(sender As Object, e As EventArgs) Handles chkChangePassword.CheckedChanged

		' Every password-related control follows this checkbox, so no password can be typed while
		' it is cleared.
		Me.lblP1.Enabled = chkChangePassword.Checked
		Me.pnlChangePassword.Enabled = chkChangePassword.Checked
		Me.picPassword.Enabled = Me.chkChangePassword.Checked
		Me.pbxP1.Enabled = Me.chkChangePassword.Checked
		Me.txtPassword.Enabled = chkChangePassword.Checked
		Me.txtVerifyPassword.Enabled = chkChangePassword.Checked
	End Sub


End Class
