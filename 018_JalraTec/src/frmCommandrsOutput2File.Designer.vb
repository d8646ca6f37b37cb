<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandrsOutput2File
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picInputHandle As System.Windows.Forms.PictureBox
    Friend WithEvents cmbInputHandle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents navOutput As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageTextfile As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageExcel As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageWord As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbConversionTable As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picConversionTable As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTextfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTextfile As System.Windows.Forms.PictureBox
    Friend WithEvents chkFixedLength As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtDelimiter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDelimiter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmdBrowseTextfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageFormat As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableTextfile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navTextfile As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents picList As System.Windows.Forms.PictureBox
    Friend WithEvents txtFixedLengthList As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAddRecordNumber As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAddColumnNames As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtEOFtext As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picEOFtext As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFooterText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFooterText As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEORtext As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picEORtext As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHeaderText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHeaderText As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableExcel As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navExcel As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents navWord As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnableWord As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateNewFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWordFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWordfile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseWord As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkCreateNewWord As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtEOFword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picEOFword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFooterWord As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFooterWord As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel17 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtEORword As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picEORword As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel18 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtHeaderWord As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picHeaderWord As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel19 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDelimiterWord As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDelimiterWord As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optLandscape As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPortrait As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcelFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picExcelfile As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseExcelFile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents chkClearCells As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtClearCellsEnd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picClearCellsEnd As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtClearCellsStart As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picClearCellsStart As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel25 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStartRow As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStartRow As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStartCell As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picStartCell As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkClearCellsOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkCreateWorksheet As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkUpdateExistingWorkbook As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txtWorksheet As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picWorksheet As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtExcelPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPathExcel As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseExcelPath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel27 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWordPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPathWord As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseWordPath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private myPopup As System.Windows.Forms.ContextMenuStrip
End Class
