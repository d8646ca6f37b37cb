<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandOutlookReceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessageBodyFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMessageFilename As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator4 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navForward As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCreateSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFetchUnreadOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddress As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSenderName As System.Windows.Forms.PictureBox
    Friend WithEvents chkEmptyDeletedItems As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMarkAsRead As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableForward As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtForwardRecipients As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRecipients As System.Windows.Forms.PictureBox
    Friend WithEvents optFolder As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDefaultInbox As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdBrowseFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtInboxFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbOutlookProfile As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picProfile As System.Windows.Forms.PictureBox
    Friend WithEvents lblSec As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkWait4Outlook As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private lSelectOutlookFolders As Object
    Private lOutlookFolders As Object
End Class
