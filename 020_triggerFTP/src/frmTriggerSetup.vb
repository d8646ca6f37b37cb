' A setup dialog for a file-transfer trigger: on load it fills the security list, applies
' defaults, then copies each slot of the shared gData array into its matching control. Clicking OK
' hands off to SaveSettings(False) and closes the dialog with an OK result, so gData must already
' hold the stored values before the form loads.
Imports Briderix.PowerTCP.Ftp

Partial Public Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Many slots are applied only when non-empty, so a blank slot keeps the default or designer
    ''' value; the text fields assigned directly are cleared by a blank slot.
    ''' </summary>
    Private Sub frmTriggerSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim securityList As ComponentFactory.Krypton.Toolkit.KryptonComboBox

        With Me
            securityList = .cmbSecurity

            securityList.Items.Add(Security.None.ToString)
            securityList.Items.Add(Security.SSL.ToString)
            securityList.Items.Add(Security.TLS.ToString)
            securityList.Items.Add(Security.Explicit.ToString)
            securityList.Items.Add(Security.Implicit.ToString)
            securityList.Items.Add(Security.SSH.ToString)
            securityList.Items.Add(CType(1, Security).ToString)
            securityList.Items.Add(Security.Sftp.ToString)
            securityList = Nothing

            .cmbAuthenticationType.Text = sFtpauthenticationtypes(0)

            ' These defaults must come before the gData overrides below, which replace them only
            ' when a stored value exists.
            .cmbSecurity.Text = Security.None.ToString
            .cmbProxyType.Text = sProxyTypes(0)

            If gData(12) <> "" Then .cmbSecurity.Text = gData(12)
            If gData(13) <> "" Then .chkIgnoreCA.Checked = CBool(gData(13))
            If gData(14) <> "" Then .chkIgnoreName.Checked = CBool(gData(14))
            If gData(15) <> "" Then .chkIgnoreDate.Checked = CBool(gData(15))

            lCertificateInfo = gData(16)
            .txtCertificate.Text = gData(17)

            If gData(18) <> "" Then .cmbProxyType.Text = gData(18)
            .txtProxyHost.Text = gData(19)
            If gData(20) <> "" Then .txtProxyPort.Text = gData(20)
            .txtProxyUsername.Text = gData(21)
            ' Stored passwords carry the PWIDENT marker, which is removed before display.
            .txtProxyPassword.Text = Replace(gData(22), PWIDENT, "")

            .txtHostname.Text = gData(1)
            .txtUsername.Text = gData(2)
            .txtPassword.Text = Replace(gData(3), PWIDENT, "")

            If gData(4) <> "" Then .txtPort.Text = gData(4)
            .txtRootPath.Text = gData(5)

            If gData(6) <> "" Then .txtSearchPattern.Text = gData(6)

            ' Only the exact text "YES" checks the box; any other non-empty value unchecks it.
            If gData(7) <> "" Then .chkIncludeSubdir.Checked = (gData(7) = "YES")
            If gData(8) <> "" Then .txtTimeout.Text = gData(8)
            If gData(9) <> "" Then .chkPassive.Checked = CBool(gData(9))
            If gData(10) <> "" Then .chkCreateLogfile.Checked = CBool(gData(10))

            .txtLogfile.Text = gData(11)

            ' Anything other than "FTP" or "SFTP", including an empty value, falls back to FTP.
            Select Case gData(23)
                Case "FTP"
                    .optFTP.Checked = True
                Case "SFTP"
                    .optSFTP.Checked = True
                Case Else
                    .optFTP.Checked = True
            End Select

            If gData(24) <> "" Then
                .cmbAuthenticationType.Text = gData(24)
            End If

            .txtPrivateKeyFile.Text = gData(25)
            .txtPassphrase.Text = gData(26)

            ' Slot 27 holds one digit per version flag, read through CBool; "1010" checks V3 and
            ' V5. A value shorter than four characters throws on Substring.
            If gData(27) <> "" Then
                .chkV3.Checked = CBool(gData(27).Substring(0, 1))
                .chkV4.Checked = CBool(gData(27).Substring(1, 1))
                .chkV5.Checked = CBool(gData(27).Substring(2, 1))
                .chkV6.Checked = CBool(gData(27).Substring(3, 1))
            End If
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Setting DialogResult to OK closes a modally shown form.
        SaveSettings(False)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
