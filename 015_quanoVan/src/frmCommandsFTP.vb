' Edits the settings of one FTP command held in the shared gData string array, with gCommandName
' choosing which of three layouts is shown. The Load fills the dialog from gData: fixed defaults
' first, then connection slots 0 to 5, command-specific slots 6 to 14, and common slots 16 to 24,
' many of them overriding a default only when non-empty. OK rebuilds gData from the controls in
' the same slot order and closes with OK; Cancel closes without touching gData. The remaining
' handlers keep dependent controls visible or enabled and fill text boxes from pickers.
Option Explicit On

Imports ComponentFactory.Krypton.Toolkit
Imports Briderix.PowerTCP.Ftp

Partial Public Class frmCommandsFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Reads gData indices 0 to 24, so the array must hold at least 25 entries or an index
    ''' exception is raised. A Nothing entry compares equal to the empty string in these tests, so
    ''' it counts as empty.
    ''' </summary>
    Private Sub frmCommandsFTP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim overwriteOption As String = ""

        ' Default transfer mode; slot 18 replaces it further down when non-empty.
        cmbTransferMode.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28266)

        ' The first Select only switches visibility. The rename, download and upload layouts each
        ' show their own icon, pages and options, and a name matching no case leaves the designer
        ' layout.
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
                ' The rename layout hides the transfer-mode box but still resets its text, which
                ' slot 18 can override further down.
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

        ' These defaults are set before the credentials are read, so slots 3 and 23 replace them
        ' only when non-empty.
        cmbAuthenticationType.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28370)
        txtPort.Text = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28390)

        ' SETUP THE CREDENTIALS
        txtHostname.Text = gData(0)
        txtUsername.Text = gData(1)
        txtPassword.Text = gData(2)
        If gData(3) <> "" Then cmbAuthenticationType.Text = gData(3)
        txtPrivateKeyFile.Text = gData(4)
        txtPassphrase.Text = gData(5)

        ' The second Select fills the page made visible above, and slots 6 onward mean different
        ' fields in each case.
        Select Case gCommandName

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28398)
                txtRenameSource.Text = gData(6)
                txtRenameDestination.Text = gData(7)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28422)
                txtRootPath.Text = gData(6)
                If gData(7) <> "" Then txtSearchPattern.Text = gData(7)
                txtDestinationFolder.Text = gData(8)

                ' The run reads "Y" as yes; an empty slot 10 processes all files, any text only the first.
                If gData(9) <> "" Then chkIncludeSubdir.Checked = (gData(9) = "Y")
                chkProcesAllFiles.Checked = (gData(10) = "")
                overwriteOption = gData(11)

                ' Only an exact match of slot 11 with the looked-up value selects skip; any other
                ' value, empty included, selects overwrite.
                If overwriteOption = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28450) Then
                    optOverwriteSkip.Checked = True
                Else
                    optOverwriteOverwrite.Checked = True
                End If

                If gData(12) <> "" Then chkAutoDelete.Checked = (gData(12) = "Y")
                If gData(13) <> "" Then chkKeepDirs.Checked = (gData(13) = "Y")
                ' An empty throttle slot keeps the box's designer text.
                If gData(14) <> "" Then txtThrottle.Text = gData(14)

            Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28462)
                txtSourceUpload.Text = gData(6)
                txtDestinationUpload.Text = gData(7)

                If gData(8) <> "" Then chkCreateDirUpload.Checked = (gData(8) = "Y")
                txtDestinationFilename.Text = gData(9)
                If gData(10) <> "" Then txtThrottle.Text = gData(10)

                ' An empty slot 11 leaves both remote-exists buttons as designed.
                If gData(11) <> "" Then
                    If gData(11) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(28486) Then
                        optRemoteExistsOverwrite.Checked = True
                    Else

                        ' IF THE DEFAULT OPTION IS NOT OVERWRITE, IT IS SKIP SO SET THAT AS DEFAULT
                        optRemoteExistsSkip.Checked = True

                    End If
                End If

                ' CBool reads the "1" or "0" that OK writes here; text that is neither a number
                ' nor True/False raises an InvalidCastException.
                If gData(12) <> "" Then chkUploadIncludeSubdir.Checked = CBool(gData(12))
                ' Only "X" checks multi-upload, and any other non-empty value clears it.
                If gData(13) <> "" Then chkUploadMulti.Checked = (gData(13) = "X")
                If gData(14) <> "" Then txtUploadMask.Text = gData(14)

        End Select

        ' LOAD IN ADDITIONAL SETTINGS
        If gData(16) <> "" Then txtRetries.Text = gData(16)
        If gData(17) <> "" Then chkVerboseLogging.Checked = CBool(gData(17))
        If gData(18) <> "" Then cmbTransferMode.Text = gData(18)
        If gData(19) <> "" Then
            ' Slot 19 holds four digits, one per protocol version check box. Each digit is
            ' converted to an integer and a nonzero value checks the box, so "1010" checks V3 and
            ' V5. Fewer than four characters makes Substring throw, and a non-digit makes CInt
            ' throw.
            chkV3.Checked = CInt(gData(19).Substring(0, 1))
            chkV4.Checked = CInt(gData(19).Substring(1, 1))
            chkV5.Checked = CInt(gData(19).Substring(2, 1))
            chkV6.Checked = CInt(gData(19).Substring(3, 1))
        End If
        If gData(20) <> "" Then chkRename.Checked = (gData(20) = "Y")
        txtTempfile.Text = gData(21)
        ' Only the exact text "SN" checks generate-filename; any other non-empty value clears it.
        If gData(22) <> "" Then chkGenerateFilename.Checked = (gData(22) = "SN")

        If gData(23) <> "" Then txtPort.Text = gData(23)
        If gData(24) <> "" Then chkRemoveDir.Checked = (gData(24) = "Y")

    End Sub

    ''' <summary>
    ''' Saves the dialog into gData, each setting in the slot the run reads it from (run index = slot
    ''' + 1): check boxes as the run's "Y"/"N" (and "X", "SN" where it tests those), the protocol
    ''' versions as the Load's four digits. Slots 6 to 14 depend on the command, as in the Load.
    ''' </summary>
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click

        ' ReDim without Preserve discards the old array, so every slot not written below ends as
        ' Nothing, including slot 15 and the slots of the other commands.
        ReDim gData(MAXDATA)

        gData(0) = txtHostname.Text
        gData(1) = txtUsername.Text
        gData(2) = txtPassword.Text
        gData(3) = cmbAuthenticationType.Text
        gData(4) = txtPrivateKeyFile.Text
        gData(5) = txtPassphrase.Text

        ' ToUpper makes the match case-insensitive; an unmatched name leaves slots 6 to 14 as
        ' Nothing.
        Select Case gCommandName.ToUpper

            Case "FTPSSDOWNLOAD"
                gData(6) = txtRenameSource.Text
                gData(7) = txtRenameDestination.Text

            Case "FTPSDOWNLOAD"
                gData(6) = txtRootPath.Text
                gData(7) = txtSearchPattern.Text
                gData(8) = txtDestinationFolder.Text
                gData(9) = If(chkIncludeSubdir.Checked, "Y", "N")
                gData(10) = If(chkProcesAllFiles.Checked, "", "N")
                gData(11) = If(optOverwriteOverwrite.Checked, "Y", "N")
                gData(12) = If(chkAutoDelete.Checked, "Y", "N")
                gData(13) = If(chkKeepDirs.Checked, "Y", "N")
                gData(14) = txtThrottle.Text

            Case "FTPSUPLOAD"
                gData(6) = txtSourceUpload.Text
                gData(7) = txtDestinationUpload.Text
                gData(8) = If(chkCreateDirUpload.Checked, "Y", "N")
                gData(9) = txtDestinationFilename.Text
                gData(10) = txtThrottle.Text
                gData(11) = If(optRemoteExistsOverwrite.Checked, "Y", "N")
                gData(12) = If(chkUploadIncludeSubdir.Checked, "1", "0")
                gData(13) = If(chkUploadMulti.Checked, "X", "N")
                gData(14) = txtUploadMask.Text

        End Select

        gData(16) = txtRetries.Text
        gData(17) = If(chkVerboseLogging.Checked, "1", "0")
        gData(18) = cmbTransferMode.Text
        ' For example, V3 and V6 checked gives "1001", the four-digit form the Load splits back
        ' apart.
        gData(19) = String.Concat(If(chkV3.Checked, "1", "0"), If(chkV4.Checked, "1", "0"), If(chkV5.Checked, "1", "0"), If(chkV6.Checked, "1", "0"))
        gData(20) = If(chkRename.Checked, "Y", "N")
        gData(21) = txtTempfile.Text
        gData(22) = If(chkGenerateFilename.Checked, "SN", "N")
        gData(23) = txtPort.Text
        gData(24) = If(chkRemoveDir.Checked, "Y", "N")

        ' Setting DialogResult closes a dialog shown with ShowDialog and tells the caller to use
        ' the new gData.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' gData is not touched, so the caller keeps the values it passed in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each pin sits beside the text box of the same name (picPort beside txtPort): that box takes
    ''' the focus, so the shared variable menu acts on it, and the menu opens at the click.
    ''' </summary>
    Private Sub picPin_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDestinationFilename.MouseDown, picDestinationFolder.MouseDown, picDestinationUpload.MouseDown, picPort.MouseDown, picSourceUpload.MouseDown
        ' Dropping the first three characters turns picPort into Port and the lookup into txtPort.
        ' Find searches nested containers, and indexing (0) throws if no such box exists.
        Me.Controls.Find("txt" & CType(sender, Control).Name.Substring(3), True)(0).Focus()
        ' The menu opens relative to the pin, at the point of the click.
        gCMmain.Show(sender, e.Location)
    End Sub

    ' Removing directories applies only to the remote files that are deleted after the download.
    Private Sub chkAutoDelete_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAutoDelete.CheckedChanged
        ' This also runs when the Load sets chkAutoDelete from slot 12, provided that changes the
        ' value.
        chkRemoveDir.Enabled = chkAutoDelete.Checked
    End Sub

    ' The key file fields are shown only for the second way, the SSH key.
    Private Sub cmbAuthenticationType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbAuthenticationType.SelectedIndexChanged
        ' An index of -1, meaning no selection, hides the fields like any other non-key choice.
        Dim bKey As Boolean = (cmbAuthenticationType.SelectedIndex = 1)

        ' Labels, pins, boxes and the browse button change together, so no part of the key inputs
        ' is left showing on its own.
        For Each ctl As Control In New Control() {lblP1, picPrivateKeyFile, txtPrivateKeyFile, cmdBrowsePrivateKeyFile, lblP2, picPassphrase, txtPassphrase}
            ctl.Visible = bKey
        Next
    End Sub

    Private Sub cmdBrowseDestination_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowseDestination.Click
        ' Seeding the path opens the browser at the current folder; cancelling leaves the text as
        ' it was.
        FolderBrowserDialog1.SelectedPath = txtDestinationFolder.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtDestinationFolder.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub cmdBrowsePrivateKeyFile_Click(sender As System.Object, e As System.EventArgs) Handles cmdBrowsePrivateKeyFile.Click
        ' Seeding the file name opens the picker at the current key file; cancelling leaves the
        ' text unchanged.
        OpenFileDialog1.FileName = txtPrivateKeyFile.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtPrivateKeyFile.Text = OpenFileDialog1.FileName
    End Sub

End Class
