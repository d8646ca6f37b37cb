Partial Class frmCommandADcreateUser
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
