' Fills the FTP step dialog from the shared settings array gData when the form loads, and the step
' kind in gCommandName decides which controls are shown. The handler first lists the security
' modes. A Select Case then shows only the icons, pages and options that belong to that kind and
' picks a default security mode. Saved values are copied from fixed gData positions into the
' controls, mostly only when non-empty, so defaults survive empty entries. A second Select Case
' reads the kind-specific positions 4 to 9, rebuilding the command grid rows for a command step,
' and positions 29 to 42 are applied last for every kind.
Imports Oracle.DataAccess.Client
Imports Briderix.PowerTCP.Ftp
Imports System.Windows.Forms

Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Order matters here. The visibility Select runs before the gData reads, so a stored security
    ''' mode can replace the kind default. The transfer and proxy combos are also cleared just
    ''' before their stored values are applied.
    ''' </summary>
    Private Sub frmCommandFTP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim myCommandColumn As DataGridViewComboBoxCell
        Dim myCommand As DataGridViewComboBoxCell
        Dim myVariable As String
        Dim myCommandCell As DataGridViewComboBoxCell
        Dim myCommandTextbox As DataGridViewTextBoxCell
        Dim myCommandCombo As DataGridViewComboBoxCell
        Dim myArray As String()
        Dim myRow As DataGridViewRow

        ' Eight Security enum names are listed here. The kind defaults below and the saved
        ' gData(19) value are written as these same ToString texts.
        With Me.cmbSecurity
            .Items.Add(Security.None.ToString)
            .Items.Add(Security.Ssl2Explicit.ToString)
            .Items.Add(Security.Ssl3Explicit.ToString)
            .Items.Add(Security.Ssl2Implicit.ToString)
            .Items.Add(Security.Ssl3Implicit.ToString)
            .Items.Add(Security.TlsImplicit.ToString)
            .Items.Add(Security.TlsExplicit.ToString)
            .Items.Add(Security.Tls1Explicit.ToString)
        End With

        ' The cases repeat one list of visibility flags, except that pageCommand is set only in
        ' the command case. A kind not named here leaves every control at its designer visibility
        ' and gives cmbSecurity no default.
        Select Case gCommandName
            Case "FTP Command"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = False
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = False
                Me.picIconCommand.Visible = True
                Me.chkAutoDelete.Visible = False
                Me.chkRemoveDir.Visible = False
                Me.chkKeepDirs.Visible = False
                Me.picStableTime.Visible = False
                Me.chkCheckStableTime.Visible = False
                Me.txtStableTime.Visible = False
                Me.lblStableTime.Visible = False
                Me.pageSecurity.Visible = False
                Me.pageSource.Visible = False
                Me.pageSourceUpload.Visible = False
                Me.pageRename.Visible = False
                Me.pageCommand.Visible = True
                Me.pageDestination.Visible = False
                Me.pageDestinationUpload.Visible = False
                Me.cmbSecurity.Text = Security.None.ToString
                Me.chkUseControlAddress.Visible = False
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = False
                Me.cmbTransferMode.Visible = False
                Me.lblBlockSize.Visible = False
                Me.picBlocksize.Visible = False
                Me.txtBlocksize.Visible = False
                Me.lblThrottle.Visible = False
                Me.lblThrottle2.Visible = False
                Me.picThrottle.Visible = False
                Me.txtThrottle.Visible = False
                ' Row 0 of gridCommands is cast without a check, so it must exist at load. Its
                ' column 0 combo gets every FtpCommand name, and its column 2 combo gets the
                ' variable names below. These items belong to this one cell only, so rows built
                ' later fill their own lists.
                myCommandColumn = CType(Me.gridCommands.Rows(0).Cells(0), DataGridViewComboBoxCell)
                For Each Cmd As String In [Enum].GetNames(GetType(FtpCommand))
                    myCommandColumn.Items.Add(Cmd)
                Next
                myCommand = CType(Me.gridCommands.Rows(0).Cells(2), DataGridViewComboBoxCell)
                ' Local variables are offered as "$name" and shared ones as "$.name", so a shared
                ' variable named path appears as "$.path". A list that is Nothing adds no items.
                If gVariables Is Nothing = False Then
                    For Each strVariable In gVariables
                        myCommand.Items.Add("$" & strVariable.varName)
                    Next
                End If

                If gVariablesShared Is Nothing = False Then
                    For Each strVariable In gVariablesShared
                        myCommand.Items.Add("$." & strVariable.varName)
                    Next
                End If
            Case "FTP Rename"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = False
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = True
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = False
                Me.chkRemoveDir.Visible = False
                Me.chkKeepDirs.Visible = False
                Me.picStableTime.Visible = False
                Me.chkCheckStableTime.Visible = False
                Me.txtStableTime.Visible = False
                Me.lblStableTime.Visible = False
                Me.pageSecurity.Visible = False
                Me.pageSource.Visible = False
                Me.pageSourceUpload.Visible = False
                Me.pageRename.Visible = True
                Me.pageDestination.Visible = False
                Me.pageDestinationUpload.Visible = False
                Me.cmbSecurity.Text = Security.None.ToString
                Me.chkUseControlAddress.Visible = False
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = False
                Me.cmbTransferMode.Visible = False
                Me.lblBlockSize.Visible = False
                Me.picBlocksize.Visible = False
                Me.txtBlocksize.Visible = False
                Me.lblThrottle.Visible = False
                Me.lblThrottle2.Visible = False
                Me.picThrottle.Visible = False
                Me.txtThrottle.Visible = False
            ' The secure rename differs from FTP Rename only in showing pageSecurity. It keeps the
            ' rename icon, the rename page and the None security default.
            Case "renamesecure"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = False
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = True
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = False
                Me.chkRemoveDir.Visible = False
                Me.chkKeepDirs.Visible = False
                Me.picStableTime.Visible = False
                Me.chkCheckStableTime.Visible = False
                Me.txtStableTime.Visible = False
                Me.lblStableTime.Visible = False
                Me.pageSecurity.Visible = True
                Me.pageSource.Visible = False
                Me.pageSourceUpload.Visible = False
                Me.pageRename.Visible = True
                Me.pageDestination.Visible = False
                Me.pageDestinationUpload.Visible = False
                Me.cmbSecurity.Text = Security.None.ToString
                Me.chkUseControlAddress.Visible = False
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = False
                Me.cmbTransferMode.Visible = False
                Me.lblBlockSize.Visible = False
                Me.picBlocksize.Visible = False
                Me.txtBlocksize.Visible = False
                Me.lblThrottle.Visible = False
                Me.lblThrottle2.Visible = False
                Me.picThrottle.Visible = False
                Me.txtThrottle.Visible = False
            Case "FTP Download"
                Me.picIcon.Visible = True
                Me.picSecure.Visible = False
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = False
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = True
                Me.chkRemoveDir.Visible = True
                Me.chkKeepDirs.Visible = True
                Me.picStableTime.Visible = True
                Me.chkCheckStableTime.Visible = True
                Me.txtStableTime.Visible = True
                Me.lblStableTime.Visible = True
                Me.pageSecurity.Visible = False
                Me.pageSource.Visible = True
                Me.pageSourceUpload.Visible = False
                Me.pageRename.Visible = False
                Me.pageDestination.Visible = True
                Me.pageDestinationUpload.Visible = False
                Me.cmbSecurity.Text = Security.None.ToString
                Me.chkUseControlAddress.Visible = False
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = True
                Me.cmbTransferMode.Visible = True
                Me.lblBlockSize.Visible = True
                Me.picBlocksize.Visible = True
                Me.txtBlocksize.Visible = True
                Me.lblThrottle.Visible = True
                Me.lblThrottle2.Visible = True
                Me.picThrottle.Visible = True
                Me.txtThrottle.Visible = True
            ' Secure download matches FTP Download except for three things. It swaps picIcon for
            ' picSecure, it shows pageSecurity and chkUseControlAddress, and it defaults security
            ' to TlsExplicit instead of None.
            Case "downloadsecure"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = True
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = False
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = True
                Me.chkRemoveDir.Visible = True
                Me.chkKeepDirs.Visible = True
                Me.picStableTime.Visible = True
                Me.chkCheckStableTime.Visible = True
                Me.txtStableTime.Visible = True
                Me.lblStableTime.Visible = True
                Me.pageSecurity.Visible = True
                Me.pageSource.Visible = True
                Me.pageSourceUpload.Visible = False
                Me.pageRename.Visible = False
                Me.pageDestination.Visible = True
                Me.pageDestinationUpload.Visible = False
                Me.cmbSecurity.Text = Security.TlsExplicit.ToString
                Me.chkUseControlAddress.Visible = True
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = True
                Me.cmbTransferMode.Visible = True
                Me.lblBlockSize.Visible = True
                Me.picBlocksize.Visible = True
                Me.txtBlocksize.Visible = True
                Me.lblThrottle.Visible = True
                Me.lblThrottle2.Visible = True
                Me.picThrottle.Visible = True
                Me.txtThrottle.Visible = True
            ' Plain upload is the only kind that shows chkSecureMode. The stable time, auto
            ' delete, keep and remove directory options stay hidden, as they are only shown for
            ' the download kinds.
            Case "FTP Upload"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = False
                Me.picUpload.Visible = True
                Me.picSecureUpload.Visible = False
                Me.picIconRename.Visible = False
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = False
                Me.chkRemoveDir.Visible = False
                Me.chkKeepDirs.Visible = False
                Me.picStableTime.Visible = False
                Me.chkCheckStableTime.Visible = False
                Me.txtStableTime.Visible = False
                Me.lblStableTime.Visible = False
                Me.pageSecurity.Visible = False
                Me.pageSource.Visible = False
                Me.pageSourceUpload.Visible = True
                Me.pageRename.Visible = False
                Me.pageDestination.Visible = False
                Me.pageDestinationUpload.Visible = True
                Me.cmbSecurity.Text = Security.None.ToString
                Me.chkUseControlAddress.Visible = False
                Me.chkSecureMode.Visible = True
                Me.lblTransferMode.Visible = True
                Me.cmbTransferMode.Visible = True
                Me.lblBlockSize.Visible = True
                Me.picBlocksize.Visible = True
                Me.txtBlocksize.Visible = True
                Me.lblThrottle.Visible = True
                Me.lblThrottle2.Visible = True
                Me.picThrottle.Visible = True
                Me.txtThrottle.Visible = True
            ' Secure upload hides chkSecureMode again. It shows pageSecurity and
            ' chkUseControlAddress and defaults security to TlsExplicit, like secure download.
            Case "uploadsecure"
                Me.picIcon.Visible = False
                Me.picSecure.Visible = False
                Me.picUpload.Visible = False
                Me.picSecureUpload.Visible = True
                Me.picIconRename.Visible = False
                Me.picIconCommand.Visible = False
                Me.chkAutoDelete.Visible = False
                Me.chkRemoveDir.Visible = False
                Me.chkKeepDirs.Visible = False
                Me.picStableTime.Visible = False
                Me.chkCheckStableTime.Visible = False
                Me.txtStableTime.Visible = False
                Me.lblStableTime.Visible = False
                Me.pageSecurity.Visible = True
                Me.pageSource.Visible = False
                Me.pageSourceUpload.Visible = True
                Me.pageRename.Visible = False
                Me.pageDestination.Visible = False
                Me.pageDestinationUpload.Visible = True
                Me.cmbSecurity.Text = Security.TlsExplicit.ToString
                Me.chkUseControlAddress.Visible = True
                Me.chkSecureMode.Visible = False
                Me.lblTransferMode.Visible = True
                Me.cmbTransferMode.Visible = True
                Me.lblBlockSize.Visible = True
                Me.picBlocksize.Visible = True
                Me.txtBlocksize.Visible = True
                Me.lblThrottle.Visible = True
                Me.lblThrottle2.Visible = True
                Me.picThrottle.Visible = True
                Me.txtThrottle.Visible = True
        End Select

        ' Both combos are emptied before the reads, so they show nothing unless gData(13) or
        ' gData(23) holds a value.
        Me.cmbTransferMode.Text = ""
        Me.cmbProxyType.Text = ""
        ' Each optional value replaces the current text only when non-empty, so an empty entry
        ' keeps the default set above. A check box is stored as "yes" or "no".
        If (gData(19) <> "") Then
            ' This read follows the Select, so a saved mode such as None on a secure download
            ' replaces its TlsExplicit default.
            Me.cmbSecurity.Text = gData(19)
        End If
        If (gData(20) <> "") Then
            Me.chkIgnoreCA.Checked = (gData(20) = "yes")
        End If
        If (gData(21) <> "") Then
            Me.chkIgnoreName.Checked = (gData(21) = "yes")
        End If
        If (gData(22) <> "") Then
            Me.chkIgnoreDate.Checked = (gData(22) = "yes")
        End If

        ' Positions 10 to 18 hold the transfer settings. The text boxes receive the raw string
        ' with no number check here, so a non-numeric block size, timeout or retry count is shown
        ' exactly as stored.
        If (gData(10) <> "") Then
            Me.txtBlocksize.Text = gData(10)
        End If
        If (gData(11) <> "") Then
            Me.txtTimeout.Text = gData(11)
        End If

        If (gData(12) <> "") Then
            Me.txtRetries.Text = gData(12)
        End If
        If (gData(13) <> "") Then
            Me.cmbTransferMode.Text = gData(13)
        End If
        If (gData(14) <> "") Then
            Me.chkPassive.Checked = (gData(14) = "yes")
        End If
        If (gData(15) <> "") Then
            Me.chkUploadMulti.Checked = (gData(15) = "yes")
        End If
        If (gData(16) <> "") Then
            Me.chkAutoDelete.Checked = (gData(16) = "yes")
        End If
        If (gData(17) <> "") Then
            Me.chkKeepDirs.Checked = (gData(17) = "yes")
        End If
        If (gData(18) <> "") Then
            Me.chkCreateLogfile.Checked = (gData(18) = "yes")
        End If

        ' The throttle value sits at position 28, apart from the other transfer values. It is read
        ' here even for kinds that hide txtThrottle.
        If (gData(28) <> "") Then
            Me.txtThrottle.Text = gData(28)
        End If

        If (gData(23) <> "") Then
            Me.cmbProxyType.Text = gData(23)
        End If
        ' Positions 23 to 27 are the proxy settings. Host, username and password are written
        ' without the empty check, so an empty entry clears them, while the port keeps its
        ' designer text when its entry is empty.
        Me.txtProxyHost.Text = gData(24)
        If (gData(25) <> "") Then
            Me.txtProxyPort.Text = gData(25)
        End If
        Me.txtProxyUsername.Text = gData(26)
        ' Replace removes every occurrence of the PWIDENT marker from the stored proxy password
        ' before display. Text without the marker is shown unchanged, and the server password
        ' below is handled the same way.
        Me.txtProxyPassword.Text = Replace(gData(27), PWIDENT, "")

        ' Positions 0 to 3 are the server connection. Hostname and username are always
        ' overwritten, and the port is only replaced when a value is stored.
        Me.txtHostname.Text = gData(0)
        Me.txtUsername.Text = gData(1)
        Me.txtPassword.Text = Replace(gData(2), PWIDENT, "")
        If (gData(3) <> "") Then
            Me.txtPort.Text = gData(3)
        End If

        ' The entries from gData(4) onward change meaning with the step kind, so only the branch
        ' matching gCommandName reads them. Any other kind leaves them unused.
        Select Case gCommandName
            Case "FTP Command"
                If (gData(4) <> "") Then
                    ' Split with limit -1 returns every piece, and empty pieces from a doubled or
                    ' trailing comma are skipped below. For example, "A^x^B,,C^y^D," gives four
                    ' pieces, of which two become grid rows.
                    myArray = Split(gData(4), ","c, -1, CompareMethod.Text)
                    Dim array As String()
                    Dim item As String
                    For Each myVariable In myArray
                        If (myVariable <> "") Then
                            myRow = New DataGridViewRow()
                            ' Each piece splits on ^ into command, text and variable, so "A^x^B"
                            ' gives array(0) "A", array(1) "x" and array(2) "B". Indexes 1 and 2
                            ' are read directly, so every non-empty piece needs three parts.
                            array = Split(myVariable, "^"c, -1, CompareMethod.Text)
                            ' Fresh cells are created for each row so that each combo carries its
                            ' own item list. The lists are rebuilt the same way as for row 0.
                            myCommandCell = New DataGridViewComboBoxCell()
                            myCommandTextbox = New DataGridViewTextBoxCell()
                            myCommandCombo = New DataGridViewComboBoxCell()
                            For Each item In [Enum].GetNames(GetType(FtpCommand))
                                myCommandCell.Items.Add(item)
                            Next
                            ' The stored command is restored only if it is still an FtpCommand
                            ' name. Otherwise the cell stays empty instead of holding a value that
                            ' is missing from its items.
                            If myCommandCell.Items.Contains(array(0)) = True Then
                                myCommandCell.Value = array(0)
                            End If
                            myCommandTextbox.Value = array(1)
                            If gVariables Is Nothing = False Then
                                For Each strVariable In gVariables
                                    myCommandCombo.Items.Add("$" & strVariable.varName)
                                Next
                            End If

                            If gVariablesShared Is Nothing = False Then
                                For Each strVariable In gVariablesShared
                                    myCommandCombo.Items.Add("$." & strVariable.varName)
                                Next
                            End If
                            ' A variable that no longer exists in either list is not offered, so
                            ' its cell is left empty, just as with an unknown command.
                            If myCommandCombo.Items.Contains((array(2))) Then
                                myCommandCombo.Value = array(2)
                            End If
                            ' Cells are added in column order: command, text, variable. This
                            ' matches row 0, where columns 0 and 2 are combos and column 1 holds
                            ' text.
                            myRow.Cells.Add(myCommandCell)
                            myRow.Cells.Add(myCommandTextbox)
                            myRow.Cells.Add(myCommandCombo)
                            Me.gridCommands.Rows.Add(myRow)
                        End If
                    Next
                End If
            Case "FTP Rename", "renamesecure"
                ' The rename kinds reuse positions 4 and 5 for the source and destination names.
                ' Both are written unconditionally, so empty entries clear the boxes.
                Me.txtRenameSource.Text = gData(4)
                Me.txtRenameDestination.Text = gData(5)
            Case "FTP Download", "downloadsecure"
                ' For downloads, position 4 is the root path and position 8 the destination
                ' folder, and both are always written. Positions 5 to 7 keep the current pattern
                ' and check states when empty.
                Me.txtRootPath.Text = gData(4)
                If (gData(5) <> "") Then
                    Me.txtSearchPattern.Text = gData(5)
                End If
                If (gData(6) <> "") Then
                    Me.chkIncludeSubdir.Checked = (gData(6) = "yes")
                End If
                If (gData(7) <> "") Then
                    Me.chkProcesAllFiles.Checked = (gData(7) = "yes")
                End If
                Me.txtDestinationFolder.Text = gData(8)
                ' Only the exact text "overwrite" selects the overwrite option. An empty or any
                ' other value falls through to skip, so one of the two options is always set.
                If gData(9) = "overwrite" Then
                    Me.optOverwriteOverwrite.Checked = True
                Else
                    Me.optOverwriteSkip.Checked = True
                End If
            Case "FTP Upload", "uploadsecure"
                ' For upload steps, gData(4) is the local source, gData(5) the remote destination
                ' and gData(6) whether to create it.
                Me.txtSourceUpload.Text = gData(4)
                Me.txtDestinationUpload.Text = gData(5)
                If (gData(6) <> "") Then
                    Me.chkCreateDirUpload.Checked = (gData(6) = "yes")
                End If
                ' The destination file name comes from position 7 and is written even when empty.
                Me.txtDestinationFilename.Text = gData(7)
        End Select

        ' Positions 29 to 42 are read for every kind, including into controls the Select hid. This
        ' means settings belonging to other kinds are still loaded into those controls.
        Me.txtLogfile.Text = gData(29)

        If (gData(30) <> "") Then
            Me.chkCheckStableTime.Checked = (gData(30) = "yes")
        End If
        If (gData(31) <> "") Then
            Me.txtStableTime.Text = gData(31)
        End If

        ' The certificate data at position 32 is kept in the lCertificateInfo field rather than a
        ' control. Position 33 fills the certificate text box.
        lCertificateInfo = gData(32)
        Me.txtCertificate.Text = gData(33)

        If (gData(34) <> "") Then
            Me.chkUseControlAddress.Checked = (gData(34) = "yes")
        End If
        If (gData(35) <> "") Then
            Me.chkSecureMode.Checked = (gData(35) = "yes")
        End If
        If (gData(36) <> "") Then
            Me.chkRename.Checked = (gData(36) = "yes")
        End If
        ' The temp file name is written even when empty, whereas the flags around it keep their
        ' current state when their entries are empty.
        Me.txtTempfilename.Text = gData(37)
        If (gData(38) <> "") Then
            Me.chkGenerateTemp.Checked = (gData(38) = "yes")
        End If
        If (gData(39) <> "") Then
            Me.chkSkipExisting.Checked = (gData(39) = "yes")
        End If
        ' The upload mask replaces the current text only when a value is stored, so an empty entry
        ' keeps the designer mask.
        If (gData(40) <> "") Then
            Me.txtUploadMask.Text = gData(40)
        End If
        If (gData(41) <> "") Then
            Me.chkIncludeSubdirUpload.Checked = (gData(41) = "yes")
        End If
        ' chkRemoveDir is set from position 42 even though the Select shows it only for the
        ' download kinds.
        If (gData(42) <> "") Then
            Me.chkRemoveDir.Checked = (gData(42) = "yes")
        End If

    End Sub

End Class
