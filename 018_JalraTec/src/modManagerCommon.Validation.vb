' Checks the loaded workflows before they are used, and rebuilds the user-defined variable
' collections from the editor grids. ValidateWorkflows goes through each workflow's commands and
' splits each command's data into fields. CheckScanner then confirms that every referenced
' workflow name exists, and ValidateVariable checks a hotfolder workflow's paths and filters. A
' failure opens frmValidate and, unless the user ignores it, selects the offending workflow and
' diagram node through SetWorkflow. CheckSaveUserDefinedVariables refills gVariables or
' gVariablesShared row by row, with CheckUserVar rejecting names that are reserved, malformed or
' already present. SetWorkflow, SelectWorkflow, WorkflowClear and WorkflowRefresh switch the
' diagram editor between workflows by saving and loading diagrams.
Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions

Partial Module modManagerCommon

    ''' <summary>
    ''' Returns True when validation is switched off, when every check passes, or when the user
    ''' chooses ignore on a workflow-reference problem. Returns False when the user does not ignore
    ''' a problem; in that case the editor is left showing the offending workflow.
    ''' </summary>
    Private Function ValidateWorkflows() As Boolean
        Dim strCommands() As String
        Dim iCommands As Integer
        Dim iTag As Integer
        ' Kept at module scope so the MISSING_SCANNER block can still reach the workflow, the
        ' command name, strID and iTag of the failing check after the GoTo.
        Dim eWF As clsWorkflow
        Dim strCommand As String
        Dim strID As String
        Dim lNode As Object = Nothing
        Dim strName As String
        Dim strType As String

        On Error GoTo PROC_ERR

        ' With validation disabled in the configuration, nothing is inspected and saving or
        ' running is never blocked here.
        If gConfiguration.Validation = False Then Return True

        For Each eWF In gWorkflows
            strName = eWF.Name

            For iCommands = 1 To eWF.CommandsCounter
                strCommand = eWF.Commands(iCommands).Command

                ' A leading "!" is removed, so "!ForEach" is matched by the same Case as
                ' "ForEach". An empty command string throws here and ends in the error box.
                If strCommand.Substring(0, 1) = "!" Then
                    strCommand = strCommand.Substring(1, strCommand.Length - 1)
                End If

                ' iTag links the command to its diagram node; MISSING_SCANNER uses it to select
                ' the node whose CommandIndex matches.
                iTag = eWF.Commands(iCommands).iTag

                If Not eWF.Commands(iCommands).Data Is Nothing Then
                    ' The data holds fields separated by "]|[". For example, "WORKFLOW]|[Import"
                    ' splits into ("WORKFLOW", "Import"), so for ErrorAction field 0 is the target
                    ' kind and field 1 the name that gets checked.
                    strCommands = Split(eWF.Commands(iCommands).Data, "]|[", -1, CompareMethod.Text)

                    ' Each Case knows where its command keeps a target workflow name and which
                    ' field says that the name is a workflow. Names are looked up only when that
                    ' marker holds.
                    Select Case strCommand
                        Case "ErrorAction"
                            If strCommands.Length >= 2 Then
                                strID = strCommands(1)

                                If strCommands(0) = "WORKFLOW" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        Case "ForNext"
                            If strCommands.Length >= 5 Then
                                strID = strCommands(4)

                                If strCommands(3) = "WORKFLOW" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        Case "ForEach"
                            If strCommands.Length >= 2 Then
                                strID = strCommands(1)

                                If strCommands(0) = "WORKFLOW" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        Case "IfThenElse"
                            ' IfThenElse has two branches, each with a "True" flag followed by a
                            ' workflow name: fields 3 and 4 for the first branch, fields 10 and 11
                            ' for the second. Both are read only when there are at least 12
                            ' fields.
                            If strCommands.Length >= 12 Then
                                strID = strCommands(4)

                                If strCommands(3) = "True" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length >= 12 Then
                                strID = strCommands(11)

                                If strCommands(10) = "True" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        Case "ForkWorkflow"
                            If strCommands.Length >= 1 Then
                                strID = strCommands(0)

                                If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                            End If

                        Case "DoWhile"
                            If strCommands.Length >= 8 Then
                                strID = strCommands(4)
                                strType = strCommands(7)

                                If strType = "WORKFLOW" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        ' SelectCase data is laid out in groups of four fields. For group k, field
                        ' 4k+1 must be non-empty and field 4k+2 must not start with "PLUGIN"
                        ' before the name in field 4k+3 is checked. For example, the second group
                        ' uses fields 5, 6 and 7.
                        Case "SelectCase"
                            If strCommands.Length > 2 Then
                                strID = strCommands(3)

                                If strCommands(1) <> "" And Left(strCommands(2), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 6 Then
                                strID = strCommands(7)

                                If strCommands(5) <> "" And Left(strCommands(6), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 10 Then
                                strID = strCommands(11)

                                If strCommands(9) <> "" And Left(strCommands(10), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 14 Then
                                strID = strCommands(15)

                                If strCommands(13) <> "" And Left(strCommands(14), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 18 Then
                                strID = strCommands(19)

                                If strCommands(17) <> "" And Left(strCommands(18), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 22 Then
                                strID = strCommands(23)

                                If strCommands(21) <> "" And Left(strCommands(22), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            If strCommands.Length > 26 Then
                                strID = strCommands(27)

                                If strCommands(25) <> "" And Left(strCommands(26), 6) <> "PLUGIN" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                            ' The last target, at fields 30 and 31, has no preceding value field
                            ' to test. It is skipped when field 30 is a "PLUGIN…" entry or
                            ' "DISABLED".
                            If strCommands.Length > 30 Then
                                strID = strCommands(31)

                                If Left(strCommands(30), 6) <> "PLUGIN" And strCommands(30) <> "DISABLED" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                        Case "SetWorkflow"
                            If strCommands.Length >= 2 Then
                                strID = strCommands(1)

                                If strCommands(0) = "OTHER" Then
                                    If CheckScanner(strID) = False Then GoTo MISSING_SCANNER
                                End If
                            End If

                    End Select
                End If
            Next

            ' Only hotfolder-triggered workflows have their directories and filters scanned for
            ' undefined <variables>. Choosing ignore on one property lets the checks go on to the
            ' next one.
            If eWF.Trigger = enumTrigger.eHotfolder Then
                If ValidateVariable(eWF.Name, "Hotfolder", eWF.ScanDirectory) = False Then
                    If frmValidate.isIgnored = False Then Return False
                End If

                If ValidateVariable(eWF.Name, "Input filter", eWF.InputFilter) = False Then
                    If frmValidate.isIgnored = False Then Return False
                End If

                If ValidateVariable(eWF.Name, "Reject filter", eWF.RejectFilter) = False Then
                    If frmValidate.isIgnored = False Then Return False
                End If

                If ValidateVariable(eWF.Name, "Rejected Directory", eWF.RejectedDirectory) = False Then
                    If frmValidate.isIgnored = False Then Return False
                End If
            End If
        Next

        Return True

' Every failed workflow-name check from the Select Case arrives here. The dialog is filled with
' the workflow, the command and the name that could not be found.
MISSING_SCANNER:
        frmValidate.lblWorkflow.Text = strName
        frmValidate.lblOption1.Visible = True
        frmValidate.lblOption2.Visible = False
        frmValidate.lblCommand.Text = strCommand
        frmValidate.lblProblem.Text = "Invalid ForkWorkflow: " & strID
        frmValidate.ShowDialog()

        ' Ignoring returns True straight away, so the remaining commands and workflows in this run
        ' are not examined.
        If frmValidate.isIgnored = True Then Return True

        frmMain.navMain.SelectedPage = frmMain.navWorkflowScript
        frmMain.lbWorkflows.SelectedItems.Clear()
        ' List items are keyed by the workflow's Index as a string, so the same key both selects
        ' the item and scrolls it into view.
        frmMain.lbWorkflows.SelectedItems.Add(frmMain.lbWorkflows.Items(eWF.Index.ToString))
        frmMain.lbWorkflows.Items(eWF.Index.ToString).EnsureVisible()

        ' SetWorkflow loads this workflow's diagram, so its nodes exist before the loop below
        ' searches them.
        SetWorkflow(eWF.Index)

        For Each lNode In frmMain.diaWorkflow.Nodes
            If TypeOf lNode Is IconNode Then
                If lNode.CommandIndex = iTag Then
                    lNode.Selected = True
                    frmMain.dvWorkflow.BringIntoView(lNode)
                    Exit For
                End If
            End If
        Next

        Return False

' After the message box, control reaches End Function without a Return, so the function yields its
' default value, False.
PROC_ERR:
        MessageBox.Show(Err.Description, "Validate Workflows", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Returns True when every &lt;name&gt; token in strData is a system variable or a defined
    ''' local or shared user variable. On the first undefined token it shows frmValidate and returns
    ''' False; the caller then reads isIgnored.
    ''' </summary>
    Private Function ValidateVariable(ByVal strName As String, ByVal strProperty As String, ByVal strData As String) As Boolean
        Dim strVar As String

        On Error GoTo PROC_ERR

        ' The leading ".*" is greedy, so the token taken is the last one in the string. For
        ' "C:\<ROOT>\<DAY>" the first pass takes "<DAY>", and once it is removed the next pass
        ' takes "<ROOT>". The loop ends when no <…> token is left.
        While Regex.IsMatch(strData, ".*(<[^<>]+>).*")
            strVar = Regex.Replace(strData, ".*(<[^<>]+>).*", "$1")

            If isSystemVariable(strVar) = False Then
                ' The angle brackets are stripped before the lookup because the user variable
                ' collections are keyed by the bare name: "<DAY>" is looked up as "DAY".
                If LocalUserVarTest(strVar.Substring(1, strVar.Length - 2)) = False And SharedUserVarTest(strVar.Substring(1, strVar.Length - 2)) = False Then
                    frmValidate.lblWorkflow.Text = strName
                    frmValidate.lblOption1.Visible = False
                    frmValidate.lblOption2.Visible = True
                    frmValidate.lblCommand.Text = strProperty
                    frmValidate.lblProblem.Text = "Undefined Variable: " & strVar
                    frmValidate.ShowDialog()

                    Return False
                End If
            End If

            ' The escaped variable text is used as a regex pattern and every occurrence is removed, so a
            ' variable used twice is checked once. A Nothing strData throws and ends in the error
            ' box, returning False.
            strData = Regex.Replace(strData, Regex.Escape(strVar), "")
        End While

        Return True

