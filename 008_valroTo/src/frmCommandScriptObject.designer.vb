<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandScriptObject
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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkSQLexportPersist As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSQLexportTrusted As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblSQLexportPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportPassword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportPassword As System.Windows.Forms.PictureBox
    Friend WithEvents lblSQLexportUsername As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportUsername As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportUsername As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportDatabase As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportDatabase As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtSQLexportServer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSQLexportServer As System.Windows.Forms.PictureBox
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageTable As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageView As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageStoredProcedure As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmdBrowseTable As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picTable As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picView As System.Windows.Forms.PictureBox
    Friend WithEvents cmbView As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navTable As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage5 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableTable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeTable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbVarTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableView As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navView As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkIncludeView As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbVarView As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableStoredProcedure As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navSPlist As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbVarStoredProcedure As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picSPlist As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSPlist As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkIfNotExistTable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIfNotExistView As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
