Imports System.IO
Imports ComponentFactory.Krypton.Navigator


Partial Public Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmbAuthenticationType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAuthenticationType.SelectedIndexChanged

        Dim bVisibility As Boolean

        ' Matches on the displayed text, so any other choice hides all key-file fields.
        Select Case cmbAuthenticationType.Text

            Case modShared.esmi("ZXc587")
                bVisibility = True

            Case Else
                bVisibility = False

        End Select

        cmdGenerateKeypair.Visible = bVisibility

        picPrivateKeyFile.Visible = bVisibility
        txtPrivateKeyFile.Visible = bVisibility
        cmdBrowsePrivateKeyFile.Visible = bVisibility
        lblP1.Visible = bVisibility
        picPassphrase.Visible = bVisibility
        txtPassphrase.Visible = bVisibility
        lblP2.Visible = bVisibility

    End Sub

    Private Sub cmdBrowsePrivateKeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePrivateKeyFile.Click

        Dim OFD As OpenFileDialog

        OFD = OpenFileDialog1

        ' Only seed the dialog from a non-empty path that lacks this marker; otherwise clear the
        ' file name so an earlier pick does not carry over.
        If txtPrivateKeyFile.Text <> "" And Not txtPrivateKeyFile.Text.Contains(modShared.esmi("<838?" & ChrW(532) & "I")) = True Then

            OFD.InitialDirectory = Path.GetDirectoryName(txtPrivateKeyFile.Text)
            OFD.FileName = Path.GetFileName(txtPrivateKeyFile.Text)

        Else

            OFD.FileName = ""

        End If

        If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then

            txtPrivateKeyFile.Text = OFD.FileName

        End If

        ' Drops only the local reference; the form's OpenFileDialog1 stays alive for reuse.
        OFD = Nothing

    End Sub

    Private Sub cmdGenerateKeypair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateKeypair.Click

        ' Run the external generator if it ships beside the application; otherwise fall back to
        ' the built-in routine.
        If File.Exists(Application.StartupPath & modShared.esmi(",)2" & Chr(522) & "")) Then

            Process.Start(Application.StartupPath & modShared.esmi("Cs5D" & Chr(528) & ":"))

        Else

            createSSHkeypair()

        End If

    End Sub

    ''' <summary>
    ''' Makes an RSA key pair: the private key (PEM, encrypted with AES-128-CBC under the passphrase
    ''' when one is typed) goes to the file the user picks, the public key in OpenSSH form beside it (.pub).
    ''' </summary>
    Private Sub createSSHkeypair()

        With SaveFileDialog1
            .FileName = ""
            .Filter = "Private key files (*.pem)|*.pem|All Files (*.*)|*.*"
            If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

            Dim k As System.Security.Cryptography.RSAParameters
            Using rsa As New System.Security.Cryptography.RSACryptoServiceProvider(2048)
                rsa.PersistKeyInCsp = False
                k = rsa.ExportParameters(True)
            End Using
            ' PKCS#1 RSAPrivateKey: version 0, n, e, d, p, q, d mod (p-1), d mod (q-1), q^-1 mod p
            Dim der() As Byte = DerElement(&H30, {DerElement(2, {0}), DerInteger(k.Modulus), DerInteger(k.Exponent), DerInteger(k.D), DerInteger(k.P), DerInteger(k.Q), DerInteger(k.DP), DerInteger(k.DQ), DerInteger(k.InverseQ)}.SelectMany(Function(x) x).ToArray())
            Dim header As String = ""
            If txtPassphrase.Text <> "" Then
                Dim iv(15) As Byte
                System.Security.Cryptography.RandomNumberGenerator.Create().GetBytes(iv)
                Using aes As System.Security.Cryptography.Aes = System.Security.Cryptography.Aes.Create()
                    ' OpenSSL's key from passphrase and salt (the first 8 bytes of the IV): MD5(passphrase & salt)
                    aes.Key = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(txtPassphrase.Text).Concat(iv.Take(8)).ToArray())
                    aes.IV = iv
                    der = aes.CreateEncryptor().TransformFinalBlock(der, 0, der.Length)
                End Using
                header = "Proc-Type: 4,ENCRYPTED" & vbLf & "DEK-Info: AES-128-CBC," & BitConverter.ToString(iv).Replace("-", "") & vbLf & vbLf
            End If
            File.WriteAllText(.FileName, "-----BEGIN RSA PRIVATE KEY-----" & vbLf & header & Convert.ToBase64String(der, Base64FormattingOptions.InsertLineBreaks).Replace(vbCrLf, vbLf) & vbLf & "-----END RSA PRIVATE KEY-----" & vbLf)

            ' OpenSSH public key: string "ssh-rsa", mpint e, mpint n
            Dim blob() As Byte = {SshString(System.Text.Encoding.ASCII.GetBytes("ssh-rsa")), SshString(DerInteger(k.Exponent).Skip(2).ToArray()), SshString(DerInteger(k.Modulus).Skip(4).ToArray())}.SelectMany(Function(x) x).ToArray()
            File.WriteAllText(.FileName & ".pub", "ssh-rsa " & Convert.ToBase64String(blob) & " " & Environment.UserName & vbLf)
            txtPrivateKeyFile.Text = .FileName
        End With

    End Sub

    Private Shared Function DerElement(ByVal tag As Byte, ByVal content() As Byte) As Byte()
        Dim length() As Byte
        If content.Length < &H80 Then
            length = {CByte(content.Length)}
        Else
            length = {&H82, CByte(content.Length >> 8), CByte(content.Length And &HFF)}
        End If
        Return {tag}.Concat(length).Concat(content).ToArray()
    End Function

    ''' <summary>An unsigned big-endian number as a DER INTEGER (a leading 0 keeps it positive).</summary>
    Private Shared Function DerInteger(ByVal value() As Byte) As Byte()
        If (value(0) And &H80) <> 0 Then value = {CByte(0)}.Concat(value).ToArray()
        Return DerElement(2, value)
    End Function

    Private Shared Function SshString(ByVal value() As Byte) As Byte()
        Return {CByte(value.Length >> 24), CByte((value.Length >> 16) And &HFF), CByte((value.Length >> 8) And &HFF), CByte(value.Length And &HFF)}.Concat(value).ToArray()
    End Function

    Private Sub picPassphrase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassphrase.MouseDown

        ' Focus the text box first so it is the active control when the menu opens.
        txtPassphrase.Focus()

        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPrivateKeyFile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPrivateKeyFile.MouseDown

        txtPrivateKeyFile.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub optFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFTP.CheckedChanged

        Dim SecuritySetting As String

        ' The SFTP handler mirrors these visibility settings, so keep both in step.
        Me.pageSecurity.Visible = True
        Me.pageSecuritySFTP.Visible = False

        Me.navSFTPversions.Visible = False
        Me.chkCreateLogfile.Visible = True
        Me.picLogfile.Visible = True
        Me.txtLogfile.Visible = True
        Me.cmdBrowseLogfile.Visible = True
        Me.chkPassive.Visible = True
        Me.pageProxy.Visible = True

        SecuritySetting = cmbSecurity.Text

        ' The combo holds enum names, so each value is compared by its ToString text. A value in
        ' neither group leaves the port unchanged.
        If SecuritySetting = Briderix.PowerTCP.Ftp.Security.None.ToString OrElse _
            SecuritySetting = CType(3, Briderix.PowerTCP.Ftp.Security).ToString OrElse _
            SecuritySetting = CType(4, Briderix.PowerTCP.Ftp.Security).ToString OrElse _
            SecuritySetting = CType(2, Briderix.PowerTCP.Ftp.Security).ToString Then

            txtPort.Text = modShared.esmi("80857`32")

        ElseIf SecuritySetting = CType(1, Briderix.PowerTCP.Ftp.Security).ToString OrElse _
            SecuritySetting = CType(5, Briderix.PowerTCP.Ftp.Security).ToString OrElse _
            SecuritySetting = CType(6, Briderix.PowerTCP.Ftp.Security).ToString Then

            txtPort.Text = modShared.esmi("80857`40")

        End If

    End Sub

    Private Sub optSFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSFTP.CheckedChanged

        Me.pageSecurity.Visible = False
        Me.pageSecuritySFTP.Visible = True

        Me.navSFTPversions.Visible = True
        Me.chkCreateLogfile.Visible = False
        Me.picLogfile.Visible = False
        Me.txtLogfile.Visible = False
        Me.cmdBrowseLogfile.Visible = False
        Me.chkPassive.Visible = False
        Me.pageProxy.Visible = False

        ' SFTP clears the port instead of applying a default.
        txtPort.Text = ""

    End Sub


End Class
