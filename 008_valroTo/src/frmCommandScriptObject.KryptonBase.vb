Partial Public Class frmCommandScriptObject
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
