' Edits a write-to-file command's settings through the shared gData array. Load fills the controls
' from gData(0) to gData(2), and OK checks the output path, writes the values back and closes with
' OK. Multi-line data is stored as one string with each line break replaced by "}={", which Load
' turns back into line breaks.
Imports System.IO

Public Class frmCommandWrite2File

    Private Sub frmCommandWrite2File_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtOutputfile.Text = gData(0)
            If gData(1) <> "" Then .txtData.Text = gData(1).Replace("}={", ControlChars.NewLine)

            ' gData(2) holds "1" or "0", and CInt makes it a number, so "1" checks the box.
            If gData(2) <> "" Then .chkAppend.Checked = CInt(gData(2))

        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtOutputfile.Text = "" Then ErrorProvider1.SetError(txtOutputfile, "Outputfile not configured!") : Exit Sub Else ErrorProvider1.SetError(txtOutputfile, "")

        ' ReDim without Preserve clears the array to three empty slots before it is refilled.
        ReDim gData(2)
        gData(0) = txtOutputfile.Text
        gData(1) = txtData.Text.Replace(ControlChars.NewLine, "}={")
        If chkAppend.Checked = True Then gData(2) = "1" Else gData(2) = "0"

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseOutputfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutputfile.Click
        With SaveFileDialog1
            .Filter = "Text files|*.txt|All files|*.*"
            ' A path containing "<" is not used to preset the dialog's folder and file name.
            If txtOutputfile.Text <> "" And Not txtOutputfile.Text.Contains("<") Then .InitialDirectory = Path.GetDirectoryName(txtOutputfile.Text) : .FileName = Path.GetFileName(txtOutputfile.Text)

            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtOutputfile.Text = .FileName
        End With
    End Sub

    Private Sub picOutputfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputfile.MouseDown
        ' Focusing first leaves this text box active while gCMmain opens at the click point on the
        ' picture.
        txtOutputfile.Focus() : gCMmain.Show(sender, e.Location)
    End Sub
    Private Sub picData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData.MouseDown
        txtData.Focus() : gCMmain.Show(sender, e.Location)
    End Sub
End Class
