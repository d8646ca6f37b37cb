Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Validates the fields needed by gCommandName, stopping at the first failure, then writes all
    ''' settings into gData. DialogResult is set only at the very end, so every early exit returns
    ''' before any setting is stored.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        'Handle OK button

        Dim spCommand As String

        'Check whether we've got a host

        If txtHostname.Text = Nothing Then

            'We haven't

            navMain.SelectedPage = pageFTPserver

            ' The navigator page is switched first so that the field carrying the error icon is on
            ' screen.
            ErrorProvider1.SetError(txtHostname, "The FTP server is a required field.")

            Exit Sub

        Else


            ' Each field's error is cleared only when its own check is reached. An error shown
            ' earlier on a later field stays visible until validation gets that far again.
            ErrorProvider1.SetError(txtHostname, "")

            'Check whether the port number is blank

            If txtPort.Text = vbNullString Then

                'It is

                'Set tab to FTP server page

                navMain.SelectedPage = pageFTPserver

                'Set Error provider

                ErrorProvider1.SetError(txtPort, "The port number is a required field.")

                ' Port text is only checked for being non-empty and is stored as typed, without
                ' any numeric check.
                Exit Sub


            Else
                ErrorProvider1.SetError(txtPort, "")
                'Everthing seems ok

                'Now see what command is selected
                spCommand = gCommandName


                ' Commands not listed here, such as ftp_command, need only a host and a port.
                Select Case spCommand

                    Case "ftp_rename", "ftp_move"

                        'Do some error checking first

                        'Check whether the source is blank

                        If Me.txtRenameSource.Text = vbNullString Then

                            'It is


                            'Set tab to General page

                            navMain.SelectedPage = pageRename

                            'Set error provider

                            ErrorProvider1.SetError(txtRenameSource, "Source is a required field.")

                            Exit Sub

                        Else

                            ErrorProvider1.SetError(txtRenameSource, "")

                            'Check whether the destination is blank

                            If txtRenameDestination.Text = vbNullString Then

                                'It is


                                'Set tab to General page

                                navMain.SelectedPage = pageRename

                                'Set error provider

                                ErrorProvider1.SetError(txtRenameDestination, "Destination is a required field.")

                                Exit Sub

                            Else

                                ErrorProvider1.SetError(txtRenameDestination, "")

                            End If

                        End If

                    Case "ftp_download", "ftp_selectivedownload"

                        'Do some error checking first

                        If txtSearchPattern.Text = "" Then

                            'Set tab to General page

                            navMain.SelectedPage = pageSource

                            'Set Error provider

                            ErrorProvider1.SetError(txtSearchPattern, "Search pattern is a required field.")

                            Exit Sub

                        Else

                            ErrorProvider1.SetError(txtSearchPattern, "")

                            'Check if the destination folder is blank

                            If txtDestinationFolder.Text = "" Then

                                'It is

                                'Set tab to General page

                                navMain.SelectedPage = pageDestination

                                'Set Error provider

                                ErrorProvider1.SetError(txtDestinationFolder, "The destination folder is a required field.")

                                Exit Sub


                            Else

                                'Everything seems ok

                                ErrorProvider1.SetError(txtDestinationFolder, "")

                            End If

                        End If

                    Case "ftp_upload", "ftp_selectiveupload"


                        'Do some error checking first

                        If txtSourceUpload.Text = vbNullString Then

                            'Set tab to General page

                            navMain.SelectedPage = pageSourceUpload

                            'Set Error provider

                            ErrorProvider1.SetError(txtSourceUpload, "The source is a required field.")

                            Exit Sub

                        Else

                            ErrorProvider1.SetError(txtSourceUpload, "")

                        End If
                End Select

                'First, make sure we clear the variables
                ReDim gData(42)


                'Save the settings

                gData(0) = txtHostname.Text
                gData(1) = txtUsername.Text
                ' The stored value always ends in four percent signs, so an empty password is
                ' stored as just those four characters.
                gData(2) = txtPassword.Text & "%%%%"
                gData(3) = txtPort.Text


                'Now determine what command we're dealing with
                Select Case gCommandName

                    ' Each row becomes first cell, "</command>", second cell, " expected='", third
                    ' cell and "'", with no separator between rows. For example, rows (CWD, /in,
                    ' 250) and (PWD, empty, 257) give "CWD</command>/in
                    ' expected='250'PWD</command> expected='257'".
                    Case "ftp_command"


                        gData(4) = ""

                        'Cycle through all the rows

                        For Each gridRow As DataGridViewRow In gridCommands.Rows

                            ' Rows with an empty first cell are skipped, so an unfilled trailing
                            ' row adds nothing. Missing second or third cells add empty text but
                            ' keep the surrounding markers.
                            If Not gridRow.Cells(0).Value Is Nothing Then

                                gData(4) = gData(4) & gridRow.Cells(0).Value.ToString() & "</command>"

                                If Not gridRow.Cells(1).Value Is Nothing Then gData(4) = gData(4) & gridRow.Cells(1).Value.ToString()

                                gData(4) = gData(4) & " expected='"

                                If Not gridRow.Cells(2).Value Is Nothing Then gData(4) = gData(4) & gridRow.Cells(2).Value.ToString()

                                gData(4) = gData(4) & "'"

                            End If

                        Next

                    Case "ftp_rename", "ftp_move"

                        gData(4) = txtRenameSource.Text
                        gData(5) = txtRenameDestination.Text


                    Case "ftp_download", "ftp_selectivedownload"

                        gData(4) = txtSourceUpload.Text

                        gData(5) = txtSearchPattern.Text

                        If chkIncludeSubdir.Checked = True Then

                            gData(6) = "yes"

                        Else

                            gData(6) = "no"

                        End If

                        If chkProcesAllFiles.Checked = True Then

                            gData(7) = "yes"

                        Else

                            gData(7) = "no"

                        End If

                    Case "ftp_upload", "ftp_selectiveupload"

                        gData(4) = txtSourceUpload.Text

                End Select


                'Only save fields for Download and Upload

                Select Case gCommandName

                    ' Slots 8 and 9 are written only for download commands.
                    Case "ftp_download", "ftp_selectivedownload"

                        'Now save the fields of the Advanced page

                        gData(8) = txtDestinationFolder.Text

                        If optOverwriteSkip.Checked = True Then

                            gData(9) = "overwrite"

                        Else

                            gData(9) = "skip"

                        End If

                    Case "ftp_upload", "ftp_selectiveupload"

                        ' Upload writes slots 5 to 7, which download uses for pattern, subfolders
                        ' and all files. The meaning of slots 4 to 9 therefore depends on
                        ' gCommandName.
                        gData(5) = txtDestinationUpload.Text

                        If chkCreateDirUpload.Checked = True Then

                            gData(6) = "yes"

                        Else

                            gData(6) = "no"

                        End If

                        gData(7) = txtDestinationFilename.Text


                End Select

                ' From here every slot is written for every command, including settings the
                ' command may not use. Every checkbox is stored as lowercase "yes" or "no".
                gData(10) = txtBlocksize.Text
                gData(11) = txtTimeout.Text
                gData(12) = txtRetries.Text
                gData(13) = cmbTransferMode.Text

                If chkPassive.Checked = True Then

                    gData(14) = "yes"

                Else

                    gData(14) = "no"

                End If

                If chkUploadMulti.Checked = True Then

                    gData(15) = "yes"

                Else

                    gData(15) = "no"

                End If

                If chkAutoDelete.Checked = True Then

                    gData(16) = "yes"

                Else

                    gData(16) = "no"

                End If

                'Check if we keep the directory structure

                If chkKeepDirs.Checked = True Then

                    gData(17) = "yes"

                Else

                    gData(17) = "no"

                End If

                'Check if we create a logfile

                If chkCreateLogfile.Checked = True Then

                    gData(18) = "yes"

                Else

                    gData(18) = "no"

                End If

                'Get security setting

                gData(19) = cmbSecurity.Text

                'Check if we ignore CA

                If chkIgnoreCA.Checked = True Then

                    gData(20) = "yes"

                Else

                    gData(20) = "no"

                End If


                'Now save the Proxy tab

                'Check if we ignore the filename

                If chkIgnoreName.Checked = True Then

                    gData(21) = "yes"

                Else

                    gData(21) = "no"

                End If

                If chkUseProxy.Checked = True Then

                    gData(22) = "yes"

                Else

                    gData(22) = "no"

                End If

                gData(23) = cmbProxyType.Text
                gData(24) = txtProxyHost.Text
                gData(25) = txtProxyPort.Text
                gData(26) = txtProxyUsername.Text
                ' The proxy password gets the same four-character suffix as the login password in
                ' slot 2.
                gData(27) = txtProxyPassword.Text & "%%%%"

                'Now save the Misc tab

                gData(28) = txtThrottle.Text
                gData(29) = txtLogfile.Text

                'Check stable time
                If chkCheckStableTime.Checked = True Then

                    gData(30) = "yes"

                Else

                    gData(30) = "no"

                End If

                gData(31) = txtStableTime.Text
                gData(32) = lCertificateInfo
                gData(33) = txtCertificate.Text

                If chkUseControlAddress.Checked = True Then

                    gData(34) = "yes"

                Else

                    gData(34) = "no"

                End If

                If chkSecureMode.Checked = True Then

                    gData(35) = "yes"

                Else

                    gData(35) = "no"

                End If

                If chkRename.Checked = True Then

                    gData(36) = "yes"

                Else

                    gData(36) = "no"

                End If


                gData(37) = txtTempfilename.Text

                If chkGenerateTemp.Checked = True Then

                    gData(38) = "yes"

                Else

                    gData(38) = "no"

                End If

                If chkSkipExisting.Checked = True Then

                    gData(39) = "yes"

                Else

                    gData(39) = "no"

                End If

                gData(40) = txtUploadMask.Text

                If chkIncludeSubdirUpload.Checked = True Then

                    gData(41) = "yes"

                Else

                    gData(41) = "no"

                End If

                If chkRemoveDir.Checked = True Then

                    gData(42) = "yes"

                Else

                    gData(42) = "no"

                End If

                ' This runs only after slots 0 to 42 are filled, so the caller sees OK only with a
                ' complete settings list.
                DialogResult = Windows.Forms.DialogResult.OK

            End If

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Handle cancel

        DialogResult = Windows.Forms.DialogResult.Cancel


    End Sub
    Private Sub chkIncludeSubdir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeSubdir.CheckedChanged

        ' Only the enabled state follows the subfolder checkbox. Checked is left as is, so a
        ' checked but disabled chkKeepDirs is still saved as "yes" in slot 17.
        chkKeepDirs.Enabled = chkIncludeSubdir.Checked

    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With FolderBrowserDialog

            ' Text containing %CAFPath% is never passed to GetDirectoryName, and the browser then
            ' opens with no preset folder.
            If Me.txtDestinationFolder.Text <> "" And txtDestinationFolder.Text.Contains("%CAFPath%") = False Then

                ' The browser opens at the parent of the typed text. For example, C:\in\out starts
                ' the browser at C:\in.
                .SelectedPath = System.IO.Path.GetDirectoryName(Me.txtDestinationFolder.Text)

            Else

                .SelectedPath = ""

            End If

            'Show it

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtDestinationFolder.Text = .SelectedPath


        End With

    End Sub

End Class
