' Handles workflow-control commands for the daemon: reacting to a failed step, stopping a daemon
' service, changing a workflow's settings, waiting out Outlook, and building the active workflow's
' file queue from its hotfolder. Each routine receives already split command fields in Data. Where
' a setting has an Org twin property, the matching orgData entry is stored there beside the Data
' value. Shared state flows through globals: gActiveWorkflow is the workflow being run, gWorkflows
' is keyed "I" plus a scanner id so ParentScanner links can be walked upward, and the
' AbortCommands and Enabled flags set here are what halt further work. Every routine traps its own
' errors and logs them instead of raising.
Partial Module modCommonDaemons

    ''' <summary>
    ''' Runs the error action in Data(1), then, unless that action aborted, the follow-up action in
    ''' Data(6). Tree actions walk upward from the active workflow's ParentScanner through
    ''' gWorkflows("I" &amp; id) until they reach eNone. For example, parent 4, whose entry has
    ''' parent 2, whose entry has eNone, marks I4 and then I2.
    ''' </summary>
    Private Sub DoOnError(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHandler
        Dim scID As Integer

        gActiveWorkflow.OnError = False


        Select Case Data(1)
            Case "WORKFLOW"
                LogMessage("Executing [OnError] Command <Run Workflow>", LogMessageEnum.eNormal, gAutoLog)
                ' Data(2) and Data(3) are passed on to DoForkWorkflow, and the Data(6) follow-up
                ' still applies afterwards.
                DoForkWorkflow(Data(2), Data(3))
            Case "PLUGIN"
                ' Passes orgData(5) rather than Data(5), together with Data(4), to DoSetVarSub; no
                ' log line is written for this action.
                DoSetVarSub(orgData(5), Data(4))
            Case "ABORT"
                LogMessage("Executing [OnError] Command <Abort Workflow>", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.AbortCommands = True
                LogMessage("  -> Aborting workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
            Case "ABORTTREE"
                LogMessage("Executing [OnError] Command <Abort Workflow-Tree>", LogMessageEnum.eNormal, gAutoLog)
                ' Only the ancestors are marked; the active workflow's own AbortCommands is left
                ' as it was, which is why the Data(1) check after this Select is needed.
                scID = gActiveWorkflow.ParentScanner
                Do While scID <> eParentScanner.eNone
                    gWorkflows("I" & scID.ToString).AbortCommands = True
                    LogMessage("  -> Aborting workflow (" & gWorkflows("I" & scID.ToString).Name & ")", LogMessageEnum.eNormal, gAutoLog)
                    scID = gWorkflows("I" & scID.ToString).ParentScanner
                Loop
            Case "STOP"
                LogMessage("Executing [OnError] Command <Stop Daemon>", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.AbortCommands = True
                ' The active workflow is flagged before DoStopDaemon, which sleeps about two
                ' seconds after asking the service to stop.
                Call DoStopDaemon(dInstance)
            Case "STOPWORKFLOW"
                LogMessage("Executing [OnError] Command <Disable Workflow>", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.Enabled = enumEnabled.eDisabled
                gActiveWorkflow.AbortCommands = True
                LogMessage("  -> Disabled workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
            Case "STOPALL"
                LogMessage("Executing [OnError] Command <Disable Workflow-Tree>", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.Enabled = enumEnabled.eDisabled
                gActiveWorkflow.AbortCommands = True
                LogMessage("  -> Disabled workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
                scID = gActiveWorkflow.ParentScanner
                Do While scID <> eParentScanner.eNone
                    gWorkflows("I" & scID.ToString).AbortCommands = True
                    gWorkflows("I" & scID.ToString).Enabled = enumEnabled.eDisabled
                    LogMessage("  -> Disabled workflow (" & gWorkflows("I" & scID.ToString).Name & ")", LogMessageEnum.eNormal, gAutoLog)
                    scID = gWorkflows("I" & scID.ToString).ParentScanner
                Loop
        End Select

        ' Any action that set AbortCommands (ABORT, STOP, STOPWORKFLOW, STOPALL) skips the
        ' follow-up, so a RESUME there cannot undo it.
        If gActiveWorkflow.AbortCommands = True Then GoTo ExitSub
        ' ABORTTREE leaves the active flag untouched, so it needs this explicit check; WORKFLOW
        ' and PLUGIN fall through to the follow-up.
        If Data(1) = "ABORT" Or Data(1) = "ABORTTREE" Then GoTo ExitSub

        Select Case Data(6)
            Case "RESUME"
                LogMessage("Post-ErrorAction: Resuming Workflow", LogMessageEnum.eNormal, gAutoLog)
                ' RESUME only clears the active workflow's flag; it does not touch any ancestor.
                gActiveWorkflow.AbortCommands = False
            Case "ABORT"
                LogMessage("Post-ErrorAction: Abort Workflow", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.AbortCommands = True
                LogMessage("  -> Aborting workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
            Case "ABORTALL"
                LogMessage("Post-ErrorAction: Abort Workflow-Tree", LogMessageEnum.eNormal, gAutoLog)
                ' Unlike DISABLEALL, ABORTALL leaves the active workflow itself untouched and
                ' marks only its ancestors.
                scID = gActiveWorkflow.ParentScanner
                Do While scID <> eParentScanner.eNone
                    gWorkflows("I" & scID.ToString).AbortCommands = True
                    LogMessage("  -> Aborting workflow (" & gWorkflows("I" & scID.ToString).Name & ")", LogMessageEnum.eNormal, gAutoLog)
                    scID = gWorkflows("I" & scID.ToString).ParentScanner
                Loop
            Case "DISABLE"
                LogMessage("Post-ErrorAction: Disable Workflow", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.Enabled = enumEnabled.eDisabled
                LogMessage("  -> Disabled workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.AbortCommands = True
            Case "DISABLEALL"
                LogMessage("Post-ErrorAction: Disable Workflow-Tree", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.Enabled = enumEnabled.eDisabled
                LogMessage("  -> Disabled workflow (" & gActiveWorkflow.Name & ")", LogMessageEnum.eNormal, gAutoLog)
                gActiveWorkflow.AbortCommands = True
                scID = gActiveWorkflow.ParentScanner
                Do While scID <> eParentScanner.eNone
                    gWorkflows("I" & scID.ToString).AbortCommands = True
                    gWorkflows("I" & scID.ToString).Enabled = enumEnabled.eDisabled
                    LogMessage("  -> Disabled workflow (" & gWorkflows("I" & scID.ToString).Name & ")", LogMessageEnum.eNormal, gAutoLog)
                    scID = gWorkflows("I" & scID.ToString).ParentScanner
                Loop
        End Select

' Reached by the early exits and by falling through the follow-up Select, so gOnError is reset on
' every path that completes without raising.
ExitSub:
        gOnError = False
        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in ErrorAction: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Stops the Windows service named gInfo.ServiceName plus the daemon index on the local machine
    ''' ("."); for example, index "2" targets ServiceName &amp; "2". ServiceController.Stop only
    ''' requests the stop, so the two-second sleep gives the service time to act before returning. A
    ''' missing service or a refused stop raises, and the handler logs it.
    ''' </summary>
    Friend Sub DoStopDaemon(ByVal DaemonIndex As String)
        On Error GoTo ErrHandler
        Dim objService As ServiceProcess.ServiceController


        If DaemonIndex = dInstance Then
            LogMessage("Stopping daemon.....", LogMessageEnum.eNormal, gAutoLog)
        Else
            LogMessage("Stopping daemon#" & DaemonIndex & ".....", LogMessageEnum.eNormal, gAutoLog)
        End If

        ' Stopping this daemon sets the flags before the service is asked to stop, so a daemon that
        ' runs as no service (in the foreground) stops too; another daemon's stop leaves this one running.
        If DaemonIndex = dInstance Then
            gAbort = True
            gRunning = False
        End If

        objService = New ServiceProcess.ServiceController

        objService.MachineName = "."
        If DaemonIndex <> dInstance Then
            objService.ServiceName = gInfo.ServiceName & DaemonIndex
        Else
            objService.ServiceName = gInfo.ServiceName & dInstance
        End If

        objService.Stop()
        System.Threading.Thread.Sleep(2000)

        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in StopDaemon: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Applies only the settings whose flag field is "1". Each flag is followed by its value (3/4,
    ''' 5/6, 7/8, 9/10, 11/12, 13/14, 15/16, 22/23, 24/25, 26/27), except flag 17, which covers the
    ''' four booleans in 18 to 21. Settings are applied in order with no rollback, so a bad value
    ''' such as a non-numeric Data(8) raises into the handler after the earlier settings have
    ''' already changed.
    ''' </summary>
    Private Sub DoSetWorkflow(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHandler
        Dim Workflow As New clsWorkflow
        Dim strEnabled As String = ""

        ' "THIS" changes the running workflow. Any other value selects a workflow by exact name
        ' match on Data(2); a name that matches none changes nothing and is reported as an error.
        If Data(1) = "THIS" Then
            ' The assignment shares the clsWorkflow object, so every change below lands on the
            ' running workflow itself.
            Workflow = gActiveWorkflow
        Else
            For Each Workflow In gWorkflows
                If Workflow.Name = Data(2) Then Exit For
            Next
            If Workflow.Name <> Data(2) Then Err.Raise(5, , "Workflow [" & Data(2) & "] not found")
        End If

        If Data(3) = "1" Then
            ' An unknown code leaves Enabled unchanged and logs an empty state, "set to ()".
            Select Case Data(4)
                Case "0"
                    Workflow.Enabled = enumEnabled.eDisabled
                    strEnabled = "Disabled"
                Case "1"
                    Workflow.Enabled = enumEnabled.eEnabled
                    strEnabled = "Enabled"
                Case "2"
                    Workflow.Enabled = enumEnabled.eStandby
                    strEnabled = "Standby"
            End Select
            LogMessage("Workflow [" & Workflow.Name & "] set to (" & strEnabled & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(5) = "1" Then
            ' Uses the same pairing as the hotfolder and the filter: the Data value goes to the
            ' working property and the orgData value to its Org twin.
            Workflow.Interval = Data(6)
            Workflow.IntervalOrg = orgData(6)
            LogMessage("Workflow [" & Workflow.Name & "] (Interval) set to (" & Data(6) & ") (" & orgData(6) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(7) = "1" Then
            ' CInt rounds a decimal string and raises on text; for example, "abc" goes to the
            ' handler.
            Workflow.StableTimer = CInt(Data(8))
            LogMessage("Workflow [" & Workflow.Name & "] (Stabletimer) set to (" & Data(8) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(9) = "1" Then
            Workflow.RunDays = Data(10)
            LogMessage("Workflow [" & Workflow.Name & "] (Valid Run Days) set to (" & Data(10) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(11) = "1" Then
            Workflow.RunTime = Data(12)
            LogMessage("Workflow [" & Workflow.Name & "] (Valid Run Hours) set to (" & Data(12) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(13) = "1" Then
            ' Runs after the Interval setting, so when both flags are set the fixed form wins; for
            ' example, Data(14) "30" gives Interval "30:FIXED". IntervalOrg is not touched here.
            Workflow.Interval = Data(14) & ":FIXED"
            LogMessage("Workflow [" & Workflow.Name & "] (Fixed Scheduling) set to (" & Data(14) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(15) = "1" Then
            Workflow.ScanDirectory = Data(16)
            Workflow.ScanDirectoryOrg = orgData(16)
            LogMessage("Workflow [" & Workflow.Name & "] (Hotfolder) set to (" & Data(16) & ") (" & orgData(16) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(17) = "1" Then
            ' CBool accepts "True", "False" and numeric text such as "0" or "1"; anything else
            ' raises, and the later booleans are skipped.
            Workflow.IncludeSubdir = CBool(Data(18))
            LogMessage("Workflow [" & Workflow.Name & "] (Include Subdirectories) set to (" & Workflow.IncludeSubdir.ToString & ")", LogMessageEnum.eNormal, gAutoLog)
            Workflow.ProcessLockedFiles = CBool(Data(19))
            LogMessage("Workflow [" & Workflow.Name & "] (Allow Locked Files) set to (" & Workflow.ProcessLockedFiles.ToString & ")", LogMessageEnum.eNormal, gAutoLog)
            Workflow.IncludeHiddenFiles = CBool(Data(20))
            LogMessage("Workflow [" & Workflow.Name & "] (Include Hidden Files) set to (" & Workflow.IncludeHiddenFiles.ToString & ")", LogMessageEnum.eNormal, gAutoLog)
            Workflow.SingleFileHandling = CBool(Data(21))
            LogMessage("Workflow [" & Workflow.Name & "] (Single File Handling) set to (" & Workflow.SingleFileHandling.ToString & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(22) = "1" Then
            Workflow.InputFilter = Data(23)
            Workflow.InputFilterOrg = orgData(23)
            LogMessage("Workflow [" & Workflow.Name & "] (Filter) set to (" & Data(23) & ") (" & orgData(23) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(24) = "1" Then
            ' strEnabled is reused here as the log text for the chosen order; an unknown code
            ' leaves FileSortOrder unchanged.
            Select Case Data(25)
                Case "OLDEST"
                    Workflow.FileSortOrder = enumFileOrder.OldestFirst
                    strEnabled = "Oldest First"
                Case "NEWEST"
                    Workflow.FileSortOrder = enumFileOrder.NewestFirst
                    strEnabled = "Newest First"
                Case "SMALLEST"
                    Workflow.FileSortOrder = enumFileOrder.SmallestFirst
                    strEnabled = "Smallest First"
                Case "BIGGEST"
                    Workflow.FileSortOrder = enumFileOrder.BiggestFirst
                    strEnabled = "Biggest First"
                Case "AZ"
                    Workflow.FileSortOrder = enumFileOrder.FilenameAZ
                    strEnabled = "A-Z"
                Case "ZA"
                    Workflow.FileSortOrder = enumFileOrder.FilenameZA
                    strEnabled = "Z-A"
            End Select
            LogMessage("Workflow [" & Workflow.Name & "] (File Sort Order) set to (" & strEnabled & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(26) = "1" Then
            Workflow.FunctionValue = Data(27)
            LogMessage("Workflow [" & Workflow.Name & "] (Workflow Value) set to (" & Data(27) & ")", LogMessageEnum.eNormal, gAutoLog)
        End If

        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in SetWorkflow: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Returns at once when no "outlook" process exists. Otherwise it polls once a second, pumping
    ''' Windows Forms messages, until strTimeout seconds pass or every instance has exited, then
    ''' kills any that are left. For example, "30" allows about 30 polls; a non-numeric value or one
    ''' above 32767 raises into the handler.
    ''' </summary>
    Private Sub WaitForOutlook(ByVal strTimeout As String)
        On Error GoTo ErrHandler
        Dim dt As DateTime = DateTime.Now
        Dim prcOutlook As System.Diagnostics.Process
        Dim bitKilled As Boolean = False

        If System.Diagnostics.Process.GetProcessesByName("outlook").Length = 0 Then Exit Sub
        LogMessage("> Waiting for Outlook to shutdown (timeout in " & strTimeout & " sec).....", LogMessageEnum.eNormal, gAutoLog)
        ' DateDiff counts second boundaries crossed, so the wait can end up to a second early.
        Do While (DateDiff(DateInterval.Second, dt, DateTime.Now) < CShort(strTimeout)) And System.Diagnostics.Process.GetProcessesByName("outlook").Length > 0
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
        Loop

        For Each prcOutlook In System.Diagnostics.Process.GetProcessesByName("outlook")
            prcOutlook.Kill()
            LogMessage("Killed Outlook [PID:" & prcOutlook.Id.ToString & "]", LogMessageEnum.eNormal, gAutoLog)
            bitKilled = True
        Next

        ' "Session stopped" is logged only when every Outlook instance exited by itself within the
        ' timeout.
        If Not bitKilled Then LogMessage("> Session stopped", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in WaitForOutlook: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    ''' <summary>
    ''' Rebuilds the active workflow's FileQueue from its hotfolder. It resets the queue, resolves
    ''' the folder through CommandInterpreter and calls CreateTreeList, then handles the move and
    ''' delete lists. Finally it sorts the queue and, for single-file handling, narrows it to one
    ''' ready file.
    ''' </summary>
    Private Sub GetFileList()
        On Error GoTo ErrHandler
        Dim i As Short
        Dim j As Long

        ' Reset first so that a missing hotfolder or other early exit leaves an empty queue with
        ' count 0 rather than the last scan's files.
        gActiveWorkflow.FileListCount = 0
        gActiveWorkflow.FileQueue = New Collection

        gHotFolder = CommandInterpreter(gActiveWorkflow.ScanDirectory)

        If Not IO.Directory.Exists(gHotFolder) Then
            LogMessage(">>> WARNING: Hotfolder [" & gHotFolder & "] does not exist!", LogMessageEnum.eWarning, True)
            Exit Sub
        End If

        CreateTreeList(gHotFolder, gActiveWorkflow.IncludeSubdir, gActiveWorkflow.DirectoryTrigger)

        ' CREATE NECESSARY DIRECTORIES
        For i = 1 To gMoveFileList.Count
            ' Each destination directory is created before its move so MoveRejectedFile has a
            ' target. i is a Short, so a list beyond 32767 entries overflows into the handler.
            If Not IO.Directory.Exists(gMoveFileList.Item(i).DestinationDirectory) Then IO.Directory.CreateDirectory(gMoveFileList.Item(i).DestinationDirectory)
            MoveRejectedFile(gMoveFileList.Item(i).SourceFile, gMoveFileList.Item(i).DestinationFilename)
        Next i

        ' REMOVE FILES THAT DID NOT HIT CONDITION
        For i = 1 To gDeleteFileList.Count
            RemoveRejectedFile(gDeleteFileList.Item(i).SourceFile)
        Next i

        ' SORT WORKFLOW FILELIST
        If gActiveWorkflow.FileListCount > 0 Then
            ' SortCollection takes the item property name and True for ascending; an order outside
            ' these six leaves the queue as built.
            Select Case gActiveWorkflow.FileSortOrder
                Case enumFileOrder.OldestFirst
                    Call SortCollection(gActiveWorkflow.FileQueue, "Timestamp", True)
                Case enumFileOrder.NewestFirst
                    Call SortCollection(gActiveWorkflow.FileQueue, "Timestamp", False)
                Case enumFileOrder.SmallestFirst
                    Call SortCollection(gActiveWorkflow.FileQueue, "FileSize", True)
                Case enumFileOrder.BiggestFirst
                    Call SortCollection(gActiveWorkflow.FileQueue, "FileSize", False)
                Case enumFileOrder.FilenameAZ
                    Call SortCollection(gActiveWorkflow.FileQueue, "FileNameSort", True)
                Case enumFileOrder.FilenameZA
                    Call SortCollection(gActiveWorkflow.FileQueue, "FileNameSort", False)
            End Select

            ' Walks the queue from the front for the first file that FileStatus accepts, given the
            ' trigger and locked-file settings; FileListCount is set to 1 while the queue keeps
            ' all its items. For example, with three files where only the third passes, j reaches
            ' 3 and the count stays 1. If none pass, at j = 3 Count is not above j, so the count
            ' becomes 0 and the queue becomes Nothing.
            If gActiveWorkflow.SingleFileHandling Then
                gActiveWorkflow.FileListCount = 1
                j = 1
                ' IF LOCKED, IT MUST CHANGE ITS LOCK STATUS
                Do Until FileStatus(gActiveWorkflow.FileQueue.Item(j).FilePathName, gActiveWorkflow.DirectoryTrigger, gActiveWorkflow.ProcessLockedFiles)
                    If gActiveWorkflow.FileQueue.Count > j Then
                        j = j + 1
                    Else
                        gActiveWorkflow.FileListCount = 0
                        gActiveWorkflow.FileQueue = Nothing
                        Exit Do
                    End If
                Loop
            End If
        End If

        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in GetFileList: " & Err.Description, LogMessageEnum.eSystemError, True)
        ' On any failure the queue is dropped to Nothing with count 0, so callers see no files
        ' rather than a half-built list.
        gActiveWorkflow.FileListCount = 0
        gActiveWorkflow.FileQueue = Nothing
    End Sub
End Module
