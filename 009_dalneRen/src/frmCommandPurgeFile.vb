Public Class frmCommandPurgeFile
    ''' <summary>
    ''' gData holds nine slots, the layout RunPurgeFile reads one place later: 0 age in days, 1 file
    ''' or directory, 2 "FILE" or "DIR", 3 include subdirectories, 4 include hidden files, 5 remove
    ''' empty directories, 6 move instead of delete, 7 destination, 8 create missing directories.
    ''' Flags are stored as "1" or "0"; the runtime skips every file when slot 4 holds anything
    ''' else.
    ''' </summary>
    Private Sub frmCommandPurgeFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDays.Text = "7"
        If gData(0) <> "" Then txtDays.Text = gData(0)
        txtSource.Text = gData(1)
        ' Any value other than "DIR" selects the single file, as in the wizard.
        If gData(2) = "DIR" Then optDir.Checked = True Else optFile.Checked = True
        If gData(3) <> "" Then chkSubdir.Checked = CBool(gData(3))
        If gData(4) <> "" Then chkHidden.Checked = CBool(gData(4))
        If gData(5) <> "" Then chkEmpty.Checked = CBool(gData(5))
        If gData(6) <> "" Then chkMove.Checked = CBool(gData(6))
        txtDestination.Text = gData(7)
        If gData(8) <> "" Then chkAutoCreate.Checked = CBool(gData(8))
        optDir_CheckedChanged(Nothing, Nothing)
        chkMove_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Not IsNumeric(txtDays.Text) Then
            ErrorProvider1.SetError(txtDays, "Days not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDays, "")
        End If
        If txtSource.Text = "" Then
            ErrorProvider1.SetError(txtSource, "Source not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSource, "")
        End If
        If chkMove.Checked And txtDestination.Text = "" Then
            ErrorProvider1.SetError(txtDestination, "Destination not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDestination, "")
        End If

        ReDim gData(8)
        gData(0) = txtDays.Text
        gData(1) = txtSource.Text
        If optDir.Checked Then gData(2) = "DIR" Else gData(2) = "FILE"
        If chkSubdir.Checked Then gData(3) = "1" Else gData(3) = "0"
        If chkHidden.Checked Then gData(4) = "1" Else gData(4) = "0"
        If chkEmpty.Checked Then gData(5) = "1" Else gData(5) = "0"
        If chkMove.Checked Then gData(6) = "1" Else gData(6) = "0"
        gData(7) = txtDestination.Text
        If chkAutoCreate.Checked Then gData(8) = "1" Else gData(8) = "0"

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub optDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDir.CheckedChanged
        chkSubdir.Enabled = optDir.Checked
        chkHidden.Enabled = optDir.Checked
        chkEmpty.Enabled = optDir.Checked
    End Sub

    Private Sub chkMove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMove.CheckedChanged
        txtDestination.Enabled = chkMove.Checked
        picDestination.Enabled = chkMove.Checked
        cmdBrowseDestination.Enabled = chkMove.Checked
        chkAutoCreate.Enabled = chkMove.Checked
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSource.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown
        txtDestination.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        If optDir.Checked Then
            If txtSource.Text <> "" And Not txtSource.Text.Contains("<") Then FolderBrowserDialog.SelectedPath = txtSource.Text
            If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtSource.Text = FolderBrowserDialog.SelectedPath
        Else
            If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtSource.Text = OpenFileDialog.FileName
        End If
    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click
        If txtDestination.Text <> "" And Not txtDestination.Text.Contains("<") Then FolderBrowserDialog.SelectedPath = txtDestination.Text
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtDestination.Text = FolderBrowserDialog.SelectedPath
    End Sub
End Class
