Partial Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navSource As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCdatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCdatabase As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCpassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCusername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbDSN As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picODBCdsn As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseOutputFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLOutputFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picXMLOutputFile As System.Windows.Forms.PictureBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents navOutputConfiguration As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbOutputConfiguration As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdXMLconfig As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdConfigDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCondigRename As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
