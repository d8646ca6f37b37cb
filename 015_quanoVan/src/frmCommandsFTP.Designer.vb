<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandsFTP
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picSecureUpload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents picUpload As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picSecure As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFTPserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSource As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSourceUpload As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDestination As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageDestinationUpload As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSecurity As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents lblHostname As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHostname As System.Windows.Forms.PictureBox
    Friend WithEvents chkProcesAllFiles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSearchPattern As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSearchPattern As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRootPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRootPath As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseSourceUpload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblUpload As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourceUpload As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSourceUpload As System.Windows.Forms.PictureBox
    Friend WithEvents navOverwrite As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdBrowseDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationFolder As System.Windows.Forms.PictureBox
    Friend WithEvents lblOptionalFilename As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationFilename As System.Windows.Forms.PictureBox
    Friend WithEvents chkCreateDirUpload As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDestinationUpload As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDestinationUpload As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAuthenticationType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPrivateKeyFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblP2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPrivateKeyFile As System.Windows.Forms.PictureBox
    Friend WithEvents txtPassphrase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassphrase As System.Windows.Forms.PictureBox
    Friend WithEvents lblP1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowsePrivateKeyFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents optOverwriteOverwrite As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optOverwriteSkip As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkKeepDirs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRetries As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRetries As System.Windows.Forms.PictureBox
    Friend WithEvents chkVerboseLogging As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblThrottle2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblThrottle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtThrottle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picThrottle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTransferMode As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblTransferMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkV6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonNavigator3 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage6 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents optRemoteExistsOverwrite As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRemoteExistsSkip As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkUploadIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkUploadMulti As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdBrowseDirUpload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lblMask As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUploadMask As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUploadMask As System.Windows.Forms.PictureBox
    Friend WithEvents cmdGenerateKeypair As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents pageRename As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameDestination As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRenameSource As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRenameSource As System.Windows.Forms.PictureBox
    Friend WithEvents picIconRename As System.Windows.Forms.PictureBox
    Friend WithEvents chkRename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTempfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTempfile As System.Windows.Forms.PictureBox
    Friend WithEvents chkGenerateFilename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents chkRemoveDir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
