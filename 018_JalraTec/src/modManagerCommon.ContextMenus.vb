' Builds the manager window's right-click menus and handles their clicks. ManagerContextPopupMenu
' builds a menu of placeholder tokens. It starts with variables from gVariables and
' gVariablesShared, grouped by varGroup under the names in gVarGroups, then adds fixed date and
' time tokens. Every leaf item types its own caption through myContextMenu_Click.
' ManagerContextPopupMenuWorkflows fills the copy and move submenus with one "Daemon#NN" entry per
' daemon. Their handlers read the number back out of that caption, ask for a name that is not yet
' a section in that daemon's ini file, and save the selected workflow there. The move handler then
' deletes the workflow from its current daemon. The rest covers log searching with a history list,
' refreshing workflow list items, and counting entries in a directory.
Imports System.IO
Imports System.Text
Imports System
Imports LidorSystems.IntegralUI.Lists

Partial Module modManagerCommon

    ''' <summary>
    ''' Returns a new menu on each call. If any step raises an error, a message box names the
    ''' function and execution falls off the end, so the caller receives Nothing.
    ''' </summary>
    Friend Function ManagerContextPopupMenu() As ContextMenuStrip

        On Error GoTo PROC_ERR
        ' Holds a "*"-delimited list of group names already added, such as "*Paths*Users*".
        ' Checking for "*name*" matches whole names only: a group "Path" looks for "*Path*", which
        ' is not found in "*Paths*".
        Dim aGroupsInjected As String
        Dim data As clsGroups
        Dim var As clsVariable
        Dim popupMenu As ContextMenuStrip = New ContextMenuStrip
        Dim mnuGeneric As New ToolStripMenuItem
        Dim mnuGroup As New ToolStripMenuItem
        Dim sep As New ToolStripSeparator
        Dim mnuItem As New ToolStripMenuItem
        Dim mnuVariables As New ToolStripMenuItem
        aGroupsInjected = "*"

        ' The "Variables" branch is built only when the list exists and has entries.
        If gVariables IsNot Nothing AndAlso gVariables.Count > 0 Then
            mnuGeneric = New ToolStripMenuItem("Variables")
            'Display default variables
            If GroupHasItems() Then
                mnuGroup = New ToolStripMenuItem("Default")
                For Each var In gVariables
                    If var.varGroup = "Default" Then
                        mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                        ' Read-only variables only get a lock icon. Clicking one still inserts its
                        ' token like any other.
                        If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                        mnuGroup.DropDownItems.Add(mnuItem)
                        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                    End If
                Next
                ' A Default submenu that collected nothing is dropped rather than shown empty.
                If mnuGroup.DropDownItems.Count > 0 Then mnuGeneric.DropDownItems.Add(mnuGroup)
            Else
                For Each var In gVariables
                    If var.varGroup = "Default" Then
                        mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                        If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                        mnuGeneric.DropDownItems.Add(mnuItem)
                        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                    End If
                Next
            End If
            'Display other groups besides Default
            aGroupsInjected = "*"
            ' gVarGroups supplies the group names for both the private and the shared lists. With
            ' a single entry, no further group submenus are built.
            If gVarGroups.Count > 1 Then
                For Each data In gVarGroups
                    ' A group name listed twice in gVarGroups yields one submenu, because a name
                    ' is recorded only after its submenu is added.
                    If data.varName <> "Default" AndAlso Not aGroupsInjected.Contains("*" & data.varName & "*") Then
                        mnuGroup = New ToolStripMenuItem(data.varName)
                        For Each var In gVariables
                            If var.varGroup = data.varName Then
                                mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                                If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                                mnuGroup.DropDownItems.Add(mnuItem)
                                AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                            End If
                        Next
                        ' Only groups that matched at least one variable are added and recorded.
                        ' An empty group can therefore be scanned again if its name repeats, still
                        ' adding nothing.
                        If mnuGroup.DropDownItems.Count > 0 Then
                            mnuGeneric.DropDownItems.Add(mnuGroup)
                            aGroupsInjected &= data.varName & "*"
                        End If
                    End If
                Next
            End If
            popupMenu.Items.Add(mnuGeneric)
        End If

        ' Mirrors the private section for shared variables, using SharedGroupHasItems for the
        ' Default decision.
        If gVariablesShared IsNot Nothing AndAlso gVariablesShared.Count > 0 Then
            mnuGeneric = New ToolStripMenuItem("Shared Variables")
            'Display default variables
            If SharedGroupHasItems() Then
                mnuGroup = New ToolStripMenuItem("Default")
                For Each var In gVariablesShared
                    If var.varGroup = "Default" Then
                        mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                        If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                        mnuGroup.DropDownItems.Add(mnuItem)
                        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                    End If
                Next
                If mnuGroup.DropDownItems.Count > 0 Then mnuGeneric.DropDownItems.Add(mnuGroup)
            Else
                For Each var In gVariablesShared
                    If var.varGroup = "Default" Then
                        mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                        If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                        mnuGeneric.DropDownItems.Add(mnuItem)
                        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                    End If
                Next
            End If
            'Display other groups besides Default
            aGroupsInjected = "*"
            If gVarGroups.Count > 1 Then
                For Each data In gVarGroups
                    If data.varName <> "Default" AndAlso Not aGroupsInjected.Contains("*" & data.varName & "*") Then
                        mnuGroup = New ToolStripMenuItem(data.varName)
                        For Each var In gVariablesShared
                            If var.varGroup = data.varName Then
                                mnuItem = New ToolStripMenuItem("<" & var.varName & ">")
                                If var.varReadOnly = True Then mnuItem.Image = frmLib.picLock.Image
                                mnuGroup.DropDownItems.Add(mnuItem)
                                AddHandler mnuItem.Click, AddressOf myContextMenu_Click
                            End If
                        Next
                        If mnuGroup.DropDownItems.Count > 0 Then
                            mnuGeneric.DropDownItems.Add(mnuGroup)
                            aGroupsInjected &= data.varName & "*"
                        End If
                    End If
                Next
            End If
            popupMenu.Items.Add(mnuGeneric)
        End If

        ' Puts a separator between the variable menus and the date and time menus when at least
        ' one variable list has entries.
        If gVariables IsNot Nothing Or gVariablesShared IsNot Nothing Then
            If gVariables.Count > 0 Or gVariablesShared.Count > 0 Then
                sep = New ToolStripSeparator
                popupMenu.Items.Add(sep)
            End If
        End If

        'Date
        mnuGeneric = New ToolStripMenuItem("Date")
        ' Captions are the literal text that gets typed. Nothing here expands a token into a real
        ' date.
        mnuItem = New ToolStripMenuItem("<dd-mmm-yyyy>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<yyyy-mm-dd>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<ddmmyyyy>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<yyyymmdd>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<dd>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<mmm>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<date_mm>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<date_m>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<yyyy>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<yy>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<weeknum>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<DayOfWeek>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
        ' The Date and Time menus are added on every call, even when no variables exist.
        popupMenu.Items.Add(mnuGeneric)

        'Time
        mnuGeneric = New ToolStripMenuItem("Time")
        mnuItem = New ToolStripMenuItem("<hh:mm:ss>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<hhmmss>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<hh>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<mm>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<ss>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click

        mnuItem = New ToolStripMenuItem("<ms>")
        mnuGeneric.DropDownItems.Add(mnuItem)
        AddHandler mnuItem.Click, AddressOf myContextMenu_Click
        popupMenu.Items.Add(mnuGeneric)

        Return popupMenu

PROC_ERR:
        MessageBox.Show(Err.Description, "ManagerContextPopupMenu", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Types the clicked item's caption, such as "&lt;yyyy&gt;", into whichever control has focus.
    ''' The caption is read late-bound from sender. SendKeys treats characters like + ^ % ~ ( ) and
    ''' braces as key codes, so a variable name containing them would not arrive as plain text.
    ''' </summary>
    Friend Sub myContextMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        SendKeys.Send(sender.Text)
    End Sub

    ''' <summary>
    ''' Clears and refills both submenus on every call, so repeated calls do not stack entries.
    ''' Daemons are numbered 1 to gInfo.NumDaemons; a count below 1 leaves both submenus empty.
    ''' StartupBusyIndicator is called once per daemon inside the loop.
    ''' </summary>
    Friend Sub ManagerContextPopupMenuWorkflows()
        On Error GoTo PROC_ERR
        Dim D As Integer, mnuDaemons As New ToolStripMenuItem

        D = 1
        frmMain.cmWorkflowsCopyTo.DropDownItems.Clear()
        frmMain.cmWorkflowsMoveTo.DropDownItems.Clear()

        For D = 1 To gInfo.NumDaemons
            ' Pads the number to two digits: daemon 3 becomes "Daemon#03" and daemon 12 stays
            ' "Daemon#12". The click handlers depend on the single "#" in this caption.
            mnuDaemons = New ToolStripMenuItem("Daemon#" & ("" & D.ToString).PadLeft(2, "0"))
            frmMain.cmWorkflowsCopyTo.DropDownItems.Add(mnuDaemons)
            AddHandler mnuDaemons.Click, AddressOf myContextMenuCopyTo_Click

            mnuDaemons = New ToolStripMenuItem("Daemon#" & ("" & D.ToString).PadLeft(2, "0"))
            frmMain.cmWorkflowsMoveTo.DropDownItems.Add(mnuDaemons)
            AddHandler mnuDaemons.Click, AddressOf myContextMenuMoveTo_Click

            StartupBusyIndicator()
        Next
        Exit Sub

PROC_ERR:
        MessageBox.Show(Err.Description, "ManagerContextPopupMenuWorkflows", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Friend Sub myContextMenuCopyTo_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim aSplit() As String, newDaemon As Short, myWF As clsWorkflow
        ' Captures the current name before the prompt so the selected workflow can take back its
        ' name after being written under the new one.
        Dim strOldName As String = gSelectedWorkflow.Name

        ' "Daemon#03" splits into "Daemon" and "03", and converting "03" to Short gives 3.
        aSplit = sender.Text.Split("#")
        newDaemon = CType(aSplit(1), Short)
        ' The comparison uses the unpadded number string. Daemon 3 matches a dInstance of "3" but
        ' would not match "03".
        If newDaemon.ToString = dInstance Then
            MessageBox.Show("You can't copy the workflow to the currently selected Daemon!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Re-prompts until the entered name, read from gUserInput, is not already a section in the
        ' target file. If GetUserInput returns False, the handler exits before any save or rename.
        Do
            If Not GetUserInput("Copy Workflow to " & sender.Text, "Workflow Name :", gSelectedWorkflow.Name) Then Exit Sub
            myWF = gSelectedWorkflow
            ' The target file is StartupDir\Config\ followed by ConfigIni and the unpadded daemon
            ' number. With ConfigIni "cfg", daemon 3 maps to Config\cfg3.ini.
            If WorkflowExists(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & newDaemon.ToString & ".ini", gUserInput) Then
                MessageBox.Show("Workflow [" & gUserInput & "] already exists in " & sender.Text & "!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Exit Do
            End If
        Loop
        myWF.Name = gUserInput
        Save2Ini(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & newDaemon.ToString & ".ini", myWF)
        ' myWF is gSelectedWorkflow itself, so it carries the new name only while it is written.
        myWF.Name = strOldName
    End Sub

    ''' <summary>
    ''' Returns True only if some whole line equals "[NAME]" ignoring case. A header with
    ''' surrounding spaces or trailing text is not matched, and a missing file counts as no match.
    ''' </summary>
    Private Function WorkflowExists(ByVal strInifile As String, ByVal strName As String) As Boolean
        Dim fImport As StreamReader

        If File.Exists(strInifile) Then
            fImport = New StreamReader(strInifile, System.Text.Encoding.Default)
            Do While fImport.Peek <> -1
                'Search for the workflow section
                If "[" & strName.ToUpper & "]" = fImport.ReadLine.ToUpper Then
                    fImport.Close()
                    Return True
                End If
            Loop
            fImport.Close()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same flow as the copy handler, except the workflow is also removed from the current daemon
    ''' afterwards.
    ''' </summary>
    Friend Sub myContextMenuMoveTo_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim aSplit() As String, newDaemon As Short, myWF As clsWorkflow
        Dim strOldName As String = gSelectedWorkflow.Name

        aSplit = sender.Text.Split("#")
        newDaemon = CType(aSplit(1), Short)
        If newDaemon.ToString = dInstance Then
            MessageBox.Show("The workflow is already assigned to this Daemon!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Do
            If Not GetUserInput("Assign Workflow to " & sender.Text, "Workflow Name :", gSelectedWorkflow.Name) Then Exit Sub
            myWF = gSelectedWorkflow
            If WorkflowExists(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & newDaemon.ToString & ".ini", gUserInput) Then
                MessageBox.Show("Workflow [" & gUserInput & "] already exists in " & sender.Text & "!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Exit Do
            End If
        Loop
        myWF.Name = gUserInput
        Save2Ini(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & newDaemon.ToString & ".ini", myWF)
        ' The name is put back before WorkflowDelete(True) is called. The delete runs only after
        ' Save2Ini has returned, and never when the prompt was cancelled.
        myWF.Name = strOldName
        WorkflowDelete(True)
    End Sub


    ''' <summary>
    ''' gFindLastStart persists between calls. A new search (bNext False) starts at 0, while "next"
    ''' starts one past the previous match. With a match at 40, the next call searches from 41.
    ''' After a miss the position becomes -1, so the following "next" starts at 0 and wraps to the
    ''' top.
    ''' </summary>
    Friend Sub FindString(ByVal strFind As String, ByVal bNext As Boolean)
        On Error GoTo PROC_ERR

        ' An empty search term or an empty log only beeps, leaving the stored position untouched.
        If strFind = "" Or frmMain.rtLogViewer.Text = "" Then
            Beep()
            Exit Sub
        End If
        If bNext = False Then
            gFindLastStart = 0
        Else
            gFindLastStart += 1
        End If
        ' Find returns the match index or -1. That result becomes the start point for the next
        ' "find next".
        gFindLastStart = frmMain.rtLogViewer.Find(strFind, gFindLastStart, RichTextBoxFinds.None)
        If gFindLastStart <> -1 Then
            frmMain.rtLogViewer.Select(gFindLastStart, strFind.Length)
            frmMain.rtLogViewer.Focus()
        Else
            Beep()
        End If
        ' Only new searches enter the history, and they do so whether or not a match was found.
        If bNext = False Then UpdateFindHistory(strFind)
        Exit Sub

PROC_ERR:
        MessageBox.Show(Err.Description, "FindString", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Keeps at most 25 distinct terms, newest first. A term already present is left in its old
    ''' position rather than moved to the top, and the Contains check is an exact string match.
    ''' </summary>
    Private Sub UpdateFindHistory(ByVal strFind As String)
        If frmMain.tsLogFind.Items.Contains(strFind) Then Exit Sub
        frmMain.tsLogFind.Items.Insert(0, strFind)
        ' Inserting a 26th item drops the oldest entry at index 25.
        If frmMain.tsLogFind.Items.Count = 26 Then frmMain.tsLogFind.Items.RemoveAt(25)
    End Sub

    ''' <summary>
    ''' Rebuilds every list item's content from the workflow found by the item's Key, passing
    ''' bEnabled through to CreateItemContent.
    ''' </summary>
    Friend Sub UpdateQueueInfo(ByVal bEnabled As Boolean)
        Dim LBXItem As New ListBoxItem

        For Each LBXItem In frmMain.lbWorkflows.Items
            LBXItem.Content = CreateItemContent(SelectWorkflow(LBXItem.Key), bEnabled)
        Next
    End Sub

    ''' <summary>
    ''' Returns a count as text. With bDirTrigger set it counts subdirectories, otherwise files, and
    ''' bIncludeSubdir makes the count recursive.
    ''' </summary>
    Private Function GetNumFiles(ByVal strDir As String, ByVal bIncludeSubdir As Boolean, ByVal bDirTrigger As Boolean) As String
        Dim directoryInfoObject As DirectoryInfo

        On Error GoTo PROC_ERR

        ' A path containing "<" still holds an unexpanded token and yields "???". A path
        ' containing ";" yields an empty string instead of a count.
        If strDir.Contains("<") Then
            Return "???"
        ElseIf strDir.Contains(";") Then
            Return ""
        Else
            directoryInfoObject = New DirectoryInfo(strDir)
            If bDirTrigger = True Then
                If bIncludeSubdir = True Then
                    Return directoryInfoObject.GetDirectories("*", System.IO.SearchOption.AllDirectories).Length.ToString
                Else
                    Return directoryInfoObject.GetDirectories("*", System.IO.SearchOption.TopDirectoryOnly).Length.ToString
                End If
            Else
                If bIncludeSubdir = True Then
                    Return directoryInfoObject.GetFiles("*", System.IO.SearchOption.AllDirectories).Length.ToString
                Else
                    Return directoryInfoObject.GetFiles("*", System.IO.SearchOption.TopDirectoryOnly).Length.ToString
                End If
            End If
        End If

' Reached only through an error, such as a missing or unreadable directory, since every branch
' above returns. Any such failure reports "???".
PROC_ERR:
        GetNumFiles = "???"
    End Function

End Module
