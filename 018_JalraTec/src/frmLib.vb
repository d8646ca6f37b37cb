''' <summary>
''' Windows Forms class that handles its own Load event and runs no code there.
''' </summary>
Public Class frmLib

    Private Sub frmLib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
