''' <summary>
''' Shows a notice whose labels are built from gInfo.ProductName, and plays the system exclamation
''' sound on load. Once the form is shown, focus goes to cmdContinue, which only closes the form.
''' Clicking the link label opens gInfo.BuyURL through Process.Start.
''' </summary>
Public Class frmExpired

    Private Sub frmExpired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblWelcome.Text = gInfo.ProductName
        lblBuyLInk.Text = "Buy " & gInfo.ProductName & " online"

        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Exclamation)
    End Sub

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        Me.Close()
    End Sub

    Private Sub lblBuyLInk_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyLInk.LinkClicked
        Process.Start(gInfo.BuyURL)
    End Sub

    Private Sub frmExpired_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        cmdContinue.Focus()
    End Sub
End Class
