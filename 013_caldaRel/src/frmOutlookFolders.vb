' Closes a modal dialog through its OK and Cancel buttons, each setting DialogResult, which
' ShowDialog then returns to its caller.
Imports System.Windows.Forms

Public Class frmOutlookFolders
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
