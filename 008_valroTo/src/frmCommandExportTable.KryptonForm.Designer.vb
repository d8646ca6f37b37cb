Partial Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
