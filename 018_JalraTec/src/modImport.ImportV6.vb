Imports System.IO
Imports System.Text.RegularExpressions

Partial Module modImport

#Region "ImportV6"
    ''' <summary>
    ''' Imports a v6 daemon configuration (fst6d1.ini, fst6d2.ini, ...)
    ''' </summary>
    ''' <param name="strInifile">file to be imported</param>
    ''' <returns>False when the file is missing, not a v6 configuration or could not be read</returns>
    ''' <remarks>The current workflows and variables are replaced. The caller imports the shared
    ''' file, cleans up the variables, loads the form and saves.</remarks>
    Friend Function ImportV6(ByVal strInifile As String) As Boolean
        Dim clsVariablesG As clsGroups
        Dim intCC As Integer

        ' Any runtime error jumps to ErrorHandler. Workflows and variables already added stay in
        ' the global collections.
        On Error GoTo ErrorHandler

        If Not File.Exists(strInifile) Then
            MessageBox.Show("Configuration [" & strInifile & "] not found!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        'Write back to console
        LogImport("Importing configuration...")

        gStartup = False

        gWorkflows = New Collection
        gVariables = New Collection
        gVariablesShared = New Collection
        gVarGroups = New Collection

        'create Default group
        clsVariablesG = New clsGroups
        clsVariablesG.varName = "Default"
        clsVariablesG.varDescription = "Default Variable Group"
        gVarGroups.Add(clsVariablesG)

        'create "User Defined Variables" group (CleanupVariables keeps its variables)
        clsVariablesG = New clsGroups
        clsVariablesG.varName = "User Defined Variables"
        clsVariablesG.varDescription = "Imported User Defined Variables"
        gVarGroups.Add(clsVariablesG)

        'create "Global Variables" group
        clsVariablesG = New clsGroups
        clsVariablesG.varName = "Global Variables"
        clsVariablesG.varDescription = "Imported Global Variables"
        gVarGroups.Add(clsVariablesG)

        'create "Local Variables" group
        clsVariablesG = New clsGroups
        clsVariablesG.varName = "Local Variables"
        clsVariablesG.varDescription = "Imported Local Variables"
        gVarGroups.Add(clsVariablesG)

        LoadDiagram(Nothing, True)

        gSelectedWorkflow = Nothing

        frmMain.lbWorkflows.Items.Clear()

        If Not ReadV6(strInifile, False) Then
            LogImport("")
            MessageBox.Show("Configuration does not appear to be valid!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The converted commands name the old numbered variables LV1..LV15 and GV1..GV15.
        ' They are created after the user defined ones, so a user defined variable of the same
        ' name is kept; the unused ones are removed by CleanupVariables.
        For intCC = 1 To 15
            If Not varExists("GV" & intCC.ToString) Then AddV6Variable("GV" & intCC.ToString, "Global Variables")
        Next
        For intCC = 1 To 15
            If Not varExists("LV" & intCC.ToString) Then AddV6Variable("LV" & intCC.ToString, "Local Variables")
        Next

        Return True

ErrorHandler:
        MessageBox.Show(Err.Description, "ImportV6", MessageBoxButtons.OK, MessageBoxIcon.Error)
        LogImport("")
        Return False
    End Function

    ''' <summary>
    ''' Imports the v6 shared configuration (fstp6shared.ini): shared workflows and shared user
    ''' defined variables are added to what ImportV6 read.
    ''' </summary>
    ''' <param name="strInifile">file to be imported</param>
    Friend Sub ImportV6shared(ByVal strInifile As String)
        Dim clsVariablesG As clsGroups
        Dim blnFound As Boolean = False

        On Error GoTo ErrorHandler

        LogImport("Importing shared configuration...")

        'create "Shared User Defined Variables" group (CleanupVariables keeps its variables)
        For Each clsVariablesG In gVarGroups
            If clsVariablesG.varName = "Shared User Defined Variables" Then blnFound = True
        Next
        If Not blnFound Then
            clsVariablesG = New clsGroups
            clsVariablesG.varName = "Shared User Defined Variables"
            clsVariablesG.varDescription = "Imported Shared User Defined Variables"
            gVarGroups.Add(clsVariablesG)
        End If

        ReadV6(strInifile, True)
        Exit Sub

