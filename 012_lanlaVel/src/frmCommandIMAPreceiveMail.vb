' Shows a modal dialog for IMAP receive settings that are kept as text in the shared gData array,
' slots 0 to 14. On load each slot is copied into its control, and on OK the required fields are
' checked and every slot is written back. Check boxes are stored as "True" or "False" text so that
' CBool can read them again. The password slot carries PWIDENT appended on save, which is stripped
' again on load. The small picture icons focus their paired text box and then open the shared
' gCMmain context menu.
Imports System.IO
Imports nsoftware.IPWorks

Public Class frmCommandIMAPreceiveMail

    ''' <summary>
    ''' Needs gData to have at least 15 elements, or index 14 throws. A non-empty check-box slot
    ''' must hold text that CBool accepts, such as "True" or "False".
    ''' </summary>
    Private Sub frmCommandImapReceiveMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtIMAPserver.Text = gData(0)
            .txtUsername.Text = gData(1)
            ' Replace removes every occurrence of PWIDENT, not only the trailing one added by
            ' cmdOk, so "abc" & PWIDENT loads as "abc".
            .txtPassword.Text = Replace(gData(2), PWIDENT, "")
            .txtMailbox.Text = gData(3)
            ' A blank slot leaves the control at its designer default rather than clearing it.
            If (gData(4) <> "") Then
                .txtMessageBodyFilename.Text = gData(4)
            End If
            .txtDirectory.Text = gData(5)
            If (gData(6) <> "") Then
                .chkSave2File.Checked = CBool(gData(6))
            End If

            If (gData(7) <> "") Then
                .chkFetchUnreadOnly.Checked = CBool(gData(7))
            End If
            If (gData(8) <> "") Then
                .chkCreateSubdir.Checked = CBool(gData(8))
            End If

            If (gData(9) <> "") Then
                .chkSaveAttachments.Checked = CBool(gData(9))
            End If
            If (gData(10) <> "") Then
                .chkAutoDelete.Checked = CBool(gData(10))
            End If
            If (gData(11) <> "") Then
                .txtTimeout.Text = gData(11)
            End If

            .txtFilterSenderName.Text = gData(12)
            .txtFilterSenderAddress.Text = gData(13)
            If (gData(14) <> "") Then
                .txtFilterSubject.Text = gData(14)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Checks the server first and then the mailbox, and stops at the first empty one. On that path
    ''' DialogResult is not set, so the dialog stays open with the error icon shown.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtIMAPserver.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtIMAPserver, "You must specify a value for this property.")
            Exit Sub
        End If

        ' clear error provider in case it was set and user has still forgotten to enter data
        Me.ErrorProvider1.SetError(Me.txtIMAPserver, "")

        If txtMailbox.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtMailbox, "You must specify a value for this property.")
            Exit Sub
        End If

        Me.ErrorProvider1.SetError(Me.txtMailbox, "")

        ' ReDim without Preserve discards the old values and gives indices 0 to 14, so each slot
        ' must be assigned again below, as it is.
        ReDim gData(14)
        'component props
        gData(0) = txtIMAPserver.Text
        gData(1) = txtUsername.Text
        ' Slot 2 holds the typed password followed by PWIDENT.
        gData(2) = txtPassword.Text & PWIDENT
        gData(3) = txtMailbox.Text
        gData(4) = txtMessageBodyFilename.Text
        gData(5) = txtDirectory.Text

        'check states
        If chkSave2File.Checked Then
            gData(6) = "True"
        Else
            gData(6) = "False"
        End If

        If chkFetchUnreadOnly.Checked Then
            gData(7) = "True"
        Else
            gData(7) = "False"
        End If

        If chkCreateSubdir.Checked Then
            gData(8) = "True"
        Else
            gData(8) = "False"
        End If

        If chkSaveAttachments.Checked Then
            gData(9) = "True"
        Else
            gData(9) = "False"
        End If
        If chkAutoDelete.Checked Then
            gData(10) = "True"
        Else
            gData(10) = "False"
        End If

        ' The timeout is stored as typed with no numeric check. Load copies it back only when it
        ' is non-empty.
        gData(11) = txtTimeout.Text
        gData(12) = txtFilterSenderName.Text
        gData(13) = txtFilterSenderAddress.Text
        gData(14) = txtFilterSubject.Text

        ' With the form shown through ShowDialog, setting DialogResult closes it and returns OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel returns without touching gData, so the earlier settings survive.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    'http://www.codeproject.com/KB/dialog/dialogs.aspx
    Private Sub picAddress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picAddress.MouseDown
        ' Focus moves to the paired text box before the shared menu opens at the click point,
        ' measured relative to the clicked picture.
        Me.txtFilterSenderAddress.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picIMAPserver_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picIMAPserver.MouseDown
        Me.txtIMAPserver.Focus()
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

    Private Sub picSenderName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSenderName.MouseDown
        Me.txtFilterSenderName.Focus()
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

    Private Sub picMessageFilename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMessageFilename.MouseDown
        Me.txtMessageBodyFilename.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picDirectory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDirectory.MouseDown
        Me.txtDirectory.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
        With Me.FolderBrowserDialog1
            ' A path such as "C:\Mail\In" preselects its parent, "C:\Mail". Empty text, or text
            ' containing "%", starts the browser with no selection. And does not short-circuit,
            ' but both tests are harmless on empty text.
            If txtDirectory.Text <> "" And Me.txtDirectory.Text.Contains("%") = False Then
                .SelectedPath = System.IO.Path.GetDirectoryName(txtDirectory.Text)
            Else
                .SelectedPath = ""
            End If
            ' The text box changes only when the user confirms, so cancelling the browser keeps
            ' the old value.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtDirectory.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        ' Uses the same focus-then-menu pattern as the other picture handlers.
        Me.txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub


End Class
