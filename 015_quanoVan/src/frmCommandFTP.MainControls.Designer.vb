Partial Class frmCommandFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFTPserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSource As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDestination As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSecurity As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageProxy As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHostname As System.Windows.Forms.PictureBox
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSearchPattern As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSearchPattern As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRootPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRootPath As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationFolder As System.Windows.Forms.PictureBox
    Friend WithEvents chkKeepDirs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRetries As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
