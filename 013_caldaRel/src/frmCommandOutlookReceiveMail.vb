' Edits the settings of a receive-mail command, which are held in the shared string array gData
' and indexed by the LB_READMAIL_* and LS_READMAIL_ACCESS constants. On load, the form fills the
' profile list from LoadOutlookProfiles and copies each gData slot into its control, turning
' stored "1"/"0" flags into checkbox states. OK validates the input, rebuilds gData from every
' control and returns DialogResult.OK so the caller can read the new values. Cancel returns
' without touching gData.
Partial Public Class frmCommandOutlookReceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmCommandOutlookReceiveMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The profile list is filled before the saved profile name is assigned to the combo's text
        ' further down.
        For Each objProfile As String In LoadOutlookProfiles()
            cmbOutlookProfile.Items.Add(objProfile)
        Next
        With Me
            .txtDirectory.Text = gData(LB_READMAIL_DIR)
            ' Flags are applied only when the slot is non-empty, so an empty slot keeps the
            ' designer default. CInt("1") gives 1, which converts to True, and "0" gives False. A
            ' non-numeric value would make CInt throw.
            If gData(LB_READMAIL_FETCH_UNREAD_ONLY) <> String.Empty Then .chkFetchUnreadOnly.Checked = CInt(gData(LB_READMAIL_FETCH_UNREAD_ONLY))
            If gData(LB_READMAIL_CREATE_SUB_DIR) <> String.Empty Then .chkCreateSubdir.Checked = CInt(gData(LB_READMAIL_CREATE_SUB_DIR))
            If gData(LB_READMAIL_SAVE_ATTACHMENT) <> String.Empty Then .chkSaveAttachments.Checked = CInt(gData(LB_READMAIL_SAVE_ATTACHMENT))

            .txtMessageBodyFilename.Text = gData(LB_READMAIL_MESSAGE_BODY_FILENAME)

            If gData(LB_READMAIL_AUTO_DELETE_EMAIL) <> String.Empty Then .chkAutoDelete.Checked = CInt(gData(LB_READMAIL_AUTO_DELETE_EMAIL))

            If gData(LB_READMAIL_SAVEMESSAGE_TO_FILE) <> String.Empty Then .chkSave2File.Checked = CInt(gData(LB_READMAIL_SAVEMESSAGE_TO_FILE))

            .txtFilterSenderAddress.Text = gData(LB_READMAIL_FILTER_SENDER_ADDR)
            .txtFilterSubject.Text = gData(LB_READMAIL_FILTER_SUBJECT)
            .txtFilterSenderName.Text = gData(LB_READMAIL_FILTER_SENDER_NAME)
            If gData(LB_READMAIL_FILTER_MARK_AS_READ) <> String.Empty Then chkMarkAsRead.Checked = CInt(gData(LB_READMAIL_FILTER_MARK_AS_READ))

            ' Only a value equal to ASSESSING_FOLDER selects folder access. Any other value,
            ' including an empty slot, falls back to the default inbox.
            If gData(LS_READMAIL_ACCESS) = ASSESSING_FOLDER Then
                optFolder.Checked = True
            Else
                optDefaultInbox.Checked = True
            End If
            ' The folder text is overwritten only when a value was stored, so an empty slot keeps
            ' the designer's text.
            If gData(LB_READMAIL_INBOX_FOLDER) <> String.Empty Then txtInboxFolder.Text = gData(LB_READMAIL_INBOX_FOLDER)
            If gData(LB_READMAIL_EMPTY_DELETED_ITEMS) <> String.Empty Then chkEmptyDeletedItems.Checked = CInt(gData(LB_READMAIL_EMPTY_DELETED_ITEMS))
            .cmbOutlookProfile.Text = gData(LB_READMAIL_OUTLOOK_PROFILE)
            If gData(LB_READMAIL_WAIT_FOR_OUTLOOK) <> String.Empty Then .chkWait4Outlook.Checked = CInt(gData(LB_READMAIL_WAIT_FOR_OUTLOOK))
            ' The timeout is copied as raw text and is not checked for being numeric, either here
            ' or on save.
            If gData(LB_READMAIL_WAIT_TIME) <> String.Empty Then .txtTimeout.Text = gData(LB_READMAIL_WAIT_TIME)
            If gData(LB_READMAIL_ENABLE_FORWARD) <> String.Empty Then .chkEnableForward.Checked = CInt(gData(LB_READMAIL_ENABLE_FORWARD))
            .txtForwardRecipients.Text = gData(LB_READMAIL_FORWARD_RECIPIENTS)
        End With

    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        ' On failure the handler returns without setting DialogResult, so the dialog stays open
        ' and the ErrorProvider marks the field. On success the error is cleared so a stale marker
        ' disappears.
        If Me.txtDirectory.Text = String.Empty Then
            ErrorProvider1.SetError(txtDirectory, strInvalidDirectory)
            Return
        Else
            ErrorProvider1.SetError(txtDirectory, "")
        End If
        ' The body filename is required only when saving the message to a file is enabled.
        If chkSave2File.Checked Then
            If txtMessageBodyFilename.Text = String.Empty Then
                ErrorProvider1.SetError(txtMessageBodyFilename, "Please enter name of file to save")
                Return
            Else
                ErrorProvider1.SetError(txtMessageBodyFilename, "")
            End If
        End If

        ' ReDim without Preserve discards all old values and allocates indices 0 to 18. Every slot
        ' the load code reads must therefore be rewritten below, and an index constant above 18
        ' would throw.
        ReDim gData(18)
        gData(LB_READMAIL_DIR) = txtDirectory.Text
        If chkFetchUnreadOnly.Checked Then
            gData(LB_READMAIL_FETCH_UNREAD_ONLY) = "1"
        Else
            gData(LB_READMAIL_FETCH_UNREAD_ONLY) = "0"
        End If
        If chkCreateSubdir.Checked Then
            gData(LB_READMAIL_CREATE_SUB_DIR) = "1"
        Else
            gData(LB_READMAIL_CREATE_SUB_DIR) = "0"
        End If
        If chkSaveAttachments.Checked Then
            gData(LB_READMAIL_SAVE_ATTACHMENT) = "1"
        Else
            gData(LB_READMAIL_SAVE_ATTACHMENT) = "0"
        End If

        gData(LB_READMAIL_MESSAGE_BODY_FILENAME) = Me.txtMessageBodyFilename.Text

        If chkAutoDelete.Checked Then
            gData(LB_READMAIL_AUTO_DELETE_EMAIL) = "1"
        Else
            gData(LB_READMAIL_AUTO_DELETE_EMAIL) = "0"
        End If
        If chkSave2File.Checked Then
            gData(LB_READMAIL_SAVEMESSAGE_TO_FILE) = "1"
        Else
            gData(LB_READMAIL_SAVEMESSAGE_TO_FILE) = "0"
        End If
        gData(LB_READMAIL_FILTER_SENDER_ADDR) = Me.txtFilterSenderAddress.Text
        gData(LB_READMAIL_FILTER_SUBJECT) = Me.txtFilterSubject.Text
        gData(LB_READMAIL_FILTER_SENDER_NAME) = Me.txtFilterSenderName.Text
        If chkMarkAsRead.Checked Then
            gData(LB_READMAIL_FILTER_MARK_AS_READ) = "1"
        Else
            gData(LB_READMAIL_FILTER_MARK_AS_READ) = "0"
        End If

        ' Folder access is saved as "1" and default inbox as "0". The load code compares this slot
        ' against ASSESSING_FOLDER.
        If Me.optFolder.Checked Then
            gData(LS_READMAIL_ACCESS) = "1"
        Else
            gData(LS_READMAIL_ACCESS) = "0"
        End If
        gData(LB_READMAIL_INBOX_FOLDER) = Me.txtInboxFolder.Text
        If chkEmptyDeletedItems.Checked Then
            gData(LB_READMAIL_EMPTY_DELETED_ITEMS) = "1"
        Else
            gData(LB_READMAIL_EMPTY_DELETED_ITEMS) = "0"
        End If
        gData(LB_READMAIL_OUTLOOK_PROFILE) = cmbOutlookProfile.Text
        If chkWait4Outlook.Checked Then
            gData(LB_READMAIL_WAIT_FOR_OUTLOOK) = "1"
        Else
            gData(LB_READMAIL_WAIT_FOR_OUTLOOK) = "0"
        End If
        ' The timeout text is stored unvalidated, exactly as typed.
        gData(LB_READMAIL_WAIT_TIME) = txtTimeout.Text

        If chkEnableForward.Checked Then
            gData(LB_READMAIL_ENABLE_FORWARD) = "1"
        Else
            gData(LB_READMAIL_ENABLE_FORWARD) = "0"
        End If
        gData(LB_READMAIL_FORWARD_RECIPIENTS) = Me.txtForwardRecipients.Text

        ' Setting DialogResult on a modal form closes it and hands OK back to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Cancel closes the dialog and leaves gData as it was on load.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
