' Rebuilds the variable-group and auto-closing-trigger lists from their preference grids,
' rejecting any name that repeats an earlier one regardless of case. It renames or clears a
' variable group across the stored variables and both variable grids. It keeps rotating numbered
' backup folders of the configuration INI files, or adds a numbered protected backup. It appends
' one workflow as an INI section. The CheckSave functions reset their global collection first, and
' the matching is-helper searches that partly built collection, so a duplicate is caught against
' the rows read before it.
#Region " Imports "

Imports System.Text
Imports System.IO
Imports System.Xml.XPath
Imports System.ServiceProcess
Imports ActiproSoftware.SyntaxEditor
Imports MindFusion.Diagramming.Serialization
Imports MindFusion.Diagramming.WinForms

#End Region

Partial Module modManagerCommon

#Region "Var Groups"

    ''' <summary>
    ''' Returns True only when every non-blank name in the groups grid is unique ignoring case;
    ''' gVarGroups then holds one clsGroups per such row, in grid order. On a duplicate it shows the
    ''' user the offending row and returns False, leaving gVarGroups with only the rows read before
    ''' it.
    ''' </summary>
    Friend Function CheckSaveVarGroups() As Boolean

        On Error GoTo PROC_ERR

        ' The collection is replaced rather than cleared, so isVarGroup below compares each row
        ' only against rows already accepted in this pass.
        gVarGroups = New Collection

        Dim drRow As DataGridViewRow
        Dim clsLoop As clsGroups

        For Each drRow In frmMain.gridVariableGroups.Rows

            ' Blank names are skipped, so empty rows never reach the duplicate check.
            If drRow.Cells("colGroupName").Value <> "" Then
                If isVarGroup(drRow.Cells("colGroupName").Value) = True Then
                    clsLoop = New clsGroups

                    ' Appending "" turns a Nothing cell value into an empty string before it is
                    ' stored.
                    clsLoop.varName = (drRow.Cells("colGroupName").Value & "")
                    clsLoop.varDescription = (drRow.Cells("colGroupDescription").Value & "")

                    gVarGroups.Add(clsLoop)
                Else
                    MessageBox.Show("Group [" & drRow.Cells("colGroupName").Value & "] is already in the list!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    ' These steps switch the main navigation to the preferences lists page and the
                    ' groups tab, then select the duplicate row and open it for editing so the
                    ' user can correct it at once.
                    frmMain.navMain.SelectedPage = frmMain.navPrefs
                    frmMain.navPrefsMain.SelectedPage = frmMain.navPrefsLists
                    frmMain.navPrefsListsSub.SelectedPage = frmMain.navListGroups
                    frmMain.gridVariableGroups.Focus()
                    frmMain.gridVariableGroups.ClearSelection()

                    drRow.Selected = True
                    frmMain.gridVariableGroups.BeginEdit(False)
                    Return False
                End If
            End If
        Next drRow

        Return True

PROC_ERR:
        MessageBox.Show(Err.Description, "CheckSaveVarGroups", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' Nothing assigns the function's own name, so after an error this returns its default,
        ' False.
        Return CheckSaveVarGroups

    End Function

    ''' <summary>
    ''' Despite the name, returns True when strGroup is not yet in gVarGroups and False when it is.
    ''' The comparison upper-cases both sides, so "Sales" and "SALES" count as the same group.
    ''' </summary>
    Private Function isVarGroup(ByVal strGroup As String) As Boolean

        Dim clsLoop As clsGroups

        For Each clsLoop In gVarGroups

            If clsLoop.varName.ToUpper = strGroup.ToUpper Then
                Return False
            End If
        Next clsLoop

        Return True

    End Function

    ''' <summary>
    ''' Moves every variable whose group is oldGroup, in both the local and shared lists and in both
    ''' grids, to a new group. In the grids, bDelete sends matching rows to "Default" instead of
    ''' newGroup.
    ''' </summary>
    Friend Sub UpdateVarGroups(ByVal oldGroup As String, ByVal newGroup As String, ByVal bDelete As Boolean)

        On Error GoTo PROC_ERR

        Dim drRow As DataGridViewRow

        ' bDelete is not consulted for the in-memory lists; matching entries always receive
        ' newGroup.
        For Each objVariable In gVariables
            If objVariable.varGroup = oldGroup Then
                objVariable.varGroup = newGroup
            End If
        Next

        For Each objVariable In gVariablesShared
            If objVariable.varGroup = oldGroup Then
                objVariable.varGroup = newGroup
            End If
        Next

        For Each drRow In frmMain.gridVariables.Rows
            If drRow.Cells("colGroup").Value = oldGroup Then
                If bDelete = True Then
                    drRow.Cells("colGroup").Value = "Default"
                Else
                    drRow.Cells("colGroup").Value = newGroup
                End If
            End If
        Next drRow

        For Each drRow In frmMain.gridSharedVariables.Rows
            If drRow.Cells("colSharedGroup").Value = oldGroup Then
                If bDelete = True Then
                    drRow.Cells("colSharedGroup").Value = "Default"
                Else
                    drRow.Cells("colSharedGroup").Value = newGroup
                End If
            End If
        Next drRow

        ' Called once, after all four passes, so the document registers a single change for the
        ' whole rename.
        gDocument.Changed()
        Return

PROC_ERR:
        MessageBox.Show(Err.Description, "UpdateVarGroups", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#End Region

#Region "Auto Closing Tags"

    ''' <summary>
    ''' Same procedure as CheckSaveVarGroups, applied to the ACR grid and gACRlist. Returns True
    ''' when all non-blank triggers are unique ignoring case, and returns False after selecting the
    ''' first repeat.
    ''' </summary>
    Friend Function CheckSaveACRtriggers() As Boolean

        On Error GoTo PROC_ERR

        gACRlist = New Collection

        Dim drRow As DataGridViewRow
        Dim clsLoop As clsACRlist

        For Each drRow In frmMain.gridACR.Rows

            If drRow.Cells("colACRtrigger").Value <> "" Then
                If isACRtrigger(drRow.Cells("colACRtrigger").Value) = True Then
                    clsLoop = New clsACRlist

                    clsLoop.varTrigger = (drRow.Cells("colACRtrigger").Value & "")
                    clsLoop.varDescription = (drRow.Cells("colACRdescription").Value & "")

                    gACRlist.Add(clsLoop)
                Else
                    MessageBox.Show("Trigger [" & drRow.Cells("colACRtrigger").Value & "] is already in the list!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    frmMain.navMain.SelectedPage = frmMain.navPrefs
                    frmMain.navPrefsMain.SelectedPage = frmMain.navPrefsLists
                    frmMain.navPrefsListsSub.SelectedPage = frmMain.navListACR
                    frmMain.gridACR.Focus()
                    frmMain.gridACR.ClearSelection()

                    drRow.Selected = True
                    frmMain.gridACR.BeginEdit(False)
                    Return False
                End If
            End If
        Next drRow

        Return True

PROC_ERR:
        MessageBox.Show(Err.Description, "CheckSaveACRtriggers", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' With no assignment to the function name, an error ends in False.
        Return CheckSaveACRtriggers

    End Function

    ''' <summary>
    ''' Returns False when strTrigger already appears in gACRlist, comparing upper-cased text, and
    ''' True otherwise.
    ''' </summary>
    Private Function isACRtrigger(ByVal strTrigger As String) As Boolean

        Dim clsLoop As New clsACRlist

        For Each clsLoop In gACRlist
            If clsLoop.varTrigger.ToUpper = strTrigger.ToUpper Then
                Return False
            End If
        Next clsLoop

        Return True

    End Function

#End Region

#Region "Backups"

    ''' <summary>
    ''' With bProtect False, the existing numbered folders are shifted down one place and the
    ''' current config is copied into "01". With bProtect True, the config goes into the first
    ''' unused folder from P01 to P50. Either way the target folder also gets an "info" file holding
    ''' strDescription and a timestamp.
    ''' </summary>
    Friend Sub DoAutoBackup(ByVal bProtect As Boolean, Optional ByVal strDescription As String = "")

        On Error GoTo PROC_ERR

        Dim iLoop As Integer
        Dim jLoop As Integer
        Dim strDirectory As String = frmMain.txtBackupDirectory.Text
        Dim strNewDir As String = ""
        Dim strOldDir As String = ""
        Dim outFile As System.IO.StreamWriter

        frmMessage.lbMessage.Text = "Making Auto-backup....."
        frmMessage.Show()

        ' Pumps messages until the progress form reports it is visible, so the label is painted
        ' before the file work blocks the UI thread.
        While frmMessage.isShown = False
            Threading.Thread.Sleep(50)
            Application.DoEvents()
        End While

        Threading.Thread.Sleep(250)

        ' A trailing backslash is removed because every path below adds its own "\" separator.
        If Microsoft.VisualBasic.Right(strDirectory, 1) = "\" Then strDirectory = Microsoft.VisualBasic.Left(strDirectory, Len(strDirectory) - 1)
        If Directory.Exists(strDirectory) = False Then Directory.CreateDirectory(strDirectory)

        If bProtect = False Then
            ' Creates folders 01 to N, where N comes from the combo box, so every target of the
            ' moves below exists. The numbers are padded to two digits, giving "09" but "10". A
            ' non-numeric N makes CInt fail and ends in the error handler.
            For iLoop = 1 To CInt(frmMain.cmbAutoBackup.Text)
                If iLoop < 10 Then
                    strNewDir = "0" & iLoop.ToString
                Else
                    strNewDir = iLoop.ToString
                End If

                If Directory.Exists(strDirectory & "\" & strNewDir) = False Then Directory.CreateDirectory(strDirectory & "\" & strNewDir)
            Next iLoop

            ' Walks from N-1 down to 1 and moves folder i's files into folder i+1. For N=3, 02
            ' moves into 03 and overwrites it, then 01 moves into 02, which frees 01. Going upward
            ' instead would overwrite a folder before its own contents were moved. For N=1 the
            ' loop never runs, and 01 is simply overwritten.
            For iLoop = CInt(frmMain.cmbAutoBackup.Text) - 1 To 1 Step -1
                frmMessage.lbMessage.Text = "Making Auto-backup (" & iLoop.ToString & ")....."

                If iLoop < 10 Then
                    strNewDir = "0" & iLoop.ToString
                Else
                    strNewDir = iLoop.ToString
                End If

                If (iLoop + 1) < 10 Then
                    strOldDir = "0" & (iLoop + 1).ToString
                Else
                    strOldDir = (iLoop + 1).ToString
                End If

                ' A folder is shifted only if it holds the first daemon's INI. Each destination
                ' file is deleted before the move because File.Move will not replace an existing
                ' file.
                If File.Exists(strDirectory & "\" & strNewDir & "\" & gInfo.ConfigIni & "1.ini") = True Then
                    For jLoop = 1 To gInfo.NumDaemons
                        If File.Exists(strDirectory & "\" & strOldDir & "\" & gInfo.ConfigIni & jLoop.ToString & ".ini") Then File.Delete(strDirectory & "\" & strOldDir & "\" & gInfo.ConfigIni & jLoop.ToString & ".ini")
                        If File.Exists(strDirectory & "\" & strNewDir & "\" & gInfo.ConfigIni & jLoop.ToString & ".ini") Then File.Move(strDirectory & "\" & strNewDir & "\" & gInfo.ConfigIni & jLoop.ToString & ".ini", strDirectory & "\" & strOldDir & "\" & gInfo.ConfigIni & jLoop.ToString & ".ini")
                    Next jLoop

                    If File.Exists(strDirectory & "\" & strOldDir & "\" & gInfo.SharedIni) Then File.Delete(strDirectory & "\" & strOldDir & "\" & gInfo.SharedIni)
                    If File.Exists(strDirectory & "\" & strNewDir & "\" & gInfo.SharedIni) Then File.Move(strDirectory & "\" & strNewDir & "\" & gInfo.SharedIni, strDirectory & "\" & strOldDir & "\" & gInfo.SharedIni)
                    If File.Exists(strDirectory & "\" & strOldDir & "\" & "info") Then File.Delete(strDirectory & "\" & strOldDir & "\" & "info")
                    If File.Exists(strDirectory & "\" & strNewDir & "\" & "info") Then File.Move(strDirectory & "\" & strNewDir & "\" & "info", strDirectory & "\" & strOldDir & "\" & "info")
                End If
            Next iLoop
        End If

        If bProtect = True Then
            ' Takes the first protected slot that does not exist yet; P01 to P09 are zero-padded.
            ' When all fifty exist, the user is told, the progress form is closed and nothing is
            ' copied.
            For iLoop = 1 To 50
                If iLoop < 10 Then
                    strNewDir = "P0" & iLoop.ToString
                Else
                    strNewDir = "P" & iLoop.ToString
                End If

                If Directory.Exists(strDirectory & "\" & strNewDir) = False Then
                    Directory.CreateDirectory(strDirectory & "\" & strNewDir)
                    Exit For
                ElseIf iLoop = 50 Then
                    MessageBox.Show("There are 50 protected backups!" & vbNewLine & vbNewLine & "Please delete some before making a new protected backup!", "Max Protected Backup's Reached", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    frmMessage.Close()
                    Return
                End If
            Next iLoop
        Else
            strNewDir = "01"
        End If

        ' Copies daemon INIs 1 to NumDaemons from the Config folder under StartupDir, skipping any
        ' that are missing and overwriting files already in the target.
        For iLoop = 1 To gInfo.NumDaemons
            If File.Exists(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & iLoop.ToString & ".ini") Then
                File.Copy(gInfo.StartupDir & "\Config\" & gInfo.ConfigIni & iLoop.ToString & ".ini", strDirectory & "\" & strNewDir & "\" & gInfo.ConfigIni & iLoop.ToString & ".ini", True)
            End If
        Next iLoop

        If File.Exists(gInfo.StartupDir & "\Config\" & gInfo.SharedIni) Then File.Copy(gInfo.StartupDir & "\Config\" & gInfo.SharedIni, strDirectory & "\" & strNewDir & "\" & gInfo.SharedIni, True)
        ' "info" is rewritten, not appended: first line the description, which may be empty, and
        ' second line the current local date and time.
        outFile = New System.IO.StreamWriter(strDirectory & "\" & strNewDir & "\info", False, Encoding.Default)
        outFile.WriteLine(strDescription)
        outFile.WriteLine(Now.ToString)
        outFile.Close()

        frmMessage.Close()

        Return

PROC_ERR:
        ' Closing the progress form here means a failure does not leave it open over the main
        ' window.
        frmMessage.Close()
        MessageBox.Show(Err.Description, "DoAutoBackup", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#End Region

#Region "Utilities"

    ''' <summary>
    ''' Appends one workflow to strFilename as an INI section: a blank line, "[Name]", then
    ''' key=value lines. Booleans are written as 1/0 and enums as fixed keywords. An enum value that
    ''' no Case matches writes no line for that key.
    ''' </summary>
    Private Sub Save2Ini(ByVal strFilename As String, ByVal lWorkflow As clsWorkflow)

        On Error GoTo PROC_ERR

        Dim iLoop As Integer
        Dim strData As String
        Dim outFile As System.IO.StreamWriter

        ' The True argument opens the file for appending, creating it if absent. Several calls
        ' therefore add sections one after another, and emptying the file beforehand is up to the
        ' caller.
        outFile = New System.IO.StreamWriter(strFilename, True, Encoding.Default)

        outFile.WriteLine("")
        outFile.WriteLine("[" & lWorkflow.Name & "]")
        outFile.WriteLine("Description=" & lWorkflow.Description)
        Select Case lWorkflow.Trigger
            Case enumTrigger.eScheduled
                outFile.WriteLine("Trigger=TIME")
            Case enumTrigger.eHotfolder
                outFile.WriteLine("Trigger=FILE")
            Case enumTrigger.eExternal
                outFile.WriteLine("Trigger=EXTERNAL")
        End Select
        outFile.WriteLine("TriggerProperties=" & lWorkflow.TriggerProperties)
        outFile.WriteLine("Interval=" & lWorkflow.Interval)
        outFile.WriteLine("Fixed=" & lWorkflow.Fixed)
        outFile.WriteLine("RunDays=" & lWorkflow.RunDays)
        outFile.WriteLine("RunTime=" & lWorkflow.RunTime)
        ' Line feeds become "}|{" so the multi-line script info stays on one INI line.
        outFile.WriteLine("ScriptInfo=" & Replace(lWorkflow.ScriptInfo, vbLf, "}|{"))
        outFile.WriteLine("ScanDirectory=" & lWorkflow.ScanDirectory)
        If lWorkflow.IncludeSubdir = True Then
            outFile.WriteLine("IncludeSubdir=1")
        Else
            outFile.WriteLine("IncludeSubdir=0")
        End If
        If lWorkflow.DirectoryTrigger = True Then
            outFile.WriteLine("DirectoryTrigger=1")
        Else
            outFile.WriteLine("DirectoryTrigger=0")
        End If
        If lWorkflow.UseArchiveBit = True Then
            outFile.WriteLine("UseArchiveBit=1")
        Else
            outFile.WriteLine("UseArchiveBit=0")
        End If
        ' As ConfigurationLoad reads it: "0" is ArchiveBitOn and "1" ArchiveBitOff.
        Select Case lWorkflow.ArchiveBitOption
            Case enumArchiveBitOption.ArchiveBitOff
                outFile.WriteLine("ArchiveBitOption=1")
            Case enumArchiveBitOption.ArchiveBitOn
                outFile.WriteLine("ArchiveBitOption=0")
        End Select
        If lWorkflow.IncludeHiddenFiles = True Then
            outFile.WriteLine("IncludeHidden=1")
        Else
            outFile.WriteLine("IncludeHidden=0")
        End If
        Select Case lWorkflow.FileSortOrder
            Case enumFileOrder.OldestFirst
                outFile.WriteLine("FileOrder=OLDEST")
            Case enumFileOrder.NewestFirst
                outFile.WriteLine("FileOrder=NEWEST")
            Case enumFileOrder.SmallestFirst
                outFile.WriteLine("FileOrder=SMALLEST")
            Case enumFileOrder.BiggestFirst
                outFile.WriteLine("FileOrder=BIGGEST")
            Case enumFileOrder.FilenameAZ
                outFile.WriteLine("FileOrder=NAMEA")
            Case enumFileOrder.FilenameZA
                outFile.WriteLine("FileOrder=NAMED")
        End Select
        outFile.WriteLine("InputFilter=" & lWorkflow.InputFilter)
        outFile.WriteLine("RejectFilter=" & lWorkflow.RejectFilter)
        ' The three flags are written as a set, with exactly one of them 1 for each matched
        ' option. For Move, the target folder follows in MoveRejectedDirectory.
        Select Case lWorkflow.RejectedOption
            Case enumRejectedOption.Skip
                outFile.WriteLine("SkipRejected=1")
                outFile.WriteLine("RemoveRejected=0")
                outFile.WriteLine("MoveRejected=0")
            Case enumRejectedOption.Move
                outFile.WriteLine("SkipRejected=0")
                outFile.WriteLine("RemoveRejected=0")
                outFile.WriteLine("MoveRejected=1")
            Case enumRejectedOption.Remove
                outFile.WriteLine("SkipRejected=0")
                outFile.WriteLine("RemoveRejected=1")
                outFile.WriteLine("MoveRejected=0")
        End Select
        outFile.WriteLine("MoveRejectedDirectory=" & lWorkflow.RejectedDirectory)
        outFile.WriteLine("StableTimer=" & lWorkflow.StableTimer.ToString)
        outFile.WriteLine("StopOnError=" & lWorkflow.StopOnError.ToString)
        If lWorkflow.AutoLog = True Then
            outFile.WriteLine("AutoLog=1")
        Else
            outFile.WriteLine("AutoLog=0")
        End If
        If lWorkflow.ProcessLockedFiles = True Then
            outFile.WriteLine("ProcessLocked=1")
        Else
            outFile.WriteLine("ProcessLocked=0")
        End If
        If lWorkflow.SingleFileHandling = True Then
            outFile.WriteLine("SingleFileHandling=1")
        Else
            outFile.WriteLine("SingleFileHandling=0")
        End If

        ' Commands are read 1-based up to CommandsCounter, and entries with an empty Command are
        ' left out.
        If lWorkflow.CommandsCounter > 0 Then
            For iLoop = 1 To lWorkflow.CommandsCounter
                If lWorkflow.Commands(iLoop).Command <> "" Then
                    ' Fields are joined with "]~[" in this order: command, tag, tooltip, then
                    ' data. Tooltip newlines become ")~(". The "]|[" separators inside Data are
                    ' converted to "]~[", so the whole value uses one delimiter. For example, a
                    ' command "Copy" with tag 3, tooltip "x" and data "a]|[b" gives
                    ' "Command=Copy]~[3]~[x]~[a]~[b".
                    strData = lWorkflow.Commands(iLoop).Command & "]~[" & lWorkflow.Commands(iLoop).iTag.ToString & "]~[" & Replace(lWorkflow.Commands(iLoop).Tooltip, vbNewLine, ")~(") & "]~["
                    strData = strData & Replace(lWorkflow.Commands(iLoop).Data, "]|[", "]~[")
                    outFile.WriteLine("Command=" & strData)
                End If
            Next iLoop
        End If

        outFile.WriteLine("Diagram=" & lWorkflow.WorkflowDiagram)
        outFile.WriteLine("Connections=" & lWorkflow.WorkflowConnections)
        outFile.WriteLine("CommentConnections=" & lWorkflow.CommentConnections)

        ' The loop starts at index 1, so element 0 of Comments is never written. Entries whose
        ' text is "*deleted*" are skipped.
        If Not lWorkflow.Comments Is Nothing Then
            For iLoop = 1 To lWorkflow.Comments.Length - 1
                If lWorkflow.Comments(iLoop).CommentText <> "*deleted*" Then
                    ' Each comment becomes nine "]~["-separated fields: left, top, width, height,
                    ' text (newlines turned into "}|{"), color, horizontal, vertical and index.
                    outFile.WriteLine("Comment=" & lWorkflow.Comments(iLoop).lLeft.ToString & "]~[" & lWorkflow.Comments(iLoop).lTop.ToString & "]~[" & lWorkflow.Comments(iLoop).lWidth.ToString & "]~[" & lWorkflow.Comments(iLoop).lHeight.ToString & "]~[" & Replace(lWorkflow.Comments(iLoop).CommentText, vbNewLine, "}|{") & "]~[" & lWorkflow.Comments(iLoop).lColor.ToString & "]~[" & lWorkflow.Comments(iLoop).lHorizontal.ToString & "]~[" & lWorkflow.Comments(iLoop).lVertical.ToString & "]~[" & lWorkflow.Comments(iLoop).lIndex.ToString)
                End If
            Next iLoop
        End If

        ' Enabled is written as a number: 0 disabled, 1 enabled, 2 standby, 3 separator.
        Select Case lWorkflow.Enabled
            Case enumEnabled.eDisabled
                outFile.WriteLine("Enabled=0")
            Case enumEnabled.eEnabled
                outFile.WriteLine("Enabled=1")
            Case enumEnabled.eStandby
                outFile.WriteLine("Enabled=2")
            Case enumEnabled.eSeparator
                outFile.WriteLine("Enabled=3")
        End Select

        outFile.Close()

        Return

PROC_ERR:
        MessageBox.Show(Err.Description, "Save2Ini", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

#End Region

End Module
