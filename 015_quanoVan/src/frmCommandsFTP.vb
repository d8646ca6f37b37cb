Option Explicit On

Imports ComponentFactory.Krypton.Toolkit
Imports Briderix.PowerTCP.Ftp

Partial Public Class frmCommandsFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Fills the dialog from gData, whose slots have fixed meanings: 0-5 are credentials, 6-14
    ''' depend on the command, and 16-24 are shared options. Slots up to 24 are read whatever the
    ''' command, so gData needs at least 25 entries.
    ''' </summary>
    Private Sub frmCommandsFTP_Load(sender As System.Object, e As System.EventArgs)

        Dim overwriteOption As String = ""

        ' Default transfer mode, set before the command branch so the rename case can replace it.
        ' A non-empty gData(18) later overrides both.
        cmbTransferMode.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28266)

        ' Shows only the icons, pages and options that fit the command. With no Case Else, an
        ' unmatched name leaves the designer's visibility as it is.
        Select Case gCommandName

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28280)
                picIcon.Visible = False
                picSecure.Visible = False
                picUpload.Visible = False
                picSecureUpload.Visible = False
                picIconRename.Visible = True
                chkAutoDelete.Visible = False
                chkKeepDirs.Visible = False
                pageRename.Visible = True
                pageSource.Visible = False
                pageSourceUpload.Visible = False
                pageDestination.Visible = False
                pageDestinationUpload.Visible = False
                lblThrottle.Visible = False
                lblThrottle2.Visible = False
                picThrottle.Visible = False
                txtThrottle.Visible = False
                lblTransferMode.Visible = False
                cmbTransferMode.Visible = False
                cmbTransferMode.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28304)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28318)
                picIcon.Visible = True
                picSecure.Visible = False
                picUpload.Visible = False
                picSecureUpload.Visible = False
                picIconRename.Visible = False

                ' SHOW ONLY DESTINATION SOURCE PAGES
                chkAutoDelete.Visible = True
                chkKeepDirs.Visible = True
                pageRename.Visible = False
                pageSource.Visible = True
                pageSourceUpload.Visible = False
                pageDestination.Visible = True
                pageDestinationUpload.Visible = False

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28346)
                picIcon.Visible = False
                picSecure.Visible = False
                picUpload.Visible = True
                picSecureUpload.Visible = False
                picIconRename.Visible = False

                '  SHOW ONLY SOURCE UPLOAD DESTINATION UPLOAD PAGES
                chkAutoDelete.Visible = False
                chkKeepDirs.Visible = False
                pageRename.Visible = False
                pageSource.Visible = False
                pageSourceUpload.Visible = True
                pageDestination.Visible = False
                pageDestinationUpload.Visible = True

        End Select

        ' Defaults go in before the saved data so that an empty gData(3) or gData(23) keeps them.
        cmbAuthenticationType.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28370)
        txtPort.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28390)

        ' SETUP THE CREDENTIALS
        txtHostname.Text = gData(0)
        txtUsername.Text = gData(1)
        txtPassword.Text = gData(2)
        If gData(3) <> "" Then cmbAuthenticationType.Text = gData(3)
        txtPrivateKeyFile.Text = gData(4)
        txtPassphrase.Text = gData(5)

        ' Slot 6 onward means something different for each command, so one layout must not be read
        ' with another command's indexes.
        Select Case gCommandName

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28398)
                txtRenameSource.Text = gData(6)
                txtRenameDestination.Text = gData(7)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28422)
                txtSourceUpload.Text = gData(6)
                If gData(7) <> "" Then txtSearchPattern.Text = gData(7)
                txtDestinationFolder.Text = gData(8)

                ' CBool accepts "True"/"False" or numeric text. Empty keeps the designer state.
                ' Any other text throws InvalidCastException.
                If gData(9) <> "" Then chkIncludeSubdir.Checked = CBool(gData(9))
                If gData(10) <> "" Then chkProcesAllFiles.Checked = CBool(gData(10))
                overwriteOption = gData(11)

                ' Anything other than the matched value, including an empty slot, selects replace.
                ' Exactly one overwrite radio always ends up checked.
                If overwriteOption = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28450) Then
                    optOverwriteSkip.Checked = True
                Else
                    optOverwriteOverwrite.Checked = True
                End If

                If gData(12) <> "" Then chkAutoDelete.Checked = CBool(gData(12))
                If gData(13) <> "" Then chkKeepDirs.Checked = CBool(gData(13))
                If gData(14) <> "" Then txtThrottle.Text = gData(14)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28462)
                txtSourceUpload.Text = gData(6)
                txtDestinationUpload.Text = gData(7)

                If gData(8) <> "" Then chkCreateDirUpload.Checked = CBool(gData(8))
                txtDestinationFilename.Text = gData(9)
                ' The throttle is read from gData(10) and again from gData(14). A non-empty
                ' gData(14) wins.
                If gData(10) <> "" Then txtThrottle.Text = gData(10)

                ' Unlike the download overwrite rule, an empty slot here leaves both radios in
                ' their designer state.
                If gData(11) <> "" Then
                    If gData(11) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28486) Then
                        optRemoteExistsOverwrite.Checked = True
                    Else

                        ' IF THE DEFAULT OPTION IS NOT OVERWRITE, IT IS SKIP SO SET THAT AS DEFAULT
                        optRemoteExistsSkip.Checked = True

                    End If
                End If

                If gData(12) <> "" Then chkUploadIncludeSubdir.Checked = CBool(gData(12))
                If gData(13) <> "" Then chkUploadMulti.Checked = CBool(gData(13))
                If gData(14) <> "" Then txtThrottle.Text = gData(14)

        End Select

        ' LOAD IN ADDITIONAL SETTINGS
        If gData(16) <> "" Then txtRetries.Text = gData(16)
        If gData(17) <> "" Then chkVerboseLogging.Checked = CBool(gData(17))
        If gData(18) <> "" Then cmbTransferMode.Text = gData(18)
        ' gData(19) holds one digit per protocol version, in the order V3, V4, V5, V6. A zero
        ' digit unchecks the box and any other digit checks it, so "1010" checks V3 and V5. A
        ' value shorter than four characters makes Substring throw ArgumentOutOfRangeException. A
        ' non-digit character makes CInt throw InvalidCastException.
        If gData(19) <> "" Then
            chkV3.Checked = CInt(gData(19).Substring(0, 1))
            chkV4.Checked = CInt(gData(19).Substring(1, 1))
            chkV5.Checked = CInt(gData(19).Substring(2, 1))
            chkV6.Checked = CInt(gData(19).Substring(3, 1))
        End If
        If gData(20) <> "" Then chkRename.Checked = CBool(gData(20))
        ' Assigned even when empty, so a blank slot clears any temp file name.
        txtTempfile.Text = gData(21)
        If gData(22) <> "" Then chkGenerateFilename.Checked = CBool(gData(22))

        If gData(23) <> "" Then txtPort.Text = gData(23)
        If gData(24) <> "" Then chkRemoveDir.Checked = CBool(gData(24))

    End Sub

End Class
