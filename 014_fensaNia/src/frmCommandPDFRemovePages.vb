''' <summary>
''' A dialog that collects a source file, an output file and a page list, and trades them with its
''' caller through the shared gData array. Load copies gData(0) to gData(2) into the text boxes. OK
''' checks that all three are filled in, writes them back into gData and closes the dialog with OK.
''' The browse buttons open file pickers that start from the path already typed. Each picture box
''' focuses its own text box and shows the shared gCMmain menu.
''' </summary>
Public Class frmCommandPDFRemovePages

    Private Sub frmCommandPDFRemovePages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtSourcefile.Text = gData(0)
        Me.txtOutput.Text = gData(1)
        ' When gData(2) is empty, the pages box keeps its designer default.
        If gData(2) = "" Then Exit Sub
        Me.txtPages.Text = gData(2)

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves gData as the caller passed it.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The checks stop at the first empty field, so at most one new error shows per click, and
        ' each field that passes has its old error cleared.
        If txtSourcefile.Text = "" Then
            ErrorProvider1.SetError(Me.txtSourcefile, "Source filename is required")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtSourcefile, "")
        End If

        If txtOutput.Text = "" Then
            ErrorProvider1.SetError(Me.txtOutput, "Output filename is required")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtOutput, "")
        End If

        If txtPages.Text = "" Then
            ErrorProvider1.SetError(Me.txtPages, "Which pages should be removed ?")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtPages, "")
        End If

        ' ReDim without Preserve replaces gData with four empty slots, 0 to 3, so gData(3) stays
        ' Nothing.
        ReDim gData(3)
        gData(0) = Me.txtSourcefile.Text
        gData(1) = Me.txtOutput.Text
        gData(2) = Me.txtPages.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click

        With OpenFileDialog1
            .Filter = "All files (*.*)|*.*"
            ' Only a path that contains a backslash seeds the picker. For example, "C:\x\a.pdf"
            ' opens the folder "C:\x" with "a.pdf" selected, while a bare "a.pdf" clears FileName.
            If txtSourcefile.Text <> "" And txtSourcefile.Text.Contains("\") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtSourcefile.Text)
                .FileName = System.IO.Path.GetFileName(txtSourcefile.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtSourcefile.Text = .FileName
            End If
        End With

    End Sub

    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

        With SaveFileDialog1
            .Filter = "All files (*.*)|*.*"
            If txtOutput.Text <> "" And txtOutput.Text.Contains("\") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtOutput.Text)
                .FileName = System.IO.Path.GetFileName(txtOutput.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtOutput.Text = .FileName
            End If
        End With

    End Sub

    Private Sub picSource_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSourcefile.Focus()
        ' The menu opens at the click point, measured relative to the picture box that was
        ' clicked.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOutput_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown
        txtOutput.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPages_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPages.MouseDown
        txtPages.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
