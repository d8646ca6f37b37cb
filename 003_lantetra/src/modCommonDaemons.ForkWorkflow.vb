' Runs a named workflow as a child of the currently active one, then hands control back to the
' caller. DoForkWorkflow makes the target the active workflow and records the caller's Index in
' the target's ParentScanner. It then either evaluates the target's own trigger (scheduled,
' hotfolder or external) or runs the target's commands directly, reusing the caller's first queued
' file. Commands run through RunCommands, driven by the shared gActiveWorkflow, its CommandIndex
' and gOnError; gRunning is checked after each run so a stop request unwinds at once. Every exit
' after the switch finds the caller by the key "I" plus ParentScanner, makes it active again and
' resets ParentScanner to eNone.
Imports System.Collections.ObjectModel
Imports System.DirectoryServices
Imports lantetra.clsMySQL


Partial Module modCommonDaemons

#Region "Declarations "

#End Region

#Region "Command Line Processing"

#Region "Workflow Fork & Path distribution"

    ''' <summary>
    ''' CommandsOnly "0" means the target's trigger is evaluated and whatever it yields is
    ''' processed. Any other string, including an empty one, skips trigger evaluation and runs the
    ''' commands once, against a copy of the parent's first file when the parent has one queued.
    ''' </summary>
    Private Sub DoForkWorkflow(ByVal strWorkflow As String, ByVal CommandsOnly As String)
        ' Unhandled errors jump to ErrHandler, which restores the parent only if the fork target
        ' had already become the active workflow.
        On Error GoTo ErrHandler

        Dim blnValidTrigger, blnSubDir As Boolean

        ' -1 marks "not found"; ErrHandler also tests it before touching the target's
        ' ParentScanner.
        Dim lngIndexOfForkWF As Long = -1
        Dim lngWF As Long = 1
        Dim lngFile As Long
        Dim objInputFileQueue As clsFileQueue
        Dim strSubDirList() As String
        Dim bMultiFolder As Boolean
        Dim lngLPC As Integer
        Dim enmOrgTrigger As enumTrigger

        ' gWorkflows is walked from 1. Because of Exit For, lngWF still holds the matching index
        ' after the loop, so the archive-bit code below that reads gWorkflows.Item(lngWF)
        ' addresses the same workflow as lngIndexOfForkWF.
        For lngWF = 1 To gWorkflows.Count
            If gWorkflows(lngWF).Name = strWorkflow Then
                lngIndexOfForkWF = lngWF
                Exit For
            End If
        Next lngWF

        If lngIndexOfForkWF = -1 Then
            LogMessage(">>> WARNING in ForkWorkflow: Forking to nonexistent Workflow [" & strWorkflow & "], aborting!", LogMessageEnum.eWarning, True)
            Exit Sub
        Else
            LogMessage("Forking to Workflow [" & strWorkflow & "]", LogMessageEnum.eNormal, gAutoLog)
        End If

        ' Only eEnabled and eStandby workflows can be forked to; any other state logs a warning
        ' and returns with the caller still active.
        If gWorkflows.Item(lngIndexOfForkWF).Enabled <> enumEnabled.eEnabled And gWorkflows.Item(lngIndexOfForkWF).Enabled <> enumEnabled.eStandby Then
            LogMessage(">>> WARNING in ForkWorkflow: Workflow is not [Enabled] or [Standby]!", LogMessageEnum.eWarning, True)
            Exit Sub
        End If

        ' This must come before gActiveWorkflow is reassigned, because it reads the caller's
        ' Index; every restore path rebuilds the caller's key "I" & ParentScanner from this value.
        gWorkflows.Item(lngIndexOfForkWF).ParentScanner = gActiveWorkflow.Index
        gActiveWorkflow = gWorkflows.Item(lngIndexOfForkWF)
        ' The CommandsOnly branch may overwrite Trigger with the parent's; this saved value lets
        ' that branch and ErrHandler put the original back.
        enmOrgTrigger = gActiveWorkflow.Trigger

        If gActiveWorkflow.Trigger = enumTrigger.eScheduled Then
            blnSubDir = True
        Else
            blnSubDir = False
        End If
        ' Reset so a count left over from an earlier run cannot drive the file loop or the queue
        ' release below.
        gActiveWorkflow.FileListCount = 0

        If CommandsOnly = "0" Then
            blnValidTrigger = False
            bMultiFolder = False
            ' Two slots, so the pass loop has an upper bound even without a directory list. Exit
            ' For at the end of the first pass stops it unless bMultiFolder is set.
            ReDim strSubDirList(1)

            If gActiveWorkflow.Trigger = enumTrigger.eScheduled Then
                blnValidTrigger = True

                If gConfiguration.VerboseLogging Then
                    LogMessage("[Trigger.Internal.Scheduled]", LogMessageEnum.eNormal, gAutoLog)
                End If
            ElseIf gActiveWorkflow.Trigger = enumTrigger.eHotfolder Then
                ' A semicolon in ScanDirectoryOrg means several hotfolders, e.g. "C:\in1;C:\in2"
                ' splits into two entries: the first is scanned now, the second on the next pass
                ' of the loop.
                If InStr(1, gActiveWorkflow.ScanDirectoryOrg, ";", CompareMethod.Text) > 0 Then
                    strSubDirList = gActiveWorkflow.ScanDirectoryOrg.Split(";"c)
                    gActiveWorkflow.ScanDirectory = strSubDirList(0)
                    bMultiFolder = True
                Else
                    gActiveWorkflow.ScanDirectory = gActiveWorkflow.ScanDirectoryOrg
                End If

                ' The return value gates the first pass; the file loop then reads FileQueue and
                ' FileListCount of the active workflow.
                blnValidTrigger = Trigger_FILE()
            ElseIf gActiveWorkflow.Trigger = enumTrigger.eExternal Then
                blnValidTrigger = Trigger_EXTERNAL()
            End If

            ' One pass per folder entry; for single-folder and non-hotfolder triggers the Exit For
            ' below ends it after the first pass.
            For lngLPC = 0 To UBound(strSubDirList)
                If blnValidTrigger Then
                    Select Case gActiveWorkflow.Trigger
                        Case enumTrigger.eScheduled, enumTrigger.eExternal

                            ' Clearing gOnError and rewinding CommandIndex makes RunCommands start
                            ' at the first command with no error carried over from a previous run.
                            gOnError = False
                            gActiveWorkflow.CommandIndex = 0
                            RunCommands()

                            ' gRunning False is a stop request: the parent is restored and any
                            ' remaining passes are abandoned.
                            If gRunning = False Then
                                gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
                                gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
                                Exit Sub
                            End If
                        Case enumTrigger.eHotfolder
                            ' SingleFileHandling limits each pass to the first queued entry,
                            ' whatever the scan found.
                            If gActiveWorkflow.SingleFileHandling Then
                                gActiveWorkflow.FileListCount = 1
                            End If

                            For lngFile = 1 To gActiveWorkflow.FileListCount
                                ' Entries whose file has vanished since the scan are skipped, but
                                ' not under DirectoryTrigger, where entries are directories and
                                ' File.Exists would report False for them.
                                If System.IO.File.Exists(gActiveWorkflow.FileQueue.Item(lngFile).FilePathName) Or gActiveWorkflow.DirectoryTrigger Then
                                    gActiveWorkflow.CurrentFile = CInt(lngFile)

                                    If gActiveWorkflow.DirectoryTrigger = False Then
                                        LogMessage("Found file: [" & gActiveWorkflow.FileQueue.Item(lngFile).FilePathName & "] (" & gActiveWorkflow.FileQueue.Item(lngFile).FileSize.ToString & " Bytes)", LogMessageEnum.eNormal, gAutoLog)
                                    Else
                                        LogMessage("Found directory: [" & gActiveWorkflow.FileQueue.Item(lngFile).FilePathName & "]", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                    ' Only entries FileStatus accepts are run and counted;
                                    ' rejected ones are silently skipped.
                                    If FileStatus(gActiveWorkflow.FileQueue.Item(lngFile).FilePathName, gActiveWorkflow.DirectoryTrigger, gActiveWorkflow.ProcessLockedFiles) Then
                                        ' Before the run the Archive attribute is changed by
                                        ' arithmetic on the current attributes: with ArchiveBitOn
                                        ' its value is subtracted, otherwise added. For example
                                        ' ReadOnly plus Archive (1 + 32 = 33) minus Archive leaves
                                        ' 1. Resume Next keeps an attribute failure from aborting
                                        ' the file.
                                        If gWorkflows.Item(lngWF).UseArchiveBit Then
                                            On Error Resume Next
                                            If gWorkflows.Item(lngWF).ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn Then
                                                If Not gWorkflows.Item(lngWF).DirectoryTrigger Then
                                                    If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                        SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, GetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) - FileAttribute.Archive)
                                                    End If
                                                Else
                                                    If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                        SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, FileAttribute.Normal)
                                                    End If
                                                End If
                                            Else
                                                If Not gWorkflows.Item(lngWF).DirectoryTrigger Then
                                                    If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                        SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, GetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) + FileAttribute.Archive)
                                                    End If
                                                Else
                                                    If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                        SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, FileAttribute.Archive)
                                                    End If
                                                End If
                                            End If
                                            ' Routes errors back to ErrHandler for the command
                                            ' run.
                                            On Error GoTo ErrHandler
                                        End If


                                        gOnError = False
                                        gActiveWorkflow.CommandIndex = 0
                                        RunCommands()

                                        ' When the commands flagged an error, the attribute change
                                        ' made before the run is reversed: ArchiveBitOn adds the
                                        ' Archive value back, the other option subtracts it again.
                                        If gOnError Then
                                            If gWorkflows.Item(lngWF).UseArchiveBit Then
                                                On Error Resume Next
                                                If gWorkflows.Item(lngWF).ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn Then
                                                    If Not gWorkflows.Item(lngWF).DirectoryTrigger Then
                                                        If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                            SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, GetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) + FileAttribute.Archive)
                                                        End If
                                                    Else
                                                        If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                            SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, FileAttribute.Archive)
                                                        End If
                                                    End If
                                                Else
                                                    If Not gWorkflows.Item(lngWF).DirectoryTrigger Then
                                                        If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                            SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, GetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) - FileAttribute.Archive)
                                                        End If
                                                    Else
                                                        If System.IO.File.Exists(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName) Then
                                                            SetAttr(gWorkflows.Item(lngWF).FileQueue(lngFile).FilePathName, FileAttribute.Normal)
                                                        End If
                                                    End If
                                                End If
                                                On Error GoTo ErrHandler
                                            End If
                                        End If

                                        ' A stop request during the run restores the parent and
                                        ' leaves; otherwise the file is counted, even when
                                        ' gOnError was set by the run.
                                        If gRunning = False Then
                                            gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
                                            gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
                                            Exit Sub
                                        Else
                                            gActiveWorkflow.Processed += 1
                                            gProcessedFilesCounter += 1
                                        End If
                                    End If
                                End If
                            Next lngFile

                            ' The queue is released once this pass has handled its entries; with
                            ' zero entries it is left as it was.
                            If gActiveWorkflow.FileListCount > 0 Then
                                gActiveWorkflow.FileQueue = Nothing
                            End If

                        Case Else

                    End Select
                End If

                ' Advancing to the next folder rescans it for the next pass. An empty entry ends
                ' the loop: "C:\in1;C:\in2;" splits into three entries, and the empty third one
                ' stops processing after the second folder. After the last entry nothing is
                ' rescanned and the loop ends by its bound.
                If bMultiFolder Then
                    If lngLPC + 1 <= UBound(strSubDirList) Then
                        If strSubDirList(lngLPC + 1).Length > 0 Then
                            gActiveWorkflow.ScanDirectory = strSubDirList(lngLPC + 1)
                            blnValidTrigger = Trigger_FILE()
                        Else
                            Exit For
                        End If
                    End If
                Else
                    ' Without a folder list there is exactly one pass, even though strSubDirList
                    ' has two slots.
                    Exit For
                End If

                ' Checked between passes as well, so a stop request also ends the folder loop.
                If gRunning = False Then
                    gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
                    gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
                    Exit Sub
                End If
            Next lngLPC
        Else

            ' When the parent is not scheduled, the target temporarily takes the parent's trigger
            ' and, if the parent has queued files, works on the parent's first one; with a
            ' scheduled parent the target keeps its own trigger and an empty queue.
            If gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).Trigger <> enumTrigger.eScheduled Then
                gActiveWorkflow.Trigger = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).Trigger
                If gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileListCount > 0 Then
                    gActiveWorkflow.FileQueue = New Collection
                    objInputFileQueue = New clsFileQueue

                    ' Each field is copied into a new clsFileQueue so the fork gets its own queue
                    ' object; only the parent's first entry is carried over.
                    objInputFileQueue.FileExt = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FileExt
                    objInputFileQueue.FileName = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FileName
                    objInputFileQueue.FileNameNoExt = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FileNameNoExt
                    objInputFileQueue.FilePath = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FilePath
                    objInputFileQueue.FilePathName = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FilePathName
                    objInputFileQueue.FileSize = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).FileSize
                    objInputFileQueue.Timestamp = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).Timestamp
                    objInputFileQueue.SubDir = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString).FileQueue(1).SubDir
                    gActiveWorkflow.FileQueue.Add(objInputFileQueue)
                    ' Count and CurrentFile are both 1 so the commands address that single copied
                    ' entry.
                    gActiveWorkflow.FileListCount = 1
                    gActiveWorkflow.CurrentFile = 1
                End If
            End If

            gOnError = False
            gActiveWorkflow.CommandIndex = 0
            RunCommands()
            ' The trigger is restored right after the run, before the stop check, so both the stop
            ' path and the normal exit leave it as it was.
            gActiveWorkflow.Trigger = enmOrgTrigger
            If gRunning = False Then
                gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
                gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
                Exit Sub
            End If
        End If

        ' Normal exit: the caller becomes active again and the fork link is cleared.
        gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
        gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in ForkWorkflow: " & Err.Description, LogMessageEnum.eError, True)
        ' The parent is restored only if the target was found and is still active; an error raised
        ' before the switch leaves the caller as it was.
        If lngIndexOfForkWF <> -1 Then
            If gActiveWorkflow.Index = gWorkflows.Item(lngIndexOfForkWF).Index Then
                gActiveWorkflow.Trigger = enmOrgTrigger
                gActiveWorkflow = gWorkflows.Item("I" & gWorkflows.Item(lngIndexOfForkWF).ParentScanner.ToString)
                gWorkflows.Item(lngIndexOfForkWF).ParentScanner = eParentScanner.eNone
            End If
        End If
    End Sub

#End Region

#End Region

End Module
