' The controls InitializeComponent creates and neither designer piece declares. This form comes from
' another version and has no Case in the comClass, so it has no code behind it.
Partial Class frmCommandFileDistributor

    Private components As System.ComponentModel.IContainer
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkInclude10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse10 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir10 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir10 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude9 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable9 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse9 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir9 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir9 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude8 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable8 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse8 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir8 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir8 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir7 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir7 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir6 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir6 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkInclude1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picExclude As System.Windows.Forms.PictureBox
    Friend WithEvents chkExclude As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcludeTime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkSmartDetection As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
