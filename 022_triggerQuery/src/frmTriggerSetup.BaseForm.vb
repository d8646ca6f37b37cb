Partial Public Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
