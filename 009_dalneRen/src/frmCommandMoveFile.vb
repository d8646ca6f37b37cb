Imports System.IO

Public Class frmCommandMoveFile
    ''' <summary>
    ''' gData holds five slots: 0 source file or mask, 1 destination, 2 overwrite flag, 3 create
    ''' missing directories flag, 4 keep newer files flag, the flags as "1" or "0" (the layout the
    ''' wizard also writes).
    ''' </summary>
    Private Sub frmCommandMoveFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtSourcefile.Text = gData(0)
            .txtDestination.Text = gData(1)
            If gData(2) <> "" Then .chkOverwrite.Checked = CBool(gData(2))
            If gData(3) <> "" Then .chkAutoCreate.Checked = CBool(gData(3))
            If gData(4) <> "" Then .chkNewer.Checked = CBool(gData(4))
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If
        If txtDestination.Text = "" Then
            ErrorProvider1.SetError(txtDestination, "Destination not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtDestination, "")
        End If

        ReDim gData(4)
        gData(0) = txtSourcefile.Text
        gData(1) = txtDestination.Text
        If chkOverwrite.Checked Then gData(2) = "1" Else gData(2) = "0"
        If chkAutoCreate.Checked Then gData(3) = "1" Else gData(3) = "0"
        If chkNewer.Checked Then gData(4) = "1" Else gData(4) = "0"

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSourcefile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown
        txtDestination.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        With OpenFileDialog
            ' "<" (a variable) and a mask are no path the dialog can start from.
            If txtSourcefile.Text <> "" And txtSourcefile.Text.IndexOfAny(New Char() {"<"c, "*"c, "?"c}) < 0 Then
                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)
            End If
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtSourcefile.Text = .FileName
        End With
    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click
        With FolderBrowserDialog
            If txtDestination.Text <> "" And Not txtDestination.Text.Contains("<") Then .SelectedPath = txtDestination.Text
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then txtDestination.Text = .SelectedPath
        End With
    End Sub

    Private Sub frmCommandMoveFile_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtSourcefile.Focus()
    End Sub
End Class
