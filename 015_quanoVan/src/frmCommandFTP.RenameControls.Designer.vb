Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents pageRename As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameDestination As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameSource As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents picIconRename As System.Windows.Forms.PictureBox
    Friend WithEvents chkRename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTempfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTempfile As System.Windows.Forms.PictureBox
    Friend WithEvents chkGenerateFilename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveDir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
