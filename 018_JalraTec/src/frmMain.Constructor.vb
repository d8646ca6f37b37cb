Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Toolkit
Imports KryptonOutlookGridDev
Imports MindFusion.Diagramming
Imports System.Drawing.Printing
Imports System.Reflection


Partial Public Class frmMain
    Inherits KryptonForm

    ''' <summary>
    ''' The item class is registered right after the designer setup so that it is in place before
    ''' any diagram is loaded. Diagram files that hold IconNode items refer to it by the "IconNode"
    ''' id, so renaming that id would stop older saved files from reading back those nodes.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Diagram.RegisterItemClass(GetType(IconNode), "IconNode", 1)

    End Sub

#Region " Declarations "
    Friend bPaste As Boolean = False
    ''' <summary>
    ''' This runs as a field initializer, once for each form, before the constructor body. It
    ''' returns the assembly that holds this form's code, not the one that called it.
    ''' </summary>
    Dim myAssembly As [Assembly] = [Assembly].GetExecutingAssembly()
    Dim bSelect As Boolean = False        ' record if a shape is currently selected

    ' Provide structure to handle the selected shape and its command properties
    Friend selectedProps As New CommandProps

    ' Provide structures to handle the selected comment for adding/editing
    Dim commentProps As New CommentProps

#End Region ' Declarations

End Class
