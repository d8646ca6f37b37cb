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

    Private Sub cmdBrowsePrivateKeyFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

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

    Private Sub optSFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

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
