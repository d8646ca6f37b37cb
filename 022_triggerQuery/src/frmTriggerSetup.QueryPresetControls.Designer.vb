Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtQueryTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picQueryTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtConnectionTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picConnectionTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navQuery As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonHeader2 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents rtQuery As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents sbStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pagePreset As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picHandle As System.Windows.Forms.PictureBox
    Friend WithEvents panelPreset As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lblDriver As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkOracleTrusted As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pageText As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdSchemaProperties As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picSchemaFolder As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseTextfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblSchemaFolder As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSchemaFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbTextSchemaEntry As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents picQuery As System.Windows.Forms.PictureBox
End Class
