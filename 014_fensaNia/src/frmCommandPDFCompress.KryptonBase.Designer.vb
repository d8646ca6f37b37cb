Partial Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
