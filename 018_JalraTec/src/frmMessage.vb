''' <summary>
''' Activity indicator shown while the manager saves, restores a backup or checks for an update.
''' The callers poll isShown until the form has painted, then Close it.
''' </summary>
Public Class frmMessage

    Friend isShown As Boolean = False

    Private Sub frmMessage_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        isShown = True
    End Sub

    Private Sub frmMessage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        isShown = False
    End Sub
End Class
