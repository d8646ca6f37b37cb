Imports System.Data.SqlClient

Imports Briderix.PowerTCP

Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient

Partial Public Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Download"

    ''' <summary>
    ''' Runs on load. It fills the security list, shows only the fields that fit the current step,
    ''' then copies the stored settings in gData into the controls. gData is read at indexes 0 to
    ''' 37.
    ''' </summary>
    Private Sub frmCommandFTPdownload_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The entries are the enum names of the Ftp.Security values, added in the order 0, 5, 6,
        ' 2, 3, 4, 1, 7. The list is in display order, not numeric order, so an entry's position
        ' in the list is not its enum value.
        With cmbSecurity
            .Items.Add(CType(0, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(5, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(6, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(2, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(3, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(4, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(1, Briderix.PowerTCP.Ftp.Security).ToString)
            .Items.Add(CType(7, Briderix.PowerTCP.Ftp.Security).ToString)
        End With

        ' Each case sets the same set of controls, so the layout depends only on gCommandName. If
        ' no case matches, the controls keep their designer visibility.
        Select Case gCommandName
            ' This layout shows the rename page and hides the source and destination pages and the
            ' transfer options.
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

                ' The default security is the name of enum value 1. A non-empty gData(19) replaces
                ' it further down.
                cmbSecurity.Text = CType(1, Briderix.PowerTCP.Ftp.Security).ToString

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

            ' This layout shows the download pages together with auto-delete, directory and
            ' stable-time options.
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

                cmbSecurity.Text = CType(1, Briderix.PowerTCP.Ftp.Security).ToString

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

            ' This layout shows the upload pages and hides the download-only options.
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

                cmbSecurity.Text = CType(1, Briderix.PowerTCP.Ftp.Security).ToString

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

        ' The defaults are set before the stored values are read, so a non-empty stored value
        ' wins.
        cmbTransferMode.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19684)

        cmbProxyType.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19698)

        ' Definovat
        If (gData(19) <> "") Then cmbSecurity.Text = gData(19)

        If (gData(20) <> "") Then chkIgnoreCA.Checked = CBool(gData(20))
        If (gData(21) <> "") Then chkIgnoreName.Checked = CBool(gData(21))

        If (gData(22) <> "") Then chkCreateDirUpload.Checked = CBool(gData(22))

        If (gData(10) <> "") Then txtBlocksize.Text = gData(10)
        If (gData(11) <> "") Then txtThrottle.Text = gData(11)
        If (gData(12) <> "") Then txtRetries.Text = gData(12)
        If (gData(13) <> "") Then cmbTransferMode.Text = gData(13)

        ' A non-empty gData(17) below sets this same check box again, and the later value wins.
        If (gData(14) <> "") Then chkKeepDirs.Checked = CBool(gData(14))

        If (gData(15) <> "") Then chkRemoveDir.Checked = CBool(gData(15))
        If (gData(16) <> "") Then chkAutoDelete.Checked = CBool(gData(16))

        If (gData(17) <> "") Then chkKeepDirs.Checked = CBool(gData(17))
        If (gData(18) <> "") Then chkCreateLogfile.Checked = CBool(gData(18))

        ' This overwrites the throttle value taken from gData(11) when gData(28) is not empty.
        If (gData(28) <> "") Then txtThrottle.Text = gData(28)

        If (gData(23) <> "") Then cmbProxyType.Text = gData(23)
        ' Unlike the guarded fields, these are assigned directly, so an empty stored value clears
        ' the box.
        txtProxyHost.Text = gData(24)
        If (gData(25) <> "") Then txtProxyPort.Text = gData(25)
        txtProxyUsername.Text = gData(26)
        txtProxyPassword.Text = gData(27)

        txtHostname.Text = gData(0)
        txtUsername.Text = gData(1)
        txtPassword.Text = gData(2)

        If (gData(3) <> "") Then txtPort.Text = gData(3)

        ' Slots 4 to 9 are shared. Their meaning depends on which branch matches here. These keys
        ' are compared on their own and are not the keys of the layout Select above.
        Select Case gCommandName
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19710)
                txtRenameSource.Text = gData(4)
                txtRenameDestination.Text = gData(5)

            ' For this step, gData(4) is the remote root path and gData(8) is the local
            ' destination folder.
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19734)
                txtRootPath.Text = gData(4)
                If (gData(5) <> "") Then txtSearchPattern.Text = gData(5)
                If (gData(6) <> "") Then chkIncludeSubdir.Checked = CBool(gData(6))
                If (gData(7) <> "") Then chkProcesAllFiles.Checked = CBool(gData(7))

                txtDestinationFolder.Text = gData(8)
                ' Only an exact match selects overwrite. Any other value, including empty, selects
                ' skip.
                If (gData(9) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19762)) Then
                    optOverwriteOverwrite.Checked = True
                Else
                    optOverwriteSkip.Checked = True
                End If

            ' A non-empty gData(6) here replaces the create-directory flag already set from
            ' gData(22).
            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(19784)
                txtSourceUpload.Text = gData(4)
                txtDestinationUpload.Text = gData(5)

                If (gData(6) <> "") Then chkCreateDirUpload.Checked = CBool(gData(6))
                txtDestinationFilename.Text = gData(7)

        End Select

        ' Všeobecné definovanie
        txtLogfile.Text = gData(29)

        If (gData(30) <> "") Then chkCheckStableTime.Checked = CBool(gData(30))
        If (gData(31) <> "") Then txtStableTime.Text = gData(31)

        ' This is kept in a field rather than shown in a control.
        lCertificateInfo = gData(32)
        txtCertificate.Text = gData(33)
        If (gData(34) <> "") Then chkUseControlAddress.Checked = CBool(gData(34))
        If (gData(35) <> "") Then chkRename.Checked = CBool(gData(35))
        txtTempfile.Text = gData(36)
        If (gData(37) <> "") Then chkGenerateFilename.Checked = CBool(gData(37))
    End Sub

#End Region

End Class
