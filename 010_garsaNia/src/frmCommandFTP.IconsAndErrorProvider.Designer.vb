Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents pageProxy As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkKeepDirs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
