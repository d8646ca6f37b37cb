' Backup dialog: OK passes the protect checkbox and the description text to DoAutoBackup, then
' closes; Cancel closes without making a backup.
Imports ComponentFactory.Krypton.Toolkit
Imports JalraTec.modManagerCommon

Public Class frmMakeBackup
    Inherits KryptonForm

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        DoAutoBackup(chkProtect.Checked, txtDescription.Text)
        Me.Close()
    End Sub
End Class
