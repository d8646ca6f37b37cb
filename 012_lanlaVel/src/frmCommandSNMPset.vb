''' <summary>
''' Each button sets the form's DialogResult, which closes it when shown with ShowDialog and returns
''' OK or Cancel to the caller; the Load handler's body is empty.
''' </summary>
Public Class frmCommandSNMPset

    Private Sub frmCommandSNMPset_Load(sender As System.Object, e As System.EventArgs)
        With Me
        End With
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
