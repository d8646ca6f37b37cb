''' <summary>
''' Modal dialog: Ok and Cancel close it by setting DialogResult, and the enabled checkbox switches
''' navProperties on or off.
''' </summary>
Public Class frmTrackingFlowEdit
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns this value
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnabled.CheckedChanged
        ' Unchecking also disables every child control inside navProperties.
        navProperties.Enabled = Me.chkEnabled.Checked
    End Sub
End Class
