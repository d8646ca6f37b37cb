' Runs a daemon's polling loop over the shared gWorkflows collection. For each enabled, runnable
' workflow it decides whether the timer or clock time has come, fires it through a scheduled,
' hotfolder or external trigger, runs its commands and works out its next EventTimer. State passes
' through module globals such as gActiveWorkflow, gOnError, gAutoLog and gRunning, which the loop
' resets before RunCommands and reads after it. The loop ends when gRunning is cleared or after
' about an hour, then makes one extra sweep in which shutdown workflows are run once as startup
' workflows. Afterwards handles are closed, and a pending configuration load starts the whole loop
' again.
Imports System.IO
Imports System.ServiceProcess
Imports System.Windows.Forms

Partial Module modCommonDaemons

    ''' <summary>
    ''' The recursive call below passes True after a configuration reload, which skips the startup
    ''' banner lines; event timers and the per-workflow schedule lines are still produced.
    ''' </summary>
    Friend Sub RunMainEventLoop(Optional ByVal bRestart As Boolean = False)
        Dim fileIndex, workflowIndex As Integer
        Dim j As Short
        Dim bResult As Boolean
        ' Holds the ';'-separated hotfolder directories of the current workflow, or two empty
        ' slots when there is only one directory or another trigger.
        Dim ScanDirectoryCache() As String
        ' True only when ScanDirectoryCache came from a split, so the j loop walks every directory
        ' instead of leaving after its first pass.
        Dim bCache As Boolean
        ' Ticks until the workflow is due: zero or less means due. Startup workflows use 0, and
        ' clock-time workflows that already ran today use 1.
        Dim lResult As Long
        ' Set once commands were started for the workflow, which decides whether the End.Workflow
        ' line is logged.
        Dim bExecFlag As Boolean
        ' True during the single extra sweep that runs shutdown workflows; it turns off the
        ' runtime limit and ends the While after one pass over gWorkflows.
        Dim bShutdownPass As Boolean
        Dim objDirectory As IO.DirectoryInfo
        Dim objFile As IO.FileInfo
        Dim tp As TimeSpan

        Dim netInfo As NetworkInformation
        Dim bFired As Boolean

        ' Any untrapped error ends the loop at ErrorHandler; the archive-bit blocks switch to
        ' Resume Next for a moment and then switch back.
        On Error GoTo ErrorHandler

        gRunning = True

        Randomize()
        ' Int(Rnd() * 17) is 0 to 16, so TaskCheckMax falls between 15 and 31.
        TaskCheckMax = CShort(Int(Rnd() * 17) + 15)

        TaskCheckTimer.Start()

        If Not bRestart Then
            With gInfo
                If .DBO Then
                    If gConfiguration.Log2Database Then LogMessage(">>> Logging to database (tablename=" & gConfiguration.LogTable & ") is enabled", LogMessageEnum.eSystemNormal, True)
                End If
                LogMessage(">>> " & gWorkflows.Count.ToString & " workflows loaded", LogMessageEnum.eSystemNormal, True)
            End With

            If Not gInfo.isBeta And Not gInfo.isTrial Then
                LogMessage(">>> Registered to: " & regName & ", " & regCompany, LogMessageEnum.eSystemNormal, True)
            End If


            netInfo = NetworkInformation.LocalComputer

            ' PadLeft makes a one-digit instance such as "3" read as "03".
            LogMessage(">>> Daemon#" & dInstance.PadLeft(2, "0"c) & " running as \\" & netInfo.DomainName & "\" & SystemInformation.UserName, LogMessageEnum.eSystemNormal, True)
            netInfo = Nothing

        End If

        ' Every workflow's EventTimer must be set before the loop compares it with Now.
        InitializeEventTimers()

        For Each obj As clsWorkflow In gWorkflows
            If obj.Enabled = enumEnabled.eEnabled Then
                LogMessage(">>> [" & obj.Name & "] scheduled to run at " & obj.EventTimer.ToString, LogMessageEnum.eSystemNormal, True)
            End If
        Next

        bShutdownPass = False

MainLoop:
        ' Each pass visits every workflow once and sleeps 100 ms after each, so a sweep over 10
        ' workflows takes at least a second.
        While gRunning
            ' gWorkflows is indexed from 1.
            For workflowIndex = 1 To gWorkflows.Count
                gActiveWorkflow = CType(gWorkflows(workflowIndex), clsWorkflow)
                gActiveWorkflow.OnError = False
                bExecFlag = False

                'Check workflow configuration
                If gActiveWorkflow.Enabled = enumEnabled.eEnabled And gActiveWorkflow.Runnable Then
                    'Check if is time to execute the workflow
                    If gActiveWorkflow.TriggerType = enumTriggerType.eStartup Then
                        ' Startup workflows are due at once; after they run, the rescheduling
                        ' below marks them not runnable, so they fire once unless a Reschedule or
                        ' SET_ interval is configured.
                        lResult = 0
                    Else
                        ' An Interval containing ':' is a clock time. LastRun holds the date
                        ' string written when the workflow fires, and a match with today's date
                        ' keeps it from firing twice on the same day.
                        If gActiveWorkflow.Interval.Contains(":") Then
                            If gActiveWorkflow.LastRun = Format(Date.Now, "dd-MMM-yyyy") Then
                                ' Any positive value blocks the run until the date string changes.
                                lResult = 1
                            Else
                                ' EventTimer minus Now turns negative once the scheduled moment
                                ' has passed.
                                tp = gActiveWorkflow.EventTimer.Subtract(Now)
                                lResult = tp.Ticks
                            End If
                        Else
                            tp = gActiveWorkflow.EventTimer.Subtract(Now)
                            lResult = tp.Ticks
                        End If
                    End If

                    If lResult <= 0 Then
                        'Check Valid RunDay
                        If IsValidRunDay() Then

                            bFired = True

                            If gActiveWorkflow.TriggerType = enumTriggerType.eTime Then
                                ' Holds back a time workflow while the clock is still before its
                                ' Interval time. With Interval 14:30:00 and the clock at 14:29:50
                                ' the difference is 10 seconds, so it waits; at 14:30:00 or later
                                ' the difference is 0 or less and it fires.
                                If DateDiff(DateInterval.Second, CDate(Format(Date.Now, "HH:mm:ss")), CDate(gActiveWorkflow.Interval)) > 0 Then
                                    bFired = False
                                End If
                            End If

                            If bFired Then

                                ' Written before the run, so a clock-time workflow counts as done
                                ' today even if its commands fail.
                                gActiveWorkflow.LastRun = Format(Date.Now, "dd-MMM-yyyy")

                                'Check gAutoLog configuration
                                If gConfiguration.AutoLogInternal Or gActiveWorkflow.AutoLog Then
                                    ' gAutoLog is passed to every LogMessage call made for this
                                    ' run.
                                    gAutoLog = True
                                Else
                                    gAutoLog = False
                                End If

                                'Trigger Workflow
                                bResult = False
                                bCache = False
                                ' ReDim(1) gives two empty slots, so the j loop runs at least once
                                ' for scheduled and external triggers, which leave through the
                                ' Exit For when bCache is False.
                                ReDim ScanDirectoryCache(1)

                                If gActiveWorkflow.Trigger = enumTrigger.eScheduled Then
                                    'Schedule Triggers
                                    bResult = True
                                    If gConfiguration.VerboseLogging Then LogMessage("[Trigger.Internal.Scheduled]", LogMessageEnum.eNormal, gAutoLog)

                                ElseIf gActiveWorkflow.Trigger = enumTrigger.eHotfolder Then
                                    'Hotfolder Triggers
                                    If InStr(1, gActiveWorkflow.ScanDirectoryOrg, ";", CompareMethod.Text) > 0 Then
                                        ' With ScanDirectoryOrg "C:\in;D:\in" the cache holds two
                                        ' directories. The first is scanned now and the next one
                                        ' at the end of each j pass.
                                        ScanDirectoryCache = gActiveWorkflow.ScanDirectoryOrg.Split(";")
                                        gActiveWorkflow.ScanDirectory = ScanDirectoryCache(0)
                                        bCache = True
                                    Else
                                        gActiveWorkflow.ScanDirectory = gActiveWorkflow.ScanDirectoryOrg
                                    End If

                                    ' The file loop below reads FileQueue and FileListCount after
                                    ' this call.
                                    bResult = Trigger_FILE()

                                ElseIf gActiveWorkflow.Trigger = enumTrigger.eExternal Then
                                    bResult = Trigger_EXTERNAL()
                                End If

                                For j = 0 To ScanDirectoryCache.Length - 1

                                    ' A False trigger result skips execution for this directory,
                                    ' but the next cached directory is still tried.
                                    If bResult Then

                                        Select Case gActiveWorkflow.Trigger
                                            Case enumTrigger.eScheduled, enumTrigger.eExternal
                                                If gConfiguration.VerboseLogging Then LogMessage("[Start.Workflow." & gActiveWorkflow.Name & "]", LogMessageEnum.eNormal, gAutoLog)
                                                bExecFlag = True
                                                gOnError = False
                                                gErrorMessage = ""
                                                gActiveWorkflow.CommandIndex = 0
                                                ' CommandIndex 0 and the cleared error globals make
                                                ' RunCommands start from the first command with no
                                                ' error carried over.
                                                Call RunCommands()
                                                ' A stop requested during the commands skips
                                                ' rescheduling and goes straight to shutdown
                                                ' handling.
                                                If Not gRunning Then GoTo ForceExit

                                            Case enumTrigger.eHotfolder

                                                If gConfiguration.VerboseLogging Then LogMessage("[Start.Workflow." & gActiveWorkflow.Name & "]", LogMessageEnum.eNormal, gAutoLog)


                                                If gActiveWorkflow.FileListCount > 0 Then
                                                    If Not gActiveWorkflow.DirectoryTrigger Then
                                                        LogMessage("Found " & gActiveWorkflow.FileListCount.ToString & " files", LogMessageEnum.eNormal, gAutoLog)
                                                    Else
                                                        LogMessage("Found " & gActiveWorkflow.FileListCount.ToString & " directories", LogMessageEnum.eNormal, gAutoLog)
                                                    End If
                                                End If

                                                bExecFlag = True

                                                'THE BEGIN OF THE FILES HANDLING LOOP

                                                If gActiveWorkflow.SingleFileHandling Then gActiveWorkflow.FileListCount = 1

                                                ' When SingleFileHandling is on, FileListCount was
                                                ' just cut to 1, so only the first queued entry is
                                                ' handled and the rest are dropped when FileQueue is
                                                ' cleared after the loop.
                                                For fileIndex = 1 To gActiveWorkflow.FileListCount

                                                    ' Directories are taken without an existence check;
                                                    ' a file that vanished since the scan is skipped and
                                                    ' not counted.
                                                    If File.Exists(gActiveWorkflow.FileQueue(fileIndex).FilePathName) Or (gActiveWorkflow.DirectoryTrigger) Then
                                                        ' CurrentFile records the queue position being
                                                        ' processed.
                                                        gActiveWorkflow.CurrentFile = fileIndex

                                                        If Not gActiveWorkflow.DirectoryTrigger Then
                                                            LogMessage("Found file: [" & gActiveWorkflow.FileQueue(fileIndex).FilePathName & "] (" & gActiveWorkflow.FileQueue(fileIndex).FileSize.ToString & " Bytes)", LogMessageEnum.eNormal, gAutoLog)
                                                        Else
                                                            LogMessage("Found directory: [" & gActiveWorkflow.FileQueue(fileIndex).FilePathName & "]", LogMessageEnum.eNormal, gAutoLog)
                                                        End If

                                                        ' Commands run only when FileStatus accepts the
                                                        ' path, given whether it is a directory and whether
                                                        ' locked files may be processed.
                                                        If FileStatus(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName, gActiveWorkflow.DirectoryTrigger, gActiveWorkflow.ProcessLockedFiles) Then

                                                            ' The archive attribute is set (ArchiveBitOn) or
                                                            ' cleared before the commands run, and the opposite
                                                            ' is applied below if they fail.
                                                            If gActiveWorkflow.UseArchiveBit Then
                                                                ' Attribute errors are ignored here instead of
                                                                ' ending the loop.
                                                                On Error Resume Next

                                                                If gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn Then

                                                                    If Not gActiveWorkflow.DirectoryTrigger Then
                                                                        ' FileInfo can be built for a missing path; the
                                                                        ' Exists check guards the attribute write.
                                                                        objFile = New FileInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                        If File.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                            ' Or adds only the archive flag and keeps the other
                                                                            ' attributes.
                                                                            objFile.Attributes = objFile.Attributes Or FileAttributes.Archive
                                                                        End If
                                                                    Else
                                                                        objDirectory = New DirectoryInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                        If Directory.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                            objDirectory.Attributes = objDirectory.Attributes Or FileAttributes.Archive
                                                                        End If
                                                                    End If

                                                                Else

                                                                    If Not gActiveWorkflow.DirectoryTrigger Then
                                                                        objFile = New FileInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                        If File.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                            ' And Not clears only the archive flag.
                                                                            objFile.Attributes = objFile.Attributes And Not FileAttributes.Archive
                                                                        End If
                                                                    Else
                                                                        objDirectory = New DirectoryInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                        If Directory.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                            objDirectory.Attributes = objDirectory.Attributes And Not FileAttributes.Archive
                                                                        End If

                                                                    End If
                                                                End If
                                                                ' Restores the handler that ends the loop on error.
                                                                On Error GoTo ErrorHandler
                                                            End If

                                                            gOnError = False
                                                            gErrorMessage = ""
                                                            gActiveWorkflow.CommandIndex = 0
                                                            Call RunCommands()

                                                            ' On failure the marking from before the run is
                                                            ' reversed.
                                                            If gOnError Then
                                                                If gActiveWorkflow.UseArchiveBit Then
                                                                    On Error Resume Next

                                                                    If gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn Then

                                                                        If Not gActiveWorkflow.DirectoryTrigger Then
                                                                            objFile = New FileInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                            If File.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                                objFile.Attributes = objFile.Attributes And Not FileAttributes.Archive
                                                                            End If
                                                                        Else
                                                                            objDirectory = New DirectoryInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                            If Directory.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                                objDirectory.Attributes = objDirectory.Attributes And Not FileAttributes.Archive
                                                                            End If

                                                                        End If
                                                                    Else

                                                                        If Not gActiveWorkflow.DirectoryTrigger Then
                                                                            objFile = New FileInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                            If File.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                                objFile.Attributes = objFile.Attributes Or FileAttributes.Archive
                                                                            End If
                                                                        Else
                                                                            objDirectory = New DirectoryInfo(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName)
                                                                            If Directory.Exists(gActiveWorkflow.FileQueue.Item(fileIndex).FilePathName) Then
                                                                                objDirectory.Attributes = objDirectory.Attributes Or FileAttributes.Archive
                                                                            End If

                                                                        End If
                                                                    End If
                                                                    On Error GoTo ErrorHandler
                                                                End If
                                                            End If

                                                            ' On stop the jump skips both counters for the
                                                            ' current item; otherwise the workflow's and the
                                                            ' daemon's totals rise together. Items whose
                                                            ' commands failed are still counted.
                                                            If Not gRunning Then GoTo ForceExit Else gActiveWorkflow.Processed += 1
                                                            gProcessedFilesCounter += 1

                                                        End If
                                                    End If

                                                Next fileIndex

                                                'THE END OF THE FILES HANDLING LOOP

                                                If gActiveWorkflow.FileListCount > 0 Then gActiveWorkflow.FileQueue = Nothing

                                        End Select

                                    End If

                                    ' With a split list the next directory is scanned at the end
                                    ' of the current pass; an empty entry ends the walk. With
                                    ' "C:\in;" the second entry is empty, so only C:\in is
                                    ' processed.
                                    If bCache Then
                                        If j + 1 < ScanDirectoryCache.Length Then
                                            If Len(ScanDirectoryCache(j + 1)) Then
                                                gActiveWorkflow.ScanDirectory = ScanDirectoryCache(j + 1)
                                                bResult = Trigger_FILE()
                                            Else
                                                Exit For
                                            End If
                                        End If
                                    Else
                                        ' A single directory, a scheduled trigger or an external
                                        ' trigger leaves after one pass.
                                        Exit For
                                    End If

                                Next j

                                If gConfiguration.VerboseLogging Then
                                    If bExecFlag And gAutoLog Then LogMessage("[End.Workflow." & gActiveWorkflow.Name & "]", LogMessageEnum.eNormal, gAutoLog)
                                End If

                                'REJUST NEXT EVENT
                                If gActiveWorkflow.Reschedule.Length > 0 Then
                                    'Call the reschedule command
                                    If gConfiguration.VerboseLogging Then LogMessage("[Start.Reschedule." & gActiveWorkflow.RescheduleID.ToString & "]", LogMessageEnum.eNormal, gAutoLog)
                                    ' A configured Reschedule takes priority over the
                                    ' Interval-based timing below.
                                    DoReschedule()
                                    If gConfiguration.VerboseLogging Then LogMessage("[End.Reschedule]", LogMessageEnum.eNormal, gAutoLog)
                                ElseIf Left(gActiveWorkflow.Interval, 4) = "SET_" Then
                                    ' SET_ intervals get their next time from
                                    ' InitializeEventTimer.
                                    Call InitializeEventTimer()
                                Else
                                    ' Interval is rebuilt from IntervalOrg through
                                    ' CommandInterpreter each time, so the stored original is the
                                    ' source for every next timer.
                                    gActiveWorkflow.Interval = CommandInterpreter(gActiveWorkflow.IntervalOrg)
                                    Select Case gActiveWorkflow.TriggerType
                                        Case enumTriggerType.eTime
                                            ' Takes today's date with the Interval time and adds
                                            ' one day: a 06:00:00 workflow that fires at 06:00:05
                                            ' is next due at 06:00:00 tomorrow.
                                            gActiveWorkflow.EventTimer = CType(Format(DateAdd(DateInterval.Day, 1, CDate(Format(Date.Now, "dd-MMM-yyyy " & gActiveWorkflow.Interval))), "dd-MMM-yyyy HH:mm:ss"), Date)
                                        Case enumTriggerType.eDate, enumTriggerType.eDateTime, enumTriggerType.eStartup
                                            ' Date, date-time and startup triggers are one-shot:
                                            ' Runnable False keeps them out of later sweeps.
                                            gActiveWorkflow.Runnable = False
                                        Case enumTriggerType.eNormal
                                            ' Interval is in seconds: "60" gives Now plus 61
                                            ' seconds. A non-numeric Interval raises an error that
                                            ' goes to ErrorHandler.
                                            gActiveWorkflow.EventTimer = Now.AddSeconds(CInt(gActiveWorkflow.Interval) + 1)
                                        Case enumTriggerType.eFixed
                                            ' Fixed, RunTime and RunDays decide the next time
                                            ' through SetSpecialTimer.
                                            gActiveWorkflow.EventTimer = SetSpecialTimer(gActiveWorkflow.Fixed, _
                                                                                         gActiveWorkflow.RunTime, _
                                                                                         gActiveWorkflow.RunDays, _
                                                                                         False)
                                    End Select
                                End If

                            End If

                        End If
                    End If
                End If

                ' DoEvents lets pending window messages be handled, and Sleep gives up the CPU for
                ' 100 ms after each workflow.
                Application.DoEvents()
                Call System.Threading.Thread.Sleep(100)
                ' DateDiff counts minute boundaries from gStartTime, so the daemon stops a little
                ' over an hour after it started; the shutdown pass that follows runs to its end.
                If DateDiff(DateInterval.Minute, gStartTime, Date.Now) > 61 And Not bShutdownPass Then     '1 hour time out
                    LogMessage(">>> Maxmimum runtime exceeded, daemon shutting down.....", LogMessageEnum.eSystemWarning, True)
                    ' Waits 30 seconds before asking the service to stop.
                    Call System.Threading.Thread.Sleep(30000) '30 sec delay before exit
                    ' Stops the Windows service named ServiceName plus the instance number on the
                    ' local machine ("."); the loop then falls to ForceExit, so shutdown workflows
                    ' still run.
                    With New ServiceController
                        .MachineName = "."
                        .ServiceName = gInfo.ServiceName & dInstance
                        .Stop()
                    End With
                    ' Exit While leaves both the For and the While and continues at ForceExit.
                    Exit While
                End If

            Next workflowIndex

            ' In the shutdown pass only one sweep is made.
            If bShutdownPass Then Exit While

        End While

ForceExit:

        If gWorkflows.Count > 0 Then
            If HasShutdownWorkflows() Then
                LogMessage(">>> Executing OnShutdown workflows.....", LogMessageEnum.eSystemNormal, True)

                For workflowIndex = 1 To gWorkflows.Count
                    ' Each shutdown workflow becomes a startup workflow, which the loop treats as
                    ' due at once; every other workflow goes to standby so the Enabled check skips
                    ' it.
                    If gWorkflows.Item(workflowIndex).TriggerType = enumTriggerType.eShutdown Then
                        gWorkflows.Item(workflowIndex).Interval = "*ON-STARTUP*"
                        gWorkflows.Item(workflowIndex).IntervalOrg = "*ON-STARTUP*"
                        ' No eShutdown workflows remain after this change, so HasShutdownWorkflows
                        ' returns False on the next arrival at ForceExit and the jump back happens
                        ' only once.
                        gWorkflows.Item(workflowIndex).TriggerType = enumTriggerType.eStartup
                        gWorkflows.Item(workflowIndex).TriggerTypeOrg = enumTriggerType.eStartup
                        ' Enabled is taken from EnabledOrg, so each shutdown workflow runs with
                        ' its configured state.
                        gWorkflows.Item(workflowIndex).Enabled = gWorkflows.Item(workflowIndex).EnabledOrg
                    Else
                        gWorkflows.Item(workflowIndex).Enabled = enumEnabled.eStandby
                    End If
                Next

                ' Timers are rebuilt for the changed trigger types before the extra sweep.
                InitializeEventTimers()

                ' gRunning is set again and gAbort cleared because a stop request may have set them,
                ' and the While condition and each step's abort check need them to run the shutdown pass.
                gRunning = True
                gAbort = False
                ' Turns off the runtime limit and limits the While to one sweep.
                bShutdownPass = True

                ' Re-enters the While, which runs because gRunning was set again.
                GoTo MainLoop

            End If
        End If

        ' Runs only after the loop and any shutdown sweep have finished.
        CloseAllHandles(False, True)

        ' gStopped marks the daemon as stopped for code that checks it.
        gStopped = True
        LogMessage(">>> Daemon stopped", LogMessageEnum.eSystemNormal, True)

        ' A LoadConfig command stopped the loop: gInifile now names the new file, so this reloads
        ' the shared ini and it, keeping the edition's workflow limit, and runs the loop again.
        If gLoadConfig Then
            ' Cleared before the reload, so the nested loop's own ForceExit reloads again only if
            ' a new LoadConfig sets the flag.
            gLoadConfig = False
            gStopped = False
            LogMessage(">>> Loading configuration.....", LogMessageEnum.eSystemNormal, gAutoLog)
            Reload()
            ' Each reload runs the loop as a nested call, and the outer call returns only after
            ' that loop has stopped.
            RunMainEventLoop(True)
        End If

        Exit Sub

ErrorHandler:
        ' An error ends the daemon without the shutdown sweep, CloseAllHandles or a configuration
        ' reload; gRunning and gStopped record it as stopped.
        LogMessage(">>> ERROR in RunMainEventLoop: " & Err.Description, LogMessageEnum.eSystemError, True)
        gRunning = False
        gStopped = True

    End Sub

    ''' <summary>
    ''' Returns True at the first workflow whose TriggerType is eShutdown; otherwise the function
    ''' ends without a Return and yields False, the Boolean default.
    ''' </summary>
    Private Function HasShutdownWorkflows() As Boolean
        For i = 1 To gWorkflows.Count
            If gWorkflows.Item(i).TriggerType = enumTriggerType.eShutdown Then Return True
        Next
    End Function

End Module
