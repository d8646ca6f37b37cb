' Creates and duplicates workflows, tails the log file into the viewer, and switches between
' numbered configuration files, using module-level state shared with the main form. New and
' duplicated workflows are built as clsWorkflow objects and placed in gWorkflows relative to the
' workflow selected in the list, if any. Each then becomes gSelectedWorkflow, the list is reloaded
' by its name, and the document is marked changed. GetUserInput is the shared prompt: callers read
' gUserInput after it returns True. gStartup is cleared while the code moves the navigation
' selection itself and set back afterwards.
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms
Imports LidorSystems.IntegralUI
Imports LidorSystems.IntegralUI.Lists
Imports System.ServiceProcess
Imports System.IO

Partial Module modManagerCommon

    ''' <summary>
    ''' Adds a separator when asSeparator is True and a workflow otherwise; strNewName only seeds
    ''' the suggested name in the prompt.
    ''' </summary>
    Friend Sub WorkflowNew(ByVal asSeparator As Boolean, Optional ByVal strNewName As String = "")
        Dim lWork As clsWorkflow
        On Error GoTo ErrorHandler

        ' The count check runs before either branch, so once two entries exist, separators are
        ' refused as well as workflows.
        If gWorkflows.Count >= 2 Then
            MessageBox.Show("You can only have a maximum of two workflows in the trialversion!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If asSeparator Then
            ' Add a separator

            frmSeparatorProperties.txtData.Text = "New Separator"
            frmSeparatorProperties.txtDescription.Text = ""
            frmSeparatorProperties.ShowDialog()
            ' The separator's name and description come from the dialog's strName and
            ' strDescription fields after it closes, not from the text boxes set above.
            If Not frmSeparatorProperties.iCanceled Then
                LoadDiagram(Nothing, True)
                lWork = New clsWorkflow
                lWork.Enabled = enumEnabled.eSeparator
                lWork.Name = frmSeparatorProperties.strName
                lWork.Description = frmSeparatorProperties.strDescription
                gSelectedWorkflow = lWork
                ' With a list selection and a non-empty collection, the 1-based position of the
                ' selected workflow is passed as Add's fourth argument, so the new entry is placed
                ' relative to it rather than appended.
                If Not frmMain.lbWorkflows.SelectedItem Is Nothing And gWorkflows.Count > 0 Then
                    gWorkflows.Add(lWork, , , GetWorkflowIndex(SelectWorkflow(frmMain.lbWorkflows.SelectedItem.Key)))
                Else
                    gWorkflows.Add(lWork)
                End If
                gDocument.Changed()
                LoadWorkflows(lWork.Name)

            End If

        Else
            ' Add a workflow
            If strNewName = "" And gWorkflows.Count > 0 Then
                ' With one existing workflow the suggestion is "Workflow2", since Count + 1 = 2;
                ' with none the next branch gives "Workflow1".
                strNewName = "Workflow" & (gWorkflows.Count + 1).ToString
            ElseIf strNewName = "" Then
                strNewName = "Workflow1"
            End If
            If Not GetUserInput("New Workflow", "Workflow Name :", strNewName) Then
                Exit Sub
            End If
            If WorkflowCheckName(gUserInput) Then
                lWork = New clsWorkflow
                LoadDiagram(Nothing, False)

                lWork.Name = gUserInput
                lWork.Description = "Description of " & gUserInput
                ' Index is the count before the Add, so the first workflow gets 0 and the second
                ' 1; GetWorkflowIndex later matches on this value.
                lWork.Index = gWorkflows.Count()
                lWork.Interval = "30"
                lWork.StableTimer = 20 'can not be changed anymore - just here for compatibility/upgrading
                lWork.Enabled = enumEnabled.eEnabled
                ' RunDays, RunTime and Fixed start with every character set to '1'.
                lWork.RunDays = "1111111"
                lWork.RunTime = "111111111111111111111111"
                lWork.Fixed = "111111111111"
                lWork.StopOnError = 0
                lWork.FileSortOrder = enumFileOrder.OldestFirst
                lWork.InputFilter = "."
                lWork.RejectedOption = enumRejectedOption.Skip

                gSelectedWorkflow = lWork
                If (frmMain.lbWorkflows.SelectedItems.Count > 0) And gWorkflows.Count > 0 Then
                    gWorkflows.Add(lWork, , , GetWorkflowIndex(SelectWorkflow(frmMain.lbWorkflows.SelectedItem.Key)))
                Else
                    gWorkflows.Add(lWork)
                End If
                ' The script page is shown and the list reloaded by the new name before the
                ' properties dialog opens. Changed is called after the dialog whether or not it
                ' was confirmed, because the workflow is already in the collection.
                frmMain.navMain.SelectedPage = frmMain.navWorkflowScript

                LoadWorkflows(lWork.Name)
                frmProperties.ShowDialog()
                gDocument.Changed()
            Else
                ' A rejected name re-enters this sub with the rejected text as the new default, so
                ' the prompt repeats until the name passes or the user cancels.
                WorkflowNew(asSeparator, gUserInput)
            End If
        End If
        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "WorkflowNew", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Builds a new clsWorkflow from gSelectedWorkflow property by property, under a name the user
    ''' confirms, and inserts it next to the workflow selected in the list.
    ''' </summary>
    Friend Sub WorkflowDuplicate()
        Dim lWork As clsWorkflow

        On Error GoTo err_WorkflowDuplicate
        ' Duplicate the current workflow
        If Not GetUserInput("Duplicate Workflow", "New Workflow Name :", "Copy of " & gSelectedWorkflow.Name) Then
            Exit Sub
        End If
        If WorkflowCheckName(gUserInput) Then
            lWork = New clsWorkflow
            lWork.Name = gUserInput
            lWork.ArchiveBitOption = gSelectedWorkflow.ArchiveBitOption
            lWork.AutoLog = gSelectedWorkflow.AutoLog
            ' Copies of the arrays, so editing one workflow's commands leaves the other's alone.
            lWork.Commands = gSelectedWorkflow.Commands.Clone
            lWork.CommandsCounter = gSelectedWorkflow.CommandsCounter
            ' Comments is cloned only when present; otherwise the new workflow keeps whatever
            ' clsWorkflow gives it by default.
            If gSelectedWorkflow.Comments IsNot Nothing Then lWork.Comments = gSelectedWorkflow.Comments.Clone
            lWork.CommentConnections = gSelectedWorkflow.CommentConnections
            lWork.Fixed = gSelectedWorkflow.Fixed
            lWork.TriggerProperties = gSelectedWorkflow.TriggerProperties
            lWork.Description = gSelectedWorkflow.Description
            lWork.DirectoryTrigger = gSelectedWorkflow.DirectoryTrigger
            lWork.Enabled = gSelectedWorkflow.Enabled
            lWork.FileSortOrder = gSelectedWorkflow.FileSortOrder
            lWork.IncludeHiddenFiles = gSelectedWorkflow.IncludeHiddenFiles
            lWork.IncludeSubdir = gSelectedWorkflow.IncludeSubdir
            lWork.InputFilter = gSelectedWorkflow.InputFilter
            lWork.Interval = gSelectedWorkflow.Interval
            lWork.isShared = gSelectedWorkflow.isShared
            lWork.ProcessLockedFiles = gSelectedWorkflow.ProcessLockedFiles
            lWork.RejectedDirectory = gSelectedWorkflow.RejectedDirectory
            lWork.RejectedOption = gSelectedWorkflow.RejectedOption
            lWork.RejectFilter = gSelectedWorkflow.RejectFilter
            lWork.RunDays = gSelectedWorkflow.RunDays
            lWork.RunTime = gSelectedWorkflow.RunTime
            lWork.ScanDirectory = gSelectedWorkflow.ScanDirectory
            lWork.ScriptInfo = gSelectedWorkflow.ScriptInfo
            lWork.SingleFileHandling = gSelectedWorkflow.SingleFileHandling
            lWork.StableTimer = gSelectedWorkflow.StableTimer
            lWork.StopOnError = gSelectedWorkflow.StopOnError
            lWork.Trigger = gSelectedWorkflow.Trigger
            lWork.TriggerType = gSelectedWorkflow.TriggerType
            lWork.UseArchiveBit = gSelectedWorkflow.UseArchiveBit
            lWork.UpperIndex = gSelectedWorkflow.UpperIndex
            lWork.WorkflowConnections = gSelectedWorkflow.WorkflowConnections
            lWork.WorkflowDiagram = gSelectedWorkflow.WorkflowDiagram
            gSelectedWorkflow = lWork
            ' SelectedItem is dereferenced without a check, so with no list selection the error
            ' goes to the handler below and its message is shown.
            gWorkflows.Add(lWork, , , GetWorkflowIndex(SelectWorkflow(frmMain.lbWorkflows.SelectedItem.Key)))
            LoadWorkflows(gUserInput)
            gDocument.Changed()
        End If
        Exit Sub
err_WorkflowDuplicate:
        MessageBox.Show(Err.Description, "WorkfowDuplicate", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Linear scan returning the 1-based position in gWorkflows of the entry whose Index equals
    ''' lWorkflow.Index. For example, with entries of Index 0 and 1 and a target of Index 1, it
    ''' returns 2.
    ''' </summary>
    Private Function GetWorkflowIndex(ByVal lWorkflow As clsWorkflow) As Integer

        For i As Integer = 1 To gWorkflows.Count
            'grab index of workflow to duplicate
            If gWorkflows(i).Index = lWorkflow.Index Then Return i
        Next
        ' Nothing converts to 0 for an Integer, so an unmatched workflow yields position 0.
        Return Nothing

    End Function

    ''' <summary>
    ''' The watcher's filter is the bare file name and its path is the containing folder, so only
    ''' that file raises events. Errors are skipped by Resume Next.
    ''' </summary>
    Friend Sub LogInit()

        On Error Resume Next
        If File.Exists(gLogfile) Then
            frmMain.pageLogViewer.TextTitle = gLogfile
            frmMain.fWatchLogfile.Filter = Path.GetFileName(gLogfile)
            frmMain.fWatchLogfile.Path = Path.GetDirectoryName(gLogfile)
            ' Contents are loaded once before the watcher and timer are switched on. Both follow
            ' My.Settings.AutoTail, so with it off the view is a single snapshot.
            LogUpdate()
            frmMain.fWatchLogfile.EnableRaisingEvents = My.Settings.AutoTail
            frmMain.tmrLog.Enabled = My.Settings.AutoTail
        Else
            frmMain.fWatchLogfile.EnableRaisingEvents = False
            frmMain.tmrLog.Enabled = False
            frmMain.pageLogViewer.TextTitle = "LogViewer"
            frmMain.rtLogViewer.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Shows at most the last gReadLogsize bytes of gLogfile, scrolled to the end. If the file is
    ''' missing, it switches tailing off and clears the viewer; bLogUpdate is cleared in both cases.
    ''' </summary>
    Friend Sub LogUpdate()
        Dim bPartial As Boolean
        Dim lSeekStart As Long


        On Error Resume Next
        'Read the last lines of the currently selected logfile

        If File.Exists(gLogfile) Then
            ' FileShare.ReadWrite lets the file be opened while another process still has it open
            ' for writing.
            Dim fStream As New IO.FileStream(gLogfile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim strmStreamR As New IO.StreamReader(fStream, System.Text.Encoding.Default)
            ' The seek offset is negative from the end. A file shorter than gReadLogsize seeks
            ' back its whole length, landing on byte 0.
            If strmStreamR.BaseStream.Length < gReadLogsize Then
                ' Read the entire Logfile
                lSeekStart = 0 - strmStreamR.BaseStream.Length
            Else
                ' Only read part of the Logfile
                lSeekStart = 0 - gReadLogsize
                ' For example, a 10,000-byte file with gReadLogsize 4,096 seeks to byte 5,904,
                ' which may fall mid-line.
                bPartial = True
            End If
            strmStreamR.BaseStream.Seek(lSeekStart, IO.SeekOrigin.End)
            ' In that partial case the first, possibly cut, line is read and thrown away so the
            ' view starts on a whole line.
            If bPartial Then strmStreamR.ReadLine()
            frmMain.rtLogViewer.Text = strmStreamR.ReadToEnd
            ' Moving the caret to the end and scrolling keeps the newest lines in view.
            frmMain.rtLogViewer.SelectionStart = (frmMain.rtLogViewer.TextLength)
            frmMain.rtLogViewer.ScrollToCaret()
            strmStreamR.Close()
            fStream.Close()
            Application.DoEvents()
        Else
            frmMain.fWatchLogfile.EnableRaisingEvents = False
            frmMain.tmrLog.Enabled = False
            frmMain.pageLogViewer.TextTitle = "LogViewer"
            frmMain.rtLogViewer.Text = ""
        End If
        bLogUpdate = False

    End Sub


    ''' <summary>
    ''' pageIndex 1 to 30 loads that numbered configuration. For example, 3 builds
    ''' StartupDir\Config\ followed by ConfigIni, "3" and ".ini". Index 0 opens a file dialog
    ''' instead. Other values only reset the document and cursor.
    ''' </summary>
    Friend Sub SelectDaemonPage(ByVal pageIndex As Integer)
        ' This is called when a subject is selected in the NavBar
        ' --------------------------------------------------------
        Dim sInstance As String

        On Error GoTo err_page

        frmMain.Cursor = Cursors.WaitCursor

        sInstance = dInstance
        If gDocument.isChanged Then
            Select Case MessageBox.Show("There are unsaved changes! Save now?", "Attention", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' No discards the unsaved edits, Yes saves them, and Cancel puts the navigation
                ' selection back to the previous instance and leaves without loading.
                Case System.Windows.Forms.DialogResult.No
                    gDocument.Reset()
                Case System.Windows.Forms.DialogResult.Yes
                    ConfigurationSave(False)
                Case System.Windows.Forms.DialogResult.Cancel
                    gStartup = False
                    frmMain.navDaemons.SelectedIndex = sInstance
                    dInstance = sInstance
                    gStartup = True
                    frmMain.Cursor = Cursors.Default
                    Exit Sub
            End Select
        End If

        Select Case pageIndex
            Case 1 To 30
                ' Load the selected Configuration
                dInstance = pageIndex.ToString
                gInifile = gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & dInstance & ".ini"
                Reload()
            Case 0
                ' Browse for the Inifile to open
                With frmMain.OpenFileDialog
                    ' The dialog starts in the Config folder beside the file of myAssembly.
                    .InitialDirectory = IO.Path.GetDirectoryName(myAssembly.Location.ToString) & "\Config"
                    .FileName = ""
                    .Filter = gInfo.ProductNameShort & " Configuration (*.ini)|*.ini|All files (*.*)|*.*"
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        gInifile = .FileName
                        ' dInstance is set to "0" first; SelectPageInifile may then derive a real
                        ' instance number from the chosen file's name.
                        dInstance = "0"
                        Reload()
                        SelectPageInifile()
                    Else
                        gStartup = False
                        frmMain.navDaemons.SelectedIndex = sInstance
                        dInstance = sInstance
                        gStartup = True
                    End If
                End With
        End Select
        ' Reset runs after loading, so a freshly loaded configuration is treated as unchanged; it
        ' also runs when the file dialog was cancelled.
        gDocument.Reset()
        frmMain.Cursor = Cursors.Default
        Exit Sub

err_page:
        MessageBox.Show(Err.Description, "SelectDaemonPage", MessageBoxButtons.OK, MessageBoxIcon.Error)
        frmMain.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Derives dInstance from gInifile when the file is in StartupDir\Config and its name contains
    ''' ConfigIni, then selects the matching navigation item.
    ''' </summary>
    Friend Sub SelectPageInifile()
        ' This is called when the user selects a different inifile from
        ' the 'File-open' dialog.
        ' ------------------------------------------------------------

        On Error GoTo err_pageInifile
        gStartup = False
        ' Check if the inifile name starts with the default Inifilename
        ' followed by a valid Daemon Instance
        If gInifile.Contains(gInfo.StartupDir & "\Config") Then
            If Path.GetFileName(gInifile).Contains(gInfo.ConfigIni) Then
                ' The instance is the name without extension, minus the first ConfigIni.Length
                ' characters. If ConfigIni were "Cfg", a file "Cfg12.ini" would give "12".
                dInstance = Path.GetFileNameWithoutExtension(gInifile).Substring(gInfo.ConfigIni.Length, Path.GetFileNameWithoutExtension(gInifile).Length - gInfo.ConfigIni.Length)
            End If
        End If
        Select Case dInstance
            ' Only the strings "1" to "30" select their own item; any other value, including "0",
            ' selects item 0.
            Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"
                frmMain.navDaemons.SelectedIndex = dInstance
            Case Else
                ' Select the Default selection node
                frmMain.navDaemons.SelectedIndex = 0
        End Select
        gStartup = True
        Exit Sub
err_pageInifile:
        MessageBox.Show(Err.Description, "SelectPageInifile", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Shows frmInput modally with the given caption, label and default. gUserInput is filled with
    ''' strData even when the dialog was cancelled, so callers must check the result first.
    ''' </summary>
    Friend Function GetUserInput(ByVal strCaption As String, ByVal strLabel As String, ByVal strDefault As String) As Boolean

        With frmInput
            .Text = strCaption
            .lblTextlabel.Text = strLabel
            .txtData.Text = strDefault
            .ShowDialog()
        End With
        gUserInput = frmInput.strData
        GetUserInput = Not frmInput.iCanceled

    End Function

    ''' <summary>
    ''' Prints the workflow diagram view, using the selected workflow's name as the print document
    ''' name.
    ''' </summary>
    Friend Sub PrintDiagram()
        With frmMain.dvWorkflow
            With .PrintOptions
                .DocumentName = gSelectedWorkflow.Name
            End With
            .Print()
        End With
    End Sub

    ''' <summary>
    ''' The workflows menu is refreshed first. The five diagram toolbar items are then enabled only
    ''' when exactly one workflow is selected; zero or several selections disable them.
    ''' </summary>
    Friend Sub SetButtonState()
        On Error GoTo ErrorHandler


        UpdateWorkflowsMenu()
        'Workflows
        If frmMain.lbWorkflows.SelectedItems.Count = 1 Then
            frmMain.tsWorkflowArrange.Enabled = True
            frmMain.tsWorkflowArrangeLR.Enabled = True
            frmMain.tsWorkflowPrint.Enabled = True
            frmMain.tsWorkflowClearScript.Enabled = True
            frmMain.tsWorkflowRefresh.Enabled = True
        Else
            frmMain.tsWorkflowArrange.Enabled = False
            frmMain.tsWorkflowArrangeLR.Enabled = False
            frmMain.tsWorkflowPrint.Enabled = False
            frmMain.tsWorkflowClearScript.Enabled = False
            frmMain.tsWorkflowRefresh.Enabled = False
        End If

        Exit Sub
ErrorHandler:
        MessageBox.Show(Err.Description, "SetButtonState", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

End Module
