' Connects the main form's menus, toolbar buttons, context menus, check boxes and diagram events
' to workflow, log, backup and configuration routines that live elsewhere in the class. Most
' handlers just forward to a shared routine such as WorkflowNew, LogInit, ArrangeDiagram or
' gDocument.Changed, so one action can be reached from several controls. Diagram selection events
' keep the selectedNode and selectedShape fields, the property grid and the edit menu in step with
' what is selected. Log viewing is driven by gLogfile: each handler that picks a log first sets
' that path and then calls LogInit.
Imports System.IO
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout

Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Declarations"

    '(Helper)Variables for the Items currently selected in the Diagram

#End Region

#Region "Main Menu Events"

    ''' <summary>
    ''' The whole workflow is arranged, with no start node. It is saved and then reloaded, so the
    ''' reload happens only after the new positions have been stored.
    ''' </summary>
    Private Sub tsWorkflowArrange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsWorkflowArrange.Click

        'Arrange the Diagram Top Down
        ArrangeDiagram(TreeLayoutDirections.TopToBottom, Nothing)

        'Save the changed positions
        SaveDiagram()

        'Reload Diagram, without centering the treeroot
        LoadDiagram(gSelectedWorkflow, False)
    End Sub

    Private Sub tsWorkflowArrangeLR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsWorkflowArrangeLR.Click

        'Arrange the Diagram Left Right
        ArrangeDiagram(TreeLayoutDirections.LeftToRight, Nothing)

        'Save the changed positions
        SaveDiagram()

        'Reload Diagram, without centering the treeroot
        LoadDiagram(gSelectedWorkflow, False)
    End Sub

    ''' <summary>
    ''' A double-click on the root icon opens the properties dialog, and a double-click on any other
    ''' icon edits its command. A double-click on a shape starts in-place text editing.
    ''' </summary>
    Private Sub diaWorkflow_NodeDoubleClicked(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) _
        Handles diaWorkflow.NodeDoubleClicked

        Dim LNode As DiagramNode = e.Node

        'Is the DoubleClick on a IconNode ?
        If TypeOf LNode Is IconNode Then

            'Yep, cast to IconNode type
            Dim LIconNode As IconNode = LNode

            'Is the tree-root
            If LIconNode.Command = "root" Then

                'Yep, display Properties Dialog
                frmProperties.ShowDialog()
            Else

                'Nope, edit command
                EditCommand(LIconNode)
            End If
        ElseIf TypeOf LNode Is ShapeNode Then

            'DoubleClick on some kind of Shape (comment ?)

            'Cast to ShapeNode type
            Dim LShapeNode As ShapeNode = LNode

            'Allow in-place text edit for all shapes containing text
            dvWorkflow.EndEdit(True)
            ' Any edit already in progress is ended first, so only one shape is ever in edit mode.
            dvWorkflow.BeginEdit(CType(LShapeNode, InplaceEditable))

            ' Both the diagram and its view are repainted, so the editor and the shape appear at
            ' once.
            diaWorkflow.Invalidate()
            dvWorkflow.Invalidate()
        End If
    End Sub

    Private Sub mnuWorkflowsNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowsNew.Click

        ' The same call is made by the toolbar "new workflow" button. Only the separator context
        ' item passes True.
        WorkflowNew(False, "")
    End Sub

    Private Sub mnuWorkflowsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowsDelete.Click

        WorkflowDelete(False)
    End Sub

    Private Sub mnuWorkflowsRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowsRename.Click

        WorkflowRename("")
    End Sub

    Private Sub tsMainNewWorklfow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsMainNewWorklfow.Click

        WorkflowNew(False, "")
    End Sub

    Private Sub tsMainServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsMainServices.Click

        ' The same dialog also opens from the Options menu.
        frmManageServices.ShowDialog()
    End Sub

    Private Sub mnuOptionsManageServices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuOptionsManageServices.Click

        frmManageServices.ShowDialog()
    End Sub

    Private Sub cmWorklflowsNewSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmWorklflowsNewSeparator.Click

        WorkflowNew(True, "")
    End Sub

    Private Sub tsLogAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsLogAll.Click

        If gConfiguration.LogDirectory <> "" Then
            ' The All.log path is built from the log directory and the instance number, padded to
            ' two digits. For example, a directory of C:\Logs and instance "3" give
            ' C:\Logs\Daemon03\All.log. Nothing happens while no log directory is configured.
            gLogfile = gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0") & "\All.log"
            LogInit()
        End If
    End Sub

    Private Sub tsLogSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsLogSystem.Click

        If gConfiguration.LogDirectory <> "" Then
            ' The daily system log sits under year\month\day folders. Month and day are padded to
            ' two digits, so month 7 becomes "07", and the year is used as it is.
            gLogfile = gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0") & "\" _
                       & Now.Year.ToString & "\" & Now.Month.ToString.PadLeft(2, "0") & "\" _
                       & Now.Day.ToString.PadLeft(2, "0") & "\System.log"
            LogInit()
        End If
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuFileOpen.Click

        SelectDaemonPage(0)
    End Sub

    Private Sub navBottom_SelectedPageChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles navDaemons.SelectedPageChanged

        ' The page change reaches SelectDaemonPage only while gStartup is True.
        If gStartup Then SelectDaemonPage(navDaemons.SelectedIndex)
    End Sub

    Private Sub txtDaemonDescription_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
        Handles txtDaemonDescription.LostFocus

        ' The description is stored in the registry key of the Windows service for this instance,
        ' named ServiceName followed by the instance number, so instance "2" writes to
        ' ServiceName2. Instance 0 is never written.
        If gStartup AndAlso CInt(dInstance) > 0 Then
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" _
                                          & gInfo.ServiceName & dInstance, "Description",
                                          txtDaemonDescription.Text)
        End If
    End Sub

    Private Sub chkAutoBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkAutoBackup.CheckedChanged

        ' The global flag takes the new state right away, and the document is marked as changed so
        ' the setting gets saved.
        gAutoBackup = chkAutoBackup.Checked
        gDocument.Changed()
    End Sub

    Private Sub mnuFileMakeBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuFileMakeBackup.Click

        ' Both backup menu items check the configured backup directory before they open their
        ' dialogs. That directory follows txtBackupDirectory keystroke by keystroke.
        If Not Directory.Exists(gConfiguration.BackupDirectory) Then
            MessageBox.Show("Backup directory does not exist!", "Attention",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            frmMakeBackup.ShowDialog()
        End If
    End Sub

    Private Sub mnuFileManageBackups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuFileManageBackups.Click

        If Not Directory.Exists(gConfiguration.BackupDirectory) Then
            MessageBox.Show("Backup directory does not exist!", "Attention",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            frmManageBackups.ShowDialog()
        End If
    End Sub

    Private Sub tsWorkflowPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsWorkflowPrint.Click

        PrintDiagram()
    End Sub

    Private Sub picLogDirectory_MouseDown(ByVal sender As System.Object,
                                          ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picLogDirectory.MouseDown

        'Select the Textbox
        txtLogDirectory.Focus()

        'Display Contextmenu
        ManagerContextPopupMenu().Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub mnuOptionsTestExpressions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuOptionsTestExpressions.Click
        frmTestRE.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every selected workflow list entry is enabled and recolored. The document is marked as
    ''' changed once, after the loop, and that happens even when nothing is selected.
    ''' </summary>
    Private Sub cmWorkflowsEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmWorkflowsEnable.Click

        'Loop through all selected listentries
        For Each lEntry As LidorSystems.IntegralUI.Lists.ListBoxItem In lbWorkflows.SelectedItems

            'Get ContextKey from ListEntry...
            Dim lWorkflow As clsWorkflow = SelectWorkflow(CInt(lEntry.Key))

            'And set State ...
            lWorkflow.Enabled = enumEnabled.eEnabled

            'Change Backcolor of the Listbox item
            Dim lColor As Color
            ' Shared workflows are shown in light sky blue and the others in light green.
            If lWorkflow.isShared Then
                lColor = Color.LightSkyBlue
            Else
                lColor = Color.LightGreen
            End If

            'And set backcolor for all Styles
            DirectCast(lEntry.NormalStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = lColor
            ' The color is also set on the selected, focused and hover styles, so it stays the
            ' same when the item is clicked or pointed at.
            DirectCast(lEntry.SelectedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = lColor
            DirectCast(lEntry.FocusedStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = lColor
            DirectCast(lEntry.HoverStyle, LidorSystems.IntegralUI.Style.BackgroundStyle).BackColor = lColor

            'Update ToolTip
            lEntry.Content = CreateItemContent(lWorkflow, tsMainFileQueues.Checked)
        Next

        'Mark Settings as changed
        gDocument.Changed()
    End Sub

    Private Sub cmWorkflowsDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmWorkflowsDuplicate.Click

        WorkflowDuplicate()
    End Sub

    Private Sub mnuWorkflowsDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowsDuplicate.Click

        WorkflowDuplicate()
    End Sub

    Private Sub tsLogOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsLogOpen.Click

        With OpenFileDialog
            ' The filter index starts at 1, so "All files" is the default choice.
            .Filter = "All files (*.*)|*.*|Logfiles (*.log)|*.log|Textfiles (*.txt)|*.txt"
            If .ShowDialog() = DialogResult.OK Then
                gLogfile = .FileName
                LogInit()
            End If
        End With
    End Sub

    Private Sub tsLogFind_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles tsLogFind.KeyPress

        ' Character 13 is the Enter key. Marking the key as handled keeps the combo box from
        ' processing it any further.
        If Asc(e.KeyChar) = 13 Then
            ' Enter and a pick from the drop-down both pass False. Only the Find Next button
            ' passes True.
            FindString(tsLogFind.Text, False)
            e.Handled = True
        End If
    End Sub

    Private Sub tsLogFind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsLogFind.SelectedIndexChanged

        FindString(tsLogFind.Text, False)
    End Sub

    Private Sub tsLogFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsLogFindNext.Click

        FindString(tsLogFind.Text, True)
    End Sub

    Private Sub tsAutoTail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsAutoTail.Click
        ' The setting is saved before it is acted on. Turning auto-tail off stops the file watcher
        ' events and the log timer. Turning it on goes through LogInit instead of re-enabling them
        ' here.
        My.Settings.AutoTail = tsAutoTail.Checked
        Select Case My.Settings.AutoTail
            Case False
                fWatchLogfile.EnableRaisingEvents = False
                tmrLog.Enabled = False
            Case True
                LogInit()
        End Select
    End Sub

    Private Sub fWatchLogfile_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) _
        Handles fWatchLogfile.Created

        ' When the watched log file is created or deleted, the log view is rebuilt from gLogfile.
        LogInit()
    End Sub

    Private Sub fWatchLogfile_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) _
        Handles fWatchLogfile.Deleted

        LogInit()
    End Sub

    Private Sub tsMainFileQueues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsMainFileQueues.Click

        ' The queue information is refreshed at once with the new state, and the timer then keeps
        ' refreshing it for as long as the button stays checked.
        UpdateQueueInfo(tsMainFileQueues.Checked)
        tmrQueueInfo.Enabled = tsMainFileQueues.Checked
    End Sub

    Private Sub tmrQueueInfo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tmrQueueInfo.Tick

        ' The tick always passes True, because the timer runs only while queue display is switched
        ' on.
        UpdateQueueInfo(True)
    End Sub

    Private Sub tsWorkflowClearScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsWorkflowClearScript.Click

        WorkflowClear()
    End Sub

    Private Sub tsWorkflowRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsWorkflowRefresh.Click

        WorkflowRefresh()
    End Sub

    ''' <summary>
    ''' The selection is looped as Object, so Label, Command and the other properties are bound at
    ''' run time. Items that are not icon nodes are skipped.
    ''' </summary>
    Private Sub mnuWorkflowEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowEnable.Click

        'Loop through all selected icons
        For Each lIcon As Object In diaWorkflow.Selection.Items

            'Only IconNodes
            If TypeOf lIcon Is IconNode Then

                'Set Label to Commandname
                lIcon.Label = lIcon.Command

                'Set the text from commandIndex in overriden Ident Property
                If gShowIdent Then lIcon.Label = lIcon.Label & ":" & lIcon.CommandIndex.ToString

                ' The label is rebuilt from Command, which also drops a "!" added by Disable. For
                ' example, Command "Copy" at index 3 becomes "Copy:3" when gShowIdent is set.
                lIcon.Strikeout = False

                'Test if the Command is included in the correct Runlevel(s) (setup)
                If Not IsSetup(lIcon) Then

                    ' A command that fails IsSetup is shown in blue italics, and one that passes
                    ' is shown in black upright text. The colors are stored as HTML color strings.
                    lIcon.Italic = True

                    'Set default color for Icon with unregistered command
                    lIcon.TextColor = ColorTranslator.ToHtml(Color.Blue)
                Else
                    lIcon.Italic = False
                    lIcon.TextColor = ColorTranslator.ToHtml(Color.Black)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Disabling prefixes the label with "!", so "Copy" at index 3 becomes "!Copy:3" when
    ''' gShowIdent is set. It also strikes the text through in red.
    ''' </summary>
    Private Sub mnuWorkflowDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowDisable.Click

        'Loop through all the selected items => Looking for IconNodes (commands)
        For Each lIcon As Object In diaWorkflow.Selection.Items

            'Found one ?
            If TypeOf lIcon Is IconNode Then

                'Set Label to "!" + Commandname
                lIcon.Label = "!" & lIcon.Command

                'Set the text from commandIndex in overriden Ident Property
                If gShowIdent Then lIcon.Label = lIcon.Label & ":" & lIcon.CommandIndex.ToString

                'Italic is exclusive ... a disabled Command uses strikeout font
                lIcon.Italic = False
                lIcon.Strikeout = True

                'Set default color for disabled Iconnodes
                lIcon.TextColor = ColorTranslator.ToHtml(Color.Red)

            End If
        Next
    End Sub

    Private Sub diaWorkflow_NodeDeselected(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) _
        Handles diaWorkflow.NodeDeselected

        ' All the selection state is reset, the grid is hidden and its title goes back to
        ' "Properties", and the edit menu is then recomputed.
        selectedNode = Nothing
        selectedProps.Settings = Nothing
        PropertyGridCommand.Visible = False
        PropertyGridCommand.Refresh()
        pageProperties.TextTitle = "Properties"
        UpdateEditMenu()
    End Sub

    ''' <summary>
    ''' The property grid shows either command settings for a single icon or comment settings for a
    ''' single shape. A multiple selection hides it.
    ''' </summary>
    Private Sub diaWorkflow_NodeSelected(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) _
        Handles diaWorkflow.NodeSelected

        'Selecting a IconNode , an Icon or a Comment ?
        If TypeOf e.Node Is IconNode Then

            'Selected some kind of IconNode
            'Selected Node is needed to get the corresponding Command for the selected IconNode
            selectedNode = CType(e.Node, IconNode)
            'Cast to IconNode() for easier access
            Dim lNode As IconNode = e.Node

            'Are there more than 1 node selected
            If diaWorkflow.Selection.Items.Count > 1 Then

                'Yep, do not show commanddata
                selectedProps.Settings = Nothing
                PropertyGridCommand.Visible = False
            Else

                'No, Show CommandData in PropertyGrid
                If selectedNode.CommandData <> "" Then

                    'Load Settings (all?) for Selected Command
                    Dim Settings As String() = Split(selectedNode.CommandData, "]|[", , vbTextCompare)
                    ' CommandData is split on the "]|[" separator, so "a]|[b" becomes {"a","b"}.
                    ' Any entry containing the "_$PW$_" marker is shown only as "{password}". When
                    ' CommandData is empty, the grid's object and visibility are left as they
                    ' were.
                    For i As Integer = 0 To Settings.Length - 1
                        If Settings(i).Contains("_$PW$_") Then
                            Settings(i) = "{password}"
                        End If
                    Next

                    'Store the settings
                    selectedProps.Settings = Settings

                    'Show the Properties of the Selected Command in PropertyGrid
                    PropertyGridCommand.SelectedObject = selectedProps
                    ' Expanding the selected grid item works only after SelectedObject has been
                    ' set, because setting it creates the grid items.
                    PropertyGridCommand.Visible = True

                    '... and expand the list
                    PropertyGridCommand.SelectedGridItem.Expanded = True

                End If
            End If

            'Repaint PropertyGrid
            PropertyGridCommand.Refresh()

        ElseIf TypeOf e.Node Is ShapeNode Then
            'Cast for easier use    
            selectedShape = CType(e.Node, ShapeNode)

            'Selected a item on Diagram, either a Icon, or a Comment
            If diaWorkflow.Selection.Items.Count > 1 Then

                'Hide Properties from PropertyGrid
                PropertyGridCommand.Visible = False
            Else

                'Show CommentProperties for Comment in PropertyGrid
                UpdateCommentProps(selectedShape)
                ' selectedShape has to be set before UpdateCommentProps runs, because the text and
                ' alignment are read from that field.
                PropertyGridCommand.SelectedObject = commentProps
                PropertyGridCommand.Visible = True

                'Expand the list
                PropertyGridCommand.SelectedGridItem.Expanded = True
            End If
        Else

            'Nope, something unexpected :-(
            selectedNode = Nothing
        End If

        'Enable/Disable MainMenuEdit - Items based on type of Selected item (Comment/Icon)
        UpdateEditMenu()
    End Sub

    ''' <summary>
    ''' commentProps is filled from the shape: its text is split into lines at vbNewLine, and its
    ''' color comes from the integer stored in the shape's Tag. The text and alignments come from
    ''' selectedShape, while the color comes from the lShape parameter.
    ''' </summary>
    Private Sub UpdateCommentProps(lShape As ShapeNode)

        'Get Text from Selected Comment
        commentProps.Text = Split(selectedShape.Text, vbNewLine, , vbTextCompare)

        'Text properties has to be corrected , meaning of the items are inverse
        Select Case selectedShape.TextFormat.Alignment
            ' Near, Far and Center map to Left, Right and Center for the horizontal alignment. The
            ' same values map to Top, Bottom and Center for the vertical line alignment.
            Case Drawing.StringAlignment.Near
                commentProps.TextAlignHorizontal = modManagerCommon.CommentProps.enumHorizontal.Left
            Case Drawing.StringAlignment.Far
                commentProps.TextAlignHorizontal = modManagerCommon.CommentProps.enumHorizontal.Right
            Case Drawing.StringAlignment.Center
                commentProps.TextAlignHorizontal = modManagerCommon.CommentProps.enumHorizontal.Center
        End Select

        Select Case selectedShape.TextFormat.LineAlignment
            Case StringAlignment.Near
                commentProps.TextAlignVertical = modManagerCommon.CommentProps.enumVertical.Top
            Case StringAlignment.Far
                commentProps.TextAlignVertical = modManagerCommon.CommentProps.enumVertical.Bottom
            Case StringAlignment.Center
                commentProps.TextAlignVertical = modManagerCommon.CommentProps.enumVertical.Center
        End Select

        'Get Color from Comment
        commentProps.Color = CInt(lShape.Tag)

        'Repaint PropertyGrid
        PropertyGridCommand.Refresh()
    End Sub

    ''' <summary>
    ''' Both view items share the lower panel of ksDiagram. In ksWorkflowInfo, Panel1 holds the
    ''' workflow info and Panel2 holds the command data. The four combinations of the two check
    ''' states decide which parts are collapsed.
    ''' </summary>
    Private Sub mnuViewWorkflowInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuViewWorkflowInfo.Click

        'Show or hide WorkflowInfo
        If mnuViewWorkflowInfo.Checked = False And mnuViewCommandData.Checked = False Then

            'Workflowinfo and Command Data panels hidden
            ksDiagram.Panel2Collapsed = True
        ElseIf mnuViewWorkflowInfo.Checked = False And mnuViewCommandData.Checked = True Then

            'Hide Workflowinfo and Show CommandData panel
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = True
            ksWorkflowInfo.Panel2Collapsed = False
        ElseIf mnuViewWorkflowInfo.Checked = True And mnuViewCommandData.Checked = False Then

            'Show Workflowinfo and hide CommandData panel
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = False
            ksWorkflowInfo.Panel2Collapsed = True
        Else

            'Show both Panels
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = False
            ksWorkflowInfo.Panel2Collapsed = False
        End If
    End Sub

    ''' <summary>
    ''' The same four-way logic as the Workflow Info item is used, so either click gives the same
    ''' layout for the same pair of check states.
    ''' </summary>
    Private Sub mnuViewCommandData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuViewCommandData.Click

        'Show or hide CommandData
        If mnuViewWorkflowInfo.Checked = False And mnuViewCommandData.Checked = False Then

            'Workflowinfo and Command Data panels hidden
            ksDiagram.Panel2Collapsed = True
        ElseIf mnuViewWorkflowInfo.Checked = False And mnuViewCommandData.Checked = True Then

            'Hide Workflowinfo and Show CommandData panel
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = True
            ksWorkflowInfo.Panel2Collapsed = False
        ElseIf mnuViewWorkflowInfo.Checked = True And mnuViewCommandData.Checked = False Then

            'Show Workflowinfo and hide CommandData panel
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = False
            ksWorkflowInfo.Panel2Collapsed = True
        Else

            'Show both Panels
            ksDiagram.Panel2Collapsed = False
            ksWorkflowInfo.Panel1Collapsed = False
            ksWorkflowInfo.Panel2Collapsed = False
        End If
    End Sub

    Private Sub mnuViewNavigator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuViewNavigator.Click

        'Show or hide CommandList (navigator)
        kSplitCommandList.Panel2Collapsed = Not (sender.Checked)
    End Sub

    Private Sub mnuHelpAboutPlugins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpAboutPlugins.Click

        frmAboutPlugins.ShowDialog()
    End Sub

    Private Sub mnuHelpLicenseManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpLicenseManager.Click

        ' The license manager executable is looked for in the startup directory. When it is
        ' missing, an error is shown instead of starting a process.
        If File.Exists(gInfo.StartupDir & "\" & gInfo.LicExe) = True Then
            Process.Start(gInfo.StartupDir & "\" & gInfo.LicExe)
        Else
            MessageBox.Show("License Manager not found!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpAbout.Click

        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuHelpWebUpdateCheckNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpWebUpdateCheckNow.Click

        CheckWebUpdate(True)
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpHelp.Click

        ' As the License Manager item: the help file stands beside the executable.
        If File.Exists(gInfo.StartupDir & "\" & gInfo.HelpFile) = True Then
            Help.ShowHelp(Me, gInfo.StartupDir & "\" & gInfo.HelpFile)
        Else
            MessageBox.Show("Help file not found!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub mnuHelpBuyOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpBuyOnline.Click

        ' Opens the web shop in the default browser, as the trial reminder's link does.
        On Error GoTo PROC_ERR
        ' Any error from Process.Start, for example when no program handles the link, jumps to
        ' PROC_ERR and is shown with its description.
        Process.Start(gInfo.BuyURL)
        Exit Sub

PROC_ERR:
        MessageBox.Show(Err.Description, "Buy Online", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#End Region

#Region "Common - combined Events"

    Private Sub tmrLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tmrLog.Tick

        ' The timer ticks all the time while it is on, but the log is refreshed only while
        ' bLogUpdate is set.
        If bLogUpdate Then LogUpdate()
    End Sub

    Private Sub chkHideUnregistered_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkHideUnregistered.CheckedChanged

        ' The reload reminder appears only while gStartup is True. The document is marked as
        ' changed in either case.
        If gStartup Then
            MessageBox.Show("You have to Reload for the changes to take effect!", "Attention",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        gDocument.Changed()
    End Sub

    Private Sub chkFilterCS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkFilterCS.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkDisableAllLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkDisableAllLog.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkShowNotStable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkShowNotStable.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkACR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkACR.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkProcesReadOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkProcesReadOnly.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkAutologInternal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkAutologInternal.CheckedChanged

        gDocument.Changed()
    End Sub

    Private Sub chkLog2Disk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkLog2Disk.CheckedChanged

        gDocument.Changed()
        ' The log settings panel can be used only while logging to disk is checked.
        panelLog.Enabled = chkLog2Disk.Checked
    End Sub

    Private Sub cmbAutoBackup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbAutoBackup.SelectedIndexChanged

        gDocument.Changed()
    End Sub

    Private Sub mnuFileReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuFileReload.Click

        Reload()
    End Sub

    ''' <summary>
    ''' The first item of the diagram selection is used as the starting node of the layout. Unlike
    ''' the toolbar arrange buttons, these menu items neither save nor reload the diagram.
    ''' </summary>
    Private Sub mnuWorkflowArrangeLR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowArrangeLR.Click

        'Get selected Icon
        Dim lIconNode As IconNode = diaWorkflow.Selection.Items.Item(0)

        'Arrange workflow from left to right, starting from selected icon
        ArrangeDiagram(TreeLayoutDirections.LeftToRight, lIconNode)
    End Sub

    Private Sub mnuWorkflowArrangeTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowArrangeTB.Click


        'Get selected Icon
        Dim lIconNode As IconNode = diaWorkflow.Selection.Items.Item(0)

        'Arrange workflow from top to bottom, starting from selected icon
        ArrangeDiagram(TreeLayoutDirections.TopToBottom, lIconNode)
    End Sub

    Private Sub mnuWorkflowArrangeRL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowArrangeRL.Click

        'Get selected Icon
        Dim lIconNode As IconNode = diaWorkflow.Selection.Items.Item(0)

        'Arrange workflow from right to left, starting from selected icon
        ArrangeDiagram(TreeLayoutDirections.RightToLeft, lIconNode)
    End Sub

    Private Sub mnuWorkflowArrangeBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuWorkflowArrangeBT.Click

        'Get selected Icon
        Dim lIconNode As IconNode = diaWorkflow.Selection.Items.Item(0)

        'Arrange workflow from bottom to top, starting from selected icon
        ArrangeDiagram(TreeLayoutDirections.BottomToTop, lIconNode)
    End Sub

    Private Sub txtBackupDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtBackupDirectory.TextChanged

        ' The configuration follows every keystroke, so the backup menu items check the directory
        ' as it is typed.
        gConfiguration.BackupDirectory = txtBackupDirectory.Text
    End Sub

    Private Sub txtLogDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtLogDirectory.TextChanged

        gConfiguration.LogDirectory = txtLogDirectory.Text
    End Sub

    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuFileSaveAs.Click

        'Current folder with config files
        With SaveFileDialog1
            .Filter = gInfo.ProductNameShort & " Configuration (*.ini)|*.ini"
            ' The dialog offers only .ini files and starts in the Config folder under the startup
            ' directory.
            .InitialDirectory = gInfo.StartupDir & "\Config"

            'Show existing Configs
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                'Set new Inifile
                gInifile = .FileName

                'Save Configuation to new name
                ConfigurationSave(False)

                'Show the name of loaded configuration in statusbar
                tsMainLabel.Text = gInifile

                'New config needs to start daemon0 (even if setup is multinstance)
                dInstance = "0"

                'Default to Logging page (startup)
                SelectPageInifile()
            End If
        End With
    End Sub

    Private Sub mnuOptionsSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuOptionsSearch.Click

        'Display Searchform
        frmSearch.ShowDialog()
    End Sub

    Private Sub tsMainWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsMainWizard.Click

        'Display Wizzard
        frmWizard.ShowDialog()

        'Dispose
        frmWizard.Dispose()
    End Sub

#End Region

End Class
