' Dialog for editing a move-directory command, exchanging its values with the rest of the program
' through the shared gData array. Load copies gData(0) to gData(3) into the source box,
' destination box, overwrite checkbox and move-contents checkbox. OK checks that both paths are
' filled, then rebuilds gData in the same order and closes the dialog. The browse buttons pick
' folders, and the picture boxes show the shared gCMmain menu.
Imports fstp.Entity
Imports System.IO
Public Class frmCommandMoveDirectory
    Private Sub frmCommandMoveDirectory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim f As frmCommandMoveDirectory
        f = Me
        f.txtSourcefile.Text = gData(0)
        f.txtDestinationfile.Text = gData(1)
        ' gData needs at least four entries here, and non-empty flags must convert with CBool, for
        ' example "True" or "False"; an empty flag leaves the checkbox at its designer state.
        If gData(2) <> "" Then f.chkOverwrite.Checked = CBool(gData(2))
        If gData(3) = "" Then : Exit Sub : End If
        f.chkMoveContents.Checked = CBool(gData(3))
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Validation stops at the first empty box, and clearing the error on valid input removes
        ' marks left by an earlier failed attempt.
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Source file cannot be null")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If
        If txtDestinationfile.Text = "" Then
            ErrorProvider1.SetError(txtDestinationfile, "Destination file cannot be null")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDestinationfile, "")
        End If
        ' ReDim without Preserve replaces gData with a new four-slot array (indices 0 to 3) in the
        ' order Load reads it back.
        ReDim gData(3)
        gData(0) = txtSourcefile.Text
        gData(1) = txtDestinationfile.Text
        If chkOverwrite.Checked Then
            gData(2) = True
        Else
            gData(2) = False
        End If
        If chkMoveContents.Checked = True Then gData(3) = True Else gData(3) = False
        ' Setting DialogResult closes the modal form; a failed check returns earlier, so the form
        ' stays open.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        Dim fd As FolderBrowserDialog
        fd = FolderBrowserDialog1
        ' GetDirectoryName takes the parent, so "C:\data\in" opens the browser at "C:\data"; empty
        ' text or a "/" path starts with no selection.
        If Not txtSourcefile.Text = "" And Not txtSourcefile.Text.Contains("/") Then
            fd.SelectedPath = Path.GetDirectoryName(txtSourcefile.Text)
        Else
            fd.SelectedPath = ""
        End If
        ' Cancelling the browser leaves the text unchanged.
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then Me.txtSourcefile.Text = fd.SelectedPath
    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click
        Dim fd As FolderBrowserDialog
        fd = FolderBrowserDialog1
        If Not txtDestinationfile.Text = "" And Not txtDestinationfile.Text.Contains("/") Then
            fd.SelectedPath = Path.GetDirectoryName(txtDestinationfile.Text)
        Else
            fd.SelectedPath = ""
        End If
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then Me.txtDestinationfile.Text = fd.SelectedPath
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        ' The menu appears at the click point, measured relative to the clicked picture box.
        txtSourcefile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown
        Me.txtDestinationfile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
