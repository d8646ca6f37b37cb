Partial Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ' Read and written by Load and OK; the designer places no such box, so it stays off the form.
    Friend WithEvents chkIndexFields As New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
