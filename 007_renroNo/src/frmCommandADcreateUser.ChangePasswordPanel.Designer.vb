Partial Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents pnlChangePassword As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pbxP1 As System.Windows.Forms.PictureBox
End Class
