''' <summary>
''' Progress window of the install, uninstall and start steps in modMain (missing from the first
''' commit; written from its callers): a message and a progress bar that the caller fills.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As New System.Windows.Forms.Label
    Friend WithEvents pbProgress As New System.Windows.Forms.ProgressBar

    Public Sub New()
        lblMessage.SetBounds(12, 12, 295, 20)
        pbProgress.SetBounds(12, 38, 295, 20)
        Me.ClientSize = New System.Drawing.Size(319, 70)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lblMessage, pbProgress})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BranoNix Runtime Support"
    End Sub

End Class
