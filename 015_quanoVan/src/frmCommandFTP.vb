' Edits the settings of one FTP command in the shared string array gData and picks its layout from
' gCommandName. On load, the form fills the security list and shows the controls that belong to
' the current command. It then sets defaults and lets each non-empty slot of gData replace its
' default, so saved values override the defaults. The OK button rebuilds gData from scratch and
' writes every control back to the same slot, as text the Load can parse again; Cancel leaves
' gData as it was. The other handlers enable, show or fill controls, or open the shared variable
' menu and the file and certificate pickers.
Imports System.Data.SqlClient

Imports Briderix.PowerTCP

Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient

Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Download"

    ''' <summary>
    ''' Layout comes first, then defaults, then gData. This order lets a saved value overwrite a
    ''' default set by the layout, such as the security mode.
    ''' </summary>
    Private Sub frmCommandFTPdownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The entries are the enum names of the Ftp.Security values. The list is in display order,
        ' not numeric order, so an entry's position in the list is not its enum value.
        With cmbSecurity
            .Items.Add(Briderix.PowerTCP.Ftp.Security.[None].ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Ssh.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Ssh1.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Implicit.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Tunnel.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Telnet.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Explicit.ToString)
            .Items.Add(Briderix.PowerTCP.Ftp.Security.Socks5.ToString)
        End With

        ' The three cases set the same list of controls, each to its own visibility, so switching
        ' commands never leaves a control from another layout showing. A command name that matches
        ' no case keeps the designer's visibility.
        Select Case gCommandName
            ' Rename layout: only the rename and security pages are shown. Transfer mode, block
            ' size, throttle, stable time and the post-download delete options are hidden because
            ' a rename moves no data.
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19608)
                picIcon.Visible = False
                picSecure.Visible = False
                picUpload.Visible = False
                picSecureUpload.Visible = False
                picIconRename.Visible = True

                chkAutoDelete.Visible = False
                chkRemoveDir.Visible = False
                chkKeepDirs.Visible = False
                picStableTime.Visible = False
                chkCheckStableTime.Visible = False
                txtStableTime.Visible = False
                lblStableTime.Visible = False
                pageSecurity.Visible = True

                pageSource.Visible = False
                pageSourceUpload.Visible = False
                pageDestination.Visible = False
                pageDestinationUpload.Visible = False

                ' The default security is Explicit. A non-empty gData(19) replaces
                ' it further down.
                cmbSecurity.Text = Briderix.PowerTCP.Ftp.Security.Explicit.ToString

                chkUseControlAddress.Visible = False
                pageRename.Visible = True
                lblTransferMode.Visible = False
                cmbTransferMode.Visible = False
                lblBlockSize.Visible = False
                picBlocksize.Visible = False
                txtBlocksize.Visible = False
                lblThrottle.Visible = False
                lblThrottle2.Visible = False
                picThrottle.Visible = False
                txtThrottle.Visible = False

            ' Download layout: the source and destination pages are shown together with the
            ' options that act on the remote files after download (auto delete, remove
            ' directories, keep directories, stable time).
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19632)
                picIcon.Visible = False
                picSecure.Visible = True
                picUpload.Visible = False
                picSecureUpload.Visible = False
                picIconRename.Visible = False

                chkAutoDelete.Visible = True
                chkRemoveDir.Visible = True
                chkKeepDirs.Visible = True
                picStableTime.Visible = True
                chkCheckStableTime.Visible = True
                txtStableTime.Visible = True
                lblStableTime.Visible = True
                pageSecurity.Visible = True

                pageSource.Visible = True
                pageSourceUpload.Visible = False
                pageDestination.Visible = True
                pageDestinationUpload.Visible = False

                cmbSecurity.Text = Briderix.PowerTCP.Ftp.Security.Explicit.ToString

                chkUseControlAddress.Visible = True
                pageRename.Visible = False
                lblTransferMode.Visible = True
                cmbTransferMode.Visible = True
                lblBlockSize.Visible = True
                picBlocksize.Visible = True
                txtBlocksize.Visible = True
                lblThrottle.Visible = True
                lblThrottle2.Visible = True
                picThrottle.Visible = True
                txtThrottle.Visible = True

            ' Upload layout: the upload source and destination pages replace the download ones,
            ' and the post-download options are hidden.
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19660)
                picIcon.Visible = False
                picSecure.Visible = False
                picUpload.Visible = False
                picSecureUpload.Visible = True
                picIconRename.Visible = False

                chkAutoDelete.Visible = False
                chkRemoveDir.Visible = False
                chkKeepDirs.Visible = False
                picStableTime.Visible = False
                chkCheckStableTime.Visible = False
                txtStableTime.Visible = False
                lblStableTime.Visible = False
                pageSecurity.Visible = True

                pageSource.Visible = False
                pageSourceUpload.Visible = True
                pageDestination.Visible = False
                pageDestinationUpload.Visible = True

                cmbSecurity.Text = Briderix.PowerTCP.Ftp.Security.Explicit.ToString

                chkUseControlAddress.Visible = True
                pageRename.Visible = False
                lblTransferMode.Visible = True
                cmbTransferMode.Visible = True
                lblBlockSize.Visible = True
                picBlocksize.Visible = True
                txtBlocksize.Visible = True
                lblThrottle.Visible = True
                lblThrottle2.Visible = True
                picThrottle.Visible = True
                txtThrottle.Visible = True

        End Select

        ' Default transfer mode, replaced further down by slot 13 when it is not empty.
        cmbTransferMode.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19684)

        ' Default proxy type, replaced by slot 23 when it is not empty.
        cmbProxyType.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19698)

        ' Definovat
        If (gData(19) <> "") Then cmbSecurity.Text = gData(19)

        ' CBool parses the "True"/"False" text that cmdOk writes with CStr. Any other non-empty
        ' text raises an InvalidCastException.
        If (gData(20) <> "") Then chkIgnoreCA.Checked = CBool(gData(20))
        If (gData(21) <> "") Then chkIgnoreName.Checked = CBool(gData(21))

        If (gData(22) <> "") Then chkIgnoreDate.Checked = CBool(gData(22))

        ' Boxes with a designer default (block size, timeout, retries, port, proxy port) keep that
        ' default when their slot is empty. Plain text boxes such as the host name are assigned
        ' directly, so an empty slot clears them.
        If (gData(10) <> "") Then txtBlocksize.Text = gData(10)
        If (gData(11) <> "") Then txtTimeout.Text = gData(11)
        If (gData(12) <> "") Then txtRetries.Text = gData(12)
        If (gData(13) <> "") Then cmbTransferMode.Text = gData(13)

        If (gData(14) <> "") Then chkPassive.Checked = CBool(gData(14))

        If (gData(15) <> "") Then chkRemoveDir.Checked = CBool(gData(15))
        If (gData(16) <> "") Then chkAutoDelete.Checked = CBool(gData(16))

        If (gData(17) <> "") Then chkKeepDirs.Checked = CBool(gData(17))
        If (gData(18) <> "") Then chkCreateLogfile.Checked = CBool(gData(18))

        If (gData(28) <> "") Then txtThrottle.Text = gData(28)

        If (gData(23) <> "") Then cmbProxyType.Text = gData(23)
        ' Assigned without the empty check, so a saved empty proxy host stays empty.
        txtProxyHost.Text = gData(24)
        If (gData(25) <> "") Then txtProxyPort.Text = gData(25)
        txtProxyUsername.Text = gData(26)
        txtProxyPassword.Text = gData(27)

        txtHostname.Text = gData(0)
        txtUsername.Text = gData(1)
        txtPassword.Text = gData(2)

        If (gData(3) <> "") Then txtPort.Text = gData(3)

        ' Slots 4 to 9 mean different things for each command. This mapping must stay in step with
        ' the Select Case in cmdOk, or a setting reloads into the wrong box.
        Select Case gCommandName
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19710)
                txtRenameSource.Text = gData(4)
                txtRenameDestination.Text = gData(5)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19734)
                txtRootPath.Text = gData(4)
                ' The search pattern keeps its designer default when slot 5 is empty.
                If (gData(5) <> "") Then txtSearchPattern.Text = gData(5)
                If (gData(6) <> "") Then chkIncludeSubdir.Checked = CBool(gData(6))
                If (gData(7) <> "") Then chkProcesAllFiles.Checked = CBool(gData(7))

                txtDestinationFolder.Text = gData(8)
                ' Only this exact text selects Overwrite. Anything else, including an empty or
                ' unset slot, selects Skip.
                If (gData(9) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19762)) Then
                    optOverwriteOverwrite.Checked = True
                Else
                    optOverwriteSkip.Checked = True
                End If

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19784)
                txtSourceUpload.Text = gData(4)
                txtDestinationUpload.Text = gData(5)

                ' For uploads, slot 6 holds the create-directory flag, not the
                ' include-subdirectories flag it holds for downloads.
                If (gData(6) <> "") Then chkCreateDirUpload.Checked = CBool(gData(6))
                txtDestinationFilename.Text = gData(7)

        End Select

        ' Všeobecné definovanie
        txtLogfile.Text = gData(29)

        If (gData(30) <> "") Then chkCheckStableTime.Checked = CBool(gData(30))
        If (gData(31) <> "") Then txtStableTime.Text = gData(31)

        ' The certificate store is kept in a field, not a control, so cmdOk writes it back to slot
        ' 32 unchanged unless a new certificate is picked.
        lCertificateInfo = gData(32)
        txtCertificate.Text = gData(33)
        If (gData(34) <> "") Then chkUseControlAddress.Checked = CBool(gData(34))
        If (gData(35) <> "") Then chkRename.Checked = CBool(gData(35))
        txtTempfile.Text = gData(36)
        If (gData(37) <> "") Then chkGenerateFilename.Checked = CBool(gData(37))
    End Sub

