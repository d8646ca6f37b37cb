Imports System.ServiceProcess
Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' The controls declared below stay Nothing until InitializeComponent runs, so any setup that
    ''' touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Each trigger LoadTriggers found gets a page after Scheduled and Hotfolder. Its caption is
        ' the gTriggers key and its Tag tells UpdateTriggersProps whether it is registered.
        For Each lTrigger As clsTrigger In gTriggers
            Dim lPage As New ComponentFactory.Krypton.Navigator.KryptonPage
            lPage.Text = lTrigger.Name
            lPage.ImageSmall = lTrigger.TriggerImageSmall
            lPage.Tag = lTrigger.Registered.ToString
            navMain.Pages.Add(lPage)
        Next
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
