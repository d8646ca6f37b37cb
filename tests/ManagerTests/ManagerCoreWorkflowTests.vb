' Renaming a workflow that other commands name (WorkflowRename, then ConfigurationSave), reading an
' older database preset (ConfigurationLoad) and the link the diagram draws when a step is deleted
' (tmrDiagram), as the main window runs them. Dialogs are answered by a timer. Needs a display (xvfb-run).
Imports System.Windows.Forms
Imports MindFusion.Diagramming
Imports JalraTec
Imports Program = JalraTec.My.MyProject

Public Class ManagerCoreWorkflowTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "mgrcore" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lIni As String
    Private ReadOnly lShared As String
    ' Captions of the message boxes the manager showed (closed with OK).
    Private ReadOnly lMessages As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(lFolder, "Config"))
        gInfo = New ProductInfo With {.StartupDir = lFolder}
        lIni = Path.Combine(lFolder, "Config", gInfo.ConfigIni & "1.ini")
        lShared = Path.Combine(lFolder, "Config", gInfo.SharedIni)
        gInifile = lIni
        Program.Forms.frmMain.tsMainLabel.Text = lIni
        dInstance = "1"
        gSelectedWorkflow = Nothing
        roMode = False
        gDocument.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gSelectedWorkflow = Nothing
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>Runs the manager's call; the first modal dialog goes to answer, message boxes are noted
    ''' and closed with OK.</summary>
    Private Sub WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing)
        Dim busy As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   busy.RemoveWhere(Function(f) Not f.Visible)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Visible OrElse busy.Contains(f) Then Continue For
                                       If f.GetType().Name.Contains("MessageBox") Then
                                           busy.Add(f)
                                           lMessages.Add(f.Text)
                                           f.Controls.OfType(Of Button)().First().PerformClick()
                                           Exit For
                                       ElseIf f.Modal AndAlso answer IsNot Nothing Then
                                           busy.Add(f)
                                           Dim a As Action(Of Form) = answer
                                           answer = Nothing
                                           f.BeginInvoke(New MethodInvoker(Sub() a(f)))
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Sub LoadConfig(ByVal sharedLines As String(), ByVal instanceLines As String())
        File.WriteAllLines(lShared, sharedLines)
        File.WriteAllLines(lIni, instanceLines)
        WithDialogs(AddressOf Reload)
    End Sub

    <Fact>
    Public Sub Rename_RewritesEveryReferenceAndKeepsTheCommandsFields()
        ' Child sets itself (SetWorkflow THIS) and Main forks it, as their dialogs write the data.
        LoadConfig({"[CONFIGURATION]", "VALIDATION=0"},
                   {"[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1",
                    "[Main]", "DESCRIPTION=starts the child", "TRIGGER=FILE", "SCANDIRECTORY=/tmp/in",
                    "COMMAND=ForkWorkflow]~[1]~[]~[Child]~[1", "DIAGRAM=1#40#40:", "CONNECTIONS=0#1:", "ENABLED=1",
                    "[Child]", "DESCRIPTION=runs once", "TRIGGER=FILE", "SCANDIRECTORY=/tmp/child",
                    "COMMAND=SetWorkflow]~[1]~[]~[THIS]~[Child]~[0]~[1", "DIAGRAM=1#40#40:", "CONNECTIONS=0#1:", "ENABLED=1"})
        Program.Forms.frmMain.prevSelItem = Nothing
        LoadWorkflows("Child")
        Assert.Equal("Child", gSelectedWorkflow.Name)

        WithDialogs(Sub() WorkflowRename(""),
                    Sub(f)
                        CType(f, frmInput).txtData.Text = "Kid"
                        CType(f, frmInput).cmdOk.PerformClick()
                    End Sub)
        gDocument.Changed()
        WithDialogs(Sub() ConfigurationSave(True))

        Assert.Empty(lMessages)
        Dim saved As String() = File.ReadAllLines(lIni)
        Assert.Contains("[Kid]", saved)
        Assert.Contains("Command=ForkWorkflow]~[1]~[]~[Kid]~[1", saved)
        Assert.Contains("Command=SetWorkflow]~[1]~[]~[THIS]~[Kid]~[0]~[1", saved)
    End Sub

    <Fact>
    Public Sub OlderDatabasePreset_WithoutTheTrailingFields_LoadsWithTheRest()
        LoadConfig({"[CONFIGURATION]", "[DATABASES]",
                    "DATABASE=ARCHIVE}|{ODBC}|{}|{archive}|{fst}|{secret}|{fstarch",
                    "DATABASE=LOGGING}|{ODBC}|{}|{mariadb}|{fst}|{secret}|{fstlog}|{15}|{120}|{log db}|{127.0.0.1}|{0}|{1}|{0"},
                   {"[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1"})

        Assert.Empty(lMessages)
        Assert.Equal({"archive", "fstarch"}, {CType(gDatabasePresets("ARCHIVE"), clsDBpreset).dbDSN, CType(gDatabasePresets("ARCHIVE"), clsDBpreset).dbDB})
        Assert.Equal("log db", CType(gDatabasePresets("LOGGING"), clsDBpreset).dbDescription)
    End Sub

    <Fact>
    Public Sub DeletingTheOnlyStepOfAnOnConditionBranch_TheNewLinkKeepsTheBranch()
        ' Start -> OnCondition 1, True -> Reschedule 2 -> StopDaemon 3; the False branch is not drawn yet.
        LoadConfig({"[CONFIGURATION]"},
                   {"[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1",
                    "[Checks]", "DESCRIPTION=checks a value", "TRIGGER=FILE", "SCANDIRECTORY=/tmp/in",
                    "COMMAND=OnCondition]~[1]~[]~[<a>]~[=]~[1]~[", "COMMAND=Reschedule]~[2]~[]~[H,3", "COMMAND=StopDaemon]~[3]~[]~[",
                    "DIAGRAM=1#40#40:2#40#80:3#40#120:", "CONNECTIONS=0#1:1#2T:2#3:", "ENABLED=1"})
        SetWorkflow(1)
        With Program.Forms.frmMain.diaWorkflow
            Dim nodes As List(Of IconNode) = .Nodes.OfType(Of IconNode)().ToList()
            .Selection.Clear()
            nodes.Single(Function(n) n.CommandIndex = 2).Selected = True
            WithDialogs(AddressOf .DeleteSelectionByUser)
            ' The main window's timer links the OnCondition to the step after the deleted one.
            Dim condition As IconNode = nodes.Single(Function(n) n.CommandIndex = 1)
            Dim until As Date = Now.AddSeconds(5)
            Do While condition.OutgoingLinks.Count = 0 AndAlso Now < until
                Application.DoEvents()
            Loop
            Assert.Equal(3, CType(condition.OutgoingLinks(0).Destination, IconNode).CommandIndex)
            Assert.Equal("T", condition.OutgoingLinks(0).HyperLink)
        End With
        Assert.Empty(lMessages)
    End Sub

End Class
