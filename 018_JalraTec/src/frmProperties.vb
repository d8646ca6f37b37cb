' Designer-generated half of a Krypton-styled properties dialog: it declares every control the
' form uses as a Friend WithEvents field, so handlers elsewhere in the partial class can attach
' with Handles clauses and code can read or set the controls by name. The controls fall into
' groups: a description box, twelve minute check boxes, twenty-four numbered check boxes, seven
' weekday check boxes, context menus with select-all and unselect-all items, and trigger controls
' around a PropertyGrid and info labels. Dispose is the only logic here; it releases the
' designer's component container before handing off to the base form's cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the call comes from the finalizer, and other managed objects
        ' must not be touched then, so the container is released only on an explicit Dispose; the
        ' Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            ' Releases the non-control components held in the container, such as the context menu
            ' strips, which are not disposed as children of the form.
            components.Dispose()
        End If
        ' Runs on both paths, so the base KryptonForm always frees its window handle and child
        ' controls even when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Radio button; any other options in its group are not among the shown fields.
    ''' </summary>
    Friend WithEvents optSortBiggestFirst As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' Navigator controls host KryptonPage tabs; the page fields below are what code switches
    ''' between or hides.
    ''' </summary>
    Friend WithEvents navCommon As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage12 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkShared As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' navMainScheduled and navMainHotfolder are the two pages declared beside this navigator.
    ''' </summary>
    Friend WithEvents navMain As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navMainScheduled As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navMainHotfolder As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents txtDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    ''' <summary>
    ''' Check box read together with the chkFS group below, judging only by the shared prefix.
    ''' </summary>
    Friend WithEvents chkFSenabled As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents navFixedScheduling As ComponentFactory.Krypton.Navigator.KryptonPage
    ''' <summary>
    ''' Twelve chkFS boxes whose suffixes run from 00 to 55 in steps of five; code that builds the
    ''' names from numbers must zero-pad, e.g. 5 becomes "05" to reach chkFS05.
    ''' </summary>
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
    Friend WithEvents navRunHours As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    ''' <summary>
    ''' Twenty-four boxes chk00 to chk23 follow; their declaration order is not numeric, which has
    ''' no effect on layout or behaviour because fields are matched by name.
    ''' </summary>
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
    ''' <summary>
    ''' Free-text box, so any number entered here arrives as a string and must be parsed by the
    ''' reading code.
    ''' </summary>
    Friend WithEvents txtAutoStop As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents navRunDays As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    ''' <summary>
    ''' Seven weekday boxes declared in no calendar order; each is a separate field rather than an
    ''' array entry.
    ''' </summary>
    Friend WithEvents chkSunday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkThursday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFriday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaturday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkTuesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkWednesday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMonday As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkAutoLog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents lblInterval As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Menu items below are ToolStripMenuItems whose Click events drive bulk checking or unchecking
    ''' of the related box groups.
    ''' </summary>
    Friend WithEvents cmFixedUnselectAll As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Context menu strips are components, which is why the form holds a components container for
    ''' Dispose to release.
    ''' </summary>
    Friend WithEvents cmRunHours As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmRunHoursSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRunHoursUnselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmRunDays As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmDaysSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmDaysUnselectAll As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Combo box paired with lblInterval; its text or selected index is what code reads.
    ''' </summary>
    Friend WithEvents cmbInterval As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents cmdSetupTrigger As ComponentFactory.Krypton.Toolkit.KryptonButton
    ''' <summary>
    ''' Panel hosting the external trigger controls, including the PropertyGrid below.
    ''' </summary>
    Friend WithEvents panelExternal As ComponentFactory.Krypton.Toolkit.KryptonPanel
    ''' <summary>
    ''' A PropertyGrid edits whatever object is assigned to its SelectedObject, showing that
    ''' object's public properties and writing edits straight back to it.
    ''' </summary>
    Friend WithEvents PropertyGridTrigger As System.Windows.Forms.PropertyGrid
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    ''' <summary>
    ''' Labels showing trigger details; they only display text that code assigns.
    ''' </summary>
    Friend WithEvents lblTriggerInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTriggerVersion As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lblTriggerAuthor As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Label that code can show or hide depending on state held elsewhere in the class.
    ''' </summary>
    Friend WithEvents lblUnregged As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ' TRIGGER RELATED STUFF
    ''' <summary>
    ''' No size is given, so the array is Nothing until something assigns it. Reading its Length or
    ''' an element before that throws a NullReferenceException.
    ''' </summary>
    Private lTriggerData() As String

End Class
