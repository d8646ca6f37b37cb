''' <summary>
''' Asks for a new account password twice; Password holds it after OK.
''' </summary>
Public Class frmChangePassword

    Friend Password As String = ""

    Private Sub frmChangePassword_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        txtPassword.Text = ""
        txtConfirm.Text = ""
        txtPassword.Focus()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If txtPassword.Text <> txtConfirm.Text Then
            MessageBox.Show("The passwords do not match!", "Change Password", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Password = txtPassword.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
