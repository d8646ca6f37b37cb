<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerSetup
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
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFTPserver As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSource As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSecurity As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageProxy As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPassword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHostname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHostname As System.Windows.Forms.PictureBox
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSearchPattern As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSearchPattern As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtRootPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRootPath As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents chkPassive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnoreDate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnoreName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIgnoreCA As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbSecurity As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbProxyType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyUsername As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyPort As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyPort As System.Windows.Forms.PictureBox
    Friend WithEvents lblProxyHost As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtProxyHost As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picProxyHost As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseLogfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtLogfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picLogfile As System.Windows.Forms.PictureBox
    Friend WithEvents chkCreateLogfile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdSelectCertificate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtCertificate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPort As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPort As System.Windows.Forms.PictureBox
    Friend WithEvents panelSecurity As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTest As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents sbStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pageSecuritySFTP As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdGenerateKeypair As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmbAuthenticationType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowsePrivateKeyFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtPrivateKeyFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblP1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblP2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPassphrase As System.Windows.Forms.PictureBox
    Friend WithEvents picPrivateKeyFile As System.Windows.Forms.PictureBox
    Friend WithEvents txtPassphrase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents navSFTPversions As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkV3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkV4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optSFTP As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optFTP As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
