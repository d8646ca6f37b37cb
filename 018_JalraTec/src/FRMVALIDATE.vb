''' <summary>
''' Warning dialog that sounds an exclamation when shown and closes on either button, leaving the
''' user's choice in isIgnored for the caller to read afterwards.
''' </summary>
Public Class frmValidate

    ''' <summary>
    ''' Stays False unless OK was pressed, so closing the window any other way reads the same as
    ''' Fix.
    ''' </summary>
    Friend isIgnored As Boolean = False

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        isIgnored = True
        Me.Close()
    End Sub

    Private Sub frmValidate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
    End Sub

    Private Sub cmdFix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFix.Click
        isIgnored = False
        Me.Close()
    End Sub
End Class