PROC_ERR:
        MessageBox.Show(Err.Description, "ValidateVariable", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

    ''' <summary>
    ''' Expects the name with its angle brackets. The GlobalVarList entries are compared
    ''' case-insensitively, so "&lt;day&gt;" matches a "&lt;DAY&gt;" entry.
    ''' </summary>
    Private Function isSystemVariable(ByVal strVarname As String) As Boolean
        Dim strGlobalVar As String

        For Each strGlobalVar In GlobalVarList
            If strVarname.ToUpper = strGlobalVar.ToUpper Then Return True
        Next

        ' Any name starting with one of these four prefixes counts as a system variable, whatever
        ' follows the underscore, and no user variable may take such a name.
        If Left(strVarname, 4).ToUpper = "<RE_" Then Return True
        If Left(strVarname, 4).ToUpper = "<SF_" Then Return True
        If Left(strVarname, 4).ToUpper = "<MF_" Then Return True
        If Left(strVarname, 4).ToUpper = "<OF_" Then Return True

        Return False
    End Function

    ''' <summary>
    ''' A name containing "&lt;" holds a variable and is accepted without lookup. Any other name
    ''' must equal a workflow's Name exactly (case-sensitive); gWorkflows is walked from 1 because
    ''' the collection is one-based.
    ''' </summary>
    Private Function CheckScanner(ByVal strName As String) As Boolean
        Dim i As Integer

        On Error Resume Next

        If strName.Contains("<") Then Return True

        For i = 1 To gWorkflows.Count
            If gWorkflows(i).Name = strName Then Return True
            CheckScanner = True
        Next i

        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the chosen collection from scratch out of its grid. The other collection is left as
    ''' it is, so CheckUserVar can still reject a name that is already used on the other side.
    ''' </summary>
    Friend Function CheckSaveUserDefinedVariables(ByVal sharedOption As UserDefType) As Boolean
        Dim strValue As String
        Dim strName As String
        Dim strGroup As String
        Dim strDescription As String
        Dim bReadOnly As Boolean
        Dim aNewVariable As clsVariable
        Dim aDataGridRow As DataGridViewRow

        On Error GoTo PROC_ERR

        Select Case sharedOption
            Case UserDefType.optLocal
                ' Rows are added one after another, so a later row that repeats an earlier row's
                ' name is caught by LocalUserVarTest in CheckUserVar before Collection.Add could
                ' throw on the duplicate key.
                gVariables = New Collection

                For Each aDataGridRow In frmMain.gridVariables.Rows
                    ' Appending "" turns an empty cell value into an empty string, so rows without
                    ' a name are skipped instead of failing.
                    If aDataGridRow.Cells("colName").Value & "" <> "" Then
                        aNewVariable = New clsVariable
                        strName = aDataGridRow.Cells("colName").Value & ""

                        If CheckUserVar(strName, UserDefType.optLocal) Then
                            aNewVariable.varName = aDataGridRow.Cells("colName").Value & ""
                            strValue = aDataGridRow.Cells("colValue").Value & ""
                            aNewVariable.varValue = strValue
                            strGroup = aDataGridRow.Cells("colGroup").Value & ""
                            aNewVariable.varGroup = strGroup
                            ' With Option Strict Off the cell value is converted to Boolean
                            ' implicitly. A value that cannot be converted raises an error and
                            ' ends in the PROC_ERR message box.
                            bReadOnly = aDataGridRow.Cells("colReadOnly").Value
                            aNewVariable.varReadOnly = bReadOnly
                            strDescription = aDataGridRow.Cells("colDescription").Value & ""
                            aNewVariable.varDescription = strDescription
                            gVariables.Add(aNewVariable, aNewVariable.varName)
                        Else
                            ' On an invalid name the rows before it are already in the new
                            ' collection and the rest are not. The grid is then focused with the
                            ' bad row selected and in edit mode, and the function returns False.
                            frmMain.navMain.SelectedPage = frmMain.navDaemonVariables
                            frmMain.gridVariables.Focus()
                            frmMain.gridVariables.ClearSelection()
                            aDataGridRow.Selected = True
                            frmMain.gridVariables.BeginEdit(False)
                            Return False
                        End If
                    End If
                Next
            Case UserDefType.optShared
                gVariablesShared = New Collection

                For Each aDataGridRow In frmMain.gridSharedVariables.Rows
                    If aDataGridRow.Cells("colSharedName").Value & "" <> "" Then
                        strName = aDataGridRow.Cells("colSharedName").Value & ""

                        If CheckUserVar(strName, UserDefType.optShared) Then
                            aNewVariable = New clsVariable
                            aNewVariable.varName = aDataGridRow.Cells("colSharedName").Value & ""
                            strValue = aDataGridRow.Cells("colSharedValue").Value & ""
                            aNewVariable.varValue = strValue
                            strGroup = aDataGridRow.Cells("colSharedGroup").Value & ""
                            aNewVariable.varGroup = strGroup
                            bReadOnly = aDataGridRow.Cells("colSharedReadOnly").Value
                            aNewVariable.varReadOnly = bReadOnly
                            strDescription = aDataGridRow.Cells("colSharedDescription").Value & ""
                            aNewVariable.varDescription = strDescription
                            gVariablesShared.Add(aNewVariable, aNewVariable.varName)
                        Else
                            ' Shared variables sit on a sub-page of the preferences page, so both
                            ' navigation levels are set before the row is selected.
                            frmMain.navMain.SelectedPage = frmMain.navPrefs
                            frmMain.navPrefsMain.SelectedPage = frmMain.navSharedVariables
                            frmMain.gridSharedVariables.Focus()
                            frmMain.gridSharedVariables.ClearSelection()
                            aDataGridRow.Selected = True
                            frmMain.gridSharedVariables.BeginEdit(False)
                            Return False
                        End If
                    End If
                Next
        End Select

        Return True

PROC_ERR:
        MessageBox.Show(Err.Description, "CheckSaveUserdefinedVariables", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Returns True only for a name that is not reserved, contains none of the listed characters,
    ''' and exists in neither the local nor the shared collection. Each rejection shows its own
    ''' message before False is returned.
    ''' </summary>
    Private Function CheckUserVar(ByVal varName As String, ByVal sharedOption As UserDefType) As Boolean
        Dim i As Integer
        Dim strIllegalCharacters As String

        On Error GoTo PROC_ERR

        If isSystemVariable("<" & varName & ">") = True Then
            MessageBox.Show("Variable <" & varName & "> is a reserved internal variable!", "Invalid Variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Chr(34) adds the double quote. A space gets its own message, while every other
            ' listed character is named in the message text.
            strIllegalCharacters = " !@%^&*()+={[}]|\:;" & Chr(34) & "',./?`~<>"

            For i = 1 To strIllegalCharacters.Length
                If varName.Contains(strIllegalCharacters.Substring(i - 1, 1)) Then
                    If strIllegalCharacters.Substring(i - 1, 1) <> " " Then
                        MessageBox.Show("Variable " & varName & " contains an illegal character: " & strIllegalCharacters.Substring(i - 1, 1), "Invalid Variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        MessageBox.Show("Variable-name may NOT contain a space!", "Invalid Variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    ' Only the first illegal character found is reported; the jump also skips the
                    ' existence checks.
                    GoTo TNext
                End If
            Next

            If LocalUserVarTest(varName) Then
                MessageBox.Show("Variable " & varName & " already exists!", "Invalid Variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf SharedUserVarTest(varName) Then
                MessageBox.Show("Variable " & varName & " already exists!", "Invalid Variable", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Return True
            End If
        End If

TNext:
        Select Case sharedOption
            Case UserDefType.optLocal
            Case UserDefType.optShared
        End Select

        Return False

PROC_ERR:
        MessageBox.Show(Err.Description, "CheckUservar", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function

    ''' <summary>
    ''' Collection.Item throws for a missing key; the handler turns that into False, so this serves
    ''' as an existence test. The value read is not used.
    ''' </summary>
    Private Function LocalUserVarTest(ByVal strVarname As String) As Boolean
        Dim strValue As String

        On Error GoTo ERR_VARIABLE

        strValue = gVariables.Item(strVarname).varValue

        Return True

ERR_VARIABLE:
        Return False
    End Function

    ''' <summary>
    ''' Works like LocalUserVarTest but looks in gVariablesShared.
    ''' </summary>
    Private Function SharedUserVarTest(ByVal strVarname As String) As Boolean
        Dim strValue As String

        On Error GoTo PROC_ERR

        strValue = gVariablesShared.Item(strVarname).varValue

        Return True

PROC_ERR:
        Return False
    End Function

    ''' <summary>
    ''' Saves the diagram of the current workflow, if there is one, before loading the workflow
    ''' whose Index equals iIndex.
    ''' </summary>
    Friend Sub SetWorkflow(ByVal iIndex As Integer)
        Dim State As Boolean

        On Error GoTo PROC_ERR

        ' The changed flag is captured before saving and loading, then restored at the end. As a
        ' result, switching workflows leaves the document's changed state exactly as it was before
        ' the switch.
        State = gDocument.isChanged

        If gSelectedWorkflow Is Nothing = False Then SaveDiagram()

        gSelectedWorkflow = SelectWorkflow(iIndex)

        If gSelectedWorkflow Is Nothing = False Then
            LoadDiagram(gSelectedWorkflow, False)

            If gConfiguration.LogDirectory <> "" Then
                ' The log path is LogDirectory\DaemonNN\year\month\day\<workflow name>.log, using
                ' the current date, with the instance number, month and day padded to two digits.
                ' For example, instance "3" becomes "Daemon03" and month 7 becomes "07".
                gLogfile = gConfiguration.LogDirectory & "\Daemon" & dInstance.PadLeft(2, "0"c) & "\" & DateTime.Now.Year.ToString & "\" & DateTime.Now.Month.ToString.PadLeft(2, "0"c) & "\" & DateTime.Now.Day.ToString.PadLeft(2, "0"c) & "\" & gSelectedWorkflow.Name & ".log"

                ' The log viewer is reinitialised only when it is the visible page, so it shows
                ' the new workflow's log.
                If frmMain.navMain.SelectedPage.Text = "LogViewer" Then LogInit()
            End If
        End If

        SetButtonState()

        If State Then
            gDocument.Changed()
        Else
            gDocument.Reset()
        End If

        Exit Sub

PROC_ERR:
        MessageBox.Show(Err.Description, "SetWorkflow", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Returns the first workflow whose Index equals iIndex, or Nothing when none matches. Late
    ''' binding through Object lets eWF.Index be read without a cast.
    ''' </summary>
    Friend Function SelectWorkflow(ByVal iIndex As Integer) As clsWorkflow
        Dim eWF As Object

        For Each eWF In gWorkflows
            If eWF.Index = iIndex Then Return eWF
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Needs gSelectedWorkflow to be set, because its diagram strings are emptied directly after
    ''' the canvas is cleared with LoadDiagram(Nothing, False).
    ''' </summary>
    Friend Sub WorkflowClear()
        If MessageBox.Show("Are you sure you want to clear the workflow?", "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            LoadDiagram(Nothing, False)
            gSelectedWorkflow.WorkflowConnections = ""
            gSelectedWorkflow.WorkflowDiagram = ""
            gDocument.Changed()
        End If
    End Sub

    ''' <summary>
    ''' Saving first writes the canvas back to the selected workflow, so the reload shows the
    ''' current edits rather than the last stored diagram.
    ''' </summary>
    Friend Sub WorkflowRefresh()
        SaveDiagram()
        LoadDiagram(gSelectedWorkflow, False)
    End Sub

End Module
