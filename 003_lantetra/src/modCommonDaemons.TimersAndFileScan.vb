' Schedules the active workflow's next run and collects the files or folders it should process.
' InitializeEventTimer turns the workflow's interval text into a trigger type and a first
' EventTimer, and saves that trigger type. DoReschedule later overrides the timer from a
' comma-separated Reschedule spec, and reverts to the saved trigger type when the new time equals
' the old one. CreateTreeList starts a recursive ListFiles scan that fills the workflow's
' FileQueue and queues rejected files on the global delete or move lists. FileStatus decides
' whether a queued file is ready to process.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Module modCommonDaemons

#Region "Variables"

#End Region

#Region "Timers"


    ''' <summary>
    ''' Reads gActiveWorkflow.Reschedule as "code,value", computes a new EventTimer relative to now
    ''' and clears LastRun. For example, "M,5" at 10:00:00 gives 10:05:00 with trigger type eNormal.
    ''' The value goes through CommandInterpreter and then Val, so non-numeric text counts as 0. An
    ''' unknown code changes nothing, and a spec without a comma raises an index error that the
    ''' handler logs.
    ''' </summary>
    Private Sub DoReschedule()

        On Error GoTo ErrorHandling

        ' The previous timer is kept so an unchanged result can be detected and sent to
        ' RestoreSchedule.
        Dim dteTimer As Date = gActiveWorkflow.EventTimer
        Dim strArray As String()
        Dim strSplit(0) As Char
        Dim arrSubString As String

        strSplit(0) = ","c
        ' Only the first two comma fields are used, so a value that itself contains a comma is cut
        ' short.
        strArray = gActiveWorkflow.Reschedule.Split(strSplit)

        arrSubString = strArray(0)
        Select Case arrSubString

            Case "I" ' Run every + seconds
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                ' The Format/CDate round trip drops fractional seconds, so the equality test
                ' against dteTimer works at whole-second precision. For example, "I,30" at
                ' 12:00:00.7 gives 12:00:30.
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Second, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                ' An unchanged timer abandons the reschedule spec and reverts to the original
                ' trigger settings instead of logging.
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, Interval: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "M" ' Run every + minutes
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Minute, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, +Minutes: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "H" ' Run every + hours
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Hour, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, +Hours: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "D" ' Run every + days
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Day, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, +Days: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "W" ' Run every + weeks
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.WeekOfYear, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, +Weeks: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "N" ' Run every + months
                gActiveWorkflow.TriggerType = enumTriggerType.eNormal
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Month, Val(CommandInterpreter(strArray(1))), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                LogMessage("Rescheduling, +Months: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "T" ' Run every day on <time>
                gActiveWorkflow.TriggerType = enumTriggerType.eDateTime
                ' The value must be an HH:mm time of day because ":00" is appended. For example,
                ' "T,08:30" gives tomorrow at 08:30:00. Interval is set to "30" for the eDateTime
                ' trigger.
                gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Day, 1, Date.Now), "dd-MMM-yyyy") & " " & CommandInterpreter(strArray(1)) & ":00")
                gActiveWorkflow.Interval = "30"
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                ' A time already in the past disables the workflow and returns without logging.
                If DateDiff(DateInterval.Second, Date.Now, gActiveWorkflow.EventTimer) < 0 Then
                    gActiveWorkflow.Runnable = False
                    Exit Sub
                End If
                LogMessage("Rescheduling, Tomorrow: " & CommandInterpreter(strArray(1)) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

            Case "S" ' Run once on <date/time>
                gActiveWorkflow.TriggerType = enumTriggerType.eDateTime
                ' The whole second field must parse as a date/time once CommandInterpreter has
                ' expanded it.
                gActiveWorkflow.EventTimer = CDate(CommandInterpreter(strArray(1)))
                gActiveWorkflow.Interval = "30"
                gActiveWorkflow.LastRun = Nothing
                If gActiveWorkflow.EventTimer = dteTimer Then GoTo RestoreSchedule
                If DateDiff(DateInterval.Second, Date.Now, gActiveWorkflow.EventTimer) < 0 Then
                    gActiveWorkflow.Runnable = False
                    Exit Sub
                End If
                ' Logs the raw second field, not the interpreted text.
                LogMessage("Rescheduling, Date/time: " & strArray(1) & " [" & gActiveWorkflow.EventTimer & "]", LogMessageEnum.eNormal, gAutoLog)

        End Select

        Exit Sub

' Any runtime error, such as a missing field or an unparsable date, is logged, and fields already
' assigned keep their new values.
ErrorHandling:
        LogMessage(">>> ERROR in Reschedule: " & Err.Description, LogMessageEnum.eError, True)
        Exit Sub

' Clears Reschedule so the override is not applied again. Trigger type and Interval are restored
' from the originals that InitializeEventTimer recorded.
RestoreSchedule:
        gActiveWorkflow.Reschedule = Nothing
        gActiveWorkflow.TriggerType = gActiveWorkflow.TriggerTypeOrg
        gActiveWorkflow.Interval = CommandInterpreter(gActiveWorkflow.IntervalOrg)

        If gActiveWorkflow.TriggerType = enumTriggerType.eTime Then
            ' A time-of-day trigger is moved to tomorrow at the interval's time.
            gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Day, 1, CDate(Format(Date.Now, "dd-MMM-yyyy") & " " & Format(gActiveWorkflow.Interval, "HH:mm:ss"))), "dd-MMM-yyyy HH:mm:ss"))
        ElseIf gActiveWorkflow.TriggerType = enumTriggerType.eStartup Or
            gActiveWorkflow.TriggerType = enumTriggerType.eDate Or
            gActiveWorkflow.TriggerType = enumTriggerType.eDateTime Then
            ' One-shot triggers (startup, date, date/time) are not re-armed; the workflow is
            ' disabled instead.
            gActiveWorkflow.Runnable = False
        ElseIf gActiveWorkflow.TriggerType = enumTriggerType.eNormal Then
            ' A plain trigger fires again Interval seconds from now.
            gActiveWorkflow.EventTimer = CDate(Format(DateAdd(DateInterval.Second, Val(gActiveWorkflow.Interval), Date.Now), "dd-MMM-yyyy HH:mm:ss"))
        End If

        LogMessage("Reset EventTimer", LogMessageEnum.eNormal, gAutoLog)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Classifies the interpreted interval text. "*FIXED*" uses SetSpecialTimer. Text with ":" only
    ''' is a daily time (eTime). Text with "-" only is a date (eDate). Text with both is a date/time
    ''' (eDateTime). Anything else is a plain interval due immediately (eNormal). Date and date/time
    ''' values already in the past make the workflow not runnable.
    ''' </summary>
    Private Sub InitializeEventTimer()

        On Error GoTo ErrorHandling

        ' Default timer is now, in case no branch below replaces it.
        gActiveWorkflow.EventTimer = Date.Now
        gActiveWorkflow.Interval = CommandInterpreter(gActiveWorkflow.IntervalOrg)

        If gActiveWorkflow.Interval = "*FIXED*" Then
            gActiveWorkflow.EventTimer = SetSpecialTimer(gActiveWorkflow.Fixed, gActiveWorkflow.RunTime, gActiveWorkflow.RunDays, False)
            gActiveWorkflow.TriggerType = enumTriggerType.eFixed
        ElseIf gActiveWorkflow.Interval.Contains(":") Or gActiveWorkflow.Interval.Contains("-") Or gActiveWorkflow.Interval = "*ON-STARTUP*" Then
            If gActiveWorkflow.Interval.Contains(":") And Not gActiveWorkflow.Interval.Contains("-") Then
                ' A time that has passed today moves to tomorrow. For example, "14:30" evaluated
                ' at 16:00 gives tomorrow 14:30.
                gActiveWorkflow.EventTimer = CDate(Format(Date.Now, "dd-MMM-yyyy") & " " & gActiveWorkflow.Interval)
                If DateDiff(DateInterval.Second, Date.Now, gActiveWorkflow.EventTimer) < 0 Then
                    gActiveWorkflow.EventTimer = DateAdd(DateInterval.Day, 1, CDate(Format(Date.Now, "dd-MMM-yyyy") & " " & gActiveWorkflow.Interval))
                End If
                gActiveWorkflow.LastRun = Nothing
                gActiveWorkflow.TriggerType = enumTriggerType.eTime
            ElseIf Not gActiveWorkflow.Interval.Contains(":") And gActiveWorkflow.Interval.Contains("-") Then
                ' A date alone gets the current clock time (HH:mm) appended, so it fires on that
                ' date at the minute the workflow was initialised.
                gActiveWorkflow.EventTimer = CDate(gActiveWorkflow.Interval & " " & Format(Date.Now, "HH:mm"))
                If DateDiff(DateInterval.Second, Date.Now, gActiveWorkflow.EventTimer) < 0 Then
                    gActiveWorkflow.Runnable = False
                End If
                gActiveWorkflow.LastRun = Nothing
                gActiveWorkflow.TriggerType = enumTriggerType.eDate
            ElseIf gActiveWorkflow.Interval.Contains(":") And gActiveWorkflow.Interval.Contains("-") Then
                gActiveWorkflow.EventTimer = CDate(gActiveWorkflow.Interval)
                If DateDiff(DateInterval.Second, Date.Now, gActiveWorkflow.EventTimer) < 0 Then
                    gActiveWorkflow.Runnable = False
                End If
                gActiveWorkflow.LastRun = Nothing
                gActiveWorkflow.TriggerType = enumTriggerType.eDateTime
            End If
        Else
            ' A numeric interval makes the first run due at once; DoReschedule's RestoreSchedule
            ' later adds Val(Interval) seconds.
            gActiveWorkflow.EventTimer = Date.Now
            gActiveWorkflow.TriggerType = enumTriggerType.eNormal
        End If

        ' Saved so RestoreSchedule can fall back to it. On an error this line is skipped, and
        ' TriggerTypeOrg keeps its previous value.
        gActiveWorkflow.TriggerTypeOrg = gActiveWorkflow.TriggerType

        Exit Sub

ErrorHandling:
        LogMessage(">>> ERROR in InitializeEventTimer: " & Err.Description, LogMessageEnum.eSystemError, True)
        Exit Sub

    End Sub

    Friend Sub StartupBusyIndicator()


    End Sub

    ''' <summary>
    ''' Drops the global collections. On Error Resume Next lets a failure, such as a collection that
    ''' is already Nothing, pass, so the remaining assignments still run.
    ''' </summary>
    Friend Sub CleanUp()

        On Error Resume Next

        Dim intID As Integer

        ' Plugins are indexed from 1 to Count, and each plugin's Control reference is released
        ' before the collection itself.
        For intID = 1 To gPlugins.Count
            gPlugins(intID).Control = Nothing
        Next
        gPlugins = Nothing

        gErrorList = Nothing

        gVariables = Nothing
        gVariablesShared = Nothing

        gMoveFileList = Nothing
        gDeleteFileList = Nothing

        gDatabasePresets = Nothing
        gDatabase = Nothing

        gWorkflows = Nothing

    End Sub

    ''' <summary>
    ''' Wraps DirectoryInfo creation so a bad path is logged rather than raised. dirTrigger is
    ''' passed on as ListFiles' directory-mode flag.
    ''' </summary>
    Private Sub CreateTreeList(ByVal strDirectory As String, ByVal IncludeSubdir As Boolean, ByVal dirTrigger As Boolean)

        On Error GoTo ErrorHandling

        Dim dir_info As New DirectoryInfo(strDirectory)

        ListFiles(dir_info, IncludeSubdir, dirTrigger)

        Exit Sub

ErrorHandling:
        LogMessage(">>> ERROR in CreateTreeList: " & Err.Description, LogMessageEnum.eError, True)
        Exit Sub

    End Sub

    ''' <summary>
    ''' In file mode, filters each file in dir_info by hidden attribute, archive bit and the
    ''' include/reject regexes, then queues it or handles it as rejected. In directory mode it
    ''' applies the same filters to subdirectories instead. It recurses when IncludeSubdir is set.
    ''' Because each recursive call has its own Try, an error in a subdirectory is logged and the
    ''' parent goes on with the next sibling.
    ''' </summary>
    Private Sub ListFiles(ByVal dir_info As System.IO.DirectoryInfo, ByVal IncludeSubdir As Boolean, ByVal bDirOption As Boolean)

        Dim strDir As String
        Dim fileList As FileInfo()
        Dim finfo As FileInfo
        Dim dirInfo As DirectoryInfo()
        Dim dInfo As DirectoryInfo

        Dim intFileInclude As Boolean
        Dim intFileReject As Boolean

        Try

            ' Get the list of files in the directory
            fileList = dir_info.GetFiles("*")
            Dim Flist As New clsFileList

            ' Filter all filenames
            If bDirOption = False Then
                For Each finfo In fileList

                    ' And binds tighter than Or, so this reads: IncludeHiddenFiles, or the file is
                    ' not hidden.
                    If gActiveWorkflow.IncludeHiddenFiles = True Or gActiveWorkflow.IncludeHiddenFiles = False And (finfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then

                        ' With UseArchiveBit set, ArchiveBitOn selects files whose archive bit is
                        ' clear and ArchiveBitOff selects files whose bit is set. Without it,
                        ' every file passes.
                        If gActiveWorkflow.UseArchiveBit = False _
                            Or (gActiveWorkflow.UseArchiveBit = True And gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn And (finfo.Attributes And FileAttributes.Archive) <> FileAttributes.Archive) _
                            Or (gActiveWorkflow.UseArchiveBit = True And gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOff And (finfo.Attributes And FileAttributes.Archive) = FileAttributes.Archive) Then

                            intFileInclude = False
                            intFileReject = False

                            ' Both filters are unanchored regexes tested against the name only, so
                            ' a partial match counts. An empty RejectFilter rejects nothing.
                            intFileInclude = Regex.IsMatch(finfo.Name, gActiveWorkflow.InputFilter)
                            If gActiveWorkflow.RejectFilter <> "" Then intFileReject = Regex.IsMatch(finfo.Name, gActiveWorkflow.RejectFilter)
                            ' A RejectFilter of "." is special. With InputFilter also ".", every
                            ' file is rejected. Otherwise rejection becomes the exact complement
                            ' of inclusion.
                            If gActiveWorkflow.RejectFilter = "." Then
                                If gActiveWorkflow.InputFilter = "." Then
                                    intFileReject = True
                                Else
                                    If intFileInclude = True Then
                                        intFileReject = False
                                    Else
                                        intFileReject = True
                                    End If
                                End If
                            End If

                            ' A name that matches both filters goes to the reject branches. A name
                            ' that matches neither is ignored without logging.
                            If intFileInclude = True And intFileReject = False Then
                                Dim fqueue As New clsFileQueue
                                fqueue.FilePathName = finfo.FullName
                                fqueue.FilePath = finfo.DirectoryName
                                fqueue.FileName = finfo.Name
                                fqueue.FileNameSort = finfo.Name.ToUpper
                                fqueue.FileSize = finfo.Length
                                fqueue.Timestamp = finfo.CreationTime
                                fqueue.LastAccessed = finfo.LastAccessTime
                                fqueue.LastWritten = finfo.LastWriteTime
                                fqueue.CreationDate = finfo.CreationTime
                                ' The leading dot is dropped: ".txt" becomes "txt", and a file
                                ' without an extension gets "".
                                fqueue.FileExt = Regex.Replace(finfo.Extension, "\.(.*)", "$1")
                                ' The extension is escaped by Regex.Escape before matching.
                                ' "report.txt" becomes "report".
                                fqueue.FileNameNoExt = Regex.Replace(finfo.Name, "(.*)" & Regex.Escape(finfo.Extension), "$1")
                                ' SubDir is the path relative to gHotFolder by exact string
                                ' comparison, which assumes gHotFolder has no trailing backslash.
                                ' For example, hot folder "C:\In" and file "C:\In\a\b\x.txt" give
                                ' Substring(6, 15-5-5-2=3) = "a\b".
                                If finfo.DirectoryName <> gHotFolder Then
                                    fqueue.SubDir = finfo.FullName.Substring(gHotFolder.Length + 1, finfo.FullName.Length - gHotFolder.Length - finfo.Name.Length - 2)
                                Else
                                    fqueue.SubDir = "."
                                End If
                                gActiveWorkflow.FileQueue.Add(fqueue)
                                gActiveWorkflow.FileListCount += 1
                            ElseIf intFileReject = True And gActiveWorkflow.RejectedOption = enumRejectedOption.Remove Then
                                Flist = New clsFileList
                                Flist.SourceFile = finfo.FullName
                                gDeleteFileList.Add(Flist)
                                Flist = Nothing
                            ElseIf intFileReject = True And gActiveWorkflow.RejectedOption = enumRejectedOption.Move Then
                                ' The reject directory is interpreted per file, and the
                                ' destination keeps the original file name.
                                strDir = CommandInterpreter(gActiveWorkflow.RejectedDirectory)
                                Flist = New clsFileList
                                Flist.SourceFile = finfo.FullName
                                Flist.DestinationDirectory = strDir
                                Flist.DestinationFilename = strDir & "\" & finfo.Name
                                gMoveFileList.Add(Flist)
                                Flist = Nothing
                            ElseIf intFileReject = True And gActiveWorkflow.RejectedOption = enumRejectedOption.Skip Then
                                LogMessage("Rejected: [" & finfo.FullName & "]", LogMessageEnum.eNormal, gAutoLog)
                            End If

                        End If

                    End If

                Next
                fileList = Nothing

            End If

            ' Directory trigger
            If IncludeSubdir = True Or bDirOption = True Then

                ' Add dir info to queue
                dirInfo = dir_info.GetDirectories()
                ' Each subdirectory is filtered only in directory mode. Otherwise the loop exists
                ' just to recurse.
                For Each dInfo In dirInfo

                    strDir = dInfo.Name

                    If bDirOption = True Then

                        If gActiveWorkflow.IncludeHiddenFiles = True Or gActiveWorkflow.IncludeHiddenFiles = False And (dInfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then

                            If gActiveWorkflow.UseArchiveBit = False _
                                Or (gActiveWorkflow.UseArchiveBit = True And gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn And (dInfo.Attributes And FileAttributes.Archive) <> FileAttributes.Archive) _
                                Or (gActiveWorkflow.UseArchiveBit = True And gActiveWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOff And (dInfo.Attributes And FileAttributes.Archive) = FileAttributes.Archive) Then

                                intFileInclude = False
                                intFileReject = False

                                intFileInclude = Regex.IsMatch(dInfo.Name, gActiveWorkflow.InputFilter)
                                If gActiveWorkflow.RejectFilter <> "" Then intFileReject = Regex.IsMatch(dInfo.Name, gActiveWorkflow.RejectFilter)
                                If gActiveWorkflow.RejectFilter = "." Then
                                    If gActiveWorkflow.InputFilter = "." Then
                                        intFileReject = True
                                    Else
                                        If intFileInclude = True Then
                                            intFileReject = False
                                        Else
                                            intFileReject = True
                                        End If
                                    End If
                                End If

                                ' Rejected directories are never queued for move or removal; only
                                ' the Skip option logs them.
                                If intFileInclude = True And intFileReject = False Then
                                    Dim fqueue As New clsFileQueue
                                    fqueue.FilePathName = dInfo.FullName
                                    fqueue.FilePath = dInfo.FullName
                                    fqueue.FileName = dInfo.Name
                                    fqueue.FileNameSort = dInfo.Name.ToUpper
                                    ' Directories have no size or extension, so those fields get
                                    ' fixed empty values.
                                    fqueue.FileSize = 0
                                    fqueue.Timestamp = dInfo.CreationTime
                                    fqueue.LastAccessed = dInfo.LastAccessTime
                                    fqueue.LastWritten = dInfo.LastWriteTime
                                    fqueue.CreationDate = dInfo.CreationTime
                                    fqueue.FileExt = ""
                                    fqueue.FileNameNoExt = ""
                                    If dInfo.FullName <> gHotFolder Then
                                        ' Unlike files, a directory's SubDir includes its own
                                        ' name. For example, "C:\In\a" gives "a".
                                        fqueue.SubDir = dInfo.FullName.Substring(gHotFolder.Length + 1, dInfo.FullName.Length - gHotFolder.Length - 1)
                                    Else
                                        fqueue.SubDir = "."
                                    End If
                                    gActiveWorkflow.FileQueue.Add(fqueue)
                                    gActiveWorkflow.FileListCount += 1
                                ElseIf intFileReject = True And gActiveWorkflow.RejectedOption = enumRejectedOption.Skip Then
                                    LogMessage("Rejected: [" & dInfo.FullName & "]", LogMessageEnum.eNormal, gAutoLog)
                                End If

                            End If

                        End If

                    End If

                    ' Recurse
                    If IncludeSubdir = True Then ListFiles(dInfo, IncludeSubdir, bDirOption)

                Next

            End If

        Catch Ex As Exception
            LogMessage(">>> ERROR in ListFiles: " & Ex.Message, LogMessageEnum.eError, True)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when a queued entry is ready. Checks run in order: directory trigger,
    ''' existence, read-only status, an exclusive open, then the stable timer.
    ''' </summary>
    Private Function FileStatus(ByVal FileName As String, ByVal dirTrigger As Boolean, Optional ByVal intProcessLocked As Boolean = False) As Boolean

        ' Directory entries skip all checks.
        If dirTrigger = True Then Return True
        If File.Exists(FileName) = False Then Return False

        ' Check for ReadOnly attribute
        If (File.GetAttributes(FileName) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            If gConfiguration.ProcesReadOnly = True Then
                Return True
            Else
                LogMessage(">>> WARNING: File [" & FileName & "] is ReadOnly and <Process ReadOnly> setting is disabled!", LogMessageEnum.eWarning, gAutoLog)
                Return False
            End If
        End If

        Try

            ' Opening with FileShare.None fails while any other handle is open, which is how a
            ' file still being written is detected.
            Dim fsFile As New FileStream(FileName, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Dim brFile As New BinaryReader(fsFile)

            brFile.Close()
            fsFile.Close()

        Catch Err As Exception
            ' could not open the file 
            If intProcessLocked = True Then
                Return True
            Else
                If gConfiguration.ShowUnstableMessages = True Then LogMessage("File [" & FileName & "] is not stable", LogMessageEnum.eNormal, gAutoLog)
                Return False                    ' Error: File not ready yet
            End If
        End Try

        ' StableTimer -1 turns off the age check. Otherwise the last write must be at least
        ' StableTimer seconds old; with 10, a file written 8 seconds ago returns False.
        If Not (gActiveWorkflow.StableTimer = -1) Then
            If Not (DateDiff(DateInterval.Second, File.GetLastWriteTime(FileName), Date.Now) >= gActiveWorkflow.StableTimer) Then
                Return False                    ' Error: File not ready yet
            End If
        End If

        Return True

    End Function

#End Region

End Module
