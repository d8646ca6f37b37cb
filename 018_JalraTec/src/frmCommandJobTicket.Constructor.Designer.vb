Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public Sub New()
        MyBase.New()
        myPopup = New System.Windows.Forms.ContextMenuStrip()
        InitializeComponent()
    End Sub

End Class
