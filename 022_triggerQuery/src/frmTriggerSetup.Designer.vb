Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageDatabase As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageQuery As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageTrigger As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navDatabase As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageDatabaseODBC As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseSQLserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseOracle As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDatabaseMDB As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbDSN As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picODBCdsn As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCpassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCusername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtODBCdatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picODBCdatabase As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLpassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLusername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLusername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLcatalog As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLcatalog As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
