Partial Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents gridVariableGroups As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents navPrefsLists As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navPrefsListsSub As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navListACR As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navListGroups As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents colACRtrigger As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colACRdescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents colGroupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroupDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdClearRevision As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmDiagramColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDiagramColorBlue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDiagramColorGray As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDiagramColorGreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDiagramColorRed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDiagramColorYellow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyGridCommand As System.Windows.Forms.PropertyGrid
    Friend WithEvents mnuWorkflowSP3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmWorkflowDrawCommentbox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroup As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colReadOnly As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSharedName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSharedValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSharedGroup As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colSharedReadOnly As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSharedDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmDiagramAlignment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignHorLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignHorRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignHorCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignVerTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignVerBottom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmAlignVerCenter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmInstance As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmInstanceOpenini As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpBuyOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmWorkflowsDisable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rtWorkflowInfo As ActiproSoftware.SyntaxEditor.SyntaxEditor
    Friend WithEvents rtLogViewer As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents tsWorkflowPresetDatabases As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsWorkflowQueryDatabase As System.Windows.Forms.ToolStripButton

End Class
