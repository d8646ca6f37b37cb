Partial Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ' Named by chkChangePassword_CheckedChanged, which nothing wires; the designer creates neither.
    Friend WithEvents pnlChangePassword As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pbxP1 As System.Windows.Forms.PictureBox
End Class
