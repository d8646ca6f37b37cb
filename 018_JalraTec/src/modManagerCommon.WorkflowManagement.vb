' Deletes, enables, disables and renames workflows, and checks proposed workflow names, working on
' the shared gWorkflows collection, the frmMain workflow list and the diaWorkflow diagram. Delete
' and rename act on the list's current selection, and rename reads gSelectedWorkflow as the
' workflow behind that selection. A rename rewrites every reference to the old name in two places:
' the CommandData of diagram nodes through UpdateIconNode, and the stored command data of every
' workflow through UpdateWorkflowName. Both split and rejoin fields on the "]|[" separator. Enable
' and disable only change how selected diagram nodes look: colour, strikeout and a "!" label
' prefix. Each Friend routine traps runtime errors and reports them in a message box titled with
' its own name.
Partial Module modManagerCommon

    'clsWorkflow Object Pointer

    '==================================================================
    ' Workflow Variables
    '==================================================================

    '==================================================================
    ' Document Variables 
    '==================================================================

    '==================================================================
    ' User Defined Types
    '==================================================================

#Region "Workflow Management"

    Friend Sub WorkflowDelete(Optional ByVal bSilent As Boolean = False)

        'PURPOSE : This Function deletes the selected Workflows from workflow collection
        'PARAMETER: bSilent as Boolean - [True] delete without confirmation
        'RETURNS : Nothing

        On Error GoTo L1

        Dim iCount As Integer
        Dim MyLbi As LidorSystems.IntegralUI.Lists.ListBoxItem
        Dim oWorkflow As clsWorkflow

        ' The confirmation wording depends on the selection count. With exactly one item, the
        ' prompt names gSelectedWorkflow, so that variable is expected to match the selected item.
        ' With zero or several items, the plural prompt is shown, and for zero the loop below then
        ' removes nothing.
        If Not bSilent Then
            If frmMain.lbWorkflows.SelectedItems.Count = 1 Then
                If MessageBox.Show("Are you sure you want to delete workflow [" & gSelectedWorkflow.Name & "]?", "Delete Workflow", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Are you sure you want to delete the selected workflows?", "Delete Workflows", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        MyLbi = New LidorSystems.IntegralUI.Lists.ListBoxItem
        Dim wName As String = ""
delNext:
        ' Each selected list item's Key is resolved to a workflow through SelectWorkflow. The
        ' first entry in gWorkflows with the same Name is then removed by its 1-based index.
        For Each MyLbi In frmMain.lbWorkflows.SelectedItems
            With MyLbi
                oWorkflow = SelectWorkflow(.Key)
                If oWorkflow IsNot Nothing Then
                    For iCount = 1 To gWorkflows.Count
                        If gWorkflows.Item(iCount).Name = oWorkflow.Name Then
                            gWorkflows.Remove(iCount)
                            ' Jumping back to delNext leaves the index loop as soon as an entry is
                            ' removed, so iCount never runs on against a collection that has just
                            ' shrunk. The outer For Each then starts again from the first selected
                            ' item.
                            GoTo delNext
                        End If
                    Next iCount
                End If
            End With
        Next MyLbi
        ' The selection is cleared before the diagram and list are reloaded, so nothing afterwards
        ' refers to a workflow that has just been deleted.
        gSelectedWorkflow = Nothing

        LoadDiagram(Nothing, False)
        LoadWorkflows("")
        ' When workflows remain, the first list item is selected. prevSelItem is cleared first, so
        ' that selection starts with no earlier item recorded.
        If gWorkflows.Count > 0 Then
            frmMain.prevSelItem = Nothing
            frmMain.lbWorkflows.SelectedItem = frmMain.lbWorkflows.Items.Item(0)
        End If
        gDocument.Changed()
        SetButtonState()

        Exit Sub

' An error here leaves every removal made before it in place. The reload, the change mark and the
' button update are then skipped.
L1:
        MessageBox.Show(Err.Description, "WorkflowDelete", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Friend Sub WorkflowEnable()

        'PURPOSE : This Function Enables the selected commands in the Workflow diagram
        'PARAMETER: None
        'RETURNS : Nothing

        On Error GoTo L0

        ' Declared as Object, so Command, Label, TextColor and the other members below are bound
        ' late, at run time, after the IconNode type test.
        Dim MyIcn As Object

        For Each MyIcn In frmMain.diaWorkflow.Selection.Items
            If TypeOf MyIcn Is IconNode Then
                ' The "root" node is never restyled. Every other selected IconNode gets its label
                ' rebuilt from Command, so a "!" prefix added by WorkflowDisable is dropped.
                If MyIcn.Command <> "root" Then
                    MyIcn.Label = MyIcn.Command
                    ' Enabled nodes are black when IsSetup reports true for the node and blue
                    ' otherwise. This is the opposite of the red strikeout style used by
                    ' WorkflowDisable.
                    If IsSetup(MyIcn) Then
                        MyIcn.TextColor = Brushes.Black
                    Else
                        MyIcn.TextColor = Brushes.Blue
                    End If
                    MyIcn.Strikeout = False
                    MyIcn.Label = MyIcn.Command
                    ' With gShowIdent set, the command index is appended. For example, Command
                    ' "ForEach" with CommandIndex 3 gives the label "ForEach:3".
                    If gShowIdent Then
                        With MyIcn
                            .Label = .Label & ":" & MyIcn.CommandIndex.ToString
                        End With
                    End If
                End If
            End If
        Next MyIcn

        Exit Sub
L0:

        MessageBox.Show(Err.Description, "WorkflowEnable", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Friend Sub WorkflowDisable()

        'PURPOSE : This Function Disables the selected commands in the Workflow diagram
        'PARAMETER: None
        'RETURNS : Nothing

        On Error GoTo L0

        Dim MyIcn As Object

        For Each MyIcn In frmMain.diaWorkflow.Selection.Items
            If TypeOf MyIcn Is IconNode Then
                ' As in WorkflowEnable, "root" is skipped. The disabled look is red text,
                ' strikeout and a "!" before the command. Only the label changes, not Command
                ' itself.
                If MyIcn.Command <> "root" Then
                    MyIcn.Label = MyIcn.Command
                    MyIcn.TextColor = Brushes.Red
                    MyIcn.Strikeout = True
                    MyIcn.Label = "!" & MyIcn.Command
                    ' With gShowIdent set, Command "ForEach" and CommandIndex 3 give the label
                    ' "!ForEach:3".
                    If gShowIdent Then
                        With MyIcn
                            .Label = .Label & ":" & MyIcn.CommandIndex.ToString
                        End With
                    End If
                End If
            End If
        Next MyIcn

        Exit Sub
L0:

        MessageBox.Show(Err.Description, "WorkflowDisable", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Friend Sub WorkflowRename(Optional ByVal strNewName As String = "")

        'PURPOSE : This Function renames selected Workflow
        'PARAMETER: strNewName as String - proposed new name
        'RETURNS : Nothing

        On Error GoTo L0

        ' Renaming works on a single workflow only, so a multiple selection ends the call
        ' silently.
        If frmMain.lbWorkflows.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        ' An empty argument means the first call. The current name then becomes the default text
        ' of the prompt. On a re-prompt, the rejected input is passed in instead.
        If strNewName = "" Then
            strNewName = gSelectedWorkflow.Name
        End If

        ' Separators are edited in their own dialog, which sets name and description together.
        ' This branch skips the name check, leaves command references untouched and returns
        ' without calling gDocument.Changed.
        If gSelectedWorkflow.Enabled = enumEnabled.eSeparator Then
            frmSeparatorProperties.txtData.Text = strNewName
            frmSeparatorProperties.txtDescription.Text = gSelectedWorkflow.Description
            frmSeparatorProperties.ShowDialog()
            If Not frmSeparatorProperties.iCanceled Then
                gSelectedWorkflow.Name = frmSeparatorProperties.strName
                gSelectedWorkflow.Description = frmSeparatorProperties.strDescription
                frmMain.lbWorkflows.SelectedItem.Content = CreateItemContent(gSelectedWorkflow, frmMain.tsMainFileQueues.Checked)
            End If
            Exit Sub
        End If

        ' A False result from GetUserInput ends the rename. Otherwise the text entered is read
        ' from gUserInput.
        If Not GetUserInput("Rename Workflow", "Name :", strNewName) Then
            Exit Sub
        End If

        ' An unchanged name needs no work.
        If gUserInput = gSelectedWorkflow.Name Then
            Exit Sub
        End If

        ' A change of case only, for example "Load" to "LOAD", skips WorkflowCheckName. That check
        ' would otherwise find the workflow's own name and reject the new one as a duplicate.
        If gUserInput.ToUpper = gSelectedWorkflow.Name.ToUpper OrElse WorkflowCheckName(gUserInput) Then
            Dim iCount As Integer
            Dim cData() As String
            Dim oWorkflow As clsWorkflow
            ' The old name is kept so the two passes below can find every command field that still
            ' refers to it.
            Dim strOldName As String = gSelectedWorkflow.Name
            gSelectedWorkflow.Name = gUserInput

            frmMain.lbWorkflows.SelectedItem.Content = CreateItemContent(gSelectedWorkflow, frmMain.tsMainFileQueues.Checked)

            Dim MyIcn As Object
            ' First pass: every IconNode in the diagram, not just the selected ones, has its
            ' CommandData searched for the old name.
            For Each MyIcn In frmMain.diaWorkflow.Nodes
                If TypeOf MyIcn Is IconNode Then
                    If MyIcn.Command <> "root" Then
                        ' Limit -1 keeps every field. The "]|[" delimiter contains no letters, so
                        ' CompareMethod.Text splits exactly as a binary compare would.
                        cData = Split(MyIcn.CommandData, "]|[", -1, CompareMethod.Text)
                        Dim strCommand As String = MyIcn.Command
                        ' Each command keeps the referenced workflow name at a fixed field
                        ' position: DoWhile and ForNext at 4, ErrorAction, ForEach and SetWorkflow
                        ' at 1, ForkWorkflow at 0, IfThenElse at 4 and 10. A field is replaced
                        ' only when it equals the old name as a whole. The data must hold at least
                        ' that many fields, or the index error jumps to L0 after the name has
                        ' already changed.
                        Select Case strCommand
                            Case "DoWhile"
                                If cData(4) = strOldName Then
                                    cData(4) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "ErrorAction"
                                If cData(1) = strOldName Then
                                    cData(1) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "ForEach"
                                If cData(1) = strOldName Then
                                    cData(1) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "ForNext"
                                If cData(4) = strOldName Then
                                    cData(4) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "ForkWorkflow"
                                If cData(0) = strOldName Then
                                    cData(0) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "IfThenElse"
                                If cData(4) = strOldName Then
                                    cData(4) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                                ' Both IfThenElse fields are tested independently. If both hold
                                ' the old name, UpdateIconNode runs twice, and the second write
                                ' carries both changes because it rebuilds from the whole cData.
                                If cData(10) = strOldName Then
                                    cData(10) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            Case "SetWorkflow"
                                If cData(1) = strOldName Then
                                    cData(1) = gUserInput
                                    Call UpdateIconNode(MyIcn, cData)
                                End If
                            ' SelectCase holds up to eight pairs of fields: a type field at 2, 6,
                            ' 10 and so on up to 30, each followed by its value. The value is
                            ' treated as a workflow name only when its type field marks it as a
                            ' workflow, so cData needs at least 32 fields.
                            Case "SelectCase"
                                If cData(2) <> "" Then
                                    ' A type field shorter than 8 characters simply does not
                                    ' match. Here
                                    ' the field must start with WORKFLOW, while the
                                    ' stored-workflow loop below accepts it anywhere in the field.
                                    If cData(2).StartsWith("WORKFLOW") Then
                                        If cData(3) = strOldName Then
                                            cData(3) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(6) <> "" Then
                                    If cData(6).StartsWith("WORKFLOW") Then
                                        If cData(7) = strOldName Then
                                            cData(7) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(10) <> "" Then
                                    If cData(10).StartsWith("WORKFLOW") Then
                                        If cData(11) = strOldName Then
                                            cData(11) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(14) <> "" Then
                                    If cData(14).StartsWith("WORKFLOW") Then
                                        If cData(15) = strOldName Then
                                            cData(15) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(18) <> "" Then
                                    If cData(18).StartsWith("WORKFLOW") Then
                                        If cData(19) = strOldName Then
                                            cData(19) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(22) <> "" Then
                                    If cData(22).StartsWith("WORKFLOW") Then
                                        If cData(23) = strOldName Then
                                            cData(23) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(26) <> "" Then
                                    If cData(26).StartsWith("WORKFLOW") Then
                                        If cData(27) = strOldName Then
                                            cData(27) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                                If cData(30) <> "" Then
                                    If cData(30).StartsWith("WORKFLOW") Then
                                        If cData(31) = strOldName Then
                                            cData(31) = gUserInput
                                            Call UpdateIconNode(MyIcn, cData)
                                        End If
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next MyIcn

            oWorkflow = New clsWorkflow
            ' Second pass: the stored commands of every workflow, including the renamed one, are
            ' searched with the same field map, using the 1-based range 1 to CommandsCounter.
            For Each oWorkflow In gWorkflows
                For iCount = 1 To oWorkflow.CommandsCounter
                    cData = Split(oWorkflow.Commands(iCount).Data, "]|[", -1, CompareMethod.Text)
                    Dim strCommand As String = oWorkflow.Commands(iCount).Command
                    ' A leading "!" is stripped before matching, so a command stored as "!ForEach"
                    ' is still handled as "ForEach".
                    If strCommand.Substring(0, 1) = "!" Then
                        strCommand = strCommand.Substring(1, strCommand.Length - 1)
                    End If
                    ' Matches are written back to the workflow's stored command through
                    ' UpdateWorkflowName, which rebuilds the Data string from the full cData.
                    Select Case strCommand
                        Case "DoWhile"
                            If cData(4) = strOldName Then
                                cData(4) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "ErrorAction"
                            If cData(1) = strOldName Then
                                cData(1) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "ForEach"
                            If cData(1) = strOldName Then
                                cData(1) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "ForNext"
                            If cData(4) = strOldName Then
                                cData(4) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "ForkWorkflow"
                            If cData(0) = strOldName Then
                                cData(0) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "IfThenElse"
                            If cData(4) = strOldName Then
                                cData(4) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                            If cData(10) = strOldName Then
                                cData(10) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        ' SetWorkflow holds the workflow name in field 1, as in the diagram loop
                        ' above.
                        Case "SetWorkflow"
                            If cData(1) = strOldName Then
                                cData(1) = gUserInput
                                Call UpdateWorkflowName(oWorkflow, iCount, cData)
                            End If
                        Case "SelectCase"
                            If cData(2) <> "" Then
                                If cData(2).Contains("WORKFLOW") Then
                                    If cData(3) = strOldName Then
                                        cData(3) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(6) <> "" Then
                                If cData(6).Contains("WORKFLOW") Then
                                    If cData(7) = strOldName Then
                                        cData(7) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(10) <> "" Then
                                If cData(10).Contains("WORKFLOW") Then
                                    If cData(11) = strOldName Then
                                        cData(11) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(14) <> "" Then
                                If cData(14).Contains("WORKFLOW") Then
                                    If cData(15) = strOldName Then
                                        cData(15) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(18) <> "" Then
                                If cData(18).Contains("WORKFLOW") Then
                                    If cData(19) = strOldName Then
                                        cData(19) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(22) <> "" Then
                                If cData(22).Contains("WORKFLOW") Then
                                    If cData(23) = strOldName Then
                                        cData(23) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(26) <> "" Then
                                If cData(26).Contains("WORKFLOW") Then
                                    If cData(27) = strOldName Then
                                        cData(27) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                            If cData(30) <> "" Then
                                If cData(30).Contains("WORKFLOW") Then
                                    If cData(31) = strOldName Then
                                        cData(31) = gUserInput
                                        Call UpdateWorkflowName(oWorkflow, iCount, cData)
                                    End If
                                End If
                            End If
                    End Select
                Next iCount
            Next oWorkflow
            ' The document is marked changed only after both passes have finished.
            gDocument.Changed()
        Else
            ' A rejected name opens the prompt again, with the rejected text as its default. This
            ' repeats until the name passes the check, the name is left unchanged or the prompt is
            ' cancelled.
            WorkflowRename(gUserInput)
        End If

        Exit Sub
L0:

        MessageBox.Show(Err.Description, "WorkflowRename", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Rebuilds command cIndex of lWorkflow from its fields. Its callers use this to write back a
    ''' single edited field without disturbing the other fields.
    ''' </summary>
    Private Sub UpdateWorkflowName(ByVal lWorkflow As clsWorkflow, ByVal cIndex As Integer, ByVal cData() As String)
        lWorkflow.Commands(cIndex).Data = ""
        Dim xData As String
        ' Fields are joined with "]|[", so {"A","B",""} becomes "A]|[B]|[" again.
        For Each xData In cData
            lWorkflow.Commands(cIndex).Data = lWorkflow.Commands(cIndex).Data & xData & "]|["
        Next
        ' With at least one field, the built string always ends in the three-character separator.
        ' Dropping the last three characters leaves exactly the joined fields.
        lWorkflow.Commands(cIndex).Data = lWorkflow.Commands(cIndex).Data.Substring(0, lWorkflow.Commands(cIndex).Data.Length - 3)
    End Sub

    ''' <summary>
    ''' Does the same rebuild for a diagram node's CommandData, so the diagram and the stored
    ''' commands stay in the same field format.
    ''' </summary>
    Private Sub UpdateIconNode(ByVal lNode As IconNode, ByVal cData() As String)
        lNode.CommandData = ""
        Dim xData As String
        ' Same rebuild as UpdateWorkflowName: {"A","B",""} becomes "A]|[B]|[" again.
        For Each xData In cData
            lNode.CommandData = lNode.CommandData & xData & "]|["
        Next
        ' As in UpdateWorkflowName, removing the final three characters takes off only the
        ' trailing "]|[".
        lNode.CommandData = lNode.CommandData.Substring(0, lNode.CommandData.Length - 3)
    End Sub

    ''' <summary>
    ''' Runs three checks in order: allowed characters, then reserved words, then duplicates. The
    ''' first failure shows its own warning and returns False, so a name reaching Return True has
    ''' passed all three.
    ''' </summary>
    Friend Function WorkflowCheckName(ByVal strName As String) As Boolean

        'PURPOSE : This Function ckecks the name of the given Workflow
        'PARAMETER: strName as String  - Workflow Name
        'RETURNS : [True] OK  [False] Not OK

        On Error GoTo L0

        Dim wf As clsWorkflow
        Dim c As Char
        ' The set of allowed characters holds upper-case letters, digits, a fixed list of
        ' punctuation and the space.
        Const strALLOWED As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789-_.~@#$%^(){}[]; "
        Dim strFound As String
        Dim wordList() As String
        Dim word As String

        strFound = ""
        ' Each character is upper-cased before the lookup, so lower-case letters pass. Every
        ' offending character is collected in order, with repeats. For example, "a/b\c/" reports
        ' "/\/".
        For Each c In strName
            If Not strALLOWED.Contains(c.ToString.ToUpper) Then
                strFound = strFound & c.ToString
            End If
        Next c
        If strFound <> "" Then
            MessageBox.Show("Workflow name contains illegal characters: " & vbCrLf & vbCrLf & strFound, "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' Reserved words must match the whole name, ignoring case. "databases" is rejected, but
        ' "Databases2" passes this step.
        wordList = New String() {"CONFIGURATION", "DATABASES"}

        For Each word In wordList
            If (strName.ToUpper = word) Then
                MessageBox.Show("Workflow name [" & strName & "] is a reserved word!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next

        ' Duplicates are found without regard to case, and every workflow is compared, the one
        ' being renamed included. An empty name passes all three checks unless some workflow
        ' already has an empty name.
        For Each wf In gWorkflows
            If wf.Name.ToUpper = strName.ToUpper Then
                MessageBox.Show("Workflow name [" & strName & "] already exists!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        Next wf

        Return True

' After an error, the message box is shown and the function ends without a Return, so it gives the
' Boolean default, False, and the name is treated as not acceptable.
L0:

        MessageBox.Show(Err.Description, "WorkflowCheckName", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Function

#End Region

End Module
