' Converts a 1.x INI-style configuration into the application's in-memory workflows, variables and
' variable groups, replacing whatever was loaded before. ImportLiteV1 reads the file from top to
' bottom. It first skips to the [CONFIGURATION] section, which supplies the title, logging flags
' and global constants. Each later bracketed section becomes one workflow, whose key=value lines
' set its properties, constants and commands. Old ']~['-separated command records are rewritten as
' ']|['-separated Data strings, and local variable references are renumbered per workflow; the
' Load* routines then rebuild the form from the globals, and CorrectName strips characters outside
' a fixed whitelist from a name.
Imports System.IO
Imports System.Text.RegularExpressions
Imports JalraTec.modCommonAll

Partial Module modImport

#Region "ImportXML"
    ''' <summary>
    ''' Imports a 1.x configuration file
    ''' </summary>
    ''' <param name="strInifile">file to be imported</param>
    ''' <remarks>The configuration is only imported and needs to be saved in order to use it</remarks>
    Friend Sub ImportLiteV1(ByVal strInifile As String)
        ' Starts as Nothing until the file is opened, so the error handler can tell whether there
        ' is a reader to close.
        Dim fstImport As StreamReader = Nothing
        ' Each of these is replaced with a fresh instance for every workflow, variable or group
        ' created, so a reference already added to a collection is never reused for the next item.
        Dim clsFlow As New clsWorkflow
        Dim clsVariables As New clsVariable
        Dim clsVariablesG As New clsGroups
        Dim strInputLine As String
        Dim strKey As String
        Dim strValue As String
        Dim strTemp As String
        Dim intFlowCntr As Integer = 0
        ' Counts constants: first the GC numbers in the [CONFIGURATION] section, then the LC
        ' number inside each workflow section, where it restarts at zero.
        Dim intGVcntr As Integer = 0
        ' Number of the current workflow section, starting at 1. It prefixes that section's local
        ' variable and local constant names, e.g. LV2_5 or LC2_1.
        Dim intLVcntr As Integer = 0
        Dim intCC As Integer
        ' Set only when a [CONFIGURATION] line is found; without it the workflow sections are
        ' never read and the file is rejected.
        Dim blnGetCommands As Boolean
        Dim strAction As String
        ' Plugin name written into an ErrorAction record; it is cleared before each key line, so a
        ' previous command's plugin does not carry over.
        Dim strPlugin As String = ""

        ' Any runtime error below jumps to ErrorHandler. Examples are CBool on a non-boolean
        ' value, a command record with too few ']~[' fields, or a duplicate key in Collection.Add.
        On Error GoTo ErrorHandler

        If File.Exists(strInifile) Then

            'Write back to console
            LogImport("Importing configuration...")

            ' Encoding.Default reads the file with the system's ANSI code page, not UTF-8.
            fstImport = New StreamReader(strInifile, System.Text.Encoding.Default)

            blnGetCommands = False

            ' gStartup is set back to True only at the end of a completed import.
            gStartup = False

            ' The previous configuration is discarded here; every workflow and variable from now
            ' on comes from the file.
            gWorkflows = New Collection
            gVariables = New Collection
            gVariablesShared = New Collection
            gVarGroups = New Collection

            'create Default group
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Default"
            clsVariablesG.varDescription = "Default Variable Group"
            ' Groups are added without a key. Variables refer to a group by its varName text, so
            ' these five names must match the varGroup strings set below.
            gVarGroups.Add(clsVariablesG)

            'create "Global Constants" group
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Global Constants"
            clsVariablesG.varDescription = "Imported Global Constants"
            gVarGroups.Add(clsVariablesG)

            'create "Global Variables" group
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Global Variables"
            clsVariablesG.varDescription = "Imported Global Variables"
            gVarGroups.Add(clsVariablesG)

            'create "Local Constants" group
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Local Constants"
            clsVariablesG.varDescription = "Imported Local Constants"
            gVarGroups.Add(clsVariablesG)

            'create "Local Variables" group
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Local Variables"
            clsVariablesG.varDescription = "Imported Local Variables"
            gVarGroups.Add(clsVariablesG)

            LoadDiagram(Nothing, True)

            gSelectedWorkflow = Nothing

            ' The list box is emptied now; LoadWorkflows refills it after parsing.
            frmMain.lbWorkflows.Items.Clear()

            'create 15 global variables
            For intCC = 1 To 15
                clsVariables = New clsVariable
                ' GV1 to GV15 exist whether or not the file uses them, so a '<GVn>' reference
                ' written by a SetVariable command has a target for n from 1 to 15.
                clsVariables.varName = "GV" & intCC.ToString
                clsVariables.varReadOnly = False
                clsVariables.varGroup = "Global Variables"
                clsVariables.varDescription = "Created by import"
                ' Keyed by name, so Collection.Add raises an error on a duplicate name; the GV,
                ' GC, LV and LC numbering keeps generated names distinct.
                gVariables.Add(clsVariables, clsVariables.varName)
            Next

            ' Lines before [CONFIGURATION] are skipped. The match is exact and case-sensitive, so
            ' leading spaces or a different case mean the section is not found.
            Do Until fstImport.EndOfStream
                strTemp = fstImport.ReadLine
                If strTemp = "[CONFIGURATION]" Then
                    blnGetCommands = True

                    ' The blank line that ends the section is parsed too but matches no key. The
                    ' section also ends at end of file.
                    Do Until strTemp = "" OrElse fstImport.EndOfStream

                        strTemp = fstImport.ReadLine
                        ' The key is everything before the first '=' and the value everything
                        ' after it, so 'a=b=c' gives key A and value 'b=c'. A line with no '=', or
                        ' one starting with '=', does not match; Regex.Replace then returns it
                        ' unchanged, so key and value are both the whole line and fall through the
                        ' Select.
                        strKey = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$1").ToUpper
                        strValue = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$2")

                        Select Case strKey
                            Case "FILESCANTITLE" : gConfiguration.Title = strValue
                            ' CBool accepts 'True', 'False' and numeric text; anything else raises
                            ' an error that goes to ErrorHandler.
                            Case "ENABLELOGGING" : gConfiguration.EnableLogging = CBool(strValue)
                            Case "AUTOLOGINTERNALCOMMANDS" : gConfiguration.AutoLogInternal = CBool(strValue)
                            Case "GLOBALCONSTANT"
                                ' Global constants become GC1, GC2 and so on in file order,
                                ' read-only and in the Global Constants group.
                                intGVcntr += 1
                                clsVariables = New clsVariable
                                clsVariables.varName = "GC" & intGVcntr.ToString
                                clsVariables.varValue = strValue
                                clsVariables.varReadOnly = True
                                clsVariables.varGroup = "Global Constants"
                                clsVariables.varDescription = "Imported Global Constant"
                                gVariables.Add(clsVariables, clsVariables.varName)

                        End Select
                    Loop

                    ' Leaves the outer scan right after the [CONFIGURATION] section, so the reader
                    ' is positioned for the workflow sections.
                    Exit Do
                End If
            Loop

            If blnGetCommands Then
                Do Until fstImport.EndOfStream
                    strTemp = fstImport.ReadLine
                    ' Only a line starting with '[' opens a workflow; other lines between sections
                    ' are skipped. The empty-string test keeps Substring off blank lines.
                    If strTemp <> "" AndAlso strTemp.Substring(0, 1) = "[" Then
                        intLVcntr += 1
                        ' Local constant numbering restarts for each workflow.
                        intGVcntr = 0
                        intFlowCntr = 0
                        'create 15 local variables
                        For intCC = 1 To 15
                            clsVariables = New clsVariable
                            ' Fifteen locals per workflow, named LV<section>_<1..15>; the third
                            ' section, for example, gets LV3_1 to LV3_15.
                            clsVariables.varName = "LV" & intLVcntr.ToString & "_" & intCC.ToString
                            clsVariables.varReadOnly = False
                            clsVariables.varGroup = "Local Variables"
                            clsVariables.varDescription = "Created by import"
                            gVariables.Add(clsVariables, clsVariables.varName)
                        Next

                        clsFlow = New clsWorkflow
                        ReDim clsFlow.Comments(0)
                        ' Strips the surrounding brackets, so '[Daily Scan]' becomes 'Daily Scan'.
                        ' A header without a closing ']' is kept as written.
                        clsFlow.Name = Regex.Replace(strTemp, "^\[(.+)\]$", "$1")

                        ' Key lines are read until a blank line or the ENABLED key. A section that
                        ' reaches its blank line without ENABLED is not added to gWorkflows,
                        ' though its local variables were already created.
                        Do Until strTemp = ""

                            strTemp = fstImport.ReadLine
                            strKey = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$1").ToUpper
                            strValue = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$2")
                            strPlugin = ""
                            Select Case strKey
                                Case "TRIGGER"
                                    ' Trigger values other than FILE or TIME leave Trigger
                                    ' unchanged.
                                    Select Case strValue
                                        Case "FILE" : clsFlow.Trigger = enumTrigger.eHotfolder
                                        Case "TIME" : clsFlow.Trigger = enumTrigger.eScheduled
                                    End Select
                                Case "INTERVAL" : clsFlow.Interval = strValue
                                Case "DESCRIPTION" : clsFlow.Description = strValue
                                Case "SCANDIRECTORY" : clsFlow.ScanDirectory = strValue
                                Case "RUNDAYS" : clsFlow.RunDays = strValue
                                Case "INCLUDESUBDIR" : clsFlow.IncludeSubdir = CBool(strValue)
                                ' OLDESTFIRST=True maps to OldestFirst; any other boolean value
                                ' maps to NewestFirst.
                                Case "OLDESTFIRST" : clsFlow.FileSortOrder = If(CBool(strValue), enumFileOrder.OldestFirst, enumFileOrder.NewestFirst)
                                Case "INPUTFILTER" : clsFlow.InputFilter = strValue
                                Case "REJECTFILTER" : clsFlow.RejectFilter = strValue
                                ' The three rejected-file keys share one RejectedOption, and only
                                ' a value of exactly 'True' sets it. When several are True, the
                                ' one appearing last in the section wins.
                                Case "SKIPREJECTED" : If strValue = "True" Then clsFlow.RejectedOption = enumRejectedOption.Skip
                                Case "REMOVEREJECTED" : If strValue = "True" Then clsFlow.RejectedOption = enumRejectedOption.Remove
                                Case "MOVEREJECTED" : If strValue = "True" Then clsFlow.RejectedOption = enumRejectedOption.Move
                                Case "MOVEREJECTEDDIRECTORY" : clsFlow.RejectedDirectory = strValue
                                Case "STABLETIMER" : clsFlow.StableTimer = CLng(strValue)
                                Case "SINGLEFILEHANDLING" : clsFlow.SingleFileHandling = CBool(strValue)
                                Case "CONSTANT"
                                    intGVcntr += 1
                                    clsVariables = New clsVariable
                                    ' Local constants become LC<section>_<n> in the order they
                                    ' appear, e.g. the second CONSTANT of the first section is
                                    ' LC1_2.
                                    clsVariables.varName = "LC" & intLVcntr.ToString & "_" & intGVcntr.ToString
                                    clsVariables.varValue = strValue
                                    clsVariables.varReadOnly = True
                                    clsVariables.varGroup = "Local Constants"
                                    clsVariables.varDescription = "Imported Local Constant"
                                    gVariables.Add(clsVariables, clsVariables.varName)
                                Case "COMMAND"
                                    ' The old record is ']~['-separated with the command name in
                                    ' field 0; each Case below reads the field positions of that
                                    ' command's record.
                                    Dim arrCommands() As String = Split(strValue, "]~[", -1, CompareMethod.Text)

                                    ' COMMENT records are dropped and get no command slot or
                                    ' number.
                                    If arrCommands(0).ToUpper <> "COMMENT" Then
                                        With clsFlow
                                            ' Commands is 1-based. The counter is incremented
                                            ' before ReDim Preserve, so slot 0 is never filled and
                                            ' the upper bound equals the command count; iTag
                                            ' repeats that position.
                                            .CommandsCounter += 1
                                            ReDim Preserve .Commands(clsFlow.CommandsCounter)
                                            clsFlow.Commands(clsFlow.CommandsCounter).iTag = clsFlow.CommandsCounter
                                            'if the data structure changed the command s will need to be revised!
                                            Select Case arrCommands(0).ToUpper
                                                Case "ERRORACTION"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "ErrorAction"
                                                    ' SetVarOptionsTHEN is state held outside this
                                                    ' method; it is cleared here so options from an
                                                    ' earlier ErrorAction are not reused.
                                                    SetVarOptionsTHEN = ""
                                                    ' abort, stop, plugin
                                                    If arrCommands(6) = "True" Then
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "ABORT]|["
                                                    ElseIf arrCommands(9) = "True" Then
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "STOP]|["
                                                    ElseIf arrCommands(3) = "True" Then
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "PLUGIN]|["
                                                        SetVarOptionsTHEN = "<ScanPathFileName>}|{0}|{0"
                                                        strPlugin = "DeleteFile"
                                                    ElseIf arrCommands(4) = "True" Then
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "PLUGIN]|["
                                                        SetVarOptionsTHEN = "<ScanPathFileName>}|{" & arrCommands(5) & "}|{1}|{1}|{0"
                                                        strPlugin = "MoveFile"
                                                    End If
                                                    ' Worked example: field 6 'True' and field 7 '1'
                                                    ' produce 'ABORT]|[]|[1]|[]|[]|[RESUME'. With no
                                                    ' flag set, the record begins with an empty first
                                                    ' field.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[1]|[" & strPlugin
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[" & SetVarOptionsTHEN
                                                    'resume, stop
                                                    If arrCommands(7) = "1" Then
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[RESUME"
                                                    Else
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[ABORT"
                                                    End If
                                                ' Both old names become a single StopDaemon command
                                                ' whose data is 'this'.
                                                Case "ENDDAEMON", "STOPDAEMON"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "StopDaemon"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "this"
                                                Case "LOADCONFIG"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "LoadConfig"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1)
                                                Case "RESCHEDULE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "Reschedule"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1)
                                                Case "COPYFILE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "CopyFile"
                                                    ' SourceFile]|[DestinationFile]|[OverwriteFile]|[VerifyDest
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[" & arrCommands(2) & "]|[" & arrCommands(3) & "]|[" & arrCommands(4)
                                                Case "CREATEDIRECTORY"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "CreateDirectory"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1)
                                                Case "DELETEFILE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "DeleteFile"
                                                    ' FileName]|[DeleteEmpty]|[ScheduledDelay
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[" & arrCommands(2) & "]|[" & arrCommands(3)
                                                Case "MOVEFILE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "MoveFile"
                                                    ' SourceFile]|[DestinationFile]|[OverwriteFile]|[VerifyDest]|[DeleteSource
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[" & arrCommands(2) & "]|[" & arrCommands(3) & "]|[" & arrCommands(4) & "]|[0"
                                                Case "PURGEFILE"
                                                    'Path]|[FileSpec]|[Type]|[KeepCount]|[OlderThan]|[LargerThan]|[ScheduledDelay]|[IncludeSubdir]|[KeepLatest]
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "PurgeFile"
                                                    ' Only the path and file spec come from the old
                                                    ' record. The type is fixed to FILE and the
                                                    ' remaining fields to 0 or empty, in the order
                                                    ' listed above.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[" & arrCommands(2) & "]|[FILE]|[0]|[0]|[0]|[0]|[]|[0"
                                                Case "REMOVEDIRECTORY"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "RemoveDirectory"
                                                    ' The path is followed by two fields fixed at 0.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[0]|[0"
                                                Case "LOGMESSAGE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "LogMessage"
                                                    ' The message text is followed by fixed fields,
                                                    ' including the level Normal, and ends with an empty
                                                    ' last field.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[0]|[]|[0]|[0]|[Normal]|["
                                                Case "SLEEP"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "Sleep"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1) & "]|[" & arrCommands(2)
                                                Case "LOGOFFWINDOWS"
                                                    ' Logoff, restart and shutdown all map to the Reboot
                                                    ' command. The mode in the first field tells them
                                                    ' apart, followed by an empty second field.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "Reboot"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "Logoff]|["
                                                Case "RESTARTWINDOWS"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "Reboot"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "Reboot]|["
                                                Case "SHUTDOWNWINDOWS"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "Reboot"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= "Shutdown]|["
                                                Case "OPENURL"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "OpenURL"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(1)
                                                Case "SETVARIABLE"
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Command = "SetVariable"
                                                    ' Field 8 leads the new record. Next comes the
                                                    ' target as a '<LVn>' or '<GVn>' reference, built
                                                    ' from the scope in field 1 and the number in field
                                                    ' 2; the local form is renumbered by the loop after
                                                    ' this Select. A scope other than Local or Global
                                                    ' adds neither reference nor separator.
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(8) & "]|["
                                                    'variable 1
                                                    Select Case arrCommands(1)
                                                        Case "Local" : clsFlow.Commands(clsFlow.CommandsCounter).Data &= "<LV" & arrCommands(2) & ">]|["
                                                        Case "Global" : clsFlow.Commands(clsFlow.CommandsCounter).Data &= "<GV" & arrCommands(2) & ">]|["
                                                    End Select
                                                    'Value
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(3) & "]|["
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data &= arrCommands(4) & "]|[" & arrCommands(5) & "]|[" & arrCommands(6) & "]|[" & arrCommands(7) & "]|["

                                                    ' Each pass adds six empty separators, 24 in all,
                                                    ' filling the remaining empty field slots of the
                                                    ' SetVariable record.
                                                    For intCC = 1 To 4
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[]|["
                                                        'local/global
                                                        clsFlow.Commands(clsFlow.CommandsCounter).Data &= "]|[]|[]|[]|["
                                                    Next
                                                    'get rid of the last 3 as the separator is already at the end of the CC loop
                                                    clsFlow.Commands(clsFlow.CommandsCounter).Data = clsFlow.Commands(clsFlow.CommandsCounter).Data.Substring(0, clsFlow.Commands(clsFlow.CommandsCounter).Data.Length - 3)

                                            End Select
                                            'replace any local variables with the new numbers (LV(CC)_x)
                                            For intCC = 1 To 15
                                                ' Only '<LVn>' and '<LCn>' with n from 1 to 15 are
                                                ' rewritten, case-sensitively; in the second
                                                ' section, '<LV3>' becomes '<LV2_3>'. The closing
                                                ' '>' keeps '<LV1>' from matching inside '<LV10>',
                                                ' and a rewritten '<LV2_3>' matches no later
                                                ' pattern. '<GVn>' references stay as they are
                                                ' because the globals keep their names.
                                                clsFlow.Commands(clsFlow.CommandsCounter).Data = Replace(clsFlow.Commands(clsFlow.CommandsCounter).Data, "<LV" & intCC.ToString & ">", "<LV" & intLVcntr.ToString & "_" & intCC.ToString & ">", 1, -1, CompareMethod.Binary)
                                                clsFlow.Commands(clsFlow.CommandsCounter).Data = Replace(clsFlow.Commands(clsFlow.CommandsCounter).Data, "<LC" & intCC.ToString & ">", "<LC" & intLVcntr.ToString & "_" & intCC.ToString & ">", 1, -1, CompareMethod.Binary)
                                            Next
                                        End With
                                    End If
                                Case "ENABLED"
                                    ' ENABLED values other than 0, 1 or 2 leave Enabled unchanged.
                                    Select Case strValue
                                        Case "0" : clsFlow.Enabled = enumEnabled.eDisabled
                                        Case "1" : clsFlow.Enabled = enumEnabled.eEnabled
                                        Case "2" : clsFlow.Enabled = enumEnabled.eStandby
                                    End Select
                                    'this is the last one per config (assumes there is no disabled config at the end (remove)
                                    clsFlow.Index = gWorkflows.Count + 1

                                    ' Places command n at (P1, Q1). P1 steps by 32 in a snake
                                    ' between 8 and 136, while Q1 alternates by 4 in a zigzag;
                                    ' past an edge, the direction flips and the row drops 32.
                                    ' Trace: commands 1 to 4 land at (40,8), (72,4), (104,8) and
                                    ' (136,4). The next step to 168 passes 136, so command 5 sits
                                    ' at (136,40) and command 6 at (104,36).
                                    Dim P1 As Integer = 40
                                    Dim Q1 As Integer = 8
                                    Dim P2 As Integer = 32
                                    Dim Q2 As Integer = -4

                                    For intCC = 1 To clsFlow.CommandsCounter
                                        With clsFlow
                                            ' Chains each command to the one before, starting from
                                            ' node 0; three commands give '0#1:1#2:2#3:'.
                                            .WorkflowConnections &= CStr(intCC - 1) & "#" & intCC.ToString & ":"
                                            ' Entries take the form 'command#x#y:', e.g. '1#40#8:'
                                            ' for the first command.
                                            .WorkflowDiagram &= intCC.ToString & "#" & P1.ToString & "#" & Q1.ToString & ":"
                                            P1 += P2
                                            Q1 += Q2
                                            If P1 > 136 Then
                                                P2 = -P2
                                                P1 += P2
                                                Q1 += 32
                                            ElseIf P1 < 8 Then
                                                P2 = -P2
                                                P1 += P2
                                                Q1 += 32
                                            End If
                                            Q2 = -Q2
                                        End With
                                    Next
                                    'add as we iterate along
                                    gWorkflows.Add(clsFlow)
                                    ' Ends this section; the outer loop then skips lines until the
                                    ' next '[' header.
                                    Exit Do

                            End Select
                        Loop
                    End If
                Loop
            Else
                ' Reached when no [CONFIGURATION] line exists, so nothing is rebuilt from the
                ' file.
                fstImport.Close()
                LogImport("")
                MessageBox.Show("Configuration does not appear to be valid!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            fstImport.Close()

            ' Runs after all workflows are parsed and before the form is refreshed from the
            ' globals.
            CleanupVariables()

            ' These routines repopulate the form from the rebuilt globals; LoadWorkflows refills
            ' the workflow list box emptied earlier.
            LoadFormConfig()
            LoadVariableGroups()
            LoadWorkflows("")
            LoadUserVariables()
            LoadACRtriggers()

            ' A first list item to select exists only when at least one workflow was added.
            If gWorkflows.Count > 0 Then
                frmMain.prevSelItem = Nothing 'triggers update of form
                frmMain.lbWorkflows.SelectedItem = frmMain.lbWorkflows.Items(0)
            End If

            SetButtonState()
            ' Flags the document as changed, so the imported configuration counts as unsaved.
            gDocument.Changed()

            gStartup = True

        Else
            MessageBox.Show("Configuration [" & strInifile & "] not found!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' Skips the handler on normal completion.
        Exit Sub

ErrorHandler:
        ' Err.Description is the message of the error that jumped here; the reader is closed only
        ' if it was opened.
        MessageBox.Show(Err.Description, "ImportLiteV1", MessageBoxButtons.OK, MessageBoxIcon.Error)
        If fstImport IsNot Nothing Then fstImport.Close()
        LogImport("")
    End Sub

    ''' <summary>
    ''' Removes every character not in the whitelist below, so 'a*b*c!' becomes 'abc'. A name with
    ''' no allowed characters comes back empty.
    ''' </summary>
    Private Function CorrectName(ByVal strName As String) As String
        Dim strAllowed As String = "<>ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789-_.~@#$%^(){}[]|; "

CheckNext:
        For Each chr As Char In strName
            If Not strAllowed.Contains(chr) Then
                ' Replace removes all copies of the bad character at once. The scan then restarts,
                ' because For Each is still enumerating the original string; for 'a*b*c!', the
                ' first pass drops both '*' and the second drops '!'.
                strName = strName.Replace(chr, "")
                GoTo CheckNext
            End If
        Next

        Return strName
    End Function


#End Region

#Region "Export"

#End Region

End Module
