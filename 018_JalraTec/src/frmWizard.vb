Option Strict Off


Imports LidorSystems
Imports LidorSystems.IntegralUI.Lists

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWizard
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields let event handlers in any part of this partial class attach through
    ''' Handles clauses. Assigning a new control to one of these fields detaches those handlers from
    ''' the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents KryptonButton23 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton24 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton21 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonRadioButton5 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonRadioButton6 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel30 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' picSourcePurge and picDays are standard WinForms PictureBox controls, unlike the Krypton
    ''' controls declared around them.
    ''' </summary>
    Friend WithEvents picSourcePurge As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowsePurge As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtSourcePurge As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkPurgeEmpty As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPurgeIncludeHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkPurgeIncludeSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel31 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' Radio buttons that share one container are mutually exclusive. So the containers chosen for
    ''' optPurgeTree and optPurgeFile decide whether they share a group with KryptonRadioButton5 and
    ''' KryptonRadioButton6.
    ''' </summary>
    Friend WithEvents optPurgeTree As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optPurgeFile As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonLabel34 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel33 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    ''' <summary>
    ''' txtPurgeDays holds its value as text. Code that reads it as a day count must parse it and
    ''' handle empty or non-numeric input.
    ''' </summary>
    Friend WithEvents txtPurgeDays As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDays As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel32 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel35 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' activeCommand is Nothing until one is assigned. Code that reads it must handle that case.
    ''' </summary>
    Private activeCommand As clsCommand

End Class
