' Part of a Krypton form whose load handler runs FormInit and whose cancel button returns a Cancel
' result.
Partial Public Class frmTriggerHotfolder
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmTriggerHotfolder_Load(sender As Object, e As System.EventArgs)
        FormInit()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        ' On a form opened with ShowDialog, setting DialogResult closes it and returns Cancel to
        ' the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
