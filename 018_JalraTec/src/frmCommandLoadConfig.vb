''' <summary>
''' Built-in command LoadConfig: the daemon loads another configuration file (Data(1)) and
''' restarts its workflows from it.
''' </summary>
Public Class frmCommandLoadConfig

    Private Sub frmCommandLoadConfig_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtConfigFile.Text = garrData(0)
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowse.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Configuration (*.ini)|*.ini|All files (*.*)|*.*"
        dlg.FileName = txtConfigFile.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then txtConfigFile.Text = dlg.FileName
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If txtConfigFile.Text = "" Then
            MessageBox.Show("Please enter the configuration file to load!", "LoadConfig", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        gData = txtConfigFile.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
