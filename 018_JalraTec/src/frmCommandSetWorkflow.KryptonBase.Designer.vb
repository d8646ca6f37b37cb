Partial Class frmCommandSetWorkflow
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

End Class
