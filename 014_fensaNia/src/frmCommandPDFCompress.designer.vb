<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFCompress
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdBrowseSource1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSource1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents panelOutput As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents chkSource As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbOption As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbImageCompression As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbPDFcompression As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbImage As System.Windows.Forms.TrackBar
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbMonochromeCompression As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents tbMonochrome As System.Windows.Forms.TrackBar
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCreateObjectStreams As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroupBox2 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkRemoveArticles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveLayers As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveLabels As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveForms As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveAnnotations As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkRemoveBookmarks As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFastWebViewing As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblValue2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblValue1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageCompress As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSecurity As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageInformation As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageView As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEncrypt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelEncrypt As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroupBox3 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents optEncryptExcept As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optEncryptAll As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmbSecurityCompatibility As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkPassword As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents panelPassword As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtOpenPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonGroupBox4 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents txtChangePermissionPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbPrinting As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbChanges As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableTextAccess As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnableCopying As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroupBox5 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtKeywords As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picKeywords As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtAuthor As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAuthor As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTitle As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroupBox6 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents cmbMagnification As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbPageLayout As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbNavigationTab As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOpenToPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOpenToPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonGroupBox7 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkCenterWindow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkResizeWindow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroupBox8 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents chkHideWindowControls As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkHideToolbars As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkHideMenuBar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
