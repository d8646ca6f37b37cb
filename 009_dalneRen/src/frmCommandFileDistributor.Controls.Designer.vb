Partial Class frmCommandFileDistributor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents chkEnable5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir5 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir4 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir3 As System.Windows.Forms.PictureBox
    Friend WithEvents chkInclude2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnable2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowse2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDir2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDir2 As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents optCycle As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFilesize As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optNumFiles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkSaveVar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navSaveVar As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbVarName As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navMove As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkMove As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMove As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPingTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
End Class
