Public Class frmCommandCreateDirectory
    ''' <summary>
    ''' gData holds one slot: the directory to create.
    ''' </summary>
    Private Sub frmCommandCreateDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtDirectory.Text = gData(0)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtDirectory.Text = "" Then
            ErrorProvider1.SetError(txtDirectory, "Directory not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDirectory, "")
        End If
        ReDim gData(0)
        gData(0) = txtDirectory.Text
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
