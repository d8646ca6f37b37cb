Public Class frmCommandClearEventLog

#Region "Form Event Handlers"
    ''' <summary>
    ''' gData holds three slots, as the first three of BackupEventLog: 0 is "LOCAL" or "REMOTE", 1
    ''' the remote machine, 2 the log name.
    ''' </summary>
    Private Sub frmCommandClearEventLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .cmbLogName.Text = "Application"
            If gData(0) = "REMOTE" Then
                .optRemoteMachine.Checked = True
            Else
                .optLocalMachine.Checked = True
            End If
            .txtRemoteMachine.Text = gData(1)
            If Not gData(2) = "" Then .cmbLogName.Text = gData(2)
        End With
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If optRemoteMachine.Checked Then
            If txtRemoteMachine.Text = "" Then
                ErrorProvider1.SetError(txtRemoteMachine, "Remote Machine not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtRemoteMachine, "")
            End If
        End If
        ReDim gData(2)
        If optLocalMachine.Checked Then
            gData(0) = "LOCAL"
        Else
            gData(0) = "REMOTE"
        End If
        gData(1) = txtRemoteMachine.Text.ToUpper
        gData(2) = cmbLogName.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub optLocalMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocalMachine.CheckedChanged
        picRemoteMachine.Enabled = False
        txtRemoteMachine.Enabled = False
    End Sub
    Private Sub optRemoteMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoteMachine.CheckedChanged
        picRemoteMachine.Enabled = True
        txtRemoteMachine.Enabled = True
    End Sub
    Private Sub picRemoteMachine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRemoteMachine.MouseDown
        txtRemoteMachine.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region

End Class
