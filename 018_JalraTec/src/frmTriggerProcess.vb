''' <summary>
''' A dialog for setting up a trigger based on a process. It keeps sections of the form enabled or
''' disabled to match the checkboxes and option buttons. Each small icon moves focus to its paired
''' text box and then opens one shared popup menu at the click point. Reset clears the choice in six
''' combo boxes.
''' </summary>
Public Class frmTriggerProcess
    Public setupData As String

    Public Sub New()
        InitializeComponent()
        ' The OK click is wired here at run time rather than with Handles, so this line must
        ' follow InitializeComponent, which creates cmdOk.
        AddHandler cmdOk.Click, AddressOf cmdOk_Click
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a form shown modally closes it, and ShowDialog returns Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub chkRuntime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRuntime.CheckedChanged
        ' Disabling a panel also disables every control inside it, so each panel's inputs follow
        ' its checkbox.
        panelRuntime.Enabled = chkRuntime.Checked
    End Sub
    Private Sub chkProcessorTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProcessorTime.CheckedChanged
        panelProcessorTime.Enabled = chkProcessorTime.Checked
    End Sub

    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        ' Only the combo selections are cleared; checkboxes, option buttons and text boxes keep
        ' their values.
        cmbName.SelectedItem = Nothing
        cmbID.SelectedItem = Nothing
        cmbStartTime.SelectedItem = Nothing
        cmbRunTime.SelectedItem = Nothing
        cmbProcessorTime.SelectedItem = Nothing
        cmbMatchCount.SelectedItem = Nothing
    End Sub


    Private Sub picProcess_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProcess.MouseDown
        ' Focus moves to the paired text box first; then the menu opens at e.Location, measured
        ' from the picture box's own corner.
        txtProcess.Focus()

        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picNumProcesses_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNumProcesses.MouseDown
        txtNumProcesses.Focus()

        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picProcessorTime_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProcessorTime.MouseDown
        txtProcessorTime.Focus()

        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picRuntime_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRuntime.MouseDown
        txtRuntime.Focus()

        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub optRunning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunning.CheckedChanged
        ' This runs both when the button is checked and when it is unchecked, and it sets True
        ' either way.
        groupVariables.Enabled = True
        panelMain.Enabled = True
    End Sub

    Private Sub optNotRunning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNotRunning.CheckedChanged
        groupVariables.Enabled = False
        panelMain.Enabled = False
    End Sub

    Private Sub optLocal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLocal.CheckedChanged
        ' Choosing the local option locks the computer-name input.
        picComputer.Enabled = False
        txtComputer.Enabled = False
    End Sub
    Private Sub optRemote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRemote.CheckedChanged
        picComputer.Enabled = True
        txtComputer.Enabled = True
    End Sub
    Private Sub picComputer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picComputer.MouseDown
        txtComputer.Focus()

        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

End Class
