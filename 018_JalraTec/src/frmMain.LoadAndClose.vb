' Sets up the main window on load, saves its layout when it closes, and handles the style menu,
' command-tree dragging and the service button. Load first checks for another running copy and
' offers read-only mode. It then applies the saved style, waits for the splash screen, and
' configures the workflow diagram. After that it restores log size, find history, splitter
' distances and panel visibility from My.Settings. FormClosing writes the same settings back, so
' the two handlers must stay in step. The find history is a single string that FormClosing joins
' and Load splits on "]@[". The service button and the status timer both end in
' RefreshServiceStatus.
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports MindFusion.Diagramming
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any error jumps to the handler at the end, which closes the splash screen and shows the
        ' message; the rest of the setup is then skipped.
        On Error GoTo ErrorHandler

        Dim aProcesses() As Process
        Dim aDonglecode As DongleCode
        Dim aBox As Shape

        ' Define the current process. 
        aProcesses = Process.GetProcessesByName("JalraTec")

        ' The process list includes this process, so a count above one means another copy is
        ' running. Yes disables saving and sets roMode; No disposes the form and ends the program
        ' at once.
        If aProcesses.Count > 1 Then
            If MessageBox.Show("Another Manager is already running!" & vbCrLf & vbCrLf & "Do you want to start in read-only mode?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                mnuFileSave.Enabled = False
                tsMainSave.Enabled = False
                tsMainRW.Text = "RO"
                roMode = True

            Else
                Me.Dispose()
                End
            End If
        End If

        ' Style 
        SetMainStyle(My.Settings.MainStyle)

        ' Splashscreen
        frmSplash.Show()
        ' Polls every 50 ms and pumps messages so the splash form can be drawn and set isShown
        ' while this handler holds the UI thread.
        While frmSplash.isShown = False
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        ' Zeit für Splashscreen
        Thread.Sleep(250)

        ' Get Machine ID 
        aDonglecode = New DongleCode
        ' Only the machine info is kept in gInfo; the DongleCode object is dropped right after.
        gInfo.MachineInfo = aDonglecode.MachineInfo
        aDonglecode = Nothing

        diaWorkflow.UndoManager.UndoEnabled = True

        diaWorkflow.EffectsProvider = New MindFusion.Diagramming.EffectsProvider

        ' Für Kopieren brauche ich das, sonst kopiert der Behälter mit 
        diaWorkflow.ShapeBrush = diaWorkflow.ScriptHelper.CreateSolidBrush(200, 220, 220, 240)

        ' Builds a square outline across the 0–100 shape box and a second square inset by one
        ' unit, registered under the id "myShape".
        aBox = New Shape(New ElementTemplate() _
        {
            New LineTemplate(0, 0, 100, 0),
             New LineTemplate(100, 0, 100, 100),
             New LineTemplate(100, 100, 0, 100),
             New LineTemplate(0, 100, 0, 0)
        },
                     Nothing,
                   New ElementTemplate() _
        {
            New LineTemplate(1, 1, 99, 1),
            New LineTemplate(99, 1, 99, 99),
             New LineTemplate(99, 99, 1, 99),
             New LineTemplate(1, 99, 1, 1)
        }, FillMode.Winding, "myShape")

        ' The default shape is looked up by the id given above, so both strings must match.
        diaWorkflow.DefaultShape = Shape.FromId("myShape")

        ' Leeren Container für Properties anzeigen
        PropertyGridCommand.SelectedObject = selectedProps
        ' The grid is bound to selectedProps but stays hidden here.
        PropertyGridCommand.Visible = False

        UpdateEditMenu()

        ' Aktuell noch nicht benötigte Menus deaktivieren
        mnuHelpWebUpdate.Visible = False
        mnuHelpBuyOnline.Visible = True
        mnuHelpLicenseManager.Visible = False
        mnuHelpSep1.Visible = False


        Initialize()

        Me.WindowState = FormWindowState.Maximized

        ' An empty setting falls back to "50". A number is read as kilobytes, so "50" gives 51200
        ' bytes, and "Max" maps to gMAXLOG. Any other non-numeric text makes CInt raise an error
        ' that goes to the handler.
        If My.Settings.LogviewSize = "" Then
            My.Settings.LogviewSize = "50"
        End If
        tsLogViewSize.Text = My.Settings.LogviewSize
        If tsLogViewSize.Text = "Max" Then
            gReadLogsize = gMAXLOG
        Else
            gReadLogsize = CInt(tsLogViewSize.Text) * 1024
        End If

        If My.Settings.FindHistory <> "" Then
            Dim aStrings() As String
            Dim aString As String
            ' FormClosing ends every entry with "]@[", so "a]@[b]@[" splits into "a", "b" and a
            ' trailing empty string. The empty check below skips that last part.
            aStrings = Split(My.Settings.FindHistory, "]@[", -1, CompareMethod.Text)
            If aStrings.Length > 0 Then
                For Each aString In aStrings
                    If aString <> "" Then
                        tsLogFind.Items.Add(aString)
                    End If
                Next
            End If
        End If

        'Splitter 
        If My.Settings.SplitterCommandList <> 0 Then
            ' Each splitter distance is restored only when the stored value is nonzero; a zero
            ' leaves the distance the form already has.
            kSplitCommandList.SplitterDistance = My.Settings.SplitterCommandList
        End If
        If My.Settings.SplitterWorkflowInfo <> 0 Then
            ksWorkflowInfo.SplitterDistance = My.Settings.SplitterWorkflowInfo
        End If
        If My.Settings.SplitterMain <> 0 Then
            kSplitMain.SplitterDistance = My.Settings.SplitterMain
        End If
        If My.Settings.SplitterWorkfow <> 0 Then
            kSplitWorkflow.SplitterDistance = My.Settings.SplitterWorkfow
        End If
        If My.Settings.SplitterDiagram <> 0 Then
            ksDiagram.SplitterDistance = My.Settings.SplitterDiagram
        End If

        mnuViewWorkflowInfo.Checked = My.Settings.ShowInfo
        mnuViewCommandData.Checked = My.Settings.ShowData
        mnuViewNavigator.Checked = My.Settings.ShowNavigator

        tsAutoTail.Checked = My.Settings.AutoTail

        ' Panel visibility follows the menu checks just loaded from settings.
        ksWorkflowInfo.Panel1Collapsed = Not mnuViewWorkflowInfo.Checked
        ksWorkflowInfo.Panel2Collapsed = Not mnuViewCommandData.Checked

        ' When both the info and data panels are hidden, the whole second panel of ksDiagram
        ' collapses so no empty area remains.
        If mnuViewWorkflowInfo.Checked = False And mnuViewCommandData.Checked = False Then
            ksDiagram.Panel2Collapsed = True
        Else
            ksDiagram.Panel2Collapsed = False
        End If

        kSplitCommandList.Panel2Collapsed = Not mnuViewNavigator.Checked

        ' Lets pending messages run and pauses briefly before the splash screen closes.
        Application.DoEvents()
        Thread.Sleep(100)
        frmSplash.Close()

        ' Selects the first workflow only when at least one exists, since Items(0) on an empty
        ' list would raise an error.
        If gWorkflows.Count > 0 Then
            lbWorkflows.SelectedItem = lbWorkflows.Items(0)
        End If


        Exit Sub

' Closes the splash screen here too, so it does not stay open after a failed load.
ErrorHandler:
        frmSplash.Close()
        MessageBox.Show(Err.Description, "MainLoad", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim aRecentAll As String

        ' No resets the document, Yes saves through ConfigurationSave(False), and Cancel keeps the
        ' form open. On Cancel it returns before any settings are written.
        If gDocument.isChanged = True Then
            Select Case MessageBox.Show("There are unsaved changes! Save now?", "Attention", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.No
                    gDocument.Reset()
                Case Windows.Forms.DialogResult.Yes
                    ConfigurationSave(False)
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        ' Maximizing before reading the splitter distances records them for the same window state
        ' that Load sets before restoring them.
        Me.WindowState = FormWindowState.Maximized

        ' Timer stoppen 
        tmrRefreshStatus.Enabled = False
        ' The timers are stopped so no refresh runs while the form shuts down.
        tmrQueueInfo.Enabled = False
        tmrLog.Enabled = False

        ' Saves the text as shown; Load reads it back as either "Max" or a number of kilobytes.
        My.Settings.LogviewSize = tsLogViewSize.Text

        My.Settings.SplitterMain = kSplitMain.SplitterDistance
        My.Settings.SplitterWorkfow = kSplitWorkflow.SplitterDistance
        My.Settings.SplitterCommandList = kSplitCommandList.SplitterDistance
        My.Settings.SplitterDiagram = ksDiagram.SplitterDistance
        My.Settings.SplitterWorkflowInfo = ksWorkflowInfo.SplitterDistance

        My.Settings.ShowInfo = mnuViewWorkflowInfo.Checked
        My.Settings.ShowData = mnuViewCommandData.Checked
        My.Settings.ShowNavigator = mnuViewNavigator.Checked


        My.Settings.WebUpdate = mnuHelpWebUpdateAutocheck.Checked


        ' Einstellungen sichern
        Dim aEntry As Object
        ' Each entry is followed by "]@[", the separator that Load splits on.
        aRecentAll = ""
        For Each aEntry In tsLogFind.Items
            aRecentAll = aRecentAll & aEntry & "]@["
        Next
        My.Settings.FindHistory = aRecentAll

    End Sub


    ''' <summary>
    ''' Runs after Load has finished and the form is visible, so the first service status is read
    ''' with the window already up.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error GoTo ErrorHandler

        RefreshServiceStatus()

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "MainShown", MessageBoxButtons.OK, MessageBoxIcon.Error)


    End Sub

    ''' <summary>
    ''' Stores the index in My.Settings first, so Load reapplies it on the next start. It then
    ''' clears all eleven menu checks and checks the one that matches. Index 0, or any value above
    ''' 11, leaves the palette unchanged with no item checked.
    ''' </summary>
    Private Sub SetMainStyle(styleIndex As Short)
        On Error GoTo ErrorHandler

        My.Settings.MainStyle = styleIndex

        mnuStyle1.Checked = False
        mnuStyle2.Checked = False
        mnuStyle3.Checked = False
        mnuStyle4.Checked = False
        mnuStyle5.Checked = False
        mnuStyle6.Checked = False
        mnuStyle7.Checked = False
        mnuStyle8.Checked = False
        mnuStyle9.Checked = False
        mnuStyle10.Checked = False
        mnuStyle11.Checked = False

        Select Case styleIndex

            Case 0
                ' no Style
            Case 1
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.ProfessionalSystem
                mnuStyle1.Checked = True
            Case 2
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.ProfessionalOffice2003
                mnuStyle2.Checked = True
            Case 3
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2007Blue
                mnuStyle3.Checked = True
            Case 4
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2007Silver
                mnuStyle4.Checked = True
            Case 5
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2007Black
                mnuStyle5.Checked = True
            Case 6
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2010Blue
                mnuStyle6.Checked = True
            Case 7
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2010Silver
                mnuStyle7.Checked = True
            Case 8
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.Office2010Black
                mnuStyle8.Checked = True
            Case 9
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.SparkleBlue
                mnuStyle9.Checked = True
            Case 10
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.SparkleOrange
                mnuStyle10.Checked = True
            Case 11
                KryptonManagerMain.GlobalPaletteMode = PaletteModeManager.SparklePurple
                mnuStyle11.Checked = True
        End Select
        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "Error SetMainStyle", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Only nodes without children can be dragged; the node itself is passed as a copy operation.
    ''' </summary>
    Private Sub tvCommandList_ItemDrag(sender As Object, e As ItemDragEventArgs) Handles tvCommandList.ItemDrag

        If e.Item.Nodes.Count = 0 Then
            Me.DoDragDrop(e.Item, DragDropEffects.Copy)
        End If

    End Sub

    ''' <summary>
    ''' The toolbar button and the Options menu item: start the selected daemon's service when it
    ''' does not run, stop it when it runs, then show the new status.
    ''' </summary>
    Private Sub tsMainService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMainService.Click, mnuOptionsService.Click
        On Error GoTo ErrorHandler

        ' "." names the local machine. The service name is gInfo.ServiceName followed by
        ' dInstance. Stop and Start only send the request and do not wait, so the status refreshed
        ' right after may still show a pending state. A missing service or denied access goes to
        ' the handler.
        Using sc As New System.ServiceProcess.ServiceController
            sc.MachineName = "."
            sc.ServiceName = gInfo.ServiceName & dInstance
            If sc.Status = System.ServiceProcess.ServiceControllerStatus.Running Then
                sc.Stop()
            Else
                sc.Start()
            End If
        End Using
        RefreshServiceStatus()
        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "Service", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Refreshes the service status on every timer tick; FormClosing stops this timer.
    ''' </summary>
    Private Sub tmrRefreshStatus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefreshStatus.Tick
        RefreshServiceStatus()
    End Sub

End Class
