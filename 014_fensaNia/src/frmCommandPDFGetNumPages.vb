''' <summary>
''' Edits two settings handed in and out through the shared gData array: index 0 holds a source file
''' path and index 1 the name of a variable. On load, the combo lists each entry of gVariables as
''' ${name} and each entry of gVariablesShared as $${name}, and the stored values are restored. OK
''' requires a source path, then rewrites gData and closes with OK. The source path can also come
''' from a file dialog or from the gCMmain menu.
''' </summary>
Public Class frmCommandPDFGetNumPages

    Private Sub frmCommandPDFGetNumPages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .cmbVarName.Items.Clear()
            If gVariables IsNot Nothing Then
                For Each o As clsVariable In gVariables
                    .cmbVarName.Items.Add("${" & o.varName & "}")
                Next
            End If
            If gVariablesShared IsNot Nothing Then
                For Each o As clsVariable In gVariablesShared
                    .cmbVarName.Items.Add("$${" & o.varName & "}")
                Next
            End If
            .txtSourcefile1.Text = gData(0)
            ' The stored variable is restored only if it still appears in the rebuilt list;
            ' otherwise the combo stays blank.
            If gData(1) <> "" AndAlso .cmbVarName.Items.Contains(gData(1)) Then
                .cmbVarName.Text = gData(1)
            End If
        End With
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtSourcefile1.Text = "" Then
            ErrorProvider1.SetError(txtSourcefile1, "* Required Field")
        Else
            ErrorProvider1.SetError(txtSourcefile1, "")
            ' ReDim without Preserve drops whatever gData held and leaves exactly two elements,
            ' indexes 0 and 1.
            ReDim gData(1)
            gData(0) = txtSourcefile1.Text
            gData(1) = cmbVarName.Text
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

 
    Private Sub cmdBrowseSource1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource1.Click
        With OpenFileDialog1
            .Filter = "All files (*.*)|*.*"
            ' A path containing a ${ reference is not a real file path, so the dialog opens with
            ' no preset folder or name.
            If txtSourcefile1.Text <> "" And Not txtSourcefile1.Text.Contains("${") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtSourcefile1.Text)
                .FileName = System.IO.Path.GetFileName(txtSourcefile1.Text)
            Else
                .FileName = ""
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then txtSourcefile1.Text = .FileName
        End With
    End Sub


    Private Sub picSource1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource1.MouseDown
        ' The text box gets focus first, so it is the focused control when gCMmain opens at the
        ' click position.
        txtSourcefile1.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
