''' <summary>
''' Credits dialog where each link label opens a fixed web page through Process.Start and the close
''' button dismisses the form; once the form is shown, focus moves to the close button.
''' </summary>
Public Class frmCredits
    Private Sub linkCynemex_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCynemex.LinkClicked
        Process.Start("http://www.splashart.example")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmCredits_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set in Shown rather than Load because a control can only take focus once its
        ' form is visible.
        cmdClose.Focus()
    End Sub

    Private Sub linkCabLib_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles linkCabLib.LinkClicked
        Process.Start("http://netcult.ch/elmue")
    End Sub

    Private Sub likSharpZipLib_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles likSharpZipLib.LinkClicked
        Process.Start("http://www.icsharpcode.net/OpenSource/SharpZipLib")
    End Sub
End Class
