' Builds the workflow editor's views from the global state: the trigger collection from plugin
' DLLs, the command tree of categories and plugins, and the diagram of the selected workflow.
' LoadDiagram rebuilds the diagram from serialized strings in a fixed order: the Start node, then
' command nodes, then comment boxes, then links. That order matters because links are resolved by
' searching nodes already on the diagram. CreateIconNode adds copies of existing nodes, and
' ArrangeDiagram lays out what LoadDiagram produced. All of them share the frmMain controls and
' the global collections, and each reports its own errors in a message box instead of raising
' them.
Option Explicit On

Imports System
Imports System.IO
Imports System.ServiceProcess
Imports System.Xml.Serialization
Imports System.Drawing.Text
Imports System.Reflection
Imports Microsoft.VisualBasic

Imports MindFusion.Diagramming
Imports MindFusion.Drawing
Imports MindFusion.Diagramming.Layout

Partial Module modManagerCommon

    ''' <summary>
    ''' Rebuilds gTriggers from scratch. Every DLL in the Triggers folder is expected to expose a
    ''' COM class named after its file, e.g. "&lt;name&gt;.comClass", which is created late-bound
    ''' through CreateObject.
    ''' </summary>
    Private Sub LoadTriggers()
        Dim rgFiles() As String
        Dim rgFile As String

        Dim tmpTrigger As clsTrigger
        Dim tmpTriggerControl As Object
        Dim tmpFAddFile As String

        ' A failure on any file, such as a COM class that cannot be created, jumps to the handler
        ' and ends the whole load. Triggers added before it stay in gTriggers and later files are
        ' not tried; tmpFAddFile lets the message name the file that failed.
        On Error GoTo errorHandler
        tmpTrigger = New clsTrigger
        gTriggers = New Collection

        If Directory.Exists(gInfo.StartupDir & "\Triggers") Then
            ' Only the top folder is searched, and only files starting with gInfo.TriggerPrefix,
            ' e.g. prefix "trg" gives the pattern "trg*.dll".
            rgFiles = Directory.GetFiles(gInfo.StartupDir & "\Triggers", gInfo.TriggerPrefix & "*.dll", SearchOption.TopDirectoryOnly)
            For Each rgFile In rgFiles
                tmpFAddFile = rgFile
                ' This first instance is only a probe for Registered and the metadata, and it is
                ' released again further down.
                tmpTriggerControl = CreateObject(Path.GetFileNameWithoutExtension(rgFile) & ".comClass")
                ' Unregistered triggers are still loaded unless the configuration asks to hide
                ' them; Or evaluates both sides.
                If tmpTriggerControl.Registered Or Not gConfiguration.HideUnregisteredPlugins Then
                    tmpTriggerControl.SetupInit()
                    tmpTrigger = New clsTrigger
                    tmpTrigger.Registered = tmpTriggerControl.Registered
                    ' The trigger keeps its own fresh instance as Control, separate from the probe
                    ' instance that was set up and read.
                    tmpTrigger.Control = CreateObject(Path.GetFileNameWithoutExtension(rgFile) & ".comClass")
                    tmpTrigger.Version = tmpTriggerControl.Version
                    tmpTrigger.Info = tmpTriggerControl.Info
                    tmpTrigger.Author = tmpTriggerControl.Author
                    tmpTrigger.Name = tmpTriggerControl.Name
                    tmpTrigger.TriggerImageSmall = tmpTriggerControl.TriggerImageSmall
                    tmpTrigger.TriggerImageLarge = tmpTriggerControl.TriggerImageLarge
                    ' Name is the collection key, so a second trigger with the same Name raises an
                    ' error and stops the load through the handler.
                    gTriggers.Add(tmpTrigger, tmpTrigger.Name)
                    tmpTriggerControl = Nothing
                    Call StartupBusyIndicator()
                End If
            Next
        End If
        frmProperties.Dispose()
        Exit Sub

errorHandler:
        MessageBox.Show("ERROR in LoadTriggers: (" & tmpFAddFile & ")" & Err.Description, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' Returns True on the first category in gCategories whose CategoryName equals Cat, and False
    ''' when none matches or the collection is empty.
    ''' </summary>
    Private Function catExists(ByVal Cat As String) As Boolean
        For Each tmpCat In gCategories
            If tmpCat.CategoryName = Cat Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Builds a three-level tree: an unlabeled root, one node per category, and under each the
    ''' plugins whose Category equals that category's name. Plugins naming a category that is not in
    ''' gCategories never appear. The loops run categories times plugins, and the busy indicator is
    ''' pumped on every inner pass.
    ''' </summary>
    Private Sub InitCommandlist()
        Dim cCurrentCat As clsCategory
        Dim cCurrentPlugin As clsPlugin
        Dim tmpNode As TreeNode
        Dim tmpNode2 As TreeNode
        Dim tmpNode3 As TreeNode

        On Error GoTo errorHandler

        With frmMain.tvCommandList
            .Nodes.Clear()
            .ImageList = frmMain.ilSmall
            ' The root has key "r", empty text and image index 0; the category nodes hang below
            ' it.
            tmpNode = .Nodes.Add("r", "", 0)
            For Each cCurrentCat In gCategories
                ' Category nodes use the key "CAT_" plus the name, and the image key "cat_" plus
                ' the name for both normal and selected images.
                tmpNode2 = tmpNode.Nodes.Add(String.Concat("CAT_", cCurrentCat.CategoryName), cCurrentCat.CategoryName, String.Concat("cat_", cCurrentCat.CategoryName), String.Concat("cat_", cCurrentCat.CategoryName))
                For Each cCurrentPlugin In gPlugins
                    If cCurrentPlugin.Category = cCurrentCat.CategoryName Then
                        ' The plugin's Command serves as key, text, image key and selected image
                        ' key, so its small icon is found by command name.
                        tmpNode3 = tmpNode2.Nodes.Add(cCurrentPlugin.Command, cCurrentPlugin.Command, cCurrentPlugin.Command, cCurrentPlugin.Command)
                        If Not cCurrentPlugin.Registered Then tmpNode3.ForeColor = Color.Red
                    End If
                    Call StartupBusyIndicator()
                Next
            Next
            ' Only the root is expanded, which shows the categories while their plugins stay
            ' collapsed.
            .Nodes(0).Expand()
        End With

        Exit Sub
errorHandler:
        MessageBox.Show(Err.Description, "InitCommandlist", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Clears the diagram and redraws lWorkflow. WorkflowDiagram holds ":"-terminated records
    ''' "index#x#y", and the loops stop at Length-2 to skip the empty piece after the last colon.
    ''' Example: "3#40#20:5#40#60:" splits into three pieces, so i runs 0 to 1.
    ''' </summary>
    Friend Sub LoadDiagram(ByVal lWorkflow As clsWorkflow, Optional bRemoveRoot As Boolean = False)
        Dim cNewRootNode As IconNode
        Dim aLoadWorkflow(), aNewWorkflow As String
        Dim aTempArray() As String
        Dim FromObjekt, ToObjekt As Object
        Dim ToCommandIndex As Integer
        Dim mLink As DiagramLink
        Dim linksJustVisibleNodes As Integer
        Dim i, j, k As Integer
        Dim tmpCom As CommentType
        Dim mySel As ShapeNode
        Dim commentBrush As MindFusion.Drawing.Brush
        Dim CurrentComNode As ShapeNode

        On Error GoTo errorHandler

        ' The info box is cleared first so the early exits below leave it empty.
        If frmMain.rtWorkflowInfo IsNot Nothing Then frmMain.rtWorkflowInfo.Text = ""

        With frmMain.diaWorkflow
            .ClearAll()
            ' The Start node is built for every call: it has only outgoing links, no resize
            ' handles, and Command and HyperLink set to "root".
            cNewRootNode = New IconNode(frmMain.diaWorkflow)
            FromObjekt = New Object()
            ToObjekt = New Object()

            .Nodes.Add(cNewRootNode)
            cNewRootNode.Move(8, 4)
            cNewRootNode.AllowIncomingLinks = False
            cNewRootNode.AllowOutgoingLinks = True
            cNewRootNode.EnabledHandles = AdjustmentHandles.None
            cNewRootNode.Label = "Start"
            cNewRootNode.Command = "root"
            cNewRootNode.TextColor = ColorTranslator.ToHtml(Color.Black)

            cNewRootNode.ToolTip = "Startpoint of Workflow" & vbCrLf & "(Double-click to set workflow-properties)"
            cNewRootNode.Bold = True
            cNewRootNode.HyperLink = "root"
            cNewRootNode.Icon = CType(frmMain.ilLarge.Images(1), Image)
            cNewRootNode.HandlesStyle = HandlesStyle.SquareHandles
            ' Fits the diagram to its items with a margin of 4, so even an empty workflow shows
            ' the Start node.
            .ResizeToFitItems(4)

            ' Without a workflow the Start node stays, unless bRemoveRoot asks to remove it, which
            ' also disables the view.
            If lWorkflow Is Nothing Then
                If bRemoveRoot Then
                    .Nodes.Remove(cNewRootNode)
                    frmMain.dvWorkflow.Enabled = False
                Else
                    frmMain.dvWorkflow.Enabled = True
                End If
                Exit Sub
            End If

            ' A separator entry gets no diagram at all, not even the Start node, and the view is
            ' disabled.
            If lWorkflow.Enabled = enumEnabled.eSeparator Then
                .Nodes.Remove(cNewRootNode)
                frmMain.dvWorkflow.Enabled = False
                Exit Sub
            Else
                frmMain.dvWorkflow.Enabled = True
            End If
            ' ScriptInfo stores line breaks as "}|{", and this text is taken from
            ' gSelectedWorkflow, not from lWorkflow.
            If frmMain.rtWorkflowInfo IsNot Nothing Then frmMain.rtWorkflowInfo.Text = Replace(gSelectedWorkflow.ScriptInfo, "}|{", vbLf)

            ' Records placed indices as "*3*5*", delimited on both sides so that index "1" does
            ' not match inside "12". Repeated records for an index are therefore skipped.
            aNewWorkflow = "*"
            'Load workflow - if workflow is not empty
            If lWorkflow.WorkflowDiagram <> "" Then
                aLoadWorkflow = lWorkflow.WorkflowDiagram.ToString.Split(":"c)
                For i = 0 To aLoadWorkflow.Length - 2
                    aTempArray = aLoadWorkflow(i).Split("#"c)
                    k = GetCommandIndex(lWorkflow, aTempArray(0))
                    If Not aNewWorkflow.Contains("*" & aTempArray(0) & "*") Then
                        ' Commands is scanned from 1 to CommandsCounter, and the first command
                        ' whose iTag equals the record's index supplies the node. A record
                        ' matching no command adds nothing.
                        For j = 1 To lWorkflow.CommandsCounter
                            If lWorkflow.Commands(j).iTag = CInt(aTempArray(0)) Then

                                'Creating node
                                cNewRootNode = New IconNode(frmMain.diaWorkflow)
                                cNewRootNode.HandlesStyle = HandlesStyle.HatchHandles2
                                ' Val reads the leading number of each coordinate text, so a
                                ' non-numeric value places the node at 0.
                                cNewRootNode.Move(Val(aTempArray(1)), Val(aTempArray(2)))

                                aNewWorkflow = aNewWorkflow & aTempArray(0) & "*"

                                'Adding Label 
                                cNewRootNode.Label = lWorkflow.Commands(j).Command
                                ' A leading "!" marks a disabled command. The Command property is
                                ' stripped for icon lookup and setup checks, while the label keeps
                                ' the "!". Example: "!Copy" gives Command "Copy" and label
                                ' "!Copy".
                                If lWorkflow.Commands(j).Command.Substring(0, 1) = "!" Then
                                    cNewRootNode.Command = lWorkflow.Commands(j).Command.Substring(1, lWorkflow.Commands(j).Command.Length - 1)
                                Else
                                    cNewRootNode.Command = lWorkflow.Commands(j).Command
                                End If

                                ' Icons in ilLarge are looked up by command name, with index 2 as
                                ' the fallback; the Start node uses index 1.
                                If frmMain.ilLarge.Images.ContainsKey(cNewRootNode.Command) Then
                                    cNewRootNode.Icon = CType(frmMain.ilLarge.Images(cNewRootNode.Command), Image)
                                Else
                                    cNewRootNode.Icon = CType(frmMain.ilLarge.Images(2), Image)
                                End If

                                cNewRootNode.CommandIndex = CInt(aTempArray(0))

                                ' With gShowIdent the index is appended to the label, e.g.
                                ' "Copy:5". The "!" test below still sees the first character.
                                If gShowIdent Then cNewRootNode.Label &= ":" & cNewRootNode.CommandIndex.ToString

                                'Adding Info
                                cNewRootNode.ToolTip = lWorkflow.Commands(j).Tooltip
                                'Adding CommandData
                                cNewRootNode.CommandData = lWorkflow.Commands(j).Data
                                'Setting Color & Style
                                cNewRootNode.TextColor = ColorTranslator.ToHtml(Color.Black)
                                ' A node that is not set up is shown italic and blue; a disabled
                                ' node then turns red and struck out, keeping the italic.
                                If Not IsSetup(cNewRootNode) Then
                                    cNewRootNode.Italic = True
                                    cNewRootNode.TextColor = ColorTranslator.ToHtml(Color.Blue)
                                End If

                                If cNewRootNode.Label.Substring(0, 1) = "!" Then
                                    cNewRootNode.Strikeout = True
                                    cNewRootNode.TextColor = ColorTranslator.ToHtml(Color.Red)
                                End If
                                'Creating Index
                                cNewRootNode.CommandIndex = CInt(aTempArray(0))
                                ' The node is added only after all its properties are set, and
                                ' Exit For stops at the first matching command.
                                .Nodes.Add(cNewRootNode)
                                Exit For
                            End If
                        Next

                    End If
                Next
            End If

            'CommentNodes
            If Not lWorkflow.Comments Is Nothing Then
                For Each tmpCom In lWorkflow.Comments
                    ' Both lLeft and lTop must be nonzero, so a comment lying exactly on either
                    ' axis is not drawn.
                    If Not tmpCom.lLeft = 0 And Not tmpCom.lTop = 0 Then
                        CurrentComNode = New ShapeNode
                        CurrentComNode.Shape = Shape.FromId("myShape")
                        CurrentComNode.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
                        CurrentComNode.TextColor = Color.DarkGreen
                        CurrentComNode.TextFormat.Alignment = StringAlignment.Near
                        CurrentComNode.TextFormat.LineAlignment = StringAlignment.Near
                        CurrentComNode.Text = Replace(tmpCom.CommentText, "}|{", vbCrLf)
                        ' Tag keeps the color choice, and HyperLink keeps lIndex as text; this is
                        ' how the comment connections below find comment boxes.
                        CurrentComNode.Tag = tmpCom.lColor
                        CurrentComNode.AllowIncomingLinks = False
                        ' Comment boxes may have outgoing links but not incoming ones.
                        CurrentComNode.AllowOutgoingLinks = True
                        CurrentComNode.ShadowOffsetX = 0
                        CurrentComNode.ShadowOffsetY = 0
                        CurrentComNode.HyperLink = tmpCom.lIndex.ToString

                        CurrentComNode.Bounds = New System.Drawing.RectangleF(tmpCom.lLeft, tmpCom.lTop, tmpCom.lWidth, tmpCom.lHeight)
                        ' A light blue brush is the default for any color value not listed; all
                        ' brushes share the alpha boxAlpha.
                        commentBrush = frmMain.diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 220, 220, 255)
                        Select Case tmpCom.lColor
                            Case CommentProps.enumColor.Gray
                                commentBrush = frmMain.diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 250, 250, 250)
                            Case CommentProps.enumColor.Green
                                commentBrush = frmMain.diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 220, 255, 220)
                            Case CommentProps.enumColor.Red
                                commentBrush = frmMain.diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 255, 220, 220)
                            Case CommentProps.enumColor.Yellow
                                commentBrush = frmMain.diaWorkflow.ScriptHelper.CreateSolidBrush(boxAlpha, 255, 255, 220)
                        End Select

                        ' The values 0, 1 and 2 map to Near, Far and Center; any other value keeps
                        ' the Near set above. The same holds for lHorizontal.
                        Select Case tmpCom.lVertical
                            Case 0
                                CurrentComNode.TextFormat.LineAlignment = StringAlignment.Near
                            Case 1
                                CurrentComNode.TextFormat.LineAlignment = StringAlignment.Far
                            Case 2
                                CurrentComNode.TextFormat.LineAlignment = StringAlignment.Center
                        End Select
                        Select Case tmpCom.lHorizontal
                            Case 0
                                CurrentComNode.TextFormat.Alignment = StringAlignment.Near
                            Case 1
                                CurrentComNode.TextFormat.Alignment = StringAlignment.Far
                            Case 2
                                CurrentComNode.TextFormat.Alignment = StringAlignment.Center
                        End Select
                        CurrentComNode.Brush = commentBrush
                        frmMain.diaWorkflow.Nodes.Add(CurrentComNode)
                        ' The new box is the last node, so Count-1 addresses it, and ZBottom sends
                        ' it behind the command nodes.
                        frmMain.diaWorkflow.Nodes(frmMain.diaWorkflow.Nodes.Count - 1).ZBottom()
                    End If
                Next
            End If

            ' Records are "from#to", where "to" may end in T or F for a true or false branch.
            ' Example: "3#5T" links index 3 to index 5 as a green "True" link, while "3#5" gives a
            ' plain blue link.
            If Not lWorkflow.WorkflowConnections = "" Then
                aLoadWorkflow = lWorkflow.WorkflowConnections.ToString.Split(":"c)
                For i = 0 To aLoadWorkflow.Length - 2
                    aTempArray = aLoadWorkflow(i).Split("#"c)
                    For j = 0 To .Nodes.Count - 1
                        ' TryCast skips the comment boxes, so only command nodes are matched, and
                        ' the first one with that CommandIndex is taken.
                        cNewRootNode = TryCast(.Nodes(j), IconNode)

                        If cNewRootNode IsNot Nothing AndAlso cNewRootNode.CommandIndex = CInt(aTempArray(0)) Then
                            FromObjekt = .Nodes.Item(j)
                            Exit For
                        End If
                    Next

                    'Reading Toindex
                    linksJustVisibleNodes = 0

                    ' The suffix is dropped before CInt. For "12F", ToCommandIndex becomes 12 and
                    ' the link is marked false (2).
                    If Right(aTempArray(1), 1) = "T" Or Right(aTempArray(1), 1) = "F" Then
                        ToCommandIndex = CInt(aTempArray(1).Substring(0, aTempArray(1).Length - 1))
                        If Right(aTempArray(1), 1) = "T" Then
                            linksJustVisibleNodes = 1
                        Else
                            linksJustVisibleNodes = 2
                        End If
                    Else
                        ToCommandIndex = CInt(aTempArray(1))
                    End If

                    For j = 0 To .Nodes.Count - 1
                        cNewRootNode = TryCast(.Nodes(j), IconNode)
                        If cNewRootNode IsNot Nothing AndAlso cNewRootNode.CommandIndex = ToCommandIndex Then
                            ToObjekt = .Nodes.Item(j)
                            Exit For
                        End If
                    Next

                    ' The factory creates the link between the two nodes found, and the styling
                    ' below is applied to it.
                    mLink = .Factory.CreateDiagramLink(FromObjekt, ToObjekt)
                    mLink.Pen.Color = Color.Blue
                    mLink.HyperLink = ""
                    mLink.ToolTip = ""
                    If linksJustVisibleNodes = 1 Then
                        mLink.Pen.Color = Color.Green
                        mLink.HyperLink = "T"
                        mLink.ToolTip = "True"
                    ElseIf linksJustVisibleNodes = 2 Then
                        mLink.Pen.Color = Color.Red
                        mLink.HyperLink = "F"
                        mLink.ToolTip = "False"
                    End If

                    ' The head pen and the brush follow the pen color, so the arrowhead is filled
                    ' in the branch's color.
                    mLink.HeadPen.Color = mLink.Pen.Color
                    mLink.HeadShape = ArrowHead.BowArrow

                    mLink.Brush = New MindFusion.Drawing.SolidBrush(mLink.Pen.Color)
                Next
            End If

            ' Comment links use the same record format, but either end may be a comment box,
            ' matched by its HyperLink text, or a command node. They are drawn gray and dashed
            ' with no arrowhead.
            If Not lWorkflow.CommentConnections = "" Then
                aLoadWorkflow = lWorkflow.CommentConnections.ToString.Split(":"c)
                For i = 0 To aLoadWorkflow.Length - 2
                    aTempArray = aLoadWorkflow(i).Split("#"c)
                    'Searching FromIndex
                    For j = 0 To .Nodes.Count - 1
                        ' Any node that is not an IconNode is treated as a ShapeNode, i.e. a
                        ' comment box.
                        If TypeOf (.Nodes.Item(j)) Is IconNode Then
                            cNewRootNode = DirectCast(.Nodes(j), IconNode)
                            If cNewRootNode.CommandIndex = CInt(aTempArray(0)) Then
                                FromObjekt = .Nodes.Item(j)
                                Exit For
                            End If
                        Else
                            mySel = DirectCast(.Nodes(j), ShapeNode)
                            If mySel.HyperLink = aTempArray(0) Then
                                FromObjekt = .Nodes.Item(j)
                            End If
                        End If
                    Next

                    'Reading Toindex
                    linksJustVisibleNodes = 0

                    If Right(aTempArray(1), 1) = "T" Or Right(aTempArray(1), 1) = "F" Then
                        ToCommandIndex = CInt(aTempArray(1).Substring(0, aTempArray(1).Length - 1))
                        If Right(aTempArray(1), 1) = "T" Then
                            linksJustVisibleNodes = 1
                        Else
                            linksJustVisibleNodes = 2
                        End If
                    Else
                        ToCommandIndex = CInt(aTempArray(1))
                    End If

                    'Searching ToIndex
                    For j = 0 To .Nodes.Count - 1
                        If TypeOf (.Nodes.Item(j)) Is IconNode Then
                            cNewRootNode = DirectCast(.Nodes(j), IconNode)
                            If cNewRootNode.CommandIndex = ToCommandIndex Then
                                ToObjekt = .Nodes.Item(j)
                                Exit For
                            End If
                        Else
                            mySel = DirectCast(.Nodes(j), ShapeNode)
                            ' The target is compared as CInt text, so a record target "07" matches
                            ' the comment whose HyperLink is "7".
                            If mySel.HyperLink = ToCommandIndex.ToString Then
                                ToObjekt = .Nodes.Item(j)
                                Exit For
                            End If
                        End If
                    Next

                    mLink = .Factory.CreateDiagramLink(FromObjekt, ToObjekt)
                    mLink.Pen.Color = Color.Gray
                    mLink.Pen.DashStyle = Drawing2D.DashStyle.Dash
                    mLink.HeadPen.Color = mLink.Pen.Color
                    mLink.HeadShape = ArrowHead.None


                    mLink.Brush = New MindFusion.Drawing.SolidBrush(mLink.Pen.Color)
                Next
            End If

            ' Resizes again so the comment boxes and links all fit inside the diagram.
            .ResizeToFitItems(4)

        End With

        Exit Sub
