Imports System.IO

Public Class frmCommandBackupEventLog

#Region "Form Event Handlers"
    ''' <summary>
    ''' gData holds four slots: 0 is "LOCAL" or "REMOTE", 1 the remote machine, 2 the log name, 3
    ''' the output file. cmdOk_Click writes back the same layout.
    ''' </summary>
    Private Sub frmCommandBackupEventLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .cmbLogName.Text = "Application"
            If gData(0) = "REMOTE" Then
                .optRemoteMachine.Checked = True
            Else
                .optLocalMachine.Checked = True
            End If
            .txtRemoteMachine.Text = gData(1)
            ' An empty stored log name keeps the "Application" default set above.
            If Not gData(2) = "" Then .cmbLogName.Text = gData(2)
            .txtOutputfile.Text = gData(3)
        End With
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'Check errors
        If optRemoteMachine.Checked Then
            ' Exit Sub leaves DialogResult unset, so the dialog stays open until a name is
            ' entered.
            If txtRemoteMachine.Text = "" Then
                ErrorProvider1.SetError(txtRemoteMachine, "Remote Machine not configured!")
                Exit Sub
            Else
                ' Clears any error left from an earlier attempt.
                ErrorProvider1.SetError(txtRemoteMachine, "")
            End If
        End If
        'Save Data
        ReDim gData(3)
        If optLocalMachine.Checked Then
            gData(0) = "LOCAL"
        Else
            gData(0) = "REMOTE"
        End If
        ' The remote name is saved even when Local is chosen, so reopening restores it.
        gData(1) = txtRemoteMachine.Text.ToUpper
        gData(2) = cmbLogName.Text
        gData(3) = txtOutputfile.Text
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click
        With SaveFileDialog1
            .Filter = "Eventlog files|*.evt|Text files|*.txt"
            ' Paths containing "<" are not passed to the dialog, because Path.GetDirectoryName
            ' rejects that character on .NET Framework 4.5.
            If Not txtOutputfile.Text = "" And Not txtOutputfile.Text.Contains("<") Then
                .InitialDirectory = Path.GetDirectoryName(txtOutputfile.Text)
                .FileName = Path.GetFileName(txtOutputfile.Text)
            End If
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtOutputfile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub optLocalMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocalMachine.CheckedChanged
        picRemoteMachine.Enabled = False
        txtRemoteMachine.Enabled = False
    End Sub
    Private Sub optRemoteMachine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemoteMachine.CheckedChanged
        picRemoteMachine.Enabled = True
        txtRemoteMachine.Enabled = True
    End Sub
    Private Sub picOutputfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputfile.MouseDown
        txtOutputfile.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picRemoteMachine_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRemoteMachine.MouseDown
        txtRemoteMachine.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region

End Class
