''' <summary>
''' Edits the settings of a log-message command through the shared gData string array. Load reads
''' gData into the controls, and the OK button rewrites it after validation. The slots, in order,
''' are: message text, file-output flag, output path, create-new flag, event-log flag, entry type
''' and source name. Flags are stored as "1" or "0". gData is rebuilt only after every check passes,
''' so a rejected or cancelled dialog leaves it untouched.
''' </summary>
Public Class frmCommandLogMessage

#Region "Form handling"

    Private Sub frmCommandLogMessage_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Me.Load

        With Me
            ' The type gets a default first, so it still has a value when gData(5) is empty; the
            ' value is replaced only if one was stored.
            .cmbType.Text = "Normal"

            ' Message
            .txtMessage.Text = gData(0)

            ' File
            If gData(1) <> "" Then .chkEnableFile.Checked = CBool(gData(1))
            ' Setting Checked raises CheckedChanged only when the value actually changes, so the
            ' group is enabled here directly. Empty slots are skipped above because CBool cannot
            ' convert an empty string.
            navFile.Enabled = chkEnableFile.Checked
            .txtOutputfile.Text = gData(2)
            If gData(3) <> "" Then .chkCreateNew.Checked = CBool(gData(3))

            ' Eventlog
            If gData(4) <> "" Then .chkEnableEventlog.Checked = CBool(gData(4))
            navEventlog.Enabled = chkEnableEventlog.Checked
            If gData(5) <> "" Then .cmbType.Text = gData(5)
            .txtSourceName.Text = gData(6)
        End With

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Check Message
        If txtMessage.Text = "" Then
            ' Checks run in order and stop at the first failure. Fields after it keep whatever
            ' error text they had from an earlier attempt.
            ErrorProvider1.SetError(txtMessage, "Message not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtMessage, "")
        End If

        ' Check File
        If chkEnableFile.Checked And txtOutputfile.Text = "" Then
            ' The output path is required only while file output is enabled.
            ErrorProvider1.SetError(txtOutputfile, "Outputfile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtOutputfile, "")
        End If

        ' Check Eventlog
        If chkEnableEventlog.Checked And txtSourceName.Text = "" Then
            ErrorProvider1.SetError(txtSourceName, "Source Name not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourceName, "")
        End If

        ' ReDim without Preserve replaces gData with a fresh array of seven slots (indexes 0 to
        ' 6), whatever its earlier length.
        ReDim gData(6)

        ' Message
        gData(0) = txtMessage.Text

        ' File
        If chkEnableFile.Checked Then gData(1) = "1" Else gData(1) = "0"
        gData(2) = txtOutputfile.Text
        If chkCreateNew.Checked Then gData(3) = "1" Else gData(3) = "0"

        ' Eventlog
        If chkEnableEventlog.Checked Then gData(4) = "1" Else gData(4) = "0"
        gData(5) = cmbType.Text
        gData(6) = txtSourceName.Text

        ' For a modally shown form, setting DialogResult closes it and hands OK back to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub chkEnableFile_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkEnableFile.CheckedChanged

        navFile.Enabled = chkEnableFile.Checked

    End Sub

    Private Sub chkEnableEventlog_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chkEnableEventlog.CheckedChanged

        navEventlog.Enabled = chkEnableEventlog.Checked

    End Sub
#End Region

#Region "Scripting"
    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click

        With SaveFileDialog
            'Try set path from user input.
            If txtOutputfile.Text <> "" And Not txtOutputfile.Text.Contains("<") Then
                ' A path containing "<" is not used to prefill the dialog, so only plain typed
                ' paths set its folder and file name.
                .InitialDirectory = IO.Path.GetDirectoryName(txtOutputfile.Text)
                .FileName = IO.Path.GetFileName(txtOutputfile.Text)
            End If

            'Select file filter
            .Filter = "Log files|*.log|Text files|*.txt|All files|*.*"

            'Execute open
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                'Set selected file to destination path.
                txtOutputfile.Text = .FileName
            End If
        End With

    End Sub

    Private Sub picMessage_MouseDown(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMessage.MouseDown

        Dim ctrl As Control = DirectCast(sender, Control)

        txtMessage.Focus()

        ' Focus moves to the matching text box first, then gCMmain opens at the click point
        ' relative to the picture box.
        gCMmain.Show(ctrl, e.Location)

    End Sub

    Private Sub picFile_MouseDown(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile.MouseDown

        Dim ctrl As Control = DirectCast(sender, Control)

        txtOutputfile.Focus()

        gCMmain.Show(ctrl, e.Location)

    End Sub

    Private Sub picEventlog_MouseDown(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles picEventlog.MouseDown

        Dim ctrl As Control = DirectCast(sender, Control)

        txtSourceName.Focus()

        gCMmain.Show(ctrl, e.Location)

    End Sub

    Private Sub frmCommandLogMessage_Shown(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles Me.Shown

        ' Focus is set on Shown because a control cannot take focus before the form is visible.
        Me.txtMessage.Focus()

    End Sub

#End Region

End Class
