Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents pageXML As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picXML As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseXML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtXMLfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents pageDatabaseMYSQL As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMysqlPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMysqlPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMysqlUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMysqlUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMysqlDatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMysqlDatabase As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMysqlServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMysqlServer As System.Windows.Forms.PictureBox
    Friend WithEvents pageDatabaseOLEDB As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picOLEDBconnectstring As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOLEDBconnectstring As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLinkLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkXMLhorizontal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents pageSharePoint As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdRetrieveSharePointLists As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSharePointServer As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel27 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSharePointServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optSharePointWrite As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSharePointReadOnly As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSharePointReadUpdateDelete As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonLinkLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
