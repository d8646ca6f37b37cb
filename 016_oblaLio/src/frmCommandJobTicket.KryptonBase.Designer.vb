Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
