Partial Class frmCommandScriptObject
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub
End Class
