Partial Class frmCommandSMTPmail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
