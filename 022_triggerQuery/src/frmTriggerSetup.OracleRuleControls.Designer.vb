Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents picSQLserver As System.Windows.Forms.PictureBox
    Friend WithEvents lblOraclePassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOraclePassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOraclePassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblOracleUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOracleUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOracleUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOracleDatasource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOracleDatasource As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMDB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMDB As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseMDB As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonHeader1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents panelColdata As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents chkCheckAll As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtColData As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtColName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents panelNumrec As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtNumrec As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optLE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optGE As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optEQ As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optColData As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optNumrec As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picColData As System.Windows.Forms.PictureBox
    Friend WithEvents picColName As System.Windows.Forms.PictureBox
    Friend WithEvents picNumrec As System.Windows.Forms.PictureBox
    Friend WithEvents chkMicrosoftOracleODBC As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLserverUseLogon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLserverPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage

End Class
