Partial Class frmCommandPDFDraw2Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
