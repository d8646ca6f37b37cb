' Builds the FTP trigger setup form's behaviour: it packs every control's value into the shared
' gData array, and adjusts which proxy, security and logfile controls are shown or enabled. The
' icon handlers focus their text box and open the shared gCMmain context menu next to the icon.
' Choosing a security mode presets the port, and picking a certificate fills lCertificateInfo for
' the next save. The test button runs SaveSettings(True) before TriggerFTP, because TriggerFTP
' reads its settings from gData and must not get the PWIDENT suffix on passwords.
#Region " Imports "

Imports Oracle.DataAccess.Client
Imports ExportDLL.CommonFunctions
Imports System.IO
Imports Briderix.PowerTCP.Ftp
Imports ExportDLL.clsMail

#End Region

Partial Public Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Private Functions "

    ''' <summary>
    ''' Rebuilds gData from scratch in a fixed slot order, so each index always holds the same
    ''' setting. With bNoPWIDENT False, PWIDENT is appended to both password slots (3 and 22);
    ''' cmdTest_Click passes True to send the passwords as typed.
    ''' </summary>
    Private Sub SaveSettings(Optional ByVal bNoPWIDENT As Boolean = False)

        ' ReDim without Preserve throws away the previous contents and gives 28 slots, indices 0
        ' to 27, one for each setting filled below.
        ReDim gData(27)

        gData(0) = gTriggerName
        gData(1) = txtHostname.Text
        gData(2) = txtUsername.Text
        gData(3) = txtPassword.Text
        If Not bNoPWIDENT Then
            gData(3) &= PWIDENT
        End If
        gData(4) = txtPort.Text
        gData(5) = txtRootPath.Text
        gData(6) = txtSearchPattern.Text
        ' The subdirectory flag is stored as "YES"/"NO", while the other check boxes below use
        ' "True"/"False", so readers of gData must expect both styles.
        If chkIncludeSubdir.Checked Then
            gData(7) = "YES"
        Else
            gData(7) = "NO"
        End If
        gData(8) = txtTimeout.Text
        If chkPassive.Checked Then
            gData(9) = "True"
        Else
            gData(9) = "False"
        End If
        If chkCreateLogfile.Checked Then
            gData(10) = "True"
        Else
            gData(10) = "False"
        End If
        gData(11) = txtLogfile.Text
        gData(12) = cmbSecurity.Text
        If chkIgnoreCA.Checked Then
            gData(13) = "True"
        Else
            gData(13) = "False"
        End If
        If chkIgnoreName.Checked Then
            gData(14) = "True"
        Else
            gData(14) = "False"
        End If
        If chkIgnoreDate.Checked Then
            gData(15) = "True"
        Else
            gData(15) = "False"
        End If
        ' lCertificateInfo is the "location\store" string set by cmdSelectCertificate_Click; it
        ' stays at its previous value if no certificate was picked in this session.
        gData(16) = lCertificateInfo
        gData(17) = txtCertificate.Text
        gData(18) = cmbProxyType.Text
        gData(19) = txtProxyHost.Text
        gData(20) = txtProxyPort.Text
        gData(21) = txtProxyUsername.Text
        gData(22) = txtProxyPassword.Text
        If Not bNoPWIDENT Then
            gData(22) &= PWIDENT
        End If
        ' Any state other than optFTP checked is saved as "SFTP".
        If optFTP.Checked Then
            gData(23) = "FTP"
        Else
            gData(23) = "SFTP"
        End If
        gData(24) = cmbAuthenticationType.Text
        gData(25) = txtPrivateKeyFile.Text
        gData(26) = txtPassphrase.Text
        ' Slot 27 is a four-character bit string in V3, V4, V5, V6 order; for example, V3 and V5
        ' checked with V4 and V6 clear gives "1010".
        If chkV3.Checked Then
            gData(27) = "1"
        Else
            gData(27) = "0"
        End If
        If chkV4.Checked Then
            gData(27) &= "1"
        Else
            gData(27) &= "0"
        End If
        If chkV5.Checked Then
            gData(27) &= "1"
        Else
            gData(27) &= "0"
        End If
        If chkV6.Checked Then
            gData(27) &= "1"
        Else
            gData(27) &= "0"
        End If

	End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Setting DialogResult closes a modally shown form without running SaveSettings.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    ''' <summary>
    ''' Shows only the proxy fields each proxy type uses: none for an empty choice,
    ''' host/port/username for CONNECT, host/port for SOCKS 4, and all four for the other listed
    ''' types. Text that matches no case leaves the current visibility unchanged.
    ''' </summary>
    Private Sub cmbProxyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProxyType.SelectedIndexChanged

        Select Case cmbProxyType.Text

            Case ""

                picProxyHost.Visible = False
                txtProxyHost.Visible = False
                lblProxyHost.Visible = False

                picProxyPort.Visible = False
                txtProxyPort.Visible = False
                lblProxyPort.Visible = False

                picProxyUsername.Visible = False
                txtProxyUsername.Visible = False
                lblProxyUsername.Visible = False

                picProxyPassword.Visible = False
                txtProxyPassword.Visible = False
                lblProxyPassword.Visible = False

            Case "CONNECT"

                picProxyHost.Visible = True
                txtProxyHost.Visible = True
                lblProxyHost.Visible = True

                picProxyPort.Visible = True
                txtProxyPort.Visible = True
                lblProxyPort.Visible = True

                picProxyUsername.Visible = True
                txtProxyUsername.Visible = True
                lblProxyUsername.Visible = True

                picProxyPassword.Visible = False
                txtProxyPassword.Visible = False
                lblProxyPassword.Visible = False

            Case "SOCKS 5", "SITE", "USER", "FTP Proxy"

                picProxyHost.Visible = True
                txtProxyHost.Visible = True
                lblProxyHost.Visible = True

                picProxyPort.Visible = True
                txtProxyPort.Visible = True
                lblProxyPort.Visible = True

                picProxyUsername.Visible = True
                txtProxyUsername.Visible = True
                lblProxyUsername.Visible = True

                picProxyPassword.Visible = True
                txtProxyPassword.Visible = True
                lblProxyPassword.Visible = True

            Case "SOCKS 4"

                picProxyHost.Visible = True
                txtProxyHost.Visible = True
                lblProxyHost.Visible = True

                picProxyPort.Visible = True
                txtProxyPort.Visible = True
                lblProxyPort.Visible = True

                picProxyUsername.Visible = False
                txtProxyUsername.Visible = False
                lblProxyUsername.Visible = False

                picProxyPassword.Visible = False
                txtProxyPassword.Visible = False
                lblProxyPassword.Visible = False

        End Select

    End Sub

    ''' <summary>
    ''' Each icon MouseDown handler in this group moves focus to its text box first, so the shared
    ''' context menu opens at the click point and acts on that field.
    ''' </summary>
    Private Sub picHostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown

        txtHostname.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown

        txtUsername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown

        txtPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPort.MouseDown

        txtPort.Focus()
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

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown

        txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyHost_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyHost.MouseDown

        txtProxyHost.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyPort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPort.MouseDown

        txtProxyPort.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyUsername.MouseDown

        txtProxyUsername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPassword.MouseDown

        txtProxyPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' Overwrites the port with 21 for plain or FTPS modes and 22 for the SSH-based modes; any
    ''' other text keeps the port the user typed.
    ''' </summary>
    Private Sub cmbSecurity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSecurity.SelectedIndexChanged

        Select Case cmbSecurity.Text
            Case (Briderix.PowerTCP.Ftp.Security.None).ToString, (Briderix.PowerTCP.Ftp.Security.FTPSControlAndData).ToString, (Briderix.PowerTCP.Ftp.Security.FTPSData).ToString
                txtPort.Text = "21"
            Case (Briderix.PowerTCP.Ftp.Security.SecureFTPClient).ToString, (Briderix.PowerTCP.Ftp.Security.SSHSubsystem).ToString, (Briderix.PowerTCP.Ftp.Security.SSHCommand).ToString, (Briderix.PowerTCP.Ftp.Security.SSHWithSFTP).ToString
                txtPort.Text = "22"

        End Select

        ' The security panel is disabled only when the text equals the name of
        ' SecureProtocol.None, and is enabled for every other choice.
        Select Case cmbSecurity.Text
            Case (SecureProtocol.None).ToString

                panelSecurity.Enabled = False

            Case Else

                panelSecurity.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Keeps the logfile path, its icon and the browse button usable only while logging is switched
    ''' on.
    ''' </summary>
    Private Sub chkCreateLogfile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateLogfile.CheckedChanged

        picLogfile.Enabled = chkCreateLogfile.Checked
        txtLogfile.Enabled = chkCreateLogfile.Checked
        cmdBrowseLogfile.Enabled = chkCreateLogfile.Checked

    End Sub

    Private Sub picLogfile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLogfile.MouseDown

        txtLogfile.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPort_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        txtPort.Focus()

        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub cmdBrowseLogfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseLogfile.Click

        With SaveFileDialog1

            ' A path containing "%" is not split into folder and name; the dialog then opens with
            ' an empty file name.
            If txtLogfile.Text <> "" And Not txtLogfile.Text.Contains("%") Then

                ' For a bare file name, GetDirectoryName returns an empty string, so the dialog
                ' falls back to its default folder.
                .InitialDirectory = Path.GetDirectoryName(txtLogfile.Text)
                .FileName = Path.GetFileName(txtLogfile.Text)

            Else

                .FileName = ""

            End If
            .Filter = "Log Files (*.log)|*.log|All Files (*.*)|*.*"

            ' The text box changes only on OK; cancelling keeps the old path.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                txtLogfile.Text = .FileName

            End If

        End With

    End Sub


    Private Sub cmdSelectCertificate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectCertificate.Click

        ' Lists certificates from the current user's personal ("My") store.
        With New CertificateListForm(False, False, CertificateStoreLocation.CurrentUser, CertificateStoreName.My)
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Both values are saved later by SaveSettings: this one in slot 16 and the
                ' certificate name in slot 17.
                lCertificateInfo = .storeLocation & "\" & .store.Name
                txtCertificate.Text = .SelectedCertificate.Name
            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs the login test synchronously on the UI thread, which is why the wait cursor is set and
    ''' the status bar is repainted first.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click

        Me.Cursor = Cursors.WaitCursor
        txtStatusInfo.Text = "Testing connection..."
        sbStatus.Refresh()
        ' Passing True keeps PWIDENT off the passwords, so TriggerFTP gets them exactly as typed.
        ' This call replaces gData with the current form values, unsaved edits included.
        SaveSettings(True)

        'Test the connection to the server specified...
        Dim bResult As Boolean = TriggerFTP(gData)

        ' The outcome appears both in the status text and in a message box, as the Boolean's text
        ' "True" or "False".
        Me.Cursor = Cursors.Default
        txtStatusInfo.Text = "The Trigger FTP login returned: " & bResult.ToString()
        MessageBox.Show(bResult.ToString(), "Trigger", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub


#End Region

End Class
