Partial Class frmTriggerHotfolder
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        setupData = ""
        InitializeComponent()
    End Sub

End Class
