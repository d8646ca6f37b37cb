Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents picDestinationFolder As System.Windows.Forms.PictureBox
    Private components As System.ComponentModel.IContainer
End Class
