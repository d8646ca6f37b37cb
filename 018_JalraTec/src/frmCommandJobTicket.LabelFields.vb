' Declares seven Krypton label controls as private fields of the partial frmCommandJobTicket form
' class, which every other part of that class can reference.
Imports IRCinterface
Imports Microsoft.Office.Interop

Imports Oracle.DataAccess.Client

Imports System.Math
Imports System.Windows.Forms.PictureBox
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' WithEvents lets methods anywhere in the class bind to these labels' events through Handles
    ''' clauses, and each field stays Nothing until a control is assigned.
    ''' </summary>
    Private WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel28 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel34 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel38 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel39 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