errorHandler:
        MessageBox.Show(Err.Description, "LoadDiagram", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Adds a copy of lNode moved by xPos and yPos, giving it the next free CommandIndex from
    ''' gSelectedWorkflow.UpperIndex and then advancing it, so successive copies never share an
    ''' index. Int rounds down: X 40.7 with xPos 10 gives 50. The label is rebuilt from Command,
    ''' which holds no "!", while the Strikeout flag is copied.
    ''' </summary>
    Friend Sub CreateIconNode(ByVal lNode As IconNode, ByVal xPos As Integer, ByVal yPos As Integer)
        Dim cNewRootNode As IconNode

        On Error GoTo errorHandler

        With frmMain.diaWorkflow
            cNewRootNode = New IconNode(frmMain.diaWorkflow)

            cNewRootNode.HandlesStyle = lNode.HandlesStyle
            cNewRootNode.Move(Int(lNode.Bounds.X) + xPos, Int(lNode.Bounds.Y) + yPos)
            cNewRootNode.Command = lNode.Command
            cNewRootNode.Icon = lNode.Icon
            cNewRootNode.CommandIndex = gSelectedWorkflow.UpperIndex
            gSelectedWorkflow.UpperIndex += 1
            cNewRootNode.Label = lNode.Command
            If gShowIdent Then cNewRootNode.Label &= ":" & cNewRootNode.CommandIndex.ToString
            cNewRootNode.ToolTip = lNode.ToolTip
            cNewRootNode.CommandData = lNode.CommandData
            cNewRootNode.TextColor = lNode.TextColor
            cNewRootNode.Italic = lNode.Italic
            cNewRootNode.TextColor = lNode.TextColor
            cNewRootNode.Strikeout = lNode.Strikeout

            .Nodes.Add(cNewRootNode)
            ' The copy is selected and the document is marked changed, so the edit counts as
            ' unsaved.
            cNewRootNode.Selected = True
            gDocument.Changed()
        End With

        Exit Sub
errorHandler:
        MessageBox.Show(Err.Description, "CreateIconNode", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Lays out the diagram as a centered tree with straight links and a level distance of 10.
    ''' Without nRoot it starts from Nodes(0), which after LoadDiagram is the Start node, and the
    ''' root may move. With nRoot that node keeps its position, and WorkflowRefresh runs afterwards.
    ''' </summary>
    Friend Sub ArrangeDiagram(ByVal optDirection As TreeLayoutDirections, Optional ByVal nRoot As IconNode = Nothing)
        Dim treeLayout As TreeLayout

        On Error GoTo errorHandler
        treeLayout = New TreeLayout()

        If Not nRoot Is Nothing Then
            treeLayout.Root = nRoot
            treeLayout.KeepRootPosition = True
        Else
            treeLayout.Root = frmMain.diaWorkflow.Nodes(0)
            treeLayout.KeepRootPosition = False
        End If

        treeLayout.Type = TreeLayoutType.Centered
        treeLayout.Direction = optDirection
        treeLayout.LinkStyle = TreeLayoutLinkType.Straight
        treeLayout.LevelDistance = 10

        treeLayout.Arrange(frmMain.diaWorkflow)

        If Not nRoot Is Nothing Then
            Call WorkflowRefresh()
        End If

        Exit Sub
errorHandler:
        MessageBox.Show(Err.Description, "ArrangeDiagram", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Module
