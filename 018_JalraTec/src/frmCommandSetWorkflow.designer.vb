<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandSetWorkflow
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents optCurrent As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents pageEnabled As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageInterval As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageStabletimer As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageRunDays As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageRunHours As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageFixedScheduling As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageHotfolder As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageSortOrder As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents pageWorkflowValue As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents cmbWorkflows As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optOther As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkEnabledEnabled As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledInterval As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledStabletimer As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledRunDays As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledRunHours As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk23 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk22 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk21 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk20 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk19 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk18 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk17 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk16 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk15 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk14 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk13 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk12 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk09 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk11 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk06 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk07 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk08 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk03 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk04 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk05 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk02 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk01 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chk00 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledFixed As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledHotfolder As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledSortOrder As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkEnabledValue As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optEnableStandby As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optEnableDisable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optEnableEnable As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picInterval As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtScanInterval As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblInterval As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmInterval As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuIntervalOnStartup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalOnShutdown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalFixed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalInterval As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ScheduledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalDate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntervalDateTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtStabletimer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPopupStabletimer As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkSunday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkThursday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFriday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaturday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTuesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkWednesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMonday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmRunDays As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmDaysSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDaysUnselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRunHours As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmRunHoursSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRunHoursUnselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFixedScheduling As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmFixedSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmFixedUnselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkFS55 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS50 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS45 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS30 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS40 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS35 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS15 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS20 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS25 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS10 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS05 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFS00 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdHotfolderRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdHotfolderAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kbBrowseLogdir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picPopupHotfolder As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHotfolder As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents optSortBiggestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortZA As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortAZ As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortSmallesFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortNewestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortOldestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picWorkflowValue As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtWorkflowValue As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents pageFilter As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnabledFilter As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdREfilter As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents pageHotfolderOptions As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkEnabledHotfolderOptions As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAllowLockedFiles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSingleFileHandling As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents picWorkflow As System.Windows.Forms.PictureBox
End Class
