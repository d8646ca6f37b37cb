Partial Class frmCommandPDFDraw1Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
