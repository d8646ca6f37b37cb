Public Class frmCommandReboot

    ''' <summary>
    ''' gData holds one slot: the action, Logoff, Shutdown or Reboot, each also as "Forced ...". An
    ''' empty slot shows Reboot.
    ''' </summary>
    Private Sub frmCommandReboot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbAction.Text = "Reboot"
        If gData(0) <> "" Then Me.cmbAction.Text = gData(0)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ReDim gData(0)
        gData(0) = Me.cmbAction.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
