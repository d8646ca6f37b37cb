Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents picRetries As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents lblBlockSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtBlocksize As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picBlocksize As System.Windows.Forms.PictureBox
    Friend WithEvents chkPassive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbTransferMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblTransferMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkIgnoreDate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnoreName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnoreCA As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSecurity As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navOverwrite As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optOverwriteOverwrite As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optOverwriteSkip As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbProxyType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyUsername As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPort As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyHost As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyHost As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyHost As System.Windows.Forms.PictureBox
    Friend WithEvents chkProcesAllFiles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblThrottle2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblThrottle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtThrottle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
