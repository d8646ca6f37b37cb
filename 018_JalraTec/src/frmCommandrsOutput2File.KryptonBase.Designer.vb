Partial Class frmCommandrsOutput2File
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
