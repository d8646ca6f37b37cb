<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTriggerHotfolder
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
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdREReject As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdREfilter As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonNavigator6 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage11 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents grReject As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBrowseRejectDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtRejectDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRejectMove As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optRejectMove As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRejectDelete As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optRejectSkip As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents txtRejectFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilterReject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picFilter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents grArchive As System.Windows.Forms.GroupBox
    Friend WithEvents optArchiveOff As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optArchiveOn As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAllowLockedFiles As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonGroup2 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents chkUseArchiveBit As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSingleFileHandling As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkDirTrigger As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdHotfolderRemove As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdHotfolderAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents kbBrowseLogdir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtStabletimer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picPopupStabletimer As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picPopupHotfolder As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHotfolder As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents optSortBiggestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortZA As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortAZ As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortSmallesFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortNewestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optSortOldestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmStabletimer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuStabletimerDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuStabletimerDisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtDOSfilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDOSfilter As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
