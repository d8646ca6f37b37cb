Public Class frmCommandRemoveDirectory
    ''' <summary>
    ''' gData holds three slots: 0 the directory, 1 "1" removes the whole tree (else only empty
    ''' subdirectories), 2 "1" keeps the directory itself. RunRemoveDirectory reads the flags only
    ''' as "1" or "0".
    ''' </summary>
    Private Sub frmCommandRemoveDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDirectory.Text = gData(0)
        If gData(1) <> "" Then chkTree.Checked = CBool(gData(1))
        If gData(2) <> "" Then chkKeepRoot.Checked = CBool(gData(2))
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtDirectory.Text = "" Then
            ErrorProvider1.SetError(txtDirectory, "Directory not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDirectory, "")
        End If
        ReDim gData(2)
        gData(0) = txtDirectory.Text
        If chkTree.Checked Then gData(1) = "1" Else gData(1) = "0"
        If chkKeepRoot.Checked Then gData(2) = "1" Else gData(2) = "0"
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picDirectory_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDirectory.MouseDown
        txtDirectory.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
        If txtDirectory.Text <> "" And Not txtDirectory.Text.Contains("<") Then FolderBrowserDialog.SelectedPath = txtDirectory.Text
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then txtDirectory.Text = FolderBrowserDialog.SelectedPath
    End Sub
End Class
