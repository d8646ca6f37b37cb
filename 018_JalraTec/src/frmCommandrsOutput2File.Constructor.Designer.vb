Partial Class frmCommandrsOutput2File
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        myPopup = New System.Windows.Forms.ContextMenuStrip()
        InitializeComponent()
    End Sub

End Class
