Imports System.IO
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms
Partial Public Class frmMain
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Workflow Diagram View Member Variables"

#End Region

#Region "Workflow Diagram View Event Procedures"

    ' Drags the specified TreeView node
    Private Sub dvWorkflow_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dvWorkflow.DragDrop

        ' Verify that the data can still be dragged
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then

            ' Get the server node
            Dim tnDragged As TreeNode = DirectCast(e.Data.GetData("System.Windows.Forms.TreeNode"), TreeNode)

            ' Create a client IconNode
            Dim nodeClient As New IconNode(diaWorkflow)
            ' Drag events report screen coordinates. They are converted to client pixels first and
            ' then to diagram document units.
            Dim ptClient As Point, ptView As PointF
            ptClient = dvWorkflow.PointToClient(New Point(e.X, e.Y))
            ptView = dvWorkflow.ClientToDoc(New Point(ptClient.X, ptClient.Y))

            ' Add the new IconNode to the diagram's node collection
            diaWorkflow.Nodes.Add(nodeClient)

            ' NOTE: In order to run only 1cms.exe process, the engine will search for the commands on their location on the 
            ' workflow node array. Therefore we will need to set the CommandIndex property of icon node, so that when we save the
            ' configuration we will have the UpperIndex incremented...
            nodeClient.Move(Int(ptView.X / 4) * 4 - 6, Int(ptView.Y / 4) * 4 - 2)

            nodeClient.Label = tnDragged.Text
            nodeClient.Command = tnDragged.Text
            nodeClient.TextColor = ColorTranslator.ToHtml(Color.Blue)
            nodeClient.Italic = True
            ' This exact text marks an unconfigured command; mnuWorkflowEditComment_Click compares
            ' against it, so both strings must stay identical.
            nodeClient.ToolTip() = "!! Command Not Configured !!"
            nodeClient.Icon = ilLarge.Images.Item(tnDragged.Text)
            nodeClient.HandlesStyle = CType(7, HandlesStyle)
            ' The node takes the current UpperIndex and UpperIndex is raised afterwards. If
            ' UpperIndex is 5, this node gets 5 and the next drop gets 6, so indexes stay unique
            ' within the workflow.
            nodeClient.CommandIndex = gSelectedWorkflow.UpperIndex
            If gShowIdent Then
                nodeClient.Label = nodeClient.Label & ":" & nodeClient.CommandIndex.ToString
            End If

            ' We need to increment the CommandIndex
            gSelectedWorkflow.UpperIndex += 1

            ' Since you have changed the configuration, you need to mark the document as dirty...
            gDocument.Changed()

            ' Resize the diagram view
            diaWorkflow.ResizeToFitItems(4.0F)

            ' Deselect all objects
            diaWorkflow.Selection.Clear()
            ' Selection is cleared first so only the dropped node ends up selected.
            nodeClient.Selected = True

        End If

    End Sub

    ' Controls the mouse pointer when dragging the TreeView node
    Private Sub dvWorkflow_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dvWorkflow.DragOver

        ' Only a TreeNode payload gets the Copy effect. Any other data gets None, so DragDrop is
        ' never raised for it.
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", True) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Resets the menus to their non-node state. diaWorkflow_NodeClicked turns the node-specific
    ''' items back on.
    ''' </summary>
    Private Sub diaWorkflow_Clicked(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.DiagramEventArgs) Handles diaWorkflow.Clicked

        ' We need to show/hide the menu items according to the selected items...
        If diaWorkflow.Selection.Items.Count > 0 Then
            mnuWorkflowEnable.Visible = True
            mnuWorkflowDisable.Visible = True
            mnuWorkflowSP3.Visible = True
        Else
            mnuWorkflowEnable.Visible = False
            mnuWorkflowDisable.Visible = False
            mnuEditCopy.Enabled = False
            mnuEditCut.Enabled = False
            mnuWorkflowSP3.Visible = False
        End If

        ' Disable those options that are only available for the comment node...
        cmDiagramColor.Visible = False
        cmDiagramAlignment.Visible = False
        ' Disable those options that are only available for workflow nodes...
        mnuWorkflowProperties.Visible = False
        mnuWorkflowSP1.Visible = False
        mnuWorkflowSP2.Visible = False
        mnuWorkflowArrangeFromHere.Visible = False
        mnuWorkflowEditComment.Visible = False

        ' Set cmDiagram to be always enabled, so when we use the Ctrl+A to selectall we will enable the ellements of the menu...
        cmDiagram.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs after LinkCreating accepted the link. It recolours OnCondition links because the first
    ''' outgoing link must be the green "T" path and the second the red "F" path. HyperLink holds
    ''' that T/F marker.
    ''' </summary>
    Private Sub diaWorkflow_LinkCreated(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.LinkEventArgs) Handles diaWorkflow.LinkCreated

        ' Make sure that the link contains icon nodes
        If TypeOf e.Link.Origin Is IconNode And TypeOf e.Link.Destination Is IconNode Then

            Dim cn_Source, cn_Destination As IconNode

            cn_Source = CType(e.Link.Origin, IconNode)
            cn_Destination = CType(e.Link.Destination, IconNode)

            ' Catch the existing link...
            nodeOrigin = cn_Source
            nodeDestination = cn_Destination

            ' Verify that the link doesn't already exist
            If nodeDestination.IncomingLinks.Count > 1 Then
                ' then the condition is in the nodeDestination we will have more than two incomming
                ' links
                If nodeDestination.IncomingLinks(0).HeadShape <> ArrowHead.None Then
                    ' Only asked when the destination already has another incoming link and its
                    ' first incoming link has a head, i.e. comes from an icon node. Answering No
                    ' removes the new link and skips the colouring below.
                    If (MessageBox.Show(gConnectMessage, "Attention!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No) Then
                        ' We will delete the unwanted link...
                        diaWorkflow.Links.Remove(e.Link)
                        ' We mark the document as dirty...
                        gDocument.Changed()
                        ' We don't want to paint the link, as it is the one that will have to be deleted
                        Exit Sub
                    End If
                End If
            End If

            ' Only OnCondition origins get coloured links; other commands keep the default pen.
            Select Case nodeOrigin.Command
                Case "OnCondition"
                    ' If the Condition only have one, then the condition node will follow the path of one link in the True Condition...
                    If nodeOrigin.OutgoingLinks.Count = 1 Then
                        e.Link.Pen.Color = Color.Green
                        e.Link.ToolTip = "True Condition"
                        e.Link.HyperLink = "T"
                    Else
                        ' Else, we will need to make the links different ( one Red for false and one green for true. 
                        If nodeOrigin.OutgoingLinks.Item(0).HyperLink = "T" Then
                            e.Link.Pen.Color = Color.Red
                            e.Link.ToolTip = "False Condition"
                            e.Link.HyperLink = "F"
                        Else
                            e.Link.Pen.Color = Color.Green
                            e.Link.ToolTip = "True Condition"
                            e.Link.HyperLink = "T"
                        End If
                    End If
                    ' Set the Pens...
                    e.Link.HeadPen.Color = e.Link.Pen.Color
                    ' Head and fill follow the pen colour, so the whole arrow reads as true
                    ' (green) or false (red).
                    e.Link.Brush = New MindFusion.Drawing.SolidBrush(e.Link.Pen.Color)
            End Select
        Else
            ' If we are linking non ICONNodes, then we will just Dash the link...
            e.Link.Pen.Color = Color.Gray
            e.Link.Pen.DashStyle = Drawing2D.DashStyle.Dash
            e.Link.Brush = New MindFusion.Drawing.SolidBrush(e.Link.Pen.Color)
            ' and remove the head...
            e.Link.HeadShape = ArrowHead.None
        End If
        ' We need to mark the document as dirty when we add or remove nodes...'
        gDocument.Changed()
    End Sub

    ''' <summary>
    ''' Validation runs before the link exists. The counts here treat the new link as not yet in
    ''' OutgoingLinks: 0 means first link, 2 means full. LinkCreated counts it, so there 1 means
    ''' first link.
    ''' </summary>
    Private Sub diaWorkflow_LinkCreating(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.LinkValidationEventArgs) Handles diaWorkflow.LinkCreating

        ' Make sure that the link contains icon nodes
        If TypeOf e.Origin Is IconNode And TypeOf e.Destination Is IconNode Then

            nodeOrigin = CType(e.Origin, IconNode)
            nodeDestination = CType(e.Destination, IconNode)
            ' Icon-to-icon links get a head, non-icon links get ArrowHead.None.
            ' diaWorkflow_LinkCreated tests the head against ArrowHead.None to tell the two kinds
            ' apart.
            e.Link.HeadShape = CType(6, ArrowHead)
            Select Case nodeOrigin.Command
                Case "OnCondition"
                    ' If the NodeOrigin have two links connected to it then we should not let more links be
                    ' added to it that already has both "T" and "F" links...
                    If nodeOrigin.OutgoingLinks.Count = 2 Then
                        e.Cancel = True
                    Else
                        ' Because the nodeOrigin is an "OnCondition", then we should add the link to the
                        ' True Condition...
                        If nodeOrigin.OutgoingLinks.Count = 0 Then
                            e.Link.Pen.Color = Color.Green
                            e.Link.ToolTip = "True Condition"
                            e.Link.HyperLink = "T"
                            ' or the False Path
                        Else
                            If nodeOrigin.OutgoingLinks.Item(0).HyperLink = "T" Then
                                e.Link.Pen.Color = Color.Red
                                e.Link.ToolTip = "False Condition"
                                e.Link.HyperLink = "F"
                            Else
                                e.Link.Pen.Color = Color.Green
                                e.Link.ToolTip = "True Condition"
                                e.Link.HyperLink = "T"
                            End If
                        End If
                        ' Set the Pens...
                        e.Link.HeadPen.Color = e.Link.Pen.Color
                        e.Link.Brush = New MindFusion.Drawing.SolidBrush(e.Link.Pen.Color)
                    End If
                ' Every command other than OnCondition may have a single outgoing link, so the
                ' flow never branches.
                Case Else
                    ' If the NodeOrigin have already an OutgoingLink then we will cancel the link creation.
                    ' as we do not want multiple paths to follow for the other commands...
                    If nodeOrigin.OutgoingLinks.Count = 1 Then e.Cancel = True
            End Select
        Else
            ' If we are linking non ICONNodes, then we will just Dash the link...
            e.Link.Pen.Color = Color.Gray
            e.Link.Pen.DashStyle = Drawing2D.DashStyle.Dash
            e.Link.Brush = New MindFusion.Drawing.SolidBrush(e.Link.Pen.Color)
            e.Link.HeadShape = ArrowHead.None
            ' Links touching non-icon nodes are likewise limited to one outgoing link from their
            ' origin.
            If e.Origin.OutgoingLinks.Count = 1 Then e.Cancel = True
        End If

    End Sub

    Private Sub diaWorkflow_LinkModified(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.LinkEventArgs) Handles diaWorkflow.LinkModified
        ' Crossings are recalculated because the link's route has changed.
        e.Link.UpdateIntersections()
        gDocument.Changed()
    End Sub

    ''' <summary>
    ''' Only a change of origin is checked, using the same outgoing limits as LinkCreating: 2 for
    ''' OnCondition, 1 for anything else.
    ''' </summary>
    Private Sub diaWorkflow_LinkModifying(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.LinkValidationEventArgs) Handles diaWorkflow.LinkModifying

        ' Make sure that the link contains icon nodes
        If TypeOf e.Origin Is IconNode And TypeOf e.Destination Is IconNode Then

            e.Link.HeadShape = CType(6, ArrowHead)
            nodeOrigin = e.Origin
            If e.ChangingOrigin = True Then
                Select Case nodeOrigin.Command
                    Case "OnCondition"
                        If nodeOrigin.OutgoingLinks.Count = 2 Then
                            e.Cancel = True
                        End If
                    Case Else
                        If nodeOrigin.OutgoingLinks.Count = 1 Then
                            e.Cancel = True
                        End If
                End Select
            End If
        Else
            ' There is not head for this link
            e.Link.HeadShape = ArrowHead.None
        End If

    End Sub

    ''' <summary>
    ''' The timer is only started when gStartup is True, the same flag that gates
    ''' chkShowIdent_CheckedChanged.
    ''' </summary>
    Private Sub diaWorkflow_NodeDeleted(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) Handles diaWorkflow.NodeDeleted

        ' Mark document as dirty
        If gStartup Then tmrDiagram.Enabled = True

    End Sub

    ''' <summary>
    ''' Neighbours are captured only for a pass-through node. Clearing them otherwise keeps a later
    ''' deletion from reusing neighbours captured by an earlier one.
    ''' </summary>
    Private Sub diaWorkflow_NodeDeleting(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.NodeValidationEventArgs) Handles diaWorkflow.NodeDeleting
        ' Capture connecting links...
        If e.Node.IncomingLinks.Count = 1 And e.Node.OutgoingLinks.Count = 1 Then
            ' A comment box can be the origin; it is not reconnected.
            orgOrigin = TryCast(e.Node.IncomingLinks(0).Origin, IconNode)
            orgDestination = e.Node.OutgoingLinks(0).Destination
        Else
            orgOrigin = Nothing
            orgDestination = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A "root" node disables the context menu entirely. Any non-IconNode is treated as a comment
    ''' box and gets the colour and alignment items instead of the workflow ones.
    ''' </summary>
    Private Sub diaWorkflow_NodeClicked(ByVal sender As System.Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) Handles diaWorkflow.NodeClicked

        If TypeOf e.Node Is IconNode Then
            Dim cn_Node As IconNode = e.Node

            If cn_Node.Command = "root" Then
                cmDiagram.Enabled = False
            Else
                cmDiagram.Enabled = True
                mnuWorkflowProperties.Visible = True
                mnuWorkflowSP1.Visible = True
                mnuWorkflowSP2.Visible = True : mnuWorkflowSP3.Visible = True
                mnuWorkflowArrangeFromHere.Visible = True
                mnuWorkflowEnable.Visible = True
                mnuWorkflowDisable.Visible = True
                mnuWorkflowEditComment.Visible = True
                mnuEditCopy.Enabled = True
                mnuEditCut.Enabled = True
                If e.MouseButton = Windows.Forms.MouseButtons.Right Then diaWorkflow.Selection.Clear()
            End If

            ' Disable those options that are only available for the workflow nodes...
            cmDiagramColor.Visible = False
            cmDiagramAlignment.Visible = False

            pageProperties.TextTitle = "Plugin Properties"
        Else
            cmDiagram.Enabled = True

            cmDiagramColor.Visible = True
            cmDiagramAlignment.Visible = True

            ' Disable those options that are only available for workflow nodes...
            mnuWorkflowProperties.Visible = False
            mnuWorkflowSP1.Visible = False
            mnuWorkflowSP2.Visible = False : mnuWorkflowSP3.Visible = True
            mnuWorkflowArrangeFromHere.Visible = False
            mnuWorkflowEnable.Visible = False
            mnuWorkflowDisable.Visible = False
            mnuWorkflowEditComment.Visible = False
            mnuEditCopy.Enabled = True
            mnuEditCut.Enabled = True
            If e.MouseButton = Windows.Forms.MouseButtons.Right Then diaWorkflow.Selection.Clear()

            pageProperties.TextTitle = "Comment Box Properties"
        End If

        ' A right click clears the selection and then selects the clicked node. Menu handlers such
        ' as mnuWorkflowProperties_Click act on Selection.Items(0), so this makes them apply to
        ' the clicked node.
        If e.MouseButton = Windows.Forms.MouseButtons.Right Then e.Node.Selected = True

    End Sub

    Private Sub ItemsCut()
        dvWorkflow.CutToClipboard(False)
        ' Offsets restart at zero so the first paste after a new cut or copy lands 16 units from
        ' the source.
        pasteDX = 0
        pasteDY = 0
        bPaste = True
        mnuEditPaste.Enabled = True
        dvWorkflow.Focus()
    End Sub

    Private Sub ItemsCopy()
        dvWorkflow.CopyToClipboard(False)
        pasteDX = 0
        pasteDY = 0
        bPaste = True
        mnuEditPaste.Enabled = True
        dvWorkflow.Focus()
    End Sub

    Private Sub ItemsPaste()
        If bPaste Then
            ' Each paste shifts a further 16 units (16, 32, 48...), so repeated pastes do not
            ' stack on top of each other.
            pasteDX += 16
            pasteDY += 16
            diaWorkflow.Selection.Clear()
            dvWorkflow.PasteFromClipboard(pasteDX, pasteDY)
            ' The pasted items come selected. Each command and comment box takes the next UpperIndex,
            ' as a dropped command does, so that SaveDiagram/LoadDiagram keep them apart from the source.
            For Each pasted As DiagramItem In diaWorkflow.Selection.Items
                If TypeOf pasted Is IconNode Then
                    CType(pasted, IconNode).CommandIndex = gSelectedWorkflow.UpperIndex
                    If gShowIdent Then CType(pasted, IconNode).Label = Split(CType(pasted, IconNode).Label, ":")(0) & ":" & gSelectedWorkflow.UpperIndex.ToString
                    gSelectedWorkflow.UpperIndex += 1
                ElseIf TypeOf pasted Is ShapeNode Then
                    pasted.HyperLink = gSelectedWorkflow.UpperIndex.ToString
                    gSelectedWorkflow.UpperIndex += 1
                End If
            Next
            gDocument.Changed()
        End If
        dvWorkflow.Focus()
    End Sub

    Private Sub mnuEditCut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditCut.Click
        ItemsCut()
        gDocument.Changed()
        UpdateEditMenu()
    End Sub

    Private Sub mnuEditCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditCopy.Click
        ItemsCopy()
    End Sub

    Private Sub mnuEditPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditPaste.Click
        ItemsPaste()
        UpdateEditMenu()
    End Sub

    ''' <summary>
    ''' UpdateEditMenu only ever switches Redo off, so an undone step switches it on here.
    ''' </summary>
    Private Sub mnuEditUndo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditUndo.Click
        diaWorkflow.UndoManager.Undo()
        gDocument.Changed()
        UpdateEditMenu()
        mnuEditRedo.Enabled = True
    End Sub

    Private Sub mnuEditRedo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditRedo.Click
        diaWorkflow.UndoManager.Redo()
        gDocument.Changed()
        UpdateEditMenu()
    End Sub

    ' The Edit menu applies to the diagram only while it has the focus (UpdateEditMenu).
    Private Sub dvWorkflow_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dvWorkflow.GotFocus
        UpdateEditMenu()
    End Sub

    Private Sub dvWorkflow_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles dvWorkflow.LostFocus
        UpdateEditMenu()
    End Sub

    ' The view itself deletes the selection on Delete (DelKeyAction); the document is marked changed.
    Private Sub dvWorkflow_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dvWorkflow.KeyDown
        If e.KeyCode = Keys.Delete And diaWorkflow.Selection.Items.Count > 0 Then gDocument.Changed()
    End Sub

    ' Checked, a drag on empty canvas draws a comment box (diaWorkflow_NodeCreated styles it).
    Private Sub cmWorkflowDrawCommentbox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmWorkflowDrawCommentbox.Click
        If cmWorkflowDrawCommentbox.Checked Then
            dvWorkflow.Behavior = Behavior.DrawShapes
        Else
            dvWorkflow.Behavior = Behavior.Modify
        End If
    End Sub

    ''' <summary>
    ''' A drawn comment box gets the look LoadDiagram gives a stored one, and the next UpperIndex in
    ''' HyperLink, which SaveDiagram stores as its index.
    ''' </summary>
    Private Sub diaWorkflow_NodeCreated(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs) Handles diaWorkflow.NodeCreated
        If TypeOf e.Node Is ShapeNode And gSelectedWorkflow IsNot Nothing Then
            Dim newBox As ShapeNode = CType(e.Node, ShapeNode)
            newBox.Shape = Shape.FromId("myShape")
            newBox.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            newBox.TextColor = Color.DarkGreen
            newBox.TextFormat.Alignment = StringAlignment.Near
            newBox.TextFormat.LineAlignment = StringAlignment.Near
            newBox.AllowIncomingLinks = False
            newBox.AllowOutgoingLinks = True
            newBox.ShadowOffsetX = 0
            newBox.ShadowOffsetY = 0
            newBox.HyperLink = gSelectedWorkflow.UpperIndex.ToString
            gSelectedWorkflow.UpperIndex += 1
            SetCommentColor(newBox, modManagerCommon.CommentProps.enumColor.Blue)
            newBox.ZBottom()
        End If
    End Sub

    ''' <summary>
    ''' Colour codes 0 to 4 (Blue, Gray, Green, Red, Yellow, as CommentProps.enumColor) go into Tag,
    ''' which SaveDiagram stores; the brushes are LoadDiagram's.
    ''' </summary>
    Private Sub SetCommentColor(ByVal lShape As ShapeNode, ByVal iColor As Integer)
        If lShape Is Nothing Then Exit Sub
        lShape.Tag = CShort(iColor)
        Select Case iColor
            Case modManagerCommon.CommentProps.enumColor.Gray
                lShape.Brush = diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 250, 250, 250)
            Case modManagerCommon.CommentProps.enumColor.Green
                lShape.Brush = diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 220, 255, 220)
            Case modManagerCommon.CommentProps.enumColor.Red
                lShape.Brush = diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 255, 220, 220)
            Case modManagerCommon.CommentProps.enumColor.Yellow
                lShape.Brush = diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 255, 255, 220)
            Case Else
                lShape.Brush = diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 220, 220, 255)
        End Select
        diaWorkflow.Invalidate()
        If lShape Is selectedShape Then UpdateCommentProps(selectedShape)
        gDocument.Changed()
    End Sub

    Private Sub cmDiagramColorBlue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDiagramColorBlue.Click
        SetCommentColor(selectedShape, modManagerCommon.CommentProps.enumColor.Blue)
    End Sub

    Private Sub cmDiagramColorGray_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDiagramColorGray.Click
        SetCommentColor(selectedShape, modManagerCommon.CommentProps.enumColor.Gray)
    End Sub

    Private Sub cmDiagramColorGreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDiagramColorGreen.Click
        SetCommentColor(selectedShape, modManagerCommon.CommentProps.enumColor.Green)
    End Sub

    Private Sub cmDiagramColorRed_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDiagramColorRed.Click
        SetCommentColor(selectedShape, modManagerCommon.CommentProps.enumColor.Red)
    End Sub

    Private Sub cmDiagramColorYellow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmDiagramColorYellow.Click
        SetCommentColor(selectedShape, modManagerCommon.CommentProps.enumColor.Yellow)
    End Sub

    ''' <summary>
    ''' Sets the comment box's text alignment; Nothing leaves that direction as it is.
    ''' </summary>
    Private Sub SetCommentAlignment(ByVal horizontal As StringAlignment?, ByVal vertical As StringAlignment?)
        If selectedShape Is Nothing Then Exit Sub
        If horizontal.HasValue Then selectedShape.TextFormat.Alignment = horizontal.Value
        If vertical.HasValue Then selectedShape.TextFormat.LineAlignment = vertical.Value
        diaWorkflow.Invalidate()
        UpdateCommentProps(selectedShape)
        gDocument.Changed()
    End Sub

    Private Sub cmAlignHorLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignHorLeft.Click
        SetCommentAlignment(StringAlignment.Near, Nothing)
    End Sub

    Private Sub cmAlignHorCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignHorCenter.Click
        SetCommentAlignment(StringAlignment.Center, Nothing)
    End Sub

    Private Sub cmAlignHorRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignHorRight.Click
        SetCommentAlignment(StringAlignment.Far, Nothing)
    End Sub

    Private Sub cmAlignVerTop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignVerTop.Click
        SetCommentAlignment(Nothing, StringAlignment.Near)
    End Sub

    Private Sub cmAlignVerCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignVerCenter.Click
        SetCommentAlignment(Nothing, StringAlignment.Center)
    End Sub

    Private Sub cmAlignVerBottom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmAlignVerBottom.Click
        SetCommentAlignment(Nothing, StringAlignment.Far)
    End Sub

    ''' <summary>
    ''' Writes an edit in the property grid back to what it shows: a comment box's text, alignment
    ''' and colour (CommentProps), or a command's settings, where a "{password}" placeholder keeps
    ''' the stored value.
    ''' </summary>
    Private Sub PropertyGridCommand_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) Handles PropertyGridCommand.PropertyValueChanged
        If PropertyGridCommand.SelectedObject Is commentProps Then
            If selectedShape Is Nothing Then Exit Sub
            ' enumHorizontal/enumVertical are ordered Left/Top, Right/Bottom, Center. The values are
            ' read first, as both setters refill commentProps from the shape.
            Dim aligns() As StringAlignment = {StringAlignment.Near, StringAlignment.Far, StringAlignment.Center}
            Dim iColor As Integer = commentProps.Color
            selectedShape.Text = Join(commentProps.Text, vbNewLine)
            SetCommentAlignment(aligns(commentProps.TextAlignHorizontal), aligns(commentProps.TextAlignVertical))
            SetCommentColor(selectedShape, iColor)
        ElseIf selectedNode IsNot Nothing And selectedProps.Settings IsNot Nothing Then
            Dim arrData() As String = Split(selectedNode.CommandData, "]|[", , CompareMethod.Text)
            ReDim Preserve arrData(selectedProps.Settings.Length - 1)
            For i As Integer = 0 To selectedProps.Settings.Length - 1
                If selectedProps.Settings(i) <> "{password}" Then arrData(i) = selectedProps.Settings(i)
            Next
            selectedNode.CommandData = Join(arrData, "]|[")
            gDocument.Changed()
        End If
    End Sub

    Private Sub mnuWorkflowProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkflowProperties.Click
        ' This item is only made visible for IconNode nodes, so the cast relies on the right-click
        ' selection set in diaWorkflow_NodeClicked.
        Dim cn_Node As IconNode = CType(diaWorkflow.Selection.Items(0), IconNode)
        EditCommand(cn_Node)
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Private Sub mnuStyle1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStyle1.Click
        SetMainStyle(1)
    End Sub

    Private Sub mnuStyle2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStyle2.Click
        SetMainStyle(2)
    End Sub

    Private Sub mnuStyle3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStyle3.Click
        SetMainStyle(3)
    End Sub

    Private Sub mnuStyle4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStyle4.Click
        SetMainStyle(4)
    End Sub

    Private Sub mnuStyle5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuStyle5.Click
        SetMainStyle(5)
    End Sub

    Private Sub mnuStyle9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStyle9.Click
        SetMainStyle(9)
    End Sub

    Private Sub mnuStyle10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStyle10.Click
        SetMainStyle(10)
    End Sub

    Private Sub mnuStyle11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStyle11.Click
        SetMainStyle(11)
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFileSave.Click
        ConfigurationSave(False)
    End Sub

    Private Sub tsMainSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMainSave.Click
        ConfigurationSave(False)
    End Sub

    Private Sub tsMainReload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMainReload.Click
        Call Reload()
    End Sub

    Private Sub cmWorkflowsProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmWorkflowsProperties.Click
        ' Separators are edited with their own dialog. The list item content is rebuilt so the
        ' list shows the new name and description. lbWorkflows_DoubleClick repeats this logic, so
        ' keep both in step.
        If gSelectedWorkflow.Enabled = enumEnabled.eSeparator Then
            frmSeparatorProperties.txtData.Text = gSelectedWorkflow.Name
            frmSeparatorProperties.txtDescription.Text = gSelectedWorkflow.Description
            frmSeparatorProperties.ShowDialog()
            If Not frmSeparatorProperties.iCanceled Then
                gSelectedWorkflow.Name = frmSeparatorProperties.strName
                gSelectedWorkflow.Description = frmSeparatorProperties.strDescription
                lbWorkflows.SelectedItem.Content = CreateItemContent(gSelectedWorkflow, tsMainFileQueues.Checked)
            End If
        Else
            frmProperties.ShowDialog()
        End If
    End Sub

    Private Sub kbBrowseBackupDir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles kbBrowseBackupDir.Click
        On Error Resume Next

        With FolderBrowserDialog
            ' With no directory entered, browsing starts at the Backup folder under the startup
            ' directory.
            If txtBackupDirectory.Text <> "" Then
                .SelectedPath = txtBackupDirectory.Text
            Else
                .SelectedPath = gInfo.StartupDir & "\Backup"
            End If
            .Description = "Select directory to store backups..."

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtBackupDirectory.Text = .SelectedPath
            End If

        End With

    End Sub

    Private Sub lbWorkflows_AfterSelect(ByVal sender As Object, ByVal e As LidorSystems.IntegralUI.ObjectEventArgs) Handles lbWorkflows.AfterSelect
        ' bSelect is True while lbWorkflows_MouseDown reselects an item in code; this exit keeps
        ' that from reloading the workflow.
        If bSelect Then Exit Sub

        ' Allow new selection only if one item is selected...
        If lbWorkflows.SelectedItems.Count = 1 Then
            ' Prevent program from re-selecting same workflow when clicked when the Item is already selected
            If Not prevSelItem Is Nothing Then
                ' Only reload workflow when a different workflow is selected...
                If lbWorkflows.SelectedItem.Key = prevSelItem.Key Then Exit Sub
            End If
            ' Remembered so that clicking the already-selected workflow does not reload its
            ' diagram.
            prevSelItem = lbWorkflows.SelectedItem
            ' Trap error selecting a group of workflows....
            If lbWorkflows.SelectedItem.Key <> "" Then SetWorkflow(lbWorkflows.SelectedItem.Key)
        ElseIf lbWorkflows.SelectedItems.Count > 1 Then
            ' Load a blank diagram is more than one item is selected...
            LoadDiagram(Nothing, False)
        End If
        SetButtonState()

    End Sub

    Private Sub lbWorkflows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbWorkflows.Click
        ' The log file info should be set only when the log file has been previously selected...
        If lbWorkflows.SelectedItem IsNot Nothing Then
            If gConfiguration.LogDirectory = "" Then Exit Sub
            ' The path is built from today's date at click time. The year is unpadded, the month
            ' and day are padded to two digits, and dInstance "3" becomes "Daemon03". The file
            ' name comes from gSelectedWorkflow, so that must already be the clicked workflow.
            gLogfile = gConfiguration.LogDirectory & "\" & _
                                                 "Daemon" & _
                                                 dInstance.PadLeft(2, "0") & _
                                                 "\" & DateTime.Now.Year.ToString & _
                                                 "\" & DateTime.Now.Month.ToString.PadLeft(2, "0") & _
                                                 "\" & DateTime.Now.Day.ToString.PadLeft(2, "0") & _
                                                 "\" & gSelectedWorkflow.Name & ".log"
            ' log info should be filled only when changing workflow config....
            ' and the user requires to see the logviewer. 
            If navMain.SelectedPage.Text = "LogViewer" Then LogInit()
        End If
    End Sub

    Private Sub lbWorkflows_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lbWorkflows.DoubleClick
        If lbWorkflows.SelectedItem IsNot Nothing Then
            If gSelectedWorkflow.Enabled = enumEnabled.eSeparator Then
                frmSeparatorProperties.txtData.Text = gSelectedWorkflow.Name
                frmSeparatorProperties.txtDescription.Text = gSelectedWorkflow.Description
                frmSeparatorProperties.ShowDialog()
                If Not frmSeparatorProperties.iCanceled Then
                    gSelectedWorkflow.Name = frmSeparatorProperties.strName
                    gSelectedWorkflow.Description = frmSeparatorProperties.strDescription
                    lbWorkflows.SelectedItem.Content = CreateItemContent(gSelectedWorkflow, tsMainFileQueues.Checked)
                End If
            Else
                frmProperties.ShowDialog()
            End If
        End If
    End Sub

    Private Sub lbWorkflows_DragDrop(ByVal sender As Object, ByVal e As Windows.Forms.DragEventArgs) Handles lbWorkflows.DragDrop

        ReorderWorkflows()

    End Sub

    Private Sub lbWorkflows_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lbWorkflows.KeyDown

        If gSelectedWorkflow Is Nothing Or lbWorkflows.SelectedItem Is Nothing Then Exit Sub

        Select Case e.KeyCode

            Case Keys.F2
                WorkflowRename("")
            Case Keys.Delete
                WorkflowDelete(False)
        End Select

    End Sub

    Private Sub lbWorkflows_MouseDown(ByVal sender As Object, ByVal e As Windows.Forms.MouseEventArgs) Handles lbWorkflows.MouseDown

        Dim bEnable As Boolean

        ' This will enable the right click menu whenever we right click on the workflow list....
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lbWorkflows.SelectedItem IsNot Nothing Then
                ' bSelect suppresses lbWorkflows_AfterSelect while the selection is collapsed to
                ' the key of the current SelectedItem.
                bSelect = True
                Dim strKey As String = lbWorkflows.SelectedItem.Key
                ' Clicking the right mouse button always selects an item first. In case the
                ' Currently selected item is clicked, the list will remain selected...
                lbWorkflows.SelectedItems.Clear()
                ' Selecting the item that has been clicked...
                lbWorkflows.Items(strKey).Selected = True
                bSelect = False
            End If
        End If

        If lbWorkflows.SelectedItems.Count > 0 Then
            bEnable = True
        Else
            bEnable = False
        End If
        cmWorkflowsEnable.Visible = bEnable
        cmWorkflowsDisable.Visible = bEnable
        cmWorkflowsSP0.Visible = bEnable
        cmWorkflowsDuplicate.Visible = bEnable
        cmWorkflowsOpenLogfile.Visible = bEnable
        cmWorkflowsSP3.Visible = bEnable
        cmWorkflowsProperties.Visible = bEnable
        cmWorkflowsDelete.Visible = bEnable
        cmWorkflowsRename.Visible = bEnable
        cmWorkflowsCopyTo.Visible = bEnable
        cmWorkflowsMoveTo.Visible = bEnable
        cmWorkflowsSP1.Visible = bEnable
        cmWorkflowsSP2.Visible = bEnable

        ' With one item selected, only the opposite of the current state is offered: enabled
        ' workflows show Disable, disabled ones show Enable, and separators show neither and also
        ' lose Duplicate and Open Logfile.
        If lbWorkflows.SelectedItems.Count = 1 Then
            Select Case gSelectedWorkflow.Enabled
                Case enumEnabled.eEnabled
                    cmWorkflowsSP0.Visible = True
                    cmWorkflowsEnable.Visible = False
                    cmWorkflowsDisable.Visible = True
                Case enumEnabled.eDisabled
                    cmWorkflowsSP0.Visible = True
                    cmWorkflowsEnable.Visible = True
                    cmWorkflowsDisable.Visible = False
                Case Else
                    cmWorkflowsSP0.Visible = False
                    cmWorkflowsEnable.Visible = False
                    cmWorkflowsDisable.Visible = False
            End Select
            If gSelectedWorkflow.Enabled = enumEnabled.eSeparator Then
                cmWorkflowsDuplicate.Visible = False
                cmWorkflowsOpenLogfile.Visible = False
                cmWorkflowsSP3.Visible = False
            End If
            cmWorkflowsRename.Enabled = True
            cmWorkflowsDuplicate.Enabled = True
        ElseIf lbWorkflows.SelectedItems.Count > 1 Then
            cmWorkflowsRename.Enabled = False
            cmWorkflowsDuplicate.Enabled = False
            cmWorkflowsOpenLogfile.Visible = False
            cmWorkflowsSP3.Visible = False
        End If

        ' Disable the Copy To/ Move To Options if there is only 1 daemon configured...'
        If gInfo.NumDaemons = 1 Then
            cmWorkflowsCopyTo.Visible = False
            cmWorkflowsMoveTo.Visible = False
            cmWorkflowsSP2.Visible = False
        End If

    End Sub

    Private Sub cmWorkflowsDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmWorkflowsDelete.Click
        WorkflowDelete(False)
    End Sub

    Private Sub cmWorkflowsRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmWorkflowsRename.Click
        WorkflowRename("")
    End Sub

    Private Sub cmWorkflowsNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmWorkflowsNew.Click
        WorkflowNew(False, "")
    End Sub

    Private Sub mnuWorkflowsDeleteAllWorkflows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWorkflowsDeleteAllWorkflows.Click

        If MessageBox.Show("Are you sure you want to delete all workflows?", _
                           "Attention", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                           Windows.Forms.DialogResult.Yes Then

            ' gSelectedWorkflow is cleared along with the collection so nothing keeps pointing at
            ' a removed workflow.
            gWorkflows = New Collection
            gSelectedWorkflow = Nothing
            gDocument.Changed()
            LoadWorkflows("")
            SetButtonState()
        End If

    End Sub

    Private Sub mnuWorkflowEditComment_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkflowEditComment.Click
        frmEditTooltip.lNode = CType(diaWorkflow.Selection.Items(0), IconNode)
        ' The "not configured" marker is not offered as editable text, so the editor starts empty
        ' instead.
        If diaWorkflow.Selection.Items(0).ToolTip <> "!! Command Not Configured !!" Then
            frmEditTooltip.txtTooltip.Text = diaWorkflow.Selection.Items(0).ToolTip
        Else
            frmEditTooltip.txtTooltip.Text = ""
        End If
        frmEditTooltip.ShowDialog()
    End Sub

    Private Sub mnuWorkflowClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWorkflowClear.Click
        WorkflowClear()
    End Sub

    Private Sub chkShowIdent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowIdent.CheckedChanged
        ' Ignored while gStartup is False, so setting the checkbox during loading neither reloads
        ' the diagram nor marks the document changed.
        If gStartup = False Then Exit Sub
        gShowIdent = chkShowIdent.Checked
        If gSelectedWorkflow IsNot Nothing Then
            ' Reloading rebuilds the labels so they gain or lose the ":index" suffix.
            LoadDiagram(gSelectedWorkflow, False)
        End If
        gDocument.Changed()
    End Sub

    Private Sub fWatchLogfile_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fWatchLogfile.Changed
        ' FileSystemWatcher raises this on a worker thread unless SynchronizingObject is set, so
        ' only a flag is set here and no control is touched.
        bLogUpdate = True
    End Sub

    Private Sub navMain_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles navMain.SelectedPageChanged
        Dim strPageText As String = navMain.SelectedPage.Text

        Select Case strPageText
            Case "LogViewer"
                LogInit()
            Case Else
                ' Leaving the LogViewer page stops the watcher and the log timer, so the log is
                ' not read while hidden.
                fWatchLogfile.EnableRaisingEvents = False
                tmrLog.Enabled = False
        End Select
    End Sub

    Private Sub tsLogViewSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsLogViewSize.SelectedIndexChanged
        If tsLogViewSize.Text = "Max" Then
            gReadLogsize = gMAXLOG
        Else
            ' The list gives kilobytes: "64" becomes 65536 bytes. Any entry other than "Max" must
            ' be numeric, or CDbl throws.
            gReadLogsize = CDbl(tsLogViewSize.Text) * 1024
        End If
        LogUpdate()
    End Sub

#End Region

End Class
