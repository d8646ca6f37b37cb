''' <summary>
''' Password dialog of SetAccessControl: OK
''' returns DialogResult.OK and leaves the entered text in Password.
''' </summary>
Public Class frmChangePassword
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPassword As New System.Windows.Forms.TextBox
    Friend WithEvents cmdOk As New System.Windows.Forms.Button
    Friend WithEvents cmdCancel As New System.Windows.Forms.Button

    Public Sub New()
        txtPassword.SetBounds(12, 12, 260, 20)
        txtPassword.UseSystemPasswordChar = True
        cmdOk.SetBounds(116, 42, 75, 23)
        cmdOk.Text = "OK"
        cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        cmdCancel.SetBounds(197, 42, 75, 23)
        cmdCancel.Text = "Cancel"
        cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ClientSize = New System.Drawing.Size(284, 77)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {txtPassword, cmdOk, cmdCancel})
        Me.AcceptButton = cmdOk
        Me.CancelButton = cmdCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password"
    End Sub

    Friend ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property

End Class
