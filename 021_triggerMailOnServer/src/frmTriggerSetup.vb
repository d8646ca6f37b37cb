''' <summary>
''' Edits the settings of a mail-on-server trigger through the shared array gData, whose slots 1 to
''' 9 hold protocol, server, username, password, mailbox, sender filter, subject filter, unread
''' choice and match count. Load copies those slots into the controls, and SaveSettings rebuilds
''' gData from the controls with gTriggerName in slot 0. OK validates first, then saves and returns
''' DialogResult.OK. Test saves without the PWIDENT suffix and hands gData straight to
''' TriggerMailOnServer. The POP and IMAP options turn the mailbox and unread controls off or on,
''' and each icon focuses its text box and opens gCMmain beside it.
''' </summary>
Public Class frmTriggerSetup

    Private Sub frmTriggerSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim frm As frmTriggerSetup = Me

        ' An empty or unknown type falls back to POP. The protocol is stored as the name the
        ' trigger compares it with.
        If gData(1) = modLanguage.GetLang(21464) Then
            frm.optPOP.Checked = True
        Else
            If gData(1) = modLanguage.GetLang(21514) Then
                frm.optIMAP.Checked = True
            Else
                frm.optPOP.Checked = True
            End If
        End If
        frm.txtServer.Text = gData(2)
        frm.txtUsername.Text = gData(3)
        ' Replace strips every occurrence of PWIDENT, undoing the suffix SaveSettings adds, so a
        ' saved "abc" & PWIDENT shows as "abc".
        frm.txtPassword.Text = Replace(gData(4), PWIDENT, "")
        frm.txtMailbox.Text = gData(5)
        frm.txtFilterFrom.Text = gData(6)
        ' Empty slots 7 to 9 leave the designer defaults in place rather than blanking those
        ' controls.
        If gData(7) <> "" Then frm.txtFilterSubject.Text = gData(7)
        ' SaveSettings writes the trigger's "unread only" or "all messages" choice here.
        If gData(8) <> "" Then frm.chkUnread.Checked = (gData(8) = modLanguage.GetLang(21574))
        If gData(9) <> "" Then txtMatchCount.Text = gData(9)

        ' Only the local reference is released; the form itself stays open.
        frm = Nothing

    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click


        ' Checks run in order and stop at the first failure, so each click sets at most one error
        ' icon, and every field that passes clears its earlier icon.
        If Me.txtServer.Text = "" Then
            ErrorProvider1.SetError(Me.txtServer, "Please enter a valid server name")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtServer, "")
        End If

        ' Or evaluates both sides, which is harmless here; IsNumeric rejects text such as "two"
        ' but accepts a decimal such as "1.5".
        If Me.txtMatchCount.Text = "" Or Not IsNumeric(Me.txtMatchCount.Text) Then
            ErrorProvider1.SetError(Me.txtMatchCount, "Please enter a valid match count")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtMatchCount, "")
        End If

        ' A mailbox is required only for IMAP, because the POP option disables that box.
        If Me.optIMAP.Checked Then
            If Me.txtMailbox.Text = "" Then
                ErrorProvider1.SetError(Me.txtMailbox, "Please enter a mailbox name")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.txtMailbox, "")
            End If
        End If

        SaveSettings()
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub SaveSettings(Optional ByVal bNoPWIDENT As Boolean = False)

        ' ReDim without Preserve discards the previous contents and leaves ten empty slots, 0 to
        ' 9.
        ReDim gData(9)
        gData(0) = gTriggerName
        If Me.optPOP.Checked Then
            gData(1) = modLanguage.GetLang(21464)
        Else
            gData(1) = modLanguage.GetLang(21514)
        End If
        gData(2) = Me.txtServer.Text
        gData(3) = Me.txtUsername.Text
        gData(4) = Me.txtPassword.Text
        ' The suffix PWIDENT is appended for normal saves only; the connection test passes True,
        ' so gData(4) then holds the password exactly as typed.
        If Not bNoPWIDENT Then gData(4) &= PWIDENT
        gData(5) = Me.txtMailbox.Text
        gData(6) = Me.txtFilterFrom.Text
        gData(7) = Me.txtFilterSubject.Text
        ' The unread choice is written even for POP, where the checkbox is disabled but keeps its
        ' last value.
        If Me.chkUnread.Checked Then
            gData(8) = modLanguage.GetLang(21574)
        Else
            gData(8) = modLanguage.GetLang(21594)
        End If
        gData(9) = Me.txtMatchCount.Text

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim res As Boolean

        Me.Cursor = Cursors.WaitCursor
        txtStatusInfo.Text = "Testing connection, please wait"
        ' Refreshing the status bar repaints the message before TriggerMailOnServer blocks the UI
        ' thread.
        sbStatus.Refresh()

        ' This overwrites gData with unvalidated values that have no PWIDENT suffix, and they stay
        ' there even if the dialog is then cancelled.
        SaveSettings(True)

        res = TriggerMailOnServer(gData)

        Me.Cursor = Cursors.Default

        ' Only True or False is reported, so the user gets no error detail from the test.
        txtStatusInfo.Text = "Result: " & res.ToString
        MessageBox.Show(res.ToString, "Connection Test", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub optPOP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optPOP.CheckedChanged

        ' Only the mailbox group is toggled here; the optIMAP handler re-enables the same four
        ' controls.
        Me.txtMailbox.Enabled = False
        Me.chkUnread.Enabled = False
        Me.lblMailbox.Enabled = False
        Me.picMailbox.Enabled = False

    End Sub

    Private Sub optIMAP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIMAP.CheckedChanged

        Me.txtMailbox.Enabled = True
        Me.chkUnread.Enabled = True
        Me.lblMailbox.Enabled = True
        Me.picMailbox.Enabled = True

    End Sub

    Private Sub picFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFrom.MouseDown
        Me.txtFilterFrom.Focus()
        ' The matching box gets focus before gCMmain opens at the click point, and each icon
        ' handler below follows the same pattern.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picMailbox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMailbox.MouseDown
        Me.txtMailbox.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        Me.txtPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picServer.MouseDown
        Me.txtServer.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSubject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSubject.MouseDown
        Me.txtFilterSubject.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown
        Me.txtUsername.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picMatchCount_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMatchCount.MouseDown
        Me.txtMatchCount.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
