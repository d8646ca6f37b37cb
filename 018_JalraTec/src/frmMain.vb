' Declares the fields of a window built on KryptonForm: designer-created menus, Krypton and
' IntegralUI controls, a WinForms timer and two MindFusion diagrams, plus private state the form
' keeps between events. That state covers origin and destination references for IconNode and
' ShapeNode objects, paste offsets, a SelectionCopy, a style number, a dragged list item and three
' saved row strings. Three Friend fields expose a selected list item, icon node and shape node to
' other code in the same assembly. Apart from the imports, everything here is a field declaration
' with no initializer, so each field starts at its type's default value.
Imports System.IO
Imports System.Reflection

Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit

Imports LidorSystems.IntegralUI

Imports MindFusion.Core
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Declared without WithEvents, unlike the controls below, so no method can attach to its
    ''' events through a Handles clause.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field uses WithEvents, so methods can bind to its events with Handles clauses.
    ''' When a field is given a new object, those bindings move from the old object to the new one.
    ''' </summary>
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileMakeBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileManageBackups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSepPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkflows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkflowsNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkflowsDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkflowsRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWorkflowsDuplicate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWorkflowsDeleteAllWorkflows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTemplates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTemplatesSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTemplatesManage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StyleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsManageServices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsManageDatabases As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsQueryDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionsSepDB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsTestExpressions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpWebUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpWebUpdateCheckNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpWebUpdateAutocheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpLicenseManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsWorkflowSepDatabase As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch the
    ''' diagrams and other controls without marshalling.
    ''' </summary>
    Friend WithEvents tmrDiagram As System.Windows.Forms.Timer
    Friend WithEvents chkEnablePairing As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdConfigurePairing As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Diagram1 and Diagram2 are separate MindFusion Diagram objects, so nodes and links added to
    ''' one do not appear in the other.
    ''' </summary>
    Friend WithEvents Diagram1 As MindFusion.Diagramming.Diagram
    Friend WithEvents mnuOptionsConfigurePairing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents mnuStyle6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStyle8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkLog2Database As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents navLog2Database As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtQueryLogTablename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lblQueryLog As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picQueryLogTablename As System.Windows.Forms.PictureBox
    Friend WithEvents chkLogOnlineQueries As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkOnlyLogErrors As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtLog2DatabaseTablename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents picLog2DatabaseTablename As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Diagram2 As MindFusion.Diagramming.Diagram
#End Region

#Region " Public declarations "
    ''' <summary>
    ''' These node references are form-level fields, so a value set in one event handler is still
    ''' there in a later handler. They stay Nothing until assigned.
    ''' </summary>
    Private nodeDestination As IconNode
    Private nodeOrigin As IconNode
    Private orgOrigin As IconNode
    Private orgDestination As IconNode
    ''' <summary>
    ''' The same origin and destination pattern as above, typed as ShapeNode rather than IconNode.
    ''' </summary>
    Private shapeOrigin As ShapeNode
    Private shapeDestination As ShapeNode
    ''' <summary>
    ''' Integer fields start at 0, so both offsets are zero until code assigns them.
    ''' </summary>
    Private pasteDX As Integer
    Private pasteDY As Integer
    ''' <summary>
    ''' Nothing until assigned. Code that reads it before anything is stored must allow for that.
    ''' </summary>
    Private lCopy As SelectionCopy
    ''' <summary>
    ''' Int16 holds values from -32768 to 32767 and starts at 0.
    ''' </summary>
    Private lStyle As Int16

    ''' <summary>
    ''' Kept at form level so an item captured in one mouse or drag handler can still be read by a
    ''' later one. It is Nothing until then.
    ''' </summary>
    Private dragItem As LidorSystems.IntegralUI.Lists.ListBoxItem
    ''' <summary>
    ''' String fields start as Nothing. In VB, comparing Nothing with "" using = gives True, but
    ''' calling a method on Nothing throws NullReferenceException.
    ''' </summary>
    Private rowVariableSave As String
    Private rowTriggerSave As String
    Private rowGroupSave As String

    ''' <summary>
    ''' Friend rather than Private, so any code in the same assembly can read or replace these three
    ''' fields directly.
    ''' </summary>
    Friend prevSelItem As LidorSystems.IntegralUI.Lists.ListBoxItem
    Friend selectedNode As IconNode
    Friend selectedShape As ShapeNode
#End Region

End Class
