Partial Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Public Sub New()
        myPopup = New System.Windows.Forms.ContextMenuStrip()
        InitializeComponent()
    End Sub

    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSelect As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSelect As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navCase1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navCase7 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCaseSensitive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdSetup1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optPlugins1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnly1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflows1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picWorkflow1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCase1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCase1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup3 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdSetup2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optPlugins2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnly2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflows2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picWorkflows2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCase2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCase2 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup4 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents cmdSetup3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbPlugins3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optPlugins3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnly3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflows3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflows3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picWorkflows3 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtCase3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picCase3 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroup5 As ComponentFactory.Krypton.Toolkit.KryptonGroup
End Class
