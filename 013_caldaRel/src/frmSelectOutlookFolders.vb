''' <summary>
''' Dialog whose two buttons hand the user's choice back to the caller as OK or Cancel.
''' </summary>
Public Class frmSelectOutlookFolders

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Assigning DialogResult closes a form opened with ShowDialog, which then returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
