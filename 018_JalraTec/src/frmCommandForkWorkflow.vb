''' <summary>
''' Dialog for picking a workflow and a commands-only flag. On load it lists workflows from
''' gWorkflows and restores earlier choices from garrData. OK writes the result to gData, and Cancel
''' returns without writing it.
''' </summary>
Public Class frmCommandForkWorkflow

    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Dim myPopup As New ContextMenuStrip

    Private Sub frmCommandForkWorkflow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' Non-shared workflows are listed first and shared ones after them, skipping separator
            ' entries in both passes.
            For Each tmp As clsWorkflow In gWorkflows
                If tmp.isShared = False Then
                    If tmp.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(tmp.Name)
                    End If
                End If
            Next
            For Each tmp As clsWorkflow In gWorkflows
                If tmp.isShared = True Then
                    If tmp.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(tmp.Name)
                    End If
                End If
            Next
            ' An empty garrData(1) leaves the checkbox at its designer default, since CBool of an
            ' empty string would throw.
            .cmbWorkflows.Text = garrData(0)
            If garrData(1) <> "" Then .chkCommandsOnly.Checked = CBool(garrData(1))

            myPopup = ContextPopupMenu()

        End With

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        With Me
            ' An empty name keeps the dialog open, because DialogResult is not set on this path.
            If .cmbWorkflows.Text = "" Then
                .ErrorProvider1.SetError(.cmbWorkflows, "Workflow not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.cmbWorkflows, "")
            End If
            ' For example, workflow "Build" with the box checked gives "Build]|[1".
            gData = .cmbWorkflows.Text & "]|["
            If .chkCommandsOnly.Checked = True Then
                gData += "1"
            Else
                gData += "0"
            End If

            .DialogResult = DialogResult.OK
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        cmbWorkflows.Focus()
        cmbWorkflows.SelectionLength = 0
        ' The popup opens at the click point, relative to the picture box.
        myPopup.Show(sender, e.Location)
    End Sub


End Class
