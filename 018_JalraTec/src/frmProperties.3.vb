Imports System.ServiceProcess
Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The controls declared below stay Nothing until InitializeComponent runs, so any setup that
    ''' touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so string calls on it work before
    ''' anything is assigned. Dim at class level makes it Private to this form.
    ''' </summary>
    Dim lTriggerProperties As String = ""
    ''' <summary>
    ''' A new instance is created with each form, so every open dialog holds its own copy rather
    ''' than sharing one.
    ''' </summary>
    Dim TriggerProps As New modManagerCommon.TriggerProps

End Class
