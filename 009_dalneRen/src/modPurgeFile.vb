''' <summary>
''' Moves or deletes files older than a given number of days, either a single file or every file in
''' a directory tree, and can then remove empty subdirectories. RunPurgeFile reads positional
''' settings from Data and hands each candidate to ProcesFile. ProcesFile applies the age test and
''' performs the move or delete. Both set the shared bDidSomething flag so that one "Nothing to do."
''' message is logged when nothing changed.
''' </summary>
Module modPurgeFile
    Private bDidSomething As Boolean = False

    Friend Sub RunPurgeFile(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHand
        bDidSomething = False

        Dim fInfo As IO.FileInfo
        Dim dInfo As IO.DirectoryInfo
        Dim dsInfo As IO.DirectoryInfo
        Dim oSearchOption As IO.SearchOption

        Select Case Data(3)
            Case "FILE"
                fInfo = New IO.FileInfo(Data(2))
                ' Passing the file's own folder as the source means no subfolder path is appended
                ' to the destination.
                Call ProcesFile(fInfo, Data(1), Data(7), Data(8), Data(9), fInfo.DirectoryName)
            Case "DIR"
                dInfo = New IO.DirectoryInfo(Data(2))

                oSearchOption = IO.SearchOption.TopDirectoryOnly
                If Data(4) = "1" Then oSearchOption = IO.SearchOption.AllDirectories

                For Each fInfo In dInfo.GetFiles("*.*", oSearchOption)
                    ' Data(5) "1" includes hidden files and "0" skips them; any other value
                    ' processes no files at all.
                    If Data(5) = "1" Or (Data(5) = "0" And Not (fInfo.Attributes And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden) Then
                        Call ProcesFile(fInfo, Data(1), Data(7), Data(8), Data(9), Data(2))
                    End If
                Next

                If Data(6) = "1" Then
                    Do
nogmaals:
                        ' After each deletion the scan restarts from scratch, so a parent that
                        ' becomes empty once its last empty child is gone is found on a later
                        ' pass. The loop ends when a full pass deletes nothing. With
                        ' TopDirectoryOnly only direct subfolders are checked.
                        For Each dsInfo In dInfo.GetDirectories("*.*", oSearchOption)
                            ' The directory must hold no files or folders at any depth, which lets
                            ' the non-recursive Delete succeed.
                            If dsInfo.GetFiles("*.*", IO.SearchOption.AllDirectories).Length = 0 And dsInfo.GetDirectories("*.*", IO.SearchOption.AllDirectories).Length = 0 Then
                                IO.Directory.Delete(dsInfo.FullName)
                                LogMessage("Removed directory [" & dsInfo.FullName & "]", LogMessageEnum.eNormal, gAutoLog)
                                bDidSomething = True
                                GoTo nogmaals
                            End If
                        Next
                        Exit Do
                    Loop
                End If
        End Select

        If Not bDidSomething Then LogMessage("Nothing to do.", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

ErrHand:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
    End Sub

    Private Sub ProcesFile(ByVal fInfo As IO.FileInfo, ByVal strDays As String, ByVal strDoMove As String, ByVal strDestination As String, ByVal strAutocreate As String, ByVal strSource As String)
        On Error GoTo ErrHand

        Dim sTarget As String
        ' DateDiff counts day boundaries crossed, so a file created at 23:00 yesterday has age 1
        ' at 01:00 today.
        Dim iAge As Integer = DateDiff(DateInterval.Day, fInfo.CreationTime, DateTime.Now)

        ' E.g. strDays "7" acts on files aged 7 days or more; a non-numeric value raises an error
        ' and is logged by ErrHand.
        If iAge >= CType(strDays, Integer) Then
            If strDoMove = "1" Then
                sTarget = strDestination

                'If the source is a directory, we have to recreate it below our destination
                If Not fInfo.DirectoryName = strSource Then
                    ' The file's path below the source is appended to the destination, e.g. source
                    ' C:\in, file in C:\in\a\b, destination D:\out gives D:\out\a\b.
                    sTarget &= fInfo.DirectoryName.Substring(strSource.Length, fInfo.DirectoryName.Length - strSource.Length)
                End If

                If strAutocreate = "1" AndAlso IO.Directory.Exists(sTarget) = False Then
                    IO.Directory.CreateDirectory(sTarget)
                    LogMessage("Created directory [" & sTarget & "]", LogMessageEnum.eNormal, gAutoLog)
                End If

                ' Unless strAutocreate is "1", the target folder must already exist, or Move fails
                ' and the error is logged.
                IO.File.Move(fInfo.FullName, sTarget & "\" & fInfo.Name)
                LogMessage("Moved file [" & fInfo.FullName & "] to [" & strDestination & "]", LogMessageEnum.eNormal, gAutoLog)
            End If
            ' A moved file no longer exists at its old path, so this deletes only files that were
            ' not moved.
            If IO.File.Exists(fInfo.FullName) Then IO.File.Delete(fInfo.FullName)
            LogMessage("Purged file [" & fInfo.FullName & "], age is " & iAge.ToString & " day(s)", LogMessageEnum.eNormal, gAutoLog)
            bDidSomething = True
        End If
        Exit Sub

ErrHand:
        LogMessage(">>> ERROR in ProcesFile: " & Err.Description, LogMessageEnum.eError, True)
    End Sub
End Module
