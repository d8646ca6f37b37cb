' Declares the control fields of a Krypton-styled form as one partial part of
' frmCommandSelectCase, and disposes the designer's component container when the form is disposed.
Imports ComponentFactory.Krypton.Toolkit
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommandSelectCase
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit dispose, not from a finalizer, and only if
        ' the designer created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so KryptonForm releases its own resources whether or
        ' not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to each control's events.
    ''' </summary>
    Friend WithEvents cmbPluginsElse As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optPluginsElse As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents chkCommandsOnlyElse As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents cmbWorkflowsElse As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents optWorkflowsElse As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents picWorkflowsElse As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The seven numbered exit checkboxes and chkExitElse are separate fields, so each is read or
    ''' set by name rather than through a collection.
    ''' </summary>
    Friend WithEvents chkExit1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit6 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExit7 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkExitElse As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents optElseDisabled As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents picIconSmall As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This field is not WithEvents, so its events can be wired only with AddHandler, not with
    ''' Handles clauses.
    ''' </summary>
    Private myPopup As ContextMenuStrip

End Class