ErrorHandler:
        MessageBox.Show(Err.Description, "ImportV6shared", MessageBoxButtons.OK, MessageBoxIcon.Error)
        LogImport("")
    End Sub

    ''' <summary>
    ''' Reads one v6 file into gConfiguration, the variables and gWorkflows. The layout is the one
    ''' ConfigurationLoad reads, except that commands, comments and the diagram use the v6 forms.
    ''' </summary>
    ''' <returns>True when the file has a [CONFIGURATION] block</returns>
    ''' <remarks>Errors are raised to the caller.</remarks>
    Private Function ReadV6(ByVal strInifile As String, ByVal bShared As Boolean) As Boolean
        Dim clsFlow As New clsWorkflow
        Dim clsVariables As clsVariable
        Dim udtComment As CommentType
        Dim arrFields() As String
        Dim strTemp As String
        Dim strKey As String
        Dim strValue As String
        Dim strBlock As String = ""
        Dim blnValid As Boolean = False

        ' Encoding.Default is the system ANSI code page, not UTF-8.
        Using fstImport As New StreamReader(strInifile, System.Text.Encoding.Default)
            Do Until fstImport.EndOfStream
                strTemp = fstImport.ReadLine
                If Regex.IsMatch(strTemp, "^\[") Then
                    strBlock = Regex.Replace(strTemp, "^\[(.+)\]$", "$1")
                    If strBlock = "CONFIGURATION" Then blnValid = True
                    ' Every other block is a workflow named after the block.
                    clsFlow = New clsWorkflow
                    clsFlow.Name = strBlock
                    clsFlow.isShared = bShared
                    ' Comments are kept from index 1, as SaveDiagram and Save2Ini use them.
                    ReDim clsFlow.Comments(0)
                    ' Blank lines, comment lines and lines starting with a space are skipped.
                ElseIf strBlock <> "" AndAlso Not Regex.IsMatch(strTemp, "^'|^;|^ |^$") Then
                    strKey = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$1").ToUpper
                    strValue = Regex.Replace(strTemp, "^([^=]+)=(.*)", "$2")

                    If strBlock = "CONFIGURATION" Then
                        Select Case strKey
                            Case "FILESCANTITLE" : If Not bShared Then gConfiguration.Title = strValue
                            Case "ENABLELOGGING" : If Not bShared Then gConfiguration.EnableLogging = CBool(strValue)
                            Case "AUTOLOGINTERNALCOMMANDS" : If Not bShared Then gConfiguration.AutoLogInternal = CBool(strValue)
                            Case "USERDEFINEDVARIABLE"
                                ' v6 had no variable groups: name]~[value]~[read-only]~[description
                                arrFields = Split(strValue, "]~[", -1, CompareMethod.Text)
                                clsVariables = New clsVariable
                                clsVariables.varName = arrFields(0)
                                clsVariables.varValue = arrFields(1)
                                clsVariables.varReadOnly = CBool(arrFields(2))
                                clsVariables.varDescription = arrFields(3)
                                If Not bShared Then
                                    clsVariables.varGroup = "User Defined Variables"
                                    gVariables.Add(clsVariables, clsVariables.varName)
                                ElseIf Not varExists(clsVariables.varName) Then
                                    ' A name may not be both local and shared, so the local
                                    ' variable of this daemon wins.
                                    clsVariables.varGroup = "Shared User Defined Variables"
                                    gVariablesShared.Add(clsVariables, clsVariables.varName)
                                End If
                        End Select
                    Else
                        Select Case strKey
                            Case "DESCRIPTION" : clsFlow.Description = strValue
                            Case "TRIGGER"
                                Select Case strValue
                                    Case "FILE" : clsFlow.Trigger = enumTrigger.eHotfolder
                                    Case "TIME" : clsFlow.Trigger = enumTrigger.eScheduled
                                End Select
                            Case "INTERVAL" : clsFlow.Interval = strValue
                            Case "RUNDAYS" : clsFlow.RunDays = strValue
                            Case "SCANDIRECTORY" : clsFlow.ScanDirectory = strValue
                            Case "INCLUDESUBDIR" : clsFlow.IncludeSubdir = CBool(strValue)
                            Case "INPUTFILTER" : clsFlow.InputFilter = strValue
                            Case "REJECTFILTER" : clsFlow.RejectFilter = strValue
                            Case "SKIPREJECTED" : If CBool(strValue) Then clsFlow.RejectedOption = enumRejectedOption.Skip
                            Case "REMOVEREJECTED" : If CBool(strValue) Then clsFlow.RejectedOption = enumRejectedOption.Remove
                            Case "MOVEREJECTED" : If CBool(strValue) Then clsFlow.RejectedOption = enumRejectedOption.Move
                            Case "MOVEREJECTEDDIRECTORY" : clsFlow.RejectedDirectory = strValue
                            Case "STABLETIMER" : clsFlow.StableTimer = CLng(strValue)
                            Case "SINGLEFILEHANDLING" : clsFlow.SingleFileHandling = CBool(strValue)
                            Case "COMMAND" : AddV6Command(clsFlow, strValue)
                            Case "COMMENT"
                                ' left]~[top]~[width]~[height]~[text]~[color, in the scale of the
                                ' v6 diagram
                                arrFields = Split(strValue, "]~[", -1, CompareMethod.Text)
                                udtComment = New CommentType
                                udtComment.lLeft = Int(CInt(arrFields(0)) / 3.2)
                                udtComment.lTop = Int(CInt(arrFields(1)) / 3.2)
                                udtComment.lWidth = Int(CInt(arrFields(2)) / 3.2)
                                udtComment.lHeight = Int(CInt(arrFields(3)) / 3.2)
                                udtComment.CommentText = Replace(arrFields(4), "}|{", ControlChars.NewLine)
                                udtComment.lColor = ConvertCommentColor(arrFields(5))
                                udtComment.lIndex = clsFlow.Comments.Length
                                ReDim Preserve clsFlow.Comments(udtComment.lIndex)
                                clsFlow.Comments(udtComment.lIndex) = udtComment
                            Case "DIAGRAM" : clsFlow.WorkflowDiagram = ConvertDiagram(strValue)
                            Case "CONNECTIONS" : clsFlow.WorkflowConnections = strValue
                            Case "ENABLED"
                                Select Case strValue
                                    Case "0" : clsFlow.Enabled = enumEnabled.eDisabled
                                    Case "1" : clsFlow.Enabled = enumEnabled.eEnabled
                                    Case "2" : clsFlow.Enabled = enumEnabled.eStandby
                                End Select
                                ' ENABLED is the last key of a workflow block.
                                clsFlow.Index = gWorkflows.Count + 1
                                gWorkflows.Add(clsFlow)
                        End Select
                    End If
                End If
            Loop
        End Using

        Return blnValid
    End Function

    ''' <summary>
    ''' Adds one v6 command record (name]~[tag]~[tooltip]~[parameters...) to the workflow, with
    ''' the parameters converted by ReorderCommandData.
    ''' </summary>
    Private Sub AddV6Command(ByVal clsFlow As clsWorkflow, ByVal strValue As String)
        Dim arrOld() As String = Split(strValue, "]~[", -1, CompareMethod.Text)
        Dim arrNew() As String

        With clsFlow
            .CommandsCounter += 1
            ' Commands is 1-based; slot 0 stays unused.
            ReDim Preserve .Commands(.CommandsCounter)
            ' The tag is the index the diagram and the connections refer to.
            .Commands(.CommandsCounter).iTag = CInt(arrOld(1))
            ' In tooltips ")~(" stands for a line break.
            .Commands(.CommandsCounter).Tooltip = Replace(arrOld(2), ")~(", vbCrLf)

            arrNew = ReorderCommandData(arrOld)
            If arrNew Is Nothing Then
                ' ReorderCommandData has reported the record as unreadable: the command keeps its
                ' name and place with no parameters, so it shows as not set up.
                .Commands(.CommandsCounter).Command = arrOld(0)
                .Commands(.CommandsCounter).Data = ""
            Else
                .Commands(.CommandsCounter).Command = arrNew(0)
                .Commands(.CommandsCounter).Data = InitNewCommands(arrNew)
            End If
        End With
    End Sub

    Private Sub AddV6Variable(ByVal strName As String, ByVal strGroup As String)
        Dim clsVariables As New clsVariable

        clsVariables.varName = strName
        clsVariables.varValue = ""
        clsVariables.varReadOnly = False
        clsVariables.varGroup = strGroup
        clsVariables.varDescription = "Created by import"
        gVariables.Add(clsVariables, clsVariables.varName)
    End Sub

#End Region

End Module
