' Moves workflow diagrams between the MindFusion diagram on frmMain and the selected workflow
' object, and edits single command nodes. SaveDiagram turns nodes and links into delimited strings
' and arrays on gSelectedWorkflow, and it marks the document changed only when a stored value
' differs. EditCommand passes a node's data through the shared globals gData and garrData into a
' per-command dialog or SetupPlugin, then writes the result back to the node and the property
' grid. Helpers check whether a node holds data, whether a command is a registered plugin and
' whether a preset name uses allowed characters, and SortCollection reorders a Collection by a
' property. Option Strict Off allows calls such as CommandIndex, Hyperlink and MyKey on values
' typed Object.
Option Strict Off
Option Explicit On

Imports MindFusion.Common
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Imaging
Partial Module modManagerCommon

    ''' <summary>
    ''' Rebuilds the selected workflow's saved form from the diagram, and does nothing when no
    ''' workflow is selected. With zero or one node the loops are skipped, so the three strings stay
    ''' empty and replace the stored ones, while Commands and Comments keep their old contents. Any
    ''' runtime error jumps to the handler, which shows the message and leaves in place whatever was
    ''' already written.
    ''' </summary>
    Public Sub SaveDiagram()

        On Error GoTo ErrorHandler

        If Not gSelectedWorkflow Is Nothing Then

            Dim iBlockCounter, iArrowCounter, iCommentCounter As Integer

            Dim lId, lTarget, LBlock As Object

            Dim nodeCommand As IconNode

            Dim com As MindFusion.Diagramming.DiagramLink

            Dim strWorkflow, strCommandTmp As String

            Dim strWorkConn As String

            Dim strComConn As String

            LBlock = New Object

            lId = New Object

            strWorkflow = ""

            strCommandTmp = ""

            strWorkConn = ""

            strComConn = ""

            With frmMain.diaWorkflow

                If .Nodes.Count > 1 Then

                    ' Index 0 of both arrays stays unused. Commands and comments are filled from
                    ' slot 1, with iBlockCounter and iArrowCounter holding the next free command
                    ' slot and the next free comment slot.
                    gSelectedWorkflow.CommandsCounter = 0

                    ReDim gSelectedWorkflow.Commands(0)

                    ReDim gSelectedWorkflow.Comments(0)

                    iBlockCounter = 1

                    iArrowCounter = 1

                    ' The loop starts at node 1, so the node at index 0 is never saved as a
                    ' command or a comment.
                    For iCommentCounter = 1 To .Nodes.Count - 1

                        ' IconNode is tested first, any other ShapeNode is treated as a comment,
                        ' and nodes of other types are skipped.
                        If TypeOf .Nodes.Item(iCommentCounter) Is IconNode Then

                            ' it's a command

                            With gSelectedWorkflow

                                .CommandsCounter = .CommandsCounter + 1S

                                ReDim Preserve .Commands(gSelectedWorkflow.CommandsCounter)

                            End With

                            nodeCommand = CType(.Nodes.Item(iCommentCounter), IconNode)

                            ' Each command is recorded as index, left and top, and Int drops the
                            ' fraction: CommandIndex 3 at (120.7, 40.2) becomes "3#120#40", then
                            ' "3#120#40:" in strWorkflow.
                            strCommandTmp = nodeCommand.CommandIndex.ToString & "#" & Int(nodeCommand.Bounds.X).ToString & "#" & Int(nodeCommand.Bounds.Y).ToString

                            strWorkflow = strWorkflow & strCommandTmp & ":"

                            ' A label starting with "!" is kept as a leading "!" on the stored
                            ' command name; EditCommand also uses that label mark to color the
                            ' text red.
                            If nodeCommand.Label.Substring(0, 1) = "!" Then

                                gSelectedWorkflow.Commands(iBlockCounter).Command = "!" & nodeCommand.Command ' store all non protected commands with a ! char

                            Else

                                gSelectedWorkflow.Commands(iBlockCounter).Command = nodeCommand.Command

                            End If

                            gSelectedWorkflow.Commands(iBlockCounter).Tooltip = nodeCommand.ToolTip

                            ' iTag keeps the node's CommandIndex, and this is the field
                            ' GetCommandIndex searches.
                            gSelectedWorkflow.Commands(iBlockCounter).iTag = nodeCommand.CommandIndex

                            gSelectedWorkflow.Commands(iBlockCounter).Data = nodeCommand.CommandData

                            iBlockCounter = iBlockCounter + 1

                        ElseIf TypeOf .Nodes.Item(iCommentCounter) Is MindFusion.Diagramming.ShapeNode Then

                            ' it's a comment

                            With gSelectedWorkflow

                                ReDim Preserve .Comments(iArrowCounter)

                            End With

                            With CType(.Nodes.Item(iCommentCounter), MindFusion.Diagramming.ShapeNode)
                                ' Line breaks are stored as "}|{" so the text stays on one line.
                                ' The color comes from the node's Tag and the index from its
                                ' HyperLink; a non-numeric value in either raises into the
                                ' handler.
                                gSelectedWorkflow.Comments(iArrowCounter).CommentText = Replace(.Text, vbNewLine, "}|{")
                                gSelectedWorkflow.Comments(iArrowCounter).lLeft = .Bounds.X
                                gSelectedWorkflow.Comments(iArrowCounter).lTop = .Bounds.Y
                                gSelectedWorkflow.Comments(iArrowCounter).lHeight = .Bounds.Size.Height
                                gSelectedWorkflow.Comments(iArrowCounter).lWidth = .Bounds.Size.Width
                                gSelectedWorkflow.Comments(iArrowCounter).lColor = CShort(.Tag)
                                gSelectedWorkflow.Comments(iArrowCounter).lIndex = CInt(.HyperLink)
                                ' Alignment is stored as a number, Near 0, Far 1 and Center 2, for
                                ' both the horizontal and the vertical setting.
                                Select Case .TextFormat.Alignment
                                    Case StringAlignment.Near
                                        gSelectedWorkflow.Comments(iArrowCounter).lHorizontal = 0
                                    Case StringAlignment.Far
                                        gSelectedWorkflow.Comments(iArrowCounter).lHorizontal = 1
                                    Case StringAlignment.Center
                                        gSelectedWorkflow.Comments(iArrowCounter).lHorizontal = 2
                                End Select
                                Select Case .TextFormat.LineAlignment
                                    Case StringAlignment.Near
                                        gSelectedWorkflow.Comments(iArrowCounter).lVertical = 0
                                    Case StringAlignment.Far
                                        gSelectedWorkflow.Comments(iArrowCounter).lVertical = 1
                                    Case StringAlignment.Center
                                        gSelectedWorkflow.Comments(iArrowCounter).lVertical = 2
                                End Select
                                iArrowCounter = iArrowCounter + 1

                            End With

                        End If

                    Next iCommentCounter

                    ' Links between two commands go to strWorkConn, and every other link goes to
                    ' strComConn, where a non-command end is written by its Hyperlink. A link from
                    ' command 3 to command 5 is written "3#5", then the link's own HyperLink text,
                    ' then ":".
                    For iCommentCounter = 0 To .Links.Count - 1

                        com = .Links.Item(iCommentCounter)

                        LBlock = com.Origin
                        lTarget = com.Destination

                        If TypeOf LBlock Is IconNode And TypeOf lTarget Is IconNode Then

                            strWorkConn = strWorkConn & LBlock.CommandIndex.ToString & "#" & lTarget.CommandIndex.ToString & com.HyperLink & ":"

                        Else


                            If TypeOf LBlock Is IconNode Then
                                strComConn = strComConn & LBlock.CommandIndex.ToString & "#"
                            Else
                                strComConn = strComConn & LBlock.Hyperlink & "#"
                            End If

                            If TypeOf lTarget Is IconNode Then
                                strComConn = strComConn & lTarget.CommandIndex.ToString & com.HyperLink & ":"
                            Else
                                strComConn = strComConn & lTarget.Hyperlink & ":"
                            End If

                        End If

                    Next iCommentCounter

                End If 'If .Nodes.Count > 1 Then

                ' Dirty is cleared before the workflow fields are compared, so the diagram counts
                ' as saved even when none of them changed.
                .Dirty = False

            End With 'With frmMain.diaWorkflow

            ' Each stored field is replaced, and gDocument.Changed called, only when the new value
            ' differs, so saving an unchanged diagram does not mark the document changed.
            If gSelectedWorkflow.WorkflowDiagram <> strWorkflow Then

                gSelectedWorkflow.WorkflowDiagram = strWorkflow

                gDocument.Changed()

            End If

            If gSelectedWorkflow.WorkflowConnections <> strWorkConn Then

                gSelectedWorkflow.WorkflowConnections = strWorkConn

                gDocument.Changed()

            End If

            If gSelectedWorkflow.CommentConnections <> strComConn Then

                gSelectedWorkflow.CommentConnections = strComConn

                gDocument.Changed()

            End If

            If gSelectedWorkflow.ScriptInfo <> frmMain.rtWorkflowInfo.Text Then

                gSelectedWorkflow.ScriptInfo = frmMain.rtWorkflowInfo.Text

                gDocument.Changed()

            End If

        End If 'If Not gSelectedWorkflow Is Nothing Then

        Exit Sub

ErrorHandler:

        MessageBox.Show(Err.Description, "Save Diagram", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Searches Commands from slot 1 to CommandsCounter for the entry whose iTag equals strTag read
    ''' as a number. Returns that slot, or -1 when no entry matches.
    ''' </summary>
    Private Function GetCommandIndex(ByVal lWorkflow As clsWorkflow, ByVal strTag As String) As Integer

        On Error Resume Next

        Dim iCounter As Integer


        For iCounter = 1 To lWorkflow.CommandsCounter

            If lWorkflow.Commands(iCounter).iTag = CInt(strTag) Then

                Return iCounter

            End If

        Next iCounter

        Return -1

    End Function

    Friend Function IsSetup(ByVal lBox As IconNode) As Boolean

        On Error Resume Next

        ' Removing every "]|[" separator tests whether any field holds text: "]|[]|[" reduces to
        ' nothing and gives False, while "a]|[" gives True. The Select has only Case Else, so
        ' every command name with empty fields gets False.
        If Replace(lBox.CommandData, "]|[", "") = "" Then

            Select Case lBox.Command.ToUpper

                Case Else

                    IsSetup = False

            End Select

        Else

            IsSetup = True

        End If

    End Function

    Friend Sub LogMessage(ByVal strMessage As String, ByVal mStatus As LogMessageEnum, ByVal bDoLog As Boolean)

    End Sub

    ''' <summary>
    ''' Selection sort in place on the 1-based Collection. For each position i it finds the smallest
    ''' key (the largest when pbAscending is False) among positions i to Count, removes that item
    ''' and inserts it again before i. Keys are the property value as uppercase text compared as
    ''' strings, so "b" and "B" tie and "10" sorts before "9".
    ''' </summary>
    Friend Sub SortCollection(ByVal col As Collection, ByVal psSortPropertyName As String, ByVal pbAscending As Boolean, _
          Optional ByVal psKeyPropertyName As String = "")

        On Error GoTo ErrorHandler

        Dim lItemA As Object
        Dim vItemB As Object
        Dim lMinItem As Object
        Dim vMinKey As Object
        Dim i As Integer
        Dim iMinIndex As Integer
        Dim j As Integer
        Dim bMove As Boolean
        Dim bUseKey As Boolean
        Dim vSortKey As String

        ' If you explicitly set the value of the KeyPropertyName
        ' parameter, then always preserve the keys.
        bUseKey = (psKeyPropertyName <> "")

        ' Stopping at Count - 1 is enough because the last remaining item is already in place. An
        ' empty or one-item collection is left untouched.
        For i = 1 To col.Count - 1
            ' For current item, get key and item reference.
            lItemA = col(i)
            vMinKey = CallByName(lItemA, psSortPropertyName, VbGet).ToString.ToUpper

            ' For current item, get index of lowest in remaining set.
            iMinIndex = i
            For j = i + 1 To col.Count
                lItemA = col(j)
                vItemB = CallByName(lItemA, psSortPropertyName, VbGet).ToString.ToUpper
                If pbAscending Then
                    ' Only a strictly smaller or larger key changes the choice, so among equal
                    ' keys the first one found stays selected.
                    bMove = vItemB < vMinKey
                Else
                    bMove = vItemB > vMinKey
                End If
                If bMove Then
                    ' Cache lowest key and item reference.
                    vMinKey = vItemB
                    iMinIndex = j
                End If
                lItemA = Nothing
            Next

            ' If lowest value is not current item, swap it with current item.
            If iMinIndex <> i Then
                ' Get lowest item.
                lMinItem = col(iMinIndex)

                ' Remove it from its current location.
                col.Remove(iMinIndex)

                ' Re-add it to the collection before item i.
                If bUseKey Then
                    ' Get the item's key. This assumes whatever property psKeyPropertyName is
                    ' a string.
                    vSortKey = CallByName(lMinItem, psKeyPropertyName, VbGet).ToString
                    ' The item is re-added with a key so lookups by key still work after the move.
                    ' A duplicate or failing key raises, and the handler puts the item back
                    ' without a key where it was taken from, ends the sort and shows the error.
                    col.Add(lMinItem, vSortKey, i)
                Else
                    ' Add the item with the value of its MyKey property as key
                    col.Add(lMinItem, lMinItem.MyKey, i)
                End If

                ' Clearing lMinItem after each move means the handler only adds back an item that
                ' is actually out of the collection.
                lMinItem = Nothing
            End If

        Next i

        Exit Sub

ErrorHandler:

        If Not lMinItem Is Nothing Then col.Add(lMinItem, , , iMinIndex - 1)
        MessageBox.Show(Err.Description, "SortCollection", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Opens the editor for one command node and writes the result back. The data travels through
    ''' gData and garrData: "_$PW$_" markers are removed, fields are split on "]|[" without regard
    ''' to case, and empty data starts with MAXDATA blank slots.
    ''' </summary>
    Friend Sub EditCommand(ByVal nodeCommand As IconNode)

        On Error GoTo ErrorHandler

        Dim dlgCommand As KryptonForm

        Dim dr As DialogResult, strCommand As String, i As Integer, arrTmp() As String


        strCommand = nodeCommand.Command

        If nodeCommand.CommandData <> "" Then

            gData = Replace(nodeCommand.CommandData, "_$PW$_", "")

            garrData = Split(gData, "]|[", , CompareMethod.Text)

        Else

            gData = ""

            ReDim garrData(MAXDATA)

        End If

        ' Each built-in command resizes garrData to the fields it uses, keeping what fits and
        ' padding or dropping the rest; ForNext, for example, gets indices 0 to 8. The dialog is
        ' created without arguments, and whatever gData holds when it closes is what reaches the
        ' node.
        Select Case strCommand

            Case "ErrorAction"

                ReDim Preserve garrData(5)

                dlgCommand = New frmCommandErrorAction

            Case "OnCondition"

                ReDim Preserve garrData(3)

                dlgCommand = New frmCommandOnCondition

            Case "DoWhile"

                ReDim Preserve garrData(10)

                dlgCommand = New frmCommandDoWhile

            Case "ForkWorkflow"

                ReDim Preserve garrData(1)

                dlgCommand = New frmCommandForkWorkflow

            Case "IfThenElse"

                ReDim Preserve garrData(15)

                dlgCommand = New frmCommandIfThenElse

            Case "ForNext"

                ReDim Preserve garrData(8)

                dlgCommand = New frmCommandForNext

            Case "Reschedule"

                ReDim Preserve garrData(1)

                dlgCommand = New frmCommandReschedule

            Case "SelectCase"

                ReDim Preserve garrData(32)

                dlgCommand = New frmCommandSelectCase

            Case "CollectErrors"

                ReDim Preserve garrData(3)

                dlgCommand = New frmCommandCollectErrors

            Case "ForEach"

                ReDim Preserve garrData(12)

                dlgCommand = New frmCommandForEach

            Case "LogControl"

                ReDim Preserve garrData(2)

                dlgCommand = New frmCommandLogControl

            Case "LoadConfig"

                ReDim Preserve garrData(1)

                dlgCommand = New frmCommandLoadConfig

            Case "StopDaemon"

                ReDim Preserve garrData(1)

                dlgCommand = New frmCommandStopDaemon

            Case "RestartDaemon"

                ReDim Preserve garrData(1)

                dlgCommand = New frmCommandRestartDaemon

            Case "SetWorkflow"

                ReDim Preserve garrData(26)

                dlgCommand = New frmCommandSetWorkflow

            Case Else

                ' Plugin commands go through SetupPlugin, and an empty result leaves the node
                ' untouched. dlgCommand stays Nothing, so no dialog is shown below.
                gData = SetupPlugin(strCommand, gData)

                If gData = "" Then Exit Sub

        End Select

        ' A built-in command must also be found in gPlugins. If it is not, the warning is shown,
        ' but the node is still updated below with gData. A dialog closed with anything but OK
        ' leaves the node unchanged, and the dialog is disposed before that check.
        If Not dlgCommand Is Nothing Then

            If Not isValidPlugin(strCommand) Then

                MessageBox.Show(strCommand & " is an unknown command!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else

                dr = dlgCommand.ShowDialog

                dlgCommand.Dispose()

                If dr <> DialogResult.OK Then Exit Sub

            End If

        End If

        ' Writing back resets the look: black text, or red when the label starts with "!", no
        ' italics, and the not-configured tooltip cleared.
        With nodeCommand

            .CommandData = gData

            .TextColor = System.Drawing.ColorTranslator.ToHtml(Color.Black)

            If .Label.Substring(0, 1) = "!" Then

                .TextColor = System.Drawing.ColorTranslator.ToHtml(Color.Red)

            End If

            .Italic = False

            If .ToolTip = "!! Command Not Configured !!" Then

                .ToolTip = ""

            End If

        End With 'With nodeCommand

        With frmMain

            .selectedNode = nodeCommand

            ' The property grid shows the stored fields, and any field still holding "_$PW$_" is
            ' replaced by "{password}". With empty data the grid is left as it was.
            If nodeCommand.CommandData <> "" Then

                arrTmp = Split(nodeCommand.CommandData, "]|[", , CompareMethod.Text)

                For i = 0 To arrTmp.Length - 1

                    If arrTmp(i).Contains("_$PW$_") Then arrTmp(i) = "{password}"

                Next i

                .selectedProps.Settings = arrTmp

                .PropertyGridCommand.SelectedObject = .selectedProps

                .PropertyGridCommand.Refresh()

                .PropertyGridCommand.Visible = True

                .PropertyGridCommand.SelectedGridItem.Expanded = True

            End If

        End With 'With frmMain

        ' Every path that stored gData reaches this call, so the document is marked changed even
        ' when the data matches what was there before.
        gDocument.Changed()

        Exit Sub

ErrorHandler:

        MessageBox.Show(Err.Description, "EditCommand", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' Looks the command up in gPlugins by its uppercase name and reads its Command. A failed
    ''' lookup or read jumps to the handler, so any error gives False.
    ''' </summary>
    Private Function isValidPlugin(ByVal strCommand As String) As Boolean

        On Error GoTo ErrorHandler

        Dim lCommand As String = gPlugins.Item(strCommand.ToUpper).Command

        Return True

ErrorHandler:

        Return False

    End Function

    ''' <summary>
    ''' Accepts only ASCII letters, digits, "_" and "-". At the first other character it warns and
    ''' returns False, so "my preset" fails at the space; an empty name skips the loop and returns
    ''' True.
    ''' </summary>
    Friend Function isValidPresetName(ByVal strName As String) As Boolean

        Dim strChars As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789_-"

        Dim i As Integer

        For i = 0 To strName.Length - 1

            If strChars.Contains(strName.Substring(i, 1)) = False Then

                MessageBox.Show("Name contains illegal characters!" & vbNewLine & vbNewLine & _
                    "Valid chars. are a-Z, 0-9 and -_", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Return False

            End If

        Next i

        Return True

    End Function

End Module
