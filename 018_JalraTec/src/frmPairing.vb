''' <summary>
''' Options - Configure Pairing: the paired daemons, the two pairing tables, what to do when the
''' partner fails and the restart delay, kept in gConfiguration (saved as the PAIRING* keys).
''' </summary>
Public Class frmPairing

    Private Sub frmPairing_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        txtPairedDaemons.Text = gConfiguration.PairedDaemons
        txtHashingTable.Text = gConfiguration.PairedHashingTable
        txtPartnerTable.Text = gConfiguration.PairedPartnerTable
        cmbFailOption.Items.Clear()
        cmbFailOption.Items.AddRange(New Object() {enumPairedFailOption.optionDisable.ToString, enumPairedFailOption.optionStop.ToString, enumPairedFailOption.optionRestart.ToString})
        cmbFailOption.SelectedIndex = gConfiguration.PairedFailOption
        numRestartDelay.Value = gConfiguration.PairedRestartDelay
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        gConfiguration.PairedDaemons = txtPairedDaemons.Text
        gConfiguration.PairedHashingTable = txtHashingTable.Text
        gConfiguration.PairedPartnerTable = txtPartnerTable.Text
        gConfiguration.PairedFailOption = CType(cmbFailOption.SelectedIndex, enumPairedFailOption)
        gConfiguration.PairedRestartDelay = CShort(numRestartDelay.Value)
        gDocument.Changed()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
