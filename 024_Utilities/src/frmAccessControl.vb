''' <summary>
''' The CONFIGURE switch's access-control step: when shown it runs SetAccessControl, which asks for
''' the password and stores it, and closes.
''' </summary>
Public Class frmAccessControl
    Inherits System.Windows.Forms.Form

    Private Sub frmAccessControl_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        SetAccessControl()
        Me.Close()
    End Sub

End Class
