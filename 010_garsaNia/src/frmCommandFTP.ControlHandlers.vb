Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Validates the fields needed by gCommandName, stopping at the first failure, then writes all
    ''' settings into gData. DialogResult is set only at the very end, so every early exit returns
    ''' before any setting is stored.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        'Handle OK button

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


                ' Commands not listed here, such as FTP Command, need only a host and a port.
                Select Case gCommandName

                    Case "FTP Rename", "ftp_move"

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

                    Case "FTP Download", "ftp_selectivedownload"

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

                    Case "FTP Upload", "ftp_selectiveupload"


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
                ' The stored value always ends in PWIDENT, which the daemon strips before the run.
                gData(2) = txtPassword.Text & PWIDENT
                gData(3) = txtPort.Text


                'Now determine what command we're dealing with
                Select Case gCommandName

                    ' Each row becomes command^argument^variable followed by ",", as Load reads it.
                    ' For example, rows (Cwd, /in, $Dir) and (Pwd, empty, empty) give
                    ' "Cwd^/in^$Dir,Pwd^^,".
                    Case "FTP Command"


                        gData(4) = ""

                        'Cycle through all the rows

                        For Each gridRow As DataGridViewRow In gridCommands.Rows

                            ' Rows with an empty first cell are skipped, so an unfilled trailing
                            ' row adds nothing. Missing second or third cells add empty text but
                            ' keep the surrounding markers.
                            If Not gridRow.Cells(0).Value Is Nothing Then

                                gData(4) = gData(4) & gridRow.Cells(0).Value.ToString() & "^"

                                If Not gridRow.Cells(1).Value Is Nothing Then gData(4) = gData(4) & gridRow.Cells(1).Value.ToString()

                                gData(4) = gData(4) & "^"

                                If Not gridRow.Cells(2).Value Is Nothing Then gData(4) = gData(4) & gridRow.Cells(2).Value.ToString()

                                gData(4) = gData(4) & ","

                            End If

                        Next

                    Case "FTP Rename", "ftp_move"

                        gData(4) = txtRenameSource.Text
                        gData(5) = txtRenameDestination.Text


                    Case "FTP Download", "ftp_selectivedownload"

                        gData(4) = txtRootPath.Text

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

                    Case "FTP Upload", "ftp_selectiveupload"

                        gData(4) = txtSourceUpload.Text

                End Select


                'Only save fields for Download and Upload

                Select Case gCommandName

                    ' Slots 8 and 9 are written only for download commands.
                    Case "FTP Download", "ftp_selectivedownload"

                        'Now save the fields of the Advanced page

                        gData(8) = txtDestinationFolder.Text

                        If optOverwriteOverwrite.Checked = True Then

                            gData(9) = "overwrite"

                        Else

                            gData(9) = "skip"

                        End If

                    Case "FTP Upload", "ftp_selectiveupload"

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

                If chkIgnoreDate.Checked = True Then

                    gData(22) = "yes"

                Else

                    gData(22) = "no"

                End If

                gData(23) = cmbProxyType.Text
                gData(24) = txtProxyHost.Text
                gData(25) = txtProxyPort.Text
                gData(26) = txtProxyUsername.Text
                ' The proxy password gets the same suffix as the login password in slot 2.
                gData(27) = txtProxyPassword.Text & PWIDENT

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

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'Handle cancel

        DialogResult = Windows.Forms.DialogResult.Cancel


    End Sub
    Private Sub chkIncludeSubdir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeSubdir.CheckedChanged

        ' Only the enabled state follows the subfolder checkbox. Checked is left as is, so a
        ' checked but disabled chkKeepDirs is still saved as "yes" in slot 17.
        chkKeepDirs.Enabled = chkIncludeSubdir.Checked

    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click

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

    Private Sub chkCheckStableTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCheckStableTime.CheckedChanged

        ' The stable time is used only while the check is on.
        picStableTime.Enabled = chkCheckStableTime.Checked
        txtStableTime.Enabled = chkCheckStableTime.Checked
        lblStableTime.Enabled = chkCheckStableTime.Checked

    End Sub

    Private Sub chkGenerateTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenerateTemp.CheckedChanged

        ' A generated temporary name takes the place of a typed one.
        picTempfilename.Enabled = Not chkGenerateTemp.Checked
        txtTempfilename.Enabled = Not chkGenerateTemp.Checked

    End Sub

    Private Sub chkUploadMulti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUploadMulti.CheckedChanged

        ' The mask, subfolder and skip options apply to an upload of several files only.
        lblMask.Enabled = chkUploadMulti.Checked
        picUploadMask.Enabled = chkUploadMulti.Checked
        txtUploadMask.Enabled = chkUploadMulti.Checked
        chkIncludeSubdirUpload.Enabled = chkUploadMulti.Checked
        chkSkipExisting.Enabled = chkUploadMulti.Checked

    End Sub

    Private Sub cmbProxyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProxyType.SelectedIndexChanged

        Dim bServer As Boolean = True
        Dim bLogin As Boolean = True

        ' Shows only the proxy fields that the chosen type uses: none without a proxy, host and
        ' port for SOCKS 4, all of them for the others. Hidden fields keep their text.
        Select Case cmbProxyType.Text
            Case "NONE", ""
                bServer = False
                bLogin = False
            Case "Socks4", "Socks4a"
                bLogin = False
        End Select

        picProxyHost.Visible = bServer
        txtProxyHost.Visible = bServer
        lblProxyHost.Visible = bServer
        picProxyPort.Visible = bServer
        txtProxyPort.Visible = bServer
        lblProxyPort.Visible = bServer
        picProxyUsername.Visible = bLogin
        txtProxyUsername.Visible = bLogin
        lblProxyUsername.Visible = bLogin
        picProxyPassword.Visible = bLogin
        txtProxyPassword.Visible = bLogin
        lblProxyPassword.Visible = bLogin

    End Sub

    Private Sub cmdBrowseSourceUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSourceUpload.Click

        With OpenFileDialog

            .FileName = ""
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then txtSourceUpload.Text = .FileName

        End With

    End Sub

    Private Sub cmdSelectCertificate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectCertificate.Click

        With New CertificateListForm(False, False, Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentUser, Briderix.PowerTCP.Ftp.CertificateStoreName.My)
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Kept in a field, so OK stores it in slot 32 next to the certificate name.
                lCertificateInfo = .storeLocation & "\" & .storeName
                txtCertificate.Text = .SelectedCertificate.Name
            End If
        End With

    End Sub

#Region "main mouse down"

    ' Each pin focuses its text box, then opens the variables menu at the click point.
    Private Sub picDestinationFilename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestinationFilename.MouseDown

        txtDestinationFilename.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picHostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown

        txtHostname.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown

        txtPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyHost_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyHost.MouseDown

        txtProxyHost.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPassword.MouseDown

        txtProxyPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyPort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPort.MouseDown

        txtProxyPort.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picRenameDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRenameDestination.MouseDown

        txtRenameDestination.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picRootPath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRootPath.MouseDown

        txtRootPath.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSearchPattern_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSearchPattern.MouseDown

        txtSearchPattern.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picStableTime_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStableTime.MouseDown

        txtStableTime.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picTempfilename_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTempfilename.MouseDown

        txtTempfilename.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picThrottle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picThrottle.MouseDown

        txtThrottle.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown

        txtUsername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

#End Region

End Class
