Partial Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