#End Region

#Region "Buttons and fields"

    ''' <summary>
    ''' Saves the dialog into gData, each setting in the slot the run reads it from (run index = slot
    ''' + 1) and in the form the Load reads back. Slots 4 to 9 depend on the command, as in the Load.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' ReDim without Preserve empties every slot. Slots a command does not write (for example 6
        ' to 9 for a rename) stay Nothing, and the Load's <> "" tests treat Nothing as empty.
        ReDim gData(MAXDATA)

        gData(0) = txtHostname.Text
        gData(1) = txtUsername.Text
        gData(2) = txtPassword.Text
        gData(3) = txtPort.Text

        ' ToUpper makes the match ignore case. A command name outside these three leaves slots 4
        ' to 9 unset.
        Select Case gCommandName.ToUpper
            Case "FTPSRENAME"
                gData(4) = txtRenameSource.Text
                gData(5) = txtRenameDestination.Text

            Case "SECUREFTPDOWNLOAD"
                gData(4) = txtRootPath.Text
                gData(5) = txtSearchPattern.Text
                gData(6) = CStr(chkIncludeSubdir.Checked)
                gData(7) = CStr(chkProcesAllFiles.Checked)
                gData(8) = txtDestinationFolder.Text
                ' Slot 9 is written only for Overwrite. When Skip is chosen it stays unset, which
                ' the Load reads back as Skip.
                If optOverwriteOverwrite.Checked Then gData(9) = OVERWRITE_RECREATE

            Case "SECUREFTPUPLOAD"
                gData(4) = txtSourceUpload.Text
                gData(5) = txtDestinationUpload.Text
                gData(6) = CStr(chkCreateDirUpload.Checked)
                gData(7) = txtDestinationFilename.Text
        End Select

        gData(10) = txtBlocksize.Text
        gData(11) = txtTimeout.Text
        gData(12) = txtRetries.Text
        gData(13) = cmbTransferMode.Text
        ' Check boxes are stored with CStr, giving "True" or "False", the form the Load's CBool
        ' expects.
        gData(14) = CStr(chkPassive.Checked)
        gData(15) = CStr(chkRemoveDir.Checked)
        gData(16) = CStr(chkAutoDelete.Checked)
        gData(17) = CStr(chkKeepDirs.Checked)
        gData(18) = CStr(chkCreateLogfile.Checked)
        gData(19) = cmbSecurity.Text
        gData(20) = CStr(chkIgnoreCA.Checked)
        gData(21) = CStr(chkIgnoreName.Checked)
        gData(22) = CStr(chkIgnoreDate.Checked)
        gData(23) = cmbProxyType.Text
        gData(24) = txtProxyHost.Text
        gData(25) = txtProxyPort.Text
        gData(26) = txtProxyUsername.Text
        gData(27) = txtProxyPassword.Text
        gData(28) = txtThrottle.Text
        gData(29) = txtLogfile.Text
        gData(30) = CStr(chkCheckStableTime.Checked)
        gData(31) = txtStableTime.Text
        gData(32) = lCertificateInfo
        gData(33) = txtCertificate.Text
        gData(34) = CStr(chkUseControlAddress.Checked)
        gData(35) = CStr(chkRename.Checked)
        gData(36) = txtTempfile.Text
        gData(37) = CStr(chkGenerateFilename.Checked)

        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to its caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gData is not touched here, so the caller still holds the values the form was loaded
        ' from.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each pin sits beside the text box of the same name (picRetries beside txtRetries): that box
    ''' takes the focus, so the shared variable menu acts on it, and the menu opens at the click.
    ''' </summary>
    Private Sub picPin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBlocksize.MouseDown, picDestinationFolder.MouseDown, picDestinationUpload.MouseDown, picLogfile.MouseDown, picPassword.MouseDown, picProxyHost.MouseDown, picProxyPassword.MouseDown, picProxyPort.MouseDown, picRenameDestination.MouseDown, picRenameSource.MouseDown, picRetries.MouseDown, picRootPath.MouseDown, picSearchPattern.MouseDown, picSourceUpload.MouseDown, picStableTime.MouseDown, picTempfile.MouseDown, picTimeout.MouseDown, picUsername.MouseDown
        ' Substring(3) drops the "pic" prefix: picDestinationUpload gives "txtDestinationUpload".
        ' The search includes nested containers because the boxes sit on pages.
        Me.Controls.Find("txt" & CType(sender, Control).Name.Substring(3), True)(0).Focus()
        ' e.Location is relative to the pin, so the menu is shown relative to the pin that was
        ' clicked.
        gCMmain.Show(sender, e.Location)
    End Sub

    ' Removing directories applies only to the remote files that are deleted after the download.
    Private Sub chkAutoDelete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoDelete.CheckedChanged
        ' This also runs when the Load sets Checked from slot 16, but only if that changes the
        ' value. An unchanged value raises no event and leaves the enabled state as designed.
        chkRemoveDir.Enabled = chkAutoDelete.Checked
    End Sub

    ' Keeping the directory structure applies only when subdirectories are included.
    Private Sub chkIncludeSubdir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeSubdir.CheckedChanged
        chkKeepDirs.Enabled = chkIncludeSubdir.Checked
    End Sub

    Private Sub chkCreateLogfile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreateLogfile.CheckedChanged
        ' Disabling hides nothing from the save: cmdOk still writes the log file path to slot 29
        ' while logging is off.
        picLogfile.Enabled = chkCreateLogfile.Checked
        txtLogfile.Enabled = chkCreateLogfile.Checked
        cmdBrowseLogfile.Enabled = chkCreateLogfile.Checked
    End Sub

    ' A generated temporary name replaces the typed one: the upload reads slot 36 only without it.
    Private Sub chkGenerateFilename_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGenerateFilename.CheckedChanged
        ' The typed name is still saved to slot 36 while it is disabled.
        picTempfile.Enabled = Not chkGenerateFilename.Checked
        txtTempfile.Enabled = Not chkGenerateFilename.Checked
    End Sub

    ' The certificate settings apply to every mode but the one without security.
    Private Sub cmbSecurity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSecurity.SelectedIndexChanged
        ' Example: "Explicit" enables the certificate panel, and "None" disables it.
        panelSecurity.Enabled = (cmbSecurity.Text <> Briderix.PowerTCP.Ftp.Security.None.ToString)
    End Sub

    ' A proxy needs a host and a port; SOCKS 4 and 4a take neither a user name nor a password.
    Private Sub cmbProxyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProxyType.SelectedIndexChanged
        ' Examples: "None" gives bProxy False and bLogin False. "Socks 4a" gives True and False.
        ' Any type not starting with "Socks 4" gives True and True.
        Dim bProxy As Boolean = (cmbProxyType.Text <> "None")
        Dim bLogin As Boolean = bProxy And Not cmbProxyType.Text.StartsWith("Socks 4")

        For Each ctl As Control In New Control() {lblProxyHost, txtProxyHost, picProxyHost, lblProxyPort, txtProxyPort, picProxyPort}
            ctl.Visible = bProxy
        Next
        For Each ctl As Control In New Control() {lblProxyUsername, txtProxyUsername, picProxyUsername, lblProxyPassword, txtProxyPassword, picProxyPassword}
            ctl.Visible = bLogin
        Next
    End Sub

    Private Sub cmdBrowseLogfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseLogfile.Click
        ' Seeding FileName opens the dialog on the current path; the box changes only when the
        ' user confirms with OK.
        SaveFileDialog1.FileName = txtLogfile.Text
        ' The first filter, *.log, is the one selected when the dialog opens.
        SaveFileDialog1.Filter = "Log Files (*.log)|*.log|All Files (*.*)|*.*"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtLogfile.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub cmdBrowseSourceUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseSourceUpload.Click
        ' The current path is offered as the starting file, and Cancel keeps it.
        OpenFileDialog.FileName = txtSourceUpload.Text
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then txtSourceUpload.Text = OpenFileDialog.FileName
    End Sub

    ''' <summary>
    ''' The list opens on the user's personal store (its stores are listed only with all names). The
    ''' run looks the certificate up by its name (slot 33) in the store slot 32 names "location:store".
    ''' </summary>
    Private Sub cmdSelectCertificate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelectCertificate.Click
        ' Cancelling the list leaves both the stored store and the certificate name as they were.
        With New CertificateListForm(False, True, Briderix.PowerTCP.Ftp.CertificateStoreLocation.CurrentUser, Briderix.PowerTCP.Ftp.CertificateStoreName.My)
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' This "location:store" text is what cmdOk saves in slot 32, and the name in the
                ' next line goes to slot 33.
                lCertificateInfo = .storeLocation & ":" & .storeName
                txtCertificate.Text = .SelectedCertificate.Name
            End If
        End With
    End Sub

#End Region

End Class
