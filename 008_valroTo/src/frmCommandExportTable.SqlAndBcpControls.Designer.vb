Partial Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Public WithEvents picTable2 As System.Windows.Forms.PictureBox
    Public WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents cmdBrowseOutputFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Public WithEvents txtOutputFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents picODBCusername As System.Windows.Forms.PictureBox
    Public WithEvents picODBCpassword As System.Windows.Forms.PictureBox
    Public WithEvents picSQLcatalog As System.Windows.Forms.PictureBox
    Public WithEvents lblSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents txtSQLpassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents picSQLpassword As System.Windows.Forms.PictureBox
    Public WithEvents txtSQLusername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents txtSQLserver As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents panelBCP As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Public WithEvents txtPasswordBCP As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents chkDisableLogging As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents chkTrustedConnection As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents txtServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Public WithEvents picTimeoutBCP As System.Windows.Forms.PictureBox
    Public WithEvents picPasswordBCP As System.Windows.Forms.PictureBox
    Public WithEvents lblU As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents picServer As System.Windows.Forms.PictureBox
    Public WithEvents cmdBrowseTables As ComponentFactory.Krypton.Toolkit.KryptonButton
    Public WithEvents chkUseBCP As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Public WithEvents lblTable As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Public WithEvents picTable As System.Windows.Forms.PictureBox

End Class
