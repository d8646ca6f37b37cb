Partial Class frmCommandsFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public WithEvents Timer1 As System.Windows.Forms.Timer
End Class
