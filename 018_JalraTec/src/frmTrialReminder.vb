''' <summary>
''' Trial reminder dialog that shows the product name from gInfo on load, fades itself in once
''' shown, opens gInfo.BuyURL from its link and closes on Continue.
''' </summary>
Public Class frmTrialReminder
    Private Sub MyLoad()
        Dim i As Double = 0
        ' Stepping i by 2 from 0 to 100 gives 51 opacity steps, ending at exactly 1.0.
        Do While i <= 100
            Me.Opacity = i / 100
            ' The loop blocks the UI thread, so each step repaints explicitly.
            Me.Refresh()
            System.Threading.Thread.Sleep(1)
            i += 2
        Loop
    End Sub
    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        Me.Close()
    End Sub
    Private Sub lblBuyLInk_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyLInk.LinkClicked
        System.Diagnostics.Process.Start(gInfo.BuyURL)
    End Sub
    Private Sub frmTrialReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblWelcome.Text = "Welcome to the trial-version of " & gInfo.ProductName & "!"
        lblBuyLInk.Text = "Buy " & gInfo.ProductName & " online"
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
    End Sub
    Private Sub frmTrialReminder_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The fade runs in Shown rather than Load, so the form is already on screen while its
        ' opacity rises.
        MyLoad()
        cmdContinue.Focus()
        Me.Refresh()
    End Sub
End Class
