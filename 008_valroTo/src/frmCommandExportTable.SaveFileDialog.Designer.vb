Partial Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
