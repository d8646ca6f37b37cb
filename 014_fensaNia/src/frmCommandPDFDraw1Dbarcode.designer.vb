<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandPDFDraw1Dbarcode
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtLocationY As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picY As System.Windows.Forms.PictureBox
    Friend WithEvents txtLocationX As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picX As System.Windows.Forms.PictureBox
    Friend WithEvents cmbType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picType As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtPage As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPage As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtBarcodeText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picBarcodeText As System.Windows.Forms.PictureBox
    Friend WithEvents picSource As System.Windows.Forms.PictureBox
    Friend WithEvents txtSourcefile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseSource As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdBrowseOutput As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtOutput As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picOutput As System.Windows.Forms.PictureBox
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtBarWidth As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBarWidth As System.Windows.Forms.PictureBox
    Friend WithEvents txtBarHeight As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBarHeight As System.Windows.Forms.PictureBox
    Friend WithEvents cmbBearer As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents lblStyle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBearerStyle As System.Windows.Forms.PictureBox
    Friend WithEvents txtBearerWidth As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblWidth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picBearerWidth As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picMargin As System.Windows.Forms.PictureBox
    Friend WithEvents txtMargin As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPageSize As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPageSize As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents lblSizemm2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picHeight As System.Windows.Forms.PictureBox
    Friend WithEvents txtHeight As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSizeHeight As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblSizemm1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picWidth As System.Windows.Forms.PictureBox
    Friend WithEvents txtWidth As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblSizeWidth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkDisplayData As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
