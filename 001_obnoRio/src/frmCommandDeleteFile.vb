' Edits a delete-file command's settings through the shared gData array: index 0 holds the source
' path, 1 the empty flag and 2 the recycle flag, both stored as "1" or "0". Load copies gData into
' the controls, and OK validates and writes them back before closing with DialogResult OK.
Imports System.IO

Public Class frmCommandDeleteFile
    Private Sub frmCommandDeleteFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtSourcefile.Text = gData(0)
            ' An empty entry leaves the checkbox at its designer default.
            If gData(1) <> "" Then .chkEmpty.Checked = CBool(gData(1))
            If gData(2) <> "" Then .chkRecycle.Checked = CBool(gData(2))
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Blank paths are rejected and gData stays untouched.
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile, "Sourcefile not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSourcefile, "")
        End If
        ' ReDim without Preserve replaces gData with exactly three fresh slots.
        ReDim gData(2)
        gData(0) = txtSourcefile.Text

        If chkEmpty.Checked = True Then
            gData(1) = "1"
        Else
            gData(1) = "0"
        End If
        If chkRecycle.Checked = True Then
            gData(2) = "1"
        Else
            gData(2) = "0"
        End If

        ' Setting DialogResult closes the modal form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSourcefile.Focus()
        ' Focus moves to the text box before gCMmain opens at the click point.
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub cmdBrowseDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDir.Click
        With OpenFileDialog
            ' Text containing "<" is not passed to Path methods, which reject it as an invalid
            ' path character.
            If txtSourcefile.Text <> "" And Not txtSourcefile.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = Path.GetFileName(txtSourcefile.Text)
            End If

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtSourcefile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub frmCommandDeleteFile_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        txtSourcefile.Focus()
    End Sub
End Class
