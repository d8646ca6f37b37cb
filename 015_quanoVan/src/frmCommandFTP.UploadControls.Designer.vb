Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents picThrottle As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseLogfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtLogfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picLogfile As System.Windows.Forms.PictureBox
    Friend WithEvents chkCreateLogfile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblStableTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStableTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStableTime As System.Windows.Forms.PictureBox
    Friend WithEvents chkCheckStableTime As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picSecure As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSelectCertificate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCertificate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents panelSecurity As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents pageSourceUpload As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdBrowseSourceUpload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourceUpload As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSourceUpload As System.Windows.Forms.PictureBox
    Friend WithEvents pageDestinationUpload As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationUpload As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationUpload As System.Windows.Forms.PictureBox
    Friend WithEvents picUpload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents picSecureUpload As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkCreateDirUpload As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationFilename As System.Windows.Forms.PictureBox
    Friend WithEvents chkUseControlAddress As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
