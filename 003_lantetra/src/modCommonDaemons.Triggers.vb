' Works out when each workflow should run and fires its trigger. InitializeEventTimers reads each
' enabled workflow's interval text and sets its next EventTimer and TriggerType, calling
' SetSpecialTimer for fixed schedules. SetSpecialTimer uses SortCollection and GetWeekday to pick
' the next allowed slot. IsValidRunDay checks the day and hour flags of gActiveWorkflow.
' Trigger_FILE polls for input files, while Trigger_EXTERNAL first checks the trigger name with
' isValidTrigger and then runs the registered component through late binding. State is shared
' through globals such as gActiveWorkflow, gWorkflows, gConfiguration, gTriggers and the error
' counters, and Option Strict Off allows the late-bound calls and implicit string-to-Date
' conversions.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.Win32.Registry
Imports System.ServiceProcess
Imports System.DirectoryServices.AccountManagement
Imports lantetra.modCommonAll

Partial Module modCommonDaemons

    Public Sub SortCollection(ByVal col As Collection, ByVal psSortPropertyName As String,
                              ByVal pbAscending As Boolean)
        ' A property read or comparison that fails is skipped, leaving the current candidate in
        ' place, so the sort never raises an error to its caller.
        On Error Resume Next

        Dim bSwap As Boolean

        ' Selection sort over a 1-based Collection. Empty or single-item collections skip the
        ' loop. Keys are compared as their typed values (dates, sizes, text as stored).
        For i As Integer = 1 To col.Count - 1
            Dim temp As Object = col(i)
            Dim varMin As Object = CallByName(temp, psSortPropertyName, CallType.Get)
            Dim lMinIndex As Integer = i

            For j As Integer = i + 1 To col.Count
                temp = col(j)

                Dim var As Object = CallByName(temp, psSortPropertyName, CallType.Get)
                ' The comparison is strict, so an equal key never replaces the candidate and the
                ' first of several equal keys is the one moved.
                If pbAscending Then
                    bSwap = var < varMin
                Else
                    bSwap = var > varMin
                End If

                If bSwap Then
                    varMin = var
                    lMinIndex = j
                End If
                temp = Nothing
            Next

            ' The chosen item is removed and re-added before position i, which shifts items
            ' i..lMinIndex-1 right rather than swapping. For keys [3,1,2] ascending, i=1 moves 1
            ' to the front giving [1,3,2], then i=2 moves 2 giving [1,2,3].
            If lMinIndex <> i Then
                temp = col(lMinIndex)
                col.Remove(lMinIndex)
                col.Add(temp, , i)
                temp = Nothing
            End If
            temp = Nothing
        Next
    End Sub

    Private Sub MoveRejectedFile(ByVal SourceFile As String, ByVal DestinationFile As String)
        On Error GoTo ErrorHandler

        ' The file is touched only when FileStatus reports it usable, with the workflow's
        ' locked-file setting passed along. Otherwise it stays where it is for a later pass.
        If FileStatus(SourceFile, gActiveWorkflow.DirectoryTrigger,
            gActiveWorkflow.ProcessLockedFiles) = True Then
            LogMessage("Moving rejected-file [" & SourceFile & "] to [" & DestinationFile & "]", LogMessageEnum.eNormal, gAutoLog)
            ' File.Move throws when the destination exists, so an older file of the same name is
            ' deleted first and the new one replaces it.
            If System.IO.File.Exists(DestinationFile) = True Then System.IO.File.Delete(DestinationFile)
            System.IO.File.Move(SourceFile, DestinationFile)
        End If
        Exit Sub

