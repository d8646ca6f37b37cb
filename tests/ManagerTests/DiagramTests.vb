' The workflow diagram (frmMain's diaWorkflow with the handlers of frmMain.DiagramEvents, LoadDiagram/SaveDiagram) and
' the command dialogs it opens (EditCommand, SetupPlugin), driven as the user drives them: the diagram
' view's own entry points for drawing and linking, the menu items, and dialogs answered by a timer.
' Needs a display (xvfb-run) and MONO_IOMAP=all.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports JalraTec
Imports MindFusion.Diagramming
Imports Program = JalraTec.My.MyProject

Public Class DiagramTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "diagram" & Guid.NewGuid().ToString("N"))
    ' Captions of the message boxes the manager showed; lAnswer is the button the tests press in them.
    Private ReadOnly lMessages As New List(Of String)
    Private lAnswer As String = "OK"

    ''' <summary>
    ''' The program folder (Config\ with the instance ini, Plugins\ with plug-in 001) read by File >
    ''' Reload, and the workflow picked in the list. Start -> OnCondition 1, True -> Sleep 2, False ->
    ''' CopyFile 3; an unlinked Sleep 5; comment 4 on the OnCondition.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(lFolder, "Config"))
        Directory.CreateDirectory(Path.Combine(lFolder, "Plugins"))
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(DiagramTests).Assembly.Location), "ixvolorobnoRio.dll"), Path.Combine(lFolder, "Plugins", "ixvolorobnoRio.dll"))
        gInifile = Path.Combine(lFolder, "Config", "fstp7d1.ini")
        File.WriteAllLines(gInifile, {
            "[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1",
            "[Invoices]", "DESCRIPTION=copies invoices", "TRIGGER=FILE", "SCANDIRECTORY=/tmp/in",
            "COMMAND=OnCondition]~[1]~[]~[<a>]~[=]~[1]~[",
            "COMMAND=Sleep]~[2]~[]~[5]~[1000",
            "COMMAND=CopyFile]~[3]~[copies)~(it]~[<FILENAME>]~[/tmp/out]~[1",
            "COMMAND=Sleep]~[5]~[]~[1]~[1000",
            "DIAGRAM=1#40#40:2#20#80:3#60#80:5#100#80:",
            "CONNECTIONS=0#1:1#2T:1#3F:",
            "COMMENTCONNECTIONS=4#1:",
            "COMMENT=90]~[20]~[40]~[20]~[checks a}|{first]~[2]~[0]~[0]~[4",
            "ENABLED=1"})
        LoadWorkflow()
    End Sub

    Private Sub LoadWorkflow()
        gInfo = New ProductInfo With {.StartupDir = lFolder}
        gInifile = Path.Combine(lFolder, "Config", "fstp7d1.ini")
        If gDocument.isChanged Then gDocument.Reset()
        WithDialogs(Sub()
                        Reload()
                        SetWorkflow(1)
                    End Sub)
        Assert.Empty(lMessages)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gSelectedWorkflow = Nothing
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>Runs the manager's call. A message box it shows is noted and answered with lAnswer;
    ''' the first other dialog goes to answer (and is closed if answer leaves it open).</summary>
    Private Sub WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   Dim shown As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
                                   Dim msg As Form = shown.LastOrDefault(Function(x) x.GetType().Name.Contains("MessageBox"))
                                   Dim dlg As Form = shown.LastOrDefault(Function(x) x.Modal)
                                   t.Stop()
                                   If msg IsNot Nothing Then
                                       lMessages.Add(msg.Text)
                                       Dim b As Button = msg.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = lAnswer)
                                       If b IsNot Nothing Then b.PerformClick() Else msg.Close()
                                   ElseIf dlg IsNot Nothing AndAlso answer IsNot Nothing Then
                                       Dim a As Action(Of Form) = answer
                                       answer = Nothing
                                       a(dlg)
                                       If dlg.Visible Then dlg.Close()
                                   End If
                                   t.Start()
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Shared Function Node(ByVal index As Integer) As IconNode
        Return Program.Forms.frmMain.diaWorkflow.Nodes.OfType(Of IconNode)().Single(Function(n) n.CommandIndex = index AndAlso n.Command <> "root")
    End Function

    Private Shared Function Box(ByVal index As Integer) As ShapeNode
        Return Program.Forms.frmMain.diaWorkflow.Nodes.OfType(Of ShapeNode)().Single(Function(n) n.HyperLink = index.ToString)
    End Function

    Private Shared Function Click(ByVal dlg As Form, ByVal button As String) As Form
        CType(dlg.Controls.Find(button, True)(0), Button).PerformClick()
        Return dlg
    End Function

    <Fact>
    Public Sub Diagram_EditedSavedAndReloaded_ComesBackWithTheWorkflow()
        With Program.Forms.frmMain
            ' A drawn comment box (next free index 6), coloured red, centred and linked to Sleep 2.
            Dim newBox As ShapeNode = .diaWorkflow.CreateShapeByUser(New RectangleF(10, 120, 40, 15))
            newBox.Text = "waits" & vbCrLf & "a bit"
            newBox.Selected = True
            .cmDiagramColorRed.PerformClick()
            .cmAlignHorCenter.PerformClick()
            .cmAlignVerBottom.PerformClick()
            Assert.NotNull(.diaWorkflow.CreateLinkByUser(newBox, Node(2)))
            ' CopyFile 3 copied and pasted: the copy takes index 7.
            .diaWorkflow.Selection.Clear()
            Node(3).Selected = True
            .mnuEditCopy.Enabled = True
            .mnuEditCopy.PerformClick()
            .mnuEditPaste.PerformClick()

            ' Saved with the workflow (as on Save or on picking another workflow), then loaded again.
            WithDialogs(Sub()
                            SaveDiagram()
                            LoadDiagram(gSelectedWorkflow)
                        End Sub)

            Assert.Equal({1, 2, 3, 5, 7}, .diaWorkflow.Nodes.OfType(Of IconNode)().Where(Function(n) n.Command <> "root").Select(Function(n) n.CommandIndex).OrderBy(Function(i) i))
            Assert.Equal("CopyFile", Node(7).Command)
            Assert.Equal("<FILENAME>]|[/tmp/out]|[1", Node(7).CommandData)
            Assert.Equal("copies" & vbCrLf & "it", Node(7).ToolTip)
            Assert.Equal("T", Node(1).OutgoingLinks.Single(Function(l) l.Destination Is Node(2)).HyperLink)
            Assert.Equal("F", Node(1).OutgoingLinks.Single(Function(l) l.Destination Is Node(3)).HyperLink)
            Assert.Equal("checks a" & vbCrLf & "first", Box(4).Text)
            Assert.Same(Node(1), Box(4).OutgoingLinks.Single().Destination)
            Assert.Equal("waits" & vbCrLf & "a bit", Box(6).Text)
            Assert.Equal(3, CInt(Box(6).Tag))
            Assert.Equal(StringAlignment.Center, Box(6).TextFormat.Alignment)
            Assert.Equal(StringAlignment.Far, Box(6).TextFormat.LineAlignment)
            Assert.Same(Node(2), Box(6).OutgoingLinks.Single().Destination)
            Assert.Empty(lMessages)
        End With
    End Sub

    <Fact>
    Public Sub Links_AreValidatedAsTheCommandsAllow()
        With Program.Forms.frmMain.diaWorkflow
            ' A second incoming link is asked for: No takes it away again, Yes keeps it.
            lAnswer = "No"
            WithDialogs(Sub() .CreateLinkByUser(Node(2), Node(3)))
            Assert.Equal(1, Node(3).IncomingLinks.Count)
            lAnswer = "Yes"
            WithDialogs(Sub() .CreateLinkByUser(Node(2), Node(3)))
            Assert.Equal(2, Node(3).IncomingLinks.Count)
            Assert.Equal({"Attention!", "Attention!"}, lMessages)
            ' One outgoing link for a command, two for an OnCondition; nothing links into Start.
            Assert.Null(.CreateLinkByUser(Node(2), Node(5)))
            Assert.Null(.CreateLinkByUser(Node(1), Node(5)))
            Assert.Null(.CreateLinkByUser(Node(5), .Nodes(0)))
            ' The OnCondition's free branch is the one it lacks: with only False left, a new link is True.
            .Links.Remove(Node(1).OutgoingLinks.Single(Function(l) l.HyperLink = "T"))
            Dim branch As DiagramLink = .CreateLinkByUser(Node(1), Node(5))
            Assert.Equal("T", branch.HyperLink)
            Assert.Equal(Color.Green.ToArgb(), branch.Pen.Color.ToArgb())
            ' A comment box's link is a dashed line without a head.
            Dim note As DiagramLink = .CreateLinkByUser(.CreateShapeByUser(New RectangleF(10, 120, 40, 15)), Node(5))
            Assert.Equal(ArrowHead.None, note.HeadShape)
            Assert.Equal(Drawing2D.DashStyle.Dash, note.Pen.DashStyle)
        End With
    End Sub

    <Fact>
    Public Sub Delete_CommandLinkedFromAComment_GoesWithItsLinks()
        With Program.Forms.frmMain.diaWorkflow
            ' comment -> Sleep 5 -> CopyFile 3
            Dim note As ShapeNode = .CreateShapeByUser(New RectangleF(10, 120, 40, 15))
            .CreateLinkByUser(note, Node(5))
            lAnswer = "Yes"
            WithDialogs(Sub() .CreateLinkByUser(Node(5), Node(3)))
            Dim gone As IconNode = Node(5)
            .Selection.Clear()
            gone.Selected = True
            .DeleteSelectionByUser()
            Assert.DoesNotContain(gone, .Nodes)
            Assert.Empty(note.OutgoingLinks)
            Assert.Equal(1, Node(3).IncomingLinks.Count)
        End With
    End Sub

    ''' <summary>A key pressed in the focused control as the window system hands it on: the menu shortcuts
    ''' first (ProcessCmdKey), then the control's own key-down message.</summary>
    Private Shared Sub PressKey(ByVal control As Control, ByVal key As Keys)
        Dim msg As Message = Message.Create(control.Handle, &H100, New IntPtr(key And Keys.KeyCode), IntPtr.Zero)
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        If Not CBool(GetType(Control).GetMethod("ProcessCmdKey", flags).Invoke(control, {msg, key})) Then GetType(Control).GetMethod("WndProc", flags).Invoke(control, {msg})
    End Sub

    <Fact>
    Public Sub DeleteKey_ThenCtrlZ_BringsTheNodeBack()
        With Program.Forms.frmMain
            ' The program's window, as it starts (undo on; the Edit menu follows the diagram view while it
            ' has the focus). Its Load reads the program's own folder, so the workflow is loaded again.
            WithDialogs(AddressOf .Show)
            Try
                LoadWorkflow()
                .navMain.SelectedPage = .navWorkflowScript
                WorkflowTests.TakeFocus(.dvWorkflow)
                .diaWorkflow.Selection.Clear()
                Node(5).Selected = True

                PressKey(.dvWorkflow, Keys.Delete)
                Assert.DoesNotContain(.diaWorkflow.Nodes.OfType(Of IconNode)(), Function(n) n.CommandIndex = 5)
                Assert.True(.mnuEditUndo.Enabled)

                PressKey(.dvWorkflow, Keys.Control Or Keys.Z)
                Assert.Equal("Sleep", Node(5).Command)
                Assert.Empty(lMessages)
            Finally
                .Hide()
                ' as before the window was shown: Reload leaves the workflow list unselected
                gBootup = True
            End Try
        End With
    End Sub

    <Fact>
    Public Sub EditCommand_BuiltInDialog_StoresItsResultInTheWorkflow()
        ' A Reschedule dropped on the workflow, not yet configured.
        Dim cmd As New IconNode(Program.Forms.frmMain.diaWorkflow) With {.Command = "Reschedule", .Label = "Reschedule", .CommandIndex = 6, .Italic = True}
        Program.Forms.frmMain.diaWorkflow.Nodes.Add(cmd)

        WithDialogs(Sub() EditCommand(cmd), Sub(f)
                                                Dim dlg As frmCommandReschedule = DirectCast(f, frmCommandReschedule)
                                                dlg.optPlusHH.Checked = True
                                                dlg.txtValue.Text = "3"
                                                dlg.cmdOk.PerformClick()
                                            End Sub)
        Assert.Equal("H,3", cmd.CommandData)
        Assert.False(cmd.Italic)
        ' Cancel keeps what was stored.
        WithDialogs(Sub() EditCommand(cmd), Sub(f) Click(f, "cmdCancel"))
        Assert.Equal("H,3", cmd.CommandData)

        WithDialogs(AddressOf SaveDiagram)
        Assert.Contains(gSelectedWorkflow.Commands.Skip(1), Function(c) c.Command = "Reschedule" AndAlso c.iTag = 6 AndAlso c.Data = "H,3")
        Assert.Empty(lMessages)
    End Sub

    <Fact>
    Public Sub EditCommand_PluginCommand_StoresThePluginDialogsResult()
        ' Sleep 2 comes from plug-in 001 (Plugins\ixvolorobnoRio.dll): SetupPlugin opens its own dialog.
        WithDialogs(Sub() EditCommand(Node(2)), Sub(f)
                                                     f.Controls.Find("txtSleep", True)(0).Text = "7"
                                                     Click(f, "cmdOk")
                                                 End Sub)
        Assert.Equal("7]|[1000", Node(2).CommandData)
        Assert.Empty(lMessages)

        ' A command that no plug-in offers is refused and the node keeps its data.
        Dim unknown As New IconNode(Program.Forms.frmMain.diaWorkflow) With {.Command = "NoSuchCommand", .Label = "NoSuchCommand", .CommandData = "x"}
        WithDialogs(Sub() EditCommand(unknown))
        Assert.Equal("x", unknown.CommandData)
        Assert.Equal({"Attention"}, lMessages)
    End Sub

    <Fact>
    Public Sub CommandList_WithAPluginLoaded_ListsEachCategorysCommandsInOrder()
        ' Reloaded with plug-in 001 in Plugins\ (see New): the entry for its library has no command.
        Dim categories As TreeNodeCollection = Program.Forms.frmMain.tvCommandList.Nodes(0).Nodes
        Assert.Equal(15, categories("CAT_Workflow").Nodes.Count)
        For Each category As TreeNode In categories
            Dim listed As String() = category.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
            Assert.Equal(listed.OrderBy(Function(t) t.ToUpper, StringComparer.Ordinal), listed)
        Next
    End Sub

End Class
