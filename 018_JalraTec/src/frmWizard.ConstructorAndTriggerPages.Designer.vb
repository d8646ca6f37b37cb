Partial Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel

    Private myPopup As New System.Windows.Forms.ContextMenuStrip()
    Private bContinue As Boolean = True
    Private lCommands As New Collection()

    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navWhen As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navDays As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navHotfolder As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navFTP As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonButton4 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton5 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents navQuery As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonButton6 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton7 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents navActions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonButton8 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton9 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdContinue1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtIntervalAt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txtInterval As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optIntervalShutdown As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optIntervalStartup As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optIntervalDaily As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optInterval As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdContinue2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkSunday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFriday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkThursday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaturday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkWednesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTuesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMonday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdContinue3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents panelHotfolder As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStabletime As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optFilterUser As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFilterImage As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFilterText As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFilterAll As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseHotfolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtHotfolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents optHotfolderYes As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