ErrorHandler:
        LogMessage(">>> ERROR in MoveRejectedFile: " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Sub RemoveRejectedFile(ByVal DeleteFile As String)
        On Error GoTo ErrorHandler

        ' Uses the same FileStatus gate as MoveRejectedFile, and any delete failure is only
        ' logged.
        If FileStatus(DeleteFile, gActiveWorkflow.DirectoryTrigger,
            gActiveWorkflow.ProcessLockedFiles) = True Then
            LogMessage("Deleting rejected-file [" & DeleteFile & "]", LogMessageEnum.eNormal, gAutoLog)
            System.IO.File.Delete(DeleteFile)
        End If
        Exit Sub

ErrorHandler:
        LogMessage(">>> ERROR in RemoveRejectedFile :" & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Function Trigger_FILE() As Boolean
        ' Both filters are rebuilt from their Org templates on every poll, so expressions in them
        ' are expanded again each time.
        gActiveWorkflow.InputFilter = CommandInterpreter(gActiveWorkflow.InputFilterOrg)
        gActiveWorkflow.RejectFilter = CommandInterpreter(gActiveWorkflow.RejectFilterOrg)

        GetFileList()
        ' No matching files means the trigger does not fire, and the verbose log line is written
        ' only when it does.
        If gActiveWorkflow.FileListCount = 0 Then Return False
        If gConfiguration.VerboseLogging = True Then LogMessage("[Trigger.Internal.Hotfolder]", LogMessageEnum.eNormal, gAutoLog)

        Return True
    End Function

    Private Function Trigger_EXTERNAL() As Boolean
        On Error GoTo ErrorHandler

        Dim strErrorMessage As String
        Dim strCommand2Execute() As String
        Dim lTriggerObject As Object
        Dim bTriggerOk As Boolean = False

        ' PWIDENT is stripped out, then the properties are split on "]|[". Element 0 is the
        ' trigger name used as the key into gTriggers, and the rest are the trigger's arguments.
        strCommand2Execute = Split(Replace(gActiveWorkflow.TriggerProperties, PWIDENT, ""), "]|[", -1, CompareMethod.Text)

        If isValidTrigger(strCommand2Execute(0)) = False Then
            LogMessage(">>> ERROR: Unknown or unregistered trigger: [Trigger.External." & strCommand2Execute(0) & "]", LogMessageEnum.eError, True)
            Return False
        End If

        ' The object is created from the registered Source of the trigger entry and is used only
        ' through late-bound calls.
        lTriggerObject = CreateObject(gTriggers(strCommand2Execute(0)).Source)

        With lTriggerObject
            Dim strDatabasePresets As String

            .SetupInit()
            .Instance = dInstance
            .AutoLog = gConfiguration.AutoLogInternal
            .LogDirectory = gConfiguration.LogDirectory
            .EnableLogging = gConfiguration.EnableLogging
            .ACR = gConfiguration.AutomaticCrashRecovery
            .SetACRlist(lACRlist)
            .LogAll = Not (gConfiguration.DisableAllLog)
            .CollectErrors = gSaveErrors
            .LastLogString = gLastLogString
            .LastLogTime = gLogTime
            .WorkflowName = gActiveWorkflow.Name
            .WorkflowID = gActiveWorkflow.ID.ToString
            ' AutoLog is assigned a second time here, so the trigger sees gAutoLog rather than
            ' AutoLogInternal.
            .AutoLog = gAutoLog
            ' SetPresetDatabases is called once per preset with a single "]|["-delimited record
            ' that ends in the delimiter. The two flags are written as "1" or "0".
            For Each lDBpreset As clsDBpreset In gDatabasePresets
                strDatabasePresets = lDBpreset.dbName & "]|[" & lDBpreset.dbDescription & "]|[" & lDBpreset.dbDriver.ToString & "]|["
                strDatabasePresets &= lDBpreset.dbConnectionTimeout.ToString & "]|[" & lDBpreset.dbQueryTimeout.ToString & "]|["
                strDatabasePresets &= lDBpreset.dbServer & "]|[" & lDBpreset.dbDSN & "]|[" & lDBpreset.dbUID & "]|[" & lDBpreset.dbPWD & "]|[" & lDBpreset.dbDB & "]|[" & lDBpreset.dbMDB & "]|["
                If lDBpreset.dbUseLogonIdentity = True Then
                    strDatabasePresets &= "1]|["
                Else
                    strDatabasePresets &= "0]|["
                End If
                If lDBpreset.dbPersistSecurityInfo = True Then
                    strDatabasePresets &= "1]|["
                Else
                    strDatabasePresets &= "0]|["
                End If

                .SetPresetDatabases(strDatabasePresets)
            Next
            ' Execute receives the whole split array, including the trigger name at index 0, and
            ' its Boolean result becomes the function's result.
            bTriggerOk = .Execute(strCommand2Execute)

            ' The trigger's last log text and time are copied back so the host's log state
            ' continues from where the trigger left off.
            gLastLogString = .LastLogString
            gLogTime = .LastLogTime

            strErrorMessage = .ErrorMessage
            If strErrorMessage <> "" Then gErrorMessage = strErrorMessage
            ' Both the global counter and the active workflow's counter grow by the trigger's
            ' count, so one run adds to both totals.
            gErrorCounter += .ErrorCounter
            gActiveWorkflow.ErrorCounter += .ErrorCounter
            If gSaveErrors = True Then
                If .ErrorList <> "" Then
                    Dim aErrors() As String
                    Dim aErrorRecords() As String
                    Dim lWFerror As clsErrorList

                    ' Records are separated by "}|{" and fields by "]|[", in the order command,
                    ' id, message, logfile, timestamp, workflow. Empty records, such as one after
                    ' a trailing separator, are skipped.
                    aErrors = Split(.ErrorList, "}|{", -1, CompareMethod.Text)
                    For Each Error_ As String In aErrors
                        If Error_ <> "" Then
                            aErrorRecords = Split(Error_, "]|[", -1, CompareMethod.Text)
                            lWFerror = New clsErrorList
                            lWFerror.Command = aErrorRecords(0)
                            lWFerror.ErrorID = aErrorRecords(1)
                            lWFerror.ErrorMessage = aErrorRecords(2)
                            lWFerror.Logfile = aErrorRecords(3)
                            lWFerror.Timestamp = aErrorRecords(4)
                            lWFerror.WorkflowName = aErrorRecords(5)
                            gErrorList.Add(lWFerror)
                        End If
                    Next
                End If
            End If
        End With
        lTriggerObject = Nothing
        If bTriggerOk = True Then
            If gConfiguration.VerboseLogging = True Then LogMessage("[Trigger.External." & strCommand2Execute(0) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If
        Return bTriggerOk

' There is no Return after the log call, so an error ends the function with the Boolean default of
' False.
ErrorHandler:
        LogMessage(">>> ERROR in Trigger_EXTERNAL: " & Err.Description, LogMessageEnum.eSystemError, True)
        lTriggerObject = Nothing

    End Function

    Private Function isValidTrigger(ByVal strTrigger As String) As Boolean
        On Error GoTo InvalidTrigger

        ' Reading Name forces the keyed lookup. A missing key raises an error that jumps to
        ' InvalidTrigger and returns False.
        Dim strName As String = gTriggers(strTrigger).Name
        Return True

InvalidTrigger:
        Return False
    End Function

    Private Function IsValidRunDay() As Boolean
        On Error GoTo ErrorHandler

        ' RunDays holds one flag per weekday starting with Monday, and RunTime holds one flag per
        ' hour. On a Wednesday at 14:xx, index 2 of RunDays and index 14 of RunTime must both be
        ' "1". A string too short to index raises an error, which is logged and returns False.
        If gActiveWorkflow.RunDays.Substring(CInt(GetWeekday(Date.Now)) - 1, 1) <> "1" Then Return False
        If gActiveWorkflow.RunTime.Substring(CInt(Format(Date.Now, "HH")), 1) <> "1" Then Return False
        Return True

ErrorHandler:
        LogMessage(">>> ERROR in IsValidRunday: " & Err.Description, LogMessageEnum.eSystemError, True)
        Return False
    End Function

    Private Sub InitializeEventTimers()
        On Error GoTo ErrorHandler

        Dim tWorkflow As clsWorkflow
        ' Every computed timer gets this two-second offset, so a workflow becomes due slightly
        ' after the moment it was scheduled for.
        Dim lGracePeriod As Double = 2

        For Each tWorkflow In gWorkflows
            With tWorkflow
                If .Enabled = enumEnabled.eEnabled Then
                    .EventTimer = DateTime.Now.AddSeconds(lGracePeriod)
                    .Interval = CommandInterpreter(.IntervalOrg)
                    .Runnable = True

                    ' The star tokens are tested before the date branches because "*ON-STARTUP*"
                    ' and "*ON-SHUTDOWN*" contain "-" and would otherwise be read as dates.
                    If .Interval.Contains(":") Or .Interval.Contains("-") Or .Interval.Contains("*ON") _
                        Or .Interval = "*FIXED*" Then
                        If .Interval = "*ON-STARTUP*" Then
                            .TriggerType = enumTriggerType.eStartup
                            .EventTimer = Now
                        ElseIf .Interval = "*ON-SHUTDOWN*" Then
                            .TriggerType = enumTriggerType.eShutdown
                            ' A shutdown workflow is disabled for normal running, and its original
                            ' state is kept in EnabledOrg.
                            .EnabledOrg = .Enabled
                            .Enabled = enumEnabled.eDisabled
                        ElseIf .Interval = "*FIXED*" Then
                            .EventTimer = SetSpecialTimer(.Fixed, .RunTime, .RunDays, True)
                            .TriggerType = enumTriggerType.eFixed

                        ' Text with both ":" and "-" is an absolute date-time. If that moment has
                        ' already passed, Runnable is set to False instead of moving it forward.
                        ElseIf .Interval.Contains(":") And .Interval.Contains("-") Then
                            .EventTimer = .Interval
                            .EventTimer = .EventTimer.AddSeconds(lGracePeriod)
                            If DateDiff(DateInterval.Second, Date.Now, .EventTimer) < 0 Then .Runnable = False
                            .LastRun = Nothing
                            .TriggerType = enumTriggerType.eDateTime
                        ElseIf .Interval.Contains("-") Then
                            ' A date alone takes the current hours and minutes, so a date of today
                            ' becomes due in about two seconds.
                            .EventTimer = .Interval & " " & Format(Date.Now, "HH:mm")
                            .EventTimer = .EventTimer.AddSeconds(lGracePeriod)
                            If DateDiff(DateInterval.Second, Date.Now, .EventTimer) < 0 Then .Runnable = False
                            .LastRun = Nothing
                            .TriggerType = enumTriggerType.eDate
                        ElseIf .Interval.Contains(":") Then
                            .EventTimer = Format(Date.Now, "dd-MMM-yyyy") & " " & .Interval
                            .EventTimer = .EventTimer.AddSeconds(lGracePeriod)
                            ' A time that has already passed today moves to tomorrow. At 15:00 an
                            ' Interval of "09:30" gives today 09:30:02, which is in the past, so
                            ' the timer becomes tomorrow 09:30:02.
                            If DateDiff(DateInterval.Second, Date.Now, .EventTimer) < 0 Then
                                .EventTimer = DateAdd(DateInterval.Day, 1, CDate(Format(Date.Now, "dd-MMM-yyyy") & " " & .Interval))
                                .EventTimer = .EventTimer.AddSeconds(lGracePeriod)
                            End If
                            .LastRun = Nothing
                            .TriggerType = enumTriggerType.eTime
                        End If
                    Else
                        ' Any other interval, one without ":", "-" or a star token, is a normal
                        ' trigger first due two seconds from now.
                        .EventTimer = DateTime.Now.AddSeconds(lGracePeriod)
                        .TriggerType = enumTriggerType.eNormal
                    End If
                    ' The type decided at start-up is kept in TriggerTypeOrg, separate from
                    ' TriggerType.
                    .TriggerTypeOrg = .TriggerType
                End If
            End With
        Next
        Exit Sub

' The handler sits outside the loop, so an error, such as interval text that cannot convert to a
' date, stops initialization of every later workflow in gWorkflows.
ErrorHandler:
        LogMessage(">>> ERROR in InitializeEventTimers: " & Err.Description, LogMessageEnum.eSystemError, True)
    End Sub

    Private Function SetSpecialTimer(ByVal strFixed As String, ByVal strValidHours As String, ByVal strValidDays As String,
                                     Optional ByVal bInit As Boolean = False) As Date
        On Error GoTo ErrorHandler

        Dim cSpecialTimer As clsSpecialTimer
        Dim cSpecialTimerList As New Collection
        Dim dNow As Date
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' One candidate is built for each pair of a set hour flag j and a set minute flag i, using
        ' aRunHours(j) and aRunMinutes(i), for each of the eight days from today to seven days
        ' ahead.
        For j = 0 To strValidHours.Length - 1
            If strValidHours.Substring(j, 1) = "1" Then
                For i = 0 To strFixed.Length - 1
                    If strFixed.Substring(i, 1) = "1" Then
                        ' Eight days reaches the same weekday one week later, so a slot already
                        ' past today can still be found next week when only today's weekday is
                        ' allowed.
                        For k = 0 To 7
                            cSpecialTimer = New clsSpecialTimer
                            cSpecialTimer.validDate = Format(DateAdd(DateInterval.Day, k, Now), "dd-MMM-yyyy") & " " &
                                                        aRunHours(j) & ":" & aRunMinutes(i)
                            cSpecialTimerList.Add(cSpecialTimer)
                        Next k
                    End If
                Next i
            End If
        Next j

        ' Candidates are sorted earliest first, so the first one that passes both tests below is
        ' the next run time.
        SortCollection(cSpecialTimerList, "validDate", True)

        For Each cSpecialTimer In cSpecialTimerList
            ' A slot must lie strictly in the future and fall on a weekday whose flag in
            ' strValidDays is "1".
            If DateDiff(DateInterval.Second, Now, cSpecialTimer.validDate) > 0 Then
                If strValidDays.Substring(CInt(GetWeekday(cSpecialTimer.validDate)) - 1, 1) = "1" Then
                    dNow = cSpecialTimer.validDate
                    GoTo Done
                End If
            End If
        Next
        ' No flags set, or no allowed weekday in range, leaves no candidate, and Now is returned
        ' after the error is logged.
        LogMessage(">>> ERROR in SetSpecialTimer: could not determine valid scheduling date/time!", LogMessageEnum.eSystemError, True)
        Return Now
Done:
        ' The reschedule message is suppressed during initialization and written otherwise only
        ' when internal auto-logging is on.
        If bInit = False Then
            If gConfiguration.AutoLogInternal = True Then
                LogMessage("Workflow rescheduled for " & dNow.ToString, LogMessageEnum.eSystemNormal, gAutoLog)
            End If
        End If
        Return dNow

' After the error is logged the function ends without a Return, so the caller gets the default
' Date value.
ErrorHandler:
        LogMessage(">>> ERROR in SetSpecialTimer: " & Err.Description, LogMessageEnum.eSystemError, True)
    End Function

    Private Function GetWeekday(ByVal lDate As Date) As String
        On Error GoTo ErrorHandler

        ' Monday maps to "1" and Sunday to "7", so callers subtract 1 to get a 0-based index into
        ' seven-flag day strings.
        Select Case lDate.DayOfWeek
            Case DayOfWeek.Monday : Return "1"
            Case DayOfWeek.Tuesday : Return "2"
            Case DayOfWeek.Wednesday : Return "3"
            Case DayOfWeek.Thursday : Return "4"
            Case DayOfWeek.Friday : Return "5"
            Case DayOfWeek.Saturday : Return "6"
            Case DayOfWeek.Sunday : Return "7"
            Case Else : Return "0"
        End Select
' The handler is reached only on error, because every Case returns. It then ends with the default
' String value of Nothing.
ErrorHandler:
        LogMessage(">>> ERROR in GetWeekday: " & Err.Description, LogMessageEnum.eSystemError, True)

    End Function
End Module
