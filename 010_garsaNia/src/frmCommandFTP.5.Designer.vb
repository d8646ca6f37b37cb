Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents picDestinationFolder As System.Windows.Forms.PictureBox
    Private components As System.ComponentModel.IContainer
    ' Read by OK; the designer places no such box, so it stays off the form.
    Friend WithEvents chkUseProxy As New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
