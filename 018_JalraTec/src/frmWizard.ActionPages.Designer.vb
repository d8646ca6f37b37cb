Partial Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents optHotfolderNo As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optActionLater As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optActionMove As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optActionCopy As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navFinalize As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton10 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton11 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents panelWizard As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdRE As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents navCopy As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonRadioButton2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSourcefile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSourcefile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picDestination As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navMove As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkMoveOverwrite As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMoveAutoCreate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picMoveDest As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseMoveDest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtMoveDest As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonRadioButton3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton4 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picMoveSource As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseMoveSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtMoveSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton12 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton13 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton14 As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
