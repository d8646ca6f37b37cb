''' <summary>
''' Asks whether to remove services; Continue runs UninstallServices only when removal is checked,
''' then closes.
''' </summary>
Public Class frmUninstall

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinue.Click
        If optRemove.Checked = True Then
            ' Hides the dialog first, so it is off screen while services are uninstalled.
            Me.Hide()
            Call UninstallServices()
        End If

        Me.Close()
    End Sub

    Private Sub frmUninstall_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' For EvvaLin, keeping services is preselected.
        If gInfo.ProductNameShort = "EvvaLin" Then optKeep.Checked = True
    End Sub

End Class
