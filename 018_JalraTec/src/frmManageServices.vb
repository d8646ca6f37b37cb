' Shows a list of numbered Windows services on the local machine and lets the user start, stop,
' restart or re-describe them, one at a time or all at once. RefreshStatus rebuilds the list from
' gInfo, and each item keeps its state in TagString as "Status:ServiceName". The start and stop
' routines then parse that tag to find their target. While ServiceStart or ServiceStop waits, it
' pumps messages so that tmrTimeout can end the wait and cmdRefresh, relabelled "...abort", can
' set bAbort. bQuiet, shared by the single and bulk menu handlers, decides whether a timeout shows
' a message box.
Imports System.ServiceProcess    'For ServiceController

Public Class frmManageServices
    ''' <summary>
    ''' Set from cmdRefresh_Click while a start or stop is waiting, and read by the wait loops and
    ''' the bulk loops to stop early; each operation clears it before it begins.
    ''' </summary>
    Dim bAbort As Boolean
    ''' <summary>
    ''' True during the bulk start, stop and restart handlers, which silences the timeout message
    ''' box for each service; the single-service menu handlers set it back to False.
    ''' </summary>
    Dim bQuiet As Boolean

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the list and adds one item for each index from 1 to gInfo.NumDaemons, so installed
    ''' and missing services both get a row in index order. The list is suspended during the build
    ''' so it redraws once at ResumeUpdate.
    ''' </summary>
    Private Sub RefreshStatus()
        On Error GoTo ErrorHandler

        Dim sc As New ServiceController
        Dim i As Int16
        Dim item As LidorSystems.IntegralUI.Lists.ListBoxItem

        i = 0

        ' "." names the local machine for ServiceController.
        sc.MachineName = "."
        listServices.SuspendUpdate()
        listServices.Items.Clear()
        For i = 1 To gInfo.NumDaemons
            ' The service name is gInfo.ServiceName with the index appended; for example, index 3
            ' gives gInfo.ServiceName & "3".
            If ServiceInstalled(gInfo.ServiceName & i.ToString) Then
                sc.ServiceName = gInfo.ServiceName & i.ToString

                item = New LidorSystems.IntegralUI.Lists.ListBoxItem
                item.StyleFromParent = False
                item.NormalStyle.FillStyle = LidorSystems.IntegralUI.Style.FillStyle.None

                item.ToolTip = sc.ServiceName
                ' The disabled check comes before reading Status, so a disabled service is always
                ' shown as "Disabled" whatever its run state, and its tag starts with "Disabled".
                If ServiceDisabled(sc.ServiceName) Then
                    item.NormalStyle.BackColor = colorDisabled
                    item.HoverStyle.BackColor = colorDisabled
                    item.SelectedStyle.BackColor = colorDisabledHL
                    item.FocusedStyle.BackColor = colorDisabledHL
                    item.Content = CreateContent("Disabled", sc.ServiceName, GetServiceDescription(sc.ServiceName))
                    item.TagString = "Disabled:" & sc.ServiceName
                Else
                    ' Paused has no case here, so a paused service keeps whatever back colours the
                    ' new item already has, although CreateContent still gives it its own text and
                    ' image.
                    Select Case sc.Status

                        Case ServiceProcess.ServiceControllerStatus.Running
                            item.NormalStyle.BackColor = colorEnabled
                            item.HoverStyle.BackColor = colorEnabled
                            item.SelectedStyle.BackColor = colorEnabledHL
                            item.FocusedStyle.BackColor = colorEnabledHL

                        Case ServiceProcess.ServiceControllerStatus.Stopped
                            item.NormalStyle.BackColor = colorDisabled
                            item.HoverStyle.BackColor = colorDisabled
                            item.SelectedStyle.BackColor = colorDisabledHL
                            item.FocusedStyle.BackColor = colorDisabledHL

                        Case ServiceProcess.ServiceControllerStatus.ContinuePending, ServiceProcess.ServiceControllerStatus.PausePending, ServiceProcess.ServiceControllerStatus.StartPending, ServiceProcess.ServiceControllerStatus.StopPending
                            item.NormalStyle.BackColor = colorStandby
                            item.HoverStyle.BackColor = colorStandby
                            item.SelectedStyle.BackColor = colorStandbyHL
                            item.FocusedStyle.BackColor = colorStandbyHL

                    End Select
                    ' Status.ToString gives the enum name, such as "Running" or "StopPending",
                    ' which matches the case labels in CreateContent and listServices_MouseDown.
                    item.Content = CreateContent(sc.Status.ToString, sc.ServiceName, GetServiceDescription(sc.ServiceName))
                    item.TagString = sc.Status.ToString & ":" & sc.ServiceName
                End If
            Else
                item = New LidorSystems.IntegralUI.Lists.ListBoxItem
                item.StyleFromParent = False
                item.NormalStyle.FillStyle = LidorSystems.IntegralUI.Style.FillStyle.None
                Dim c As Color
                c = ColorTranslator.FromHtml("#E0DDDD")
                item.NormalStyle.BackColor = c
                item.SelectedStyle.BackColor = c
                item.FocusedStyle.BackColor = c
                item.HoverStyle.BackColor = c
                item.Content = CreateContent("NotInstalled", gInfo.ServiceName & i.ToString, "")
                item.ToolTip = gInfo.ServiceName & i.ToString
                ' Not-installed items carry an empty name after the colon, so FindItem never
                ' matches them and MouseDown turns off every per-service menu entry for them.
                item.TagString = "NotInstalled" & ":"
            End If
            listServices.Items.Add(item)

        Next
        listServices.ResumeUpdate()

        sc.Dispose()

        Exit Sub

ErrorHandler:
        ' An error jumps here straight from inside the loop, leaving any later items unadded.
        MessageBox.Show(Err.Description, "RefreshStatus", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


    ''' <summary>
    ''' Reading Status makes ServiceController query the service control manager, which throws for a
    ''' service that does not exist. Any exception is therefore taken to mean "not installed".
    ''' </summary>
    Private Function ServiceInstalled(ByVal strServiceName As String) As Boolean
        Dim sc As New ServiceController

        sc.MachineName = "."
        sc.ServiceName = strServiceName
        Dim svcStatus As ServiceProcess.ServiceControllerStatus
        Try
            svcStatus = sc.Status
            sc.ServiceName = strServiceName
            sc.Dispose()
            Return True
        Catch ex As Exception
            sc.Dispose()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A registry Start value of 4 marks a service as disabled in Windows. When the value is absent
    ''' the default 0 is returned, which counts as not disabled.
    ''' </summary>
    Private Function ServiceDisabled(ByVal strServiceName As String) As Boolean
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Start", 0) = 4 Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Builds the markup that the IntegralUI list item renders: a two-row table with an image cell
    ''' spanning both rows, the bold name and coloured status text on the first row, and the
    ''' description on the second. Only the status text, its colour and the image index change with
    ''' cStatus.
    ''' </summary>
    Private Function CreateContent(ByVal cStatus As String, ByVal strName As String, ByVal strDescription As String) As String
        Dim strR As String = String.Empty
        Dim strImage As String = "0"
        Dim strText As String
        Dim strColor As String

        strText = ""
        strColor = ""
        ' Any cStatus not listed leaves the text and colour empty and the image index at "0". The
        ' "Pending" case is used only by the wait loops, not by any ServiceControllerStatus name.
        Select Case cStatus
            Case "Disabled"
                strText = "Disabled"
                strColor = "Maroon"
                strImage = "5"
            Case "NotInstalled"
                strText = "Not installed"
                strColor = "Maroon"
                strImage = "0"
            Case "Stopped"
                strText = "Stopped"
                strColor = "Firebrick"
                strImage = "1"
            Case "StartPending"
                strText = "Start pending"
                strColor = "#808000"
                strImage = "4"
            Case "StopPending"
                strText = "Stop pending"
                strColor = "#808000"
                strImage = "4"
            Case "Running"
                strText = "Running"
                strColor = "Green"
                strImage = "3"
            Case "ContinuePending"
                strText = "Continue pending"
                strColor = "#808000"
                strImage = "4"
            Case "PausePending"
                strText = "Pause pending"
                strColor = "#808000"
                strImage = "4"
            Case "Paused"
                strText = "Paused"
                strColor = "#808000"
                strImage = "2"
            Case "Pending"
                strText = "Pending"
                strColor = "#404040"
                strImage = "4"
        End Select

        strR = "<div><table width=""100%"" style=""align:middleleft"">"
        strR &= "<tr><td width=""40"" rowspan=""2"" style=""align:topleft""><img width=""24"" height=""24"" index=""" & strImage & """></img></td>" & _
                    "<td width=""100%""><font face=""Arial"" size=""10""><b>" & strName & "</b></font></td>" & _
                    "<td width=""100"" style=""align:topright""><font face=""Arial"" size=""10"" color=""" & strColor & """><b>" & strText & "</b></font></td></tr>"
        strR &= "<tr><td colspan=""3""><font face=""Arial"" size=""8"" color=""#101010"">" & strDescription & "</font></td></tr>"
        strR &= "</table></div>"

        Return strR
    End Function


    ''' <summary>
    ''' Fills the list as soon as the form loads, before it is first shown.
    ''' </summary>
    Private Sub frmManageServices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RefreshStatus()
    End Sub


    ''' <summary>
    ''' The button does two jobs: "&amp;Refresh" reloads the list, and while a start or stop is
    ''' waiting its text is "...abort" and a click only raises bAbort. The click can reach here only
    ''' through Application.DoEvents in the wait loops.
    ''' </summary>
    Private Sub cmdRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        If cmdRefresh.Text = "&Refresh" Then
            RefreshStatus()
        Else
            bAbort = True
        End If
    End Sub

    Private Sub listServices_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles listServices.KeyDown
        Select Case e.KeyCode
            Case Keys.F2    'F2 - Change Description
                If listServices.SelectedItem Is Nothing Then Exit Sub
                ' The name is everything after the first colon of the tag; for example,
                ' "Running:Svc3" has its colon at 7, so Substring(8, 12 - 7 - 1) gives "Svc3".
                ' ServiceChangeDescription returns at once if MouseDown last disabled its menu
                ' entry.
                ServiceChangeDescription(listServices.SelectedItem.TagString.Substring(listServices.SelectedItem.TagString.IndexOf(":") + 1, listServices.SelectedItem.TagString.Length - listServices.SelectedItem.TagString.IndexOf(":") - 1), listServices.SelectedItem)
        End Select
    End Sub

    ''' <summary>
    ''' Enables the context menu entries from the status prefix of the selected item, so the menu
    ''' offers only actions that fit the state. The check runs on mouse down, before any menu opens.
    ''' </summary>
    Private Sub listServices_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listServices.MouseDown
        Dim str As String

        If listServices.SelectedItem Is Nothing Then Exit Sub

        ' The prefix before the first colon is the status name written by RefreshStatus,
        ' ServiceStart or ServiceStop, or "Disabled" or "NotInstalled".
        str = listServices.SelectedItem.TagString.Substring(0, listServices.SelectedItem.TagString.IndexOf(":"))
        Select Case str
            Case "NotInstalled"
                mnuServiceStart.Enabled = False
                mnuServiceStop.Enabled = False
                mnuServiceRestart.Enabled = False
                mnuServiceChangeDescription.Enabled = False
            Case "Stopped"
                mnuServiceStart.Enabled = True
                mnuServiceStop.Enabled = False
                mnuServiceRestart.Enabled = False
                mnuServiceChangeDescription.Enabled = True
            Case "Running"
                mnuServiceStart.Enabled = False
                mnuServiceStop.Enabled = True
                mnuServiceRestart.Enabled = True
                mnuServiceChangeDescription.Enabled = True
            ' Paused allows Start but not Stop or Restart, the same as Stopped.
            Case "Paused"
                mnuServiceStart.Enabled = True
                mnuServiceStop.Enabled = False
                mnuServiceRestart.Enabled = False
                mnuServiceChangeDescription.Enabled = True
            Case "StartPending", "StopPending", "ContinuePending", "PausePending", "Disabled"
                mnuServiceStart.Enabled = False
                mnuServiceStop.Enabled = False
                mnuServiceRestart.Enabled = False
                mnuServiceChangeDescription.Enabled = True
        End Select
    End Sub

    Private Sub mnuServiceStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServiceStart.Click
        bQuiet = False
        ServiceStart(listServices.SelectedItem.TagString.Substring(listServices.SelectedItem.TagString.IndexOf(":") + 1, listServices.SelectedItem.TagString.Length - listServices.SelectedItem.TagString.IndexOf(":") - 1), listServices.SelectedItem)
    End Sub

    Private Sub mnuServiceStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServiceStop.Click
        bQuiet = False
        ServiceStop(listServices.SelectedItem.TagString.Substring(listServices.SelectedItem.TagString.IndexOf(":") + 1, listServices.SelectedItem.TagString.Length - listServices.SelectedItem.TagString.IndexOf(":") - 1), listServices.SelectedItem)
    End Sub

    Private Sub mnuServiceRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServiceRestart.Click
        bQuiet = False
        ServiceRestart(listServices.SelectedItem.TagString.Substring(listServices.SelectedItem.TagString.IndexOf(":") + 1, listServices.SelectedItem.TagString.Length - listServices.SelectedItem.TagString.IndexOf(":") - 1), listServices.SelectedItem)
    End Sub

    Private Sub mnuServiceChangeDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServiceChangeDescription.Click
        ServiceChangeDescription(listServices.SelectedItem.TagString.Substring(listServices.SelectedItem.TagString.IndexOf(":") + 1, listServices.SelectedItem.TagString.Length - listServices.SelectedItem.TagString.IndexOf(":") - 1), listServices.SelectedItem)
    End Sub

    ''' <summary>
    ''' Acts as a one-shot timeout: the first tick turns the timer off, and the wait loops treat a
    ''' disabled timer as "time is up". The tick can fire only while those loops call
    ''' Application.DoEvents.
    ''' </summary>
    Private Sub tmrTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimeout.Tick
        tmrTimeout.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the Description value from the service's registry key, or the service's display name
    ''' when that value is absent. sc.DisplayName is evaluated as the default argument on every
    ''' call, before the registry is read.
    ''' </summary>
    Private Function GetServiceDescription(ByVal strServiceName As String) As String
        Dim sc As New ServiceController

        sc.MachineName = "."
        sc.ServiceName = strServiceName

        Return CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Description", sc.DisplayName))
    End Function


    ''' <summary>
    ''' Starts the service and waits, with the UI locked, until it reports Running, the timer runs
    ''' out or the user aborts. The return value is True when the service is already running or
    ''' disabled, or when the start succeeded, and False on abort or timeout. An error leaves the
    ''' default False.
    ''' </summary>
    Private Function ServiceStart(ByVal strServiceName As String, ByVal lItem As LidorSystems.IntegralUI.Lists.ListBoxItem) As Boolean
        On Error GoTo ErrorHandler

        Dim str As String
        Dim sc As New ServiceController

        sc.MachineName = "."
        sc.ServiceName = strServiceName

        ' Because = is evaluated left to right, this reads (Status = Running) = False, meaning
        ' "not running"; disabled services are skipped without action.
        If sc.Status = ServiceProcess.ServiceControllerStatus.Running = False And ServiceDisabled(strServiceName) = False Then

            str = GetServiceDescription(sc.ServiceName)

            stLabel.Text = "Starting service " & strServiceName & "....."
            listServices.Enabled = False
            ' Turns the refresh button into the abort button for the length of the wait, while
            ' listServices and cmdClose are disabled so nothing else can act on the list.
            cmdRefresh.Text = "...abort"
            cmdClose.Enabled = False

            bAbort = False
            ' Turning the timer off and on again restarts its countdown from zero, even if it was
            ' still running from an earlier operation.
            tmrTimeout.Enabled = False
            tmrTimeout.Enabled = True

            sc.Start()

            'Loop until service is 
            While sc.Status = ServiceProcess.ServiceControllerStatus.Running = False And tmrTimeout.Enabled = True And bAbort = False
                System.Threading.Thread.Sleep(250)

                ' Pumping messages lets tmrTimeout tick and lets a click on the abort button set
                ' bAbort; without it neither exit condition of the loop could ever become true.
                Application.DoEvents()

                'Set standby color
                lItem.NormalStyle.BackColor = colorStandby
                lItem.HoverStyle.BackColor = colorStandby
                lItem.SelectedStyle.BackColor = colorStandbyHL
                lItem.FocusedStyle.BackColor = colorStandbyHL
                lItem.Content = CreateContent("Pending", sc.ServiceName, str)
                lItem.EnsureVisible()
                listServices.Refresh()

                ' A ServiceController keeps the status it first read, so a fresh controller is
                ' made on each pass to get the current Status for the loop test.
                sc.Dispose()
                sc = New ServiceController
                sc.MachineName = "."
                sc.ServiceName = strServiceName
            End While

            ' A fresh controller again, so the content and tag below show the status after the
            ' wait. After a timeout or abort that may still be a pending state, and MouseDown will
            ' then see it.
            sc = New ServiceController
            sc.MachineName = "."
            sc.ServiceName = strServiceName

            lItem.Content = CreateContent(sc.Status.ToString, sc.ServiceName, str)
            lItem.TagString = sc.Status.ToString & ":" & sc.ServiceName
            lItem.EnsureVisible()
            listServices.Refresh()

            listServices.Enabled = True
            cmdRefresh.Text = "&Refresh"
            cmdClose.Enabled = True
            stLabel.Text = ""

            ' After an abort the item keeps its pending colours and no message is shown.
            If bAbort = True Then Return False

            ' A disabled timer means the wait timed out. An abort has already returned False
            ' above.
            If tmrTimeout.Enabled = False Then
                If bQuiet = False Then
                    MessageBox.Show("Timeout starting service " & sc.ServiceName, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return False
            Else
                'Set running color
                lItem.NormalStyle.BackColor = colorEnabled
                lItem.HoverStyle.BackColor = colorEnabled
                lItem.SelectedStyle.BackColor = colorEnabledHL
                lItem.FocusedStyle.BackColor = colorEnabledHL
                listServices.Refresh()
            End If
            Return True
        Else
            Return True
        End If
        Exit Function

ErrorHandler:
        ' The error path restores the buttons and list but leaves stLabel with its last text.
        MessageBox.Show(Err.Description, "ServiceStart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        listServices.Enabled = True
        cmdRefresh.Text = "&Refresh"
        cmdClose.Enabled = True
    End Function


    ''' <summary>
    ''' Mirrors ServiceStart, waiting for Stopped instead of Running. It returns True when the
    ''' service is already stopped or disabled, or when the stop succeeded, and False on abort or
    ''' timeout.
    ''' </summary>
    Private Function ServiceStop(ByVal strServiceName As String, ByVal lItem As LidorSystems.IntegralUI.Lists.ListBoxItem) As Boolean
        On Error GoTo ErrorHandler

        Dim sc As New ServiceController
        Dim str As String

        sc.MachineName = "."
        sc.ServiceName = strServiceName

        ' This reads (Status = Stopped) = False, so only a service that is not stopped and not
        ' disabled is stopped.
        If sc.Status = ServiceProcess.ServiceControllerStatus.Stopped = False And ServiceDisabled(strServiceName) = False Then
            str = GetServiceDescription(sc.ServiceName)

            stLabel.Text = "Stopping service " & strServiceName & "....."
            listServices.Enabled = False
            cmdRefresh.Text = "...abort"
            cmdClose.Enabled = False

            bAbort = False
            tmrTimeout.Enabled = False
            tmrTimeout.Enabled = True
            sc.Stop()

            'Loop until service is 
            While sc.Status = ServiceProcess.ServiceControllerStatus.Stopped = False And tmrTimeout.Enabled = True And bAbort = False
                System.Threading.Thread.Sleep(250)

                Application.DoEvents()

                lItem.NormalStyle.BackColor = colorStandby
                lItem.HoverStyle.BackColor = colorStandby
                lItem.SelectedStyle.BackColor = colorStandbyHL
                lItem.FocusedStyle.BackColor = colorStandbyHL
                lItem.Content = CreateContent("Pending", sc.ServiceName, str)
                lItem.EnsureVisible()
                listServices.Refresh()

                ' Recreated on each pass for the same reason as in ServiceStart: the old
                ' controller would keep returning its first status.
                sc.Dispose()
                sc = New ServiceController
                sc.MachineName = "."
                sc.ServiceName = strServiceName
            End While

            sc = New ServiceController
            sc.MachineName = "."
            sc.ServiceName = strServiceName

            lItem.Content = CreateContent(sc.Status.ToString, sc.ServiceName, str)
            lItem.TagString = sc.Status.ToString & ":" & sc.ServiceName
            lItem.EnsureVisible()
            listServices.Refresh()

            listServices.Enabled = True
            cmdRefresh.Text = "&Refresh"
            cmdClose.Enabled = True
            stLabel.Text = ""

            ' An abort returns before the timeout check, so no message is shown and the item keeps
            ' its pending colours.
            If bAbort = True Then Return False

            If tmrTimeout.Enabled = False Then
                If bQuiet = False Then
                    MessageBox.Show("Timeout stopping service [" & sc.ServiceName & "]!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Return False
            Else
                ' The stopped state uses the same colours that RefreshStatus gives to stopped and
                ' disabled services.
                lItem.NormalStyle.BackColor = colorDisabled
                lItem.HoverStyle.BackColor = colorDisabled
                lItem.SelectedStyle.BackColor = colorDisabledHL
                lItem.FocusedStyle.BackColor = colorDisabledHL
                listServices.Refresh()
            End If
            Return True
        Else
            Return True
        End If

        Exit Function

ErrorHandler:
        MessageBox.Show(Err.Description, "ServiceStop", MessageBoxButtons.OK, MessageBoxIcon.Error)
        listServices.Enabled = True
        cmdRefresh.Text = "&Refresh"
        cmdClose.Enabled = True
    End Function

    ''' <summary>
    ''' Restarts by stopping and then starting the same item. The start runs only when ServiceStop
    ''' returns True, so an abort or timeout during the stop skips it. A service that is already
    ''' stopped or disabled is left alone rather than started.
    ''' </summary>
    Private Sub ServiceRestart(ByVal strServiceName As String, ByVal lItem As LidorSystems.IntegralUI.Lists.ListBoxItem)
        On Error GoTo ErrorHandler

        Dim sc As New ServiceController


        sc.MachineName = "."
        sc.ServiceName = strServiceName

        If sc.Status = ServiceProcess.ServiceControllerStatus.Stopped = False And ServiceDisabled(strServiceName) = False Then
            If ServiceStop(strServiceName, lItem) = True Then
                ' Messages are pumped and there is a 500 ms pause between the stop finishing and
                ' the start request; the result of ServiceStart is not used.
                Application.DoEvents()
                System.Threading.Thread.Sleep(500)
                ServiceStart(strServiceName, lItem)
            End If
        End If

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "ServiceRestart", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Asks for a new description, writes it to the service's registry key, and updates both this
    ''' list item and frmMain.txtDaemonDescription.
    ''' </summary>
    Private Sub ServiceChangeDescription(ByVal strServiceName As String, ByVal lItem As LidorSystems.IntegralUI.Lists.ListBoxItem)
        On Error GoTo ErrorHandler

        ' Guards the F2 path, which calls here without the context menu, so F2 does nothing on
        ' items for which MouseDown turned this entry off.
        If mnuServiceChangeDescription.Enabled = False Then Exit Sub

        Dim sc As New ServiceController

        sc.MachineName = "."
        sc.ServiceName = strServiceName

        If GetUserInput("Change Description", "Service Description :", GetServiceDescription(strServiceName)) = True Then
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Description", frmInput.strData)
            ' gStartup is set to False around the text change on frmMain and back to True
            ' afterwards.
            gStartup = False
            frmMain.txtDaemonDescription.Text = gUserInput
            gStartup = True

            ' Only Content is rebuilt; TagString and the back colours stay as they were.
            lItem.Content = CreateContent(sc.Status.ToString, strServiceName, gUserInput)
            lItem.EnsureVisible()
        End If
        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "ServiceChangeDescription", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' After one confirmation, starts each installed, non-disabled service in index order,
    ''' selecting its list item first. bQuiet stops a timeout from showing a message box for each
    ''' service. An abort during any wait ends the loop after that service.
    ''' </summary>
    Private Sub mnuStartAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartAll.Click
        On Error GoTo ErrorHandler

        Dim i As Int16
        Dim item As LidorSystems.IntegralUI.Lists.ListBoxItem

        If MessageBox.Show("Are you sure you want to start all services?", "Start Services", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            bQuiet = True
            bAbort = False

            For i = 1 To gInfo.NumDaemons
                If ServiceInstalled(gInfo.ServiceName & i.ToString) = True And ServiceDisabled(gInfo.ServiceName & i.ToString) = False Then
                    ' Services added since the last refresh have no list item and are skipped.
                    item = FindItem(gInfo.ServiceName & i.ToString)
                    If Not item Is Nothing Then
                        listServices.SelectedItems.Clear()
                        listServices.SelectedItem = item
                        ServiceStart(gInfo.ServiceName & i.ToString, item)
                    End If
                End If
                If bAbort = True Then Exit For
            Next
        End If

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "StartAll", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Searches the list for the item whose tag holds this name after the colon, using the same
    ''' slicing as the menu handlers. It returns Nothing when there is no match. ItemNext is
    ''' declared As Object, so TagString is resolved by late binding at run time.
    ''' </summary>
    Private Function FindItem(ByVal strServicename As String) As LidorSystems.IntegralUI.Lists.ListBoxItem
        Dim ItemNext As Object

        For Each ItemNext In listServices.Items
            If ItemNext.TagString.Substring(ItemNext.TagString.IndexOf(":") + 1, ItemNext.TagString.Length - ItemNext.TagString.IndexOf(":") - 1) = strServicename Then Return ItemNext
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Same pattern as mnuStartAll_Click, calling ServiceStop for each installed, non-disabled
    ''' service until the loop ends or bAbort is set.
    ''' </summary>
    Private Sub mnuStopAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStopAll.Click
        On Error GoTo ErrorHandler

        Dim i As Int16
        Dim item As LidorSystems.IntegralUI.Lists.ListBoxItem

        If MessageBox.Show("Are you sure you want to stop all services?", "Stop Services", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            bQuiet = True
            bAbort = False

            For i = 1 To gInfo.NumDaemons
                If ServiceInstalled(gInfo.ServiceName & i.ToString) = True And ServiceDisabled(gInfo.ServiceName & i.ToString) = False Then
                    item = FindItem(gInfo.ServiceName & i.ToString)
                    If Not item Is Nothing Then
                        listServices.SelectedItems.Clear()
                        listServices.SelectedItem = item
                        ServiceStop(gInfo.ServiceName & i.ToString, item)
                    End If
                End If
                If bAbort = True Then Exit For
            Next
        End If

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "StopAll", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Same pattern again with ServiceRestart. A service that is stopped when its turn comes is
    ''' left stopped, because ServiceRestart acts only on services that are not stopped.
    ''' </summary>
    Private Sub mnuRestartAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRestartAll.Click
        On Error GoTo ErrorHandler

        Dim i As Int16
        Dim item As LidorSystems.IntegralUI.Lists.ListBoxItem

        If MessageBox.Show("Are you sure you want to restart all services?", "Restart Services", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            bQuiet = True
            bAbort = False

            For i = 1 To gInfo.NumDaemons
                If ServiceInstalled(gInfo.ServiceName & i.ToString) = True And ServiceDisabled(gInfo.ServiceName & i.ToString) = False Then
                    item = FindItem(gInfo.ServiceName & i.ToString)
                    If Not item Is Nothing Then
                        listServices.SelectedItems.Clear()
                        listServices.SelectedItem = item
                        ServiceRestart(gInfo.ServiceName & i.ToString, item)
                    End If
                End If
                If bAbort = True Then Exit For
            Next
        End If

        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "RestartAll", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub frmManageServices_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Gives the close button the initial focus once the form is visible, which cannot be done
        ' reliably before the form is shown.
        cmdClose.Focus()
    End Sub
End Class
