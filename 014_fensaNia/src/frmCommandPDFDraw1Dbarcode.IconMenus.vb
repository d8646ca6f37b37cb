' Pressing the height or margin icon focuses its matching text box, then shows the shared gCMmain
' menu at the press point.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmCommandPDFDraw1Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub picHeight_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHeight.MouseDown
        ' Focus moves first, so txtHeight is the active control while gCMmain is open.
        txtHeight.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picMargin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMargin.MouseDown
        ' The same order is used for txtMargin.
        txtMargin.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
