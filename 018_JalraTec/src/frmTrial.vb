' Welcomes the user to the trial version, playing the exclamation sound on load, fading the form
' in once shown, then focusing the button that closes it.
Imports System.Threading
Imports System.Media

Public Class frmTrial
#Region "Private Constants"
    Private Const DELAY As Integer = 1
#End Region

#Region "Private Methods"
    Private Sub MyLoad()

        Dim TempValue As Double = 0.0

        Do
            ' Opacity runs from 0 to 1, so steps of 2 give 51 frames, from 0.00 to exactly 1.00.
            Me.Opacity = TempValue / 100
            ' Repaint each frame, because the sleep blocks this UI thread.
            Me.Refresh()
            Thread.Sleep(DELAY)
            TempValue += 2.0!
        Loop While TempValue <= 100.0!

    End Sub
#End Region

#Region "Events"
    Private Sub frmTrial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblWelcome.Text = "Welcome to the trial-version of " & gInfo.ProductName & "!"
        My.Computer.Audio.PlaySystemSound(SystemSounds.Exclamation)
    End Sub
    'If the user clicks on the only button of the form, the form closes and the start process is continued.
    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click

        Me.Close()

    End Sub
    Private Sub frmTrial_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The fade runs only after the form is visible and blocks input until it finishes.
        MyLoad()
        cmdContinue.Focus()
        Me.Refresh()
    End Sub
#End Region

End Class
