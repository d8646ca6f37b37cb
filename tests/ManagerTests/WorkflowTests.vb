' The workflow list, the workflow properties and the variables and preferences as the main window runs
' them: Reload reads the shared and the instance ini, ConfigurationSave writes them back; copy and assign
' to another instance; the external trigger page of frmProperties with trigger 023; the wizard's hotfolder
' step. Dialogs are answered by a timer. Needs a display (xvfb-run).
Imports System.Windows.Forms
Imports JalraTec
Imports Program = JalraTec.My.MyProject

Public Class WorkflowTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "workflows" & Guid.NewGuid().ToString("N"))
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
        ' as Initialize sets it (the names of the built-in variables)
        GlobalVarList = {"<Filename>"}
        gSelectedWorkflow = Nothing
        roMode = False
        gDocument.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gSelectedWorkflow = Nothing
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>Runs the manager's call and answers its dialogs in turn: each modal form that opens goes
    ''' to the next answer (a dialog an answer opens is answered while it waits), message boxes are noted
    ''' and closed with OK.</summary>
    Private Sub WithDialogs(ByVal action As Action, ParamArray ByVal answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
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
                                       ElseIf f.Modal AndAlso pending.Count > 0 Then
                                           busy.Add(f)
                                           ' Run from the dialog's own loop, so a dialog the answer opens gets ticks too.
                                           Dim a As Action(Of Form) = pending.Dequeue()
                                           f.BeginInvoke(New MethodInvoker(Sub() a(f)))
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Shared Function Answer(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   CType(f, frmInput).txtData.Text = text
                   CType(f, frmInput).cmdOk.PerformClick()
               End Sub
    End Function

    Private Shared Function Workflow(ByVal name As String) As clsWorkflow
        Return gWorkflows.Cast(Of clsWorkflow)().Single(Function(w) w.Name = name)
    End Function

    ''' <summary>Writes the two ini files and reloads them as the main window's Reload does.</summary>
    Private Sub LoadConfig(ByVal sharedLines As String(), ByVal instanceLines As String())
        File.WriteAllLines(lShared, sharedLines)
        File.WriteAllLines(lIni, instanceLines)
        WithDialogs(AddressOf Reload)
        Assert.Empty(lMessages)
    End Sub

    <Fact>
    Public Sub Save_WritesEverythingReloadReadsBack()
        LoadConfig({"[CONFIGURATION]", "LOGDIRECTORY=/var/log/fst", "VALIDATION=0", "SHOWCOMMANDIDENTIFIERS=1",
                    "PAIRING=1", "PAIREDDAEMONS=2;3", "PAIREDHASHINGTABLE=HASH", "PAIREDPARTNERTABLE=PARTNER",
                    "PAIREDFAILOPTION=optionStop", "PAIREDRESTARTDELAY=90",
                    "VARIABLEGROUP=Mail]~[Mail settings", "USERDEFINEDVARIABLE=Region]~[EU]~[Mail]~[-1]~[Sales region",
                    "[DATABASES]", "DATABASE=LOGGING}|{ODBC}|{}|{mariadb}|{fst}|{secret}|{fstlog}|{15}|{120}|{log db}|{127.0.0.1}|{0}|{1}|{0"},
                   {"[CONFIGURATION]", "MAJOR=2", "MINOR=1", "REVISION=7", "FILESCANTITLE=Daemon one", "ENABLELOGGING=1",
                    "VERBOSELOGGING=0", "ACR=1", "ACRTRIGGER=*.lck]~[Lock files", "ENABLEWEBDAEMON=1", "LOG2DATABASE=1",
                    "LOGTABLE=LOG", "LOGQUERYTABLE=QLOG", "LOGERRORS=1", "LOGQUERIES=1", "FILTERCASE=1",
                    "USERDEFINEDVARIABLE=Customer]~[ACME]~[Default]~[0]~[Customer name",
                    "[Orders]", "DESCRIPTION=moves orders", "TRIGGER=FILE", "SCANDIRECTORY=/in;/in2;", "INCLUDESUBDIR=1",
                    "USEARCHIVEBIT=1", "ARCHIVEBITOPTION=1", "FILEORDER=NEWEST", "INPUTFILTER=\.pdf$", "REJECTFILTER=\.tmp$",
                    "SKIPREJECTED=0", "MOVEREJECTED=1", "MOVEREJECTEDDIRECTORY=/rej", "STABLETIMER=15", "STOPONERROR=3",
                    "COMMENT=90]~[20]~[40]~[20]~[checks}|{orders]~[2]~[0]~[0]~[4", "ENABLED=2",
                    "[Feed]", "DESCRIPTION=reads the feed", "TRIGGER=EXTERNAL", "TRIGGERPROPERTIES=RSSfeed]|[http://127.0.0.1/feed.xml]|[NewArticlesQuery]|[999",
                    "INTERVAL=*FIXED*", "FIXED=000100000100", "RUNDAYS=1111100", "RUNTIME=000000001111111111000000", "ENABLED=1"})
        gDocument.Changed()

        WithDialogs(Sub() ConfigurationSave(True))
        gConfiguration = New clsConfiguration
        LoadConfig(File.ReadAllLines(lShared), File.ReadAllLines(lIni))

        Assert.Equal("8", gConfiguration.RevisionVersion)
        With gConfiguration
            Assert.Equal({"Daemon one", "/var/log/fst", "LOG", "QLOG", "2;3", "HASH", "PARTNER"},
                         {.Title, .LogDirectory, .LogTable, .LogQueryTable, .PairedDaemons, .PairedHashingTable, .PairedPartnerTable})
            Assert.Equal({True, False, True, True, True, True, True, True, True, False, True},
                         {.EnableLogging, .VerboseLogging, .AutomaticCrashRecovery, .EnableWebDaemon, .Log2Database, .LogErrors,
                          .LogQueries, .FiltersCaseSensitive, .Pairing, .Validation, .ShowCommandIdentifier})
            Assert.Equal(enumPairedFailOption.optionStop, .PairedFailOption)
            Assert.Equal(90S, .PairedRestartDelay)
        End With
        Dim preset As clsDBpreset = gDatabasePresets("LOGGING")
        Assert.Equal({"mariadb", "fst", "secret", "fstlog", "log db", "127.0.0.1"}, {preset.dbDSN, preset.dbUID, preset.dbPWD, preset.dbDB, preset.dbDescription, preset.dbServer})
        Assert.Equal({15, 120}, {preset.dbConnectionTimeout, preset.dbQueryTimeout})
        Assert.True(preset.dbPersistSecurityInfo AndAlso Not preset.dbUseLogonIdentity)
        Assert.Equal("Mail settings", CType(gVarGroups(2), clsGroups).varDescription)
        Assert.Equal("Lock files", CType(gACRlist(1), clsACRlist).varDescription)
        Assert.Equal("ACME", CType(gVariables("Customer"), clsVariable).varValue)
        With CType(gVariablesShared("Region"), clsVariable)
            Assert.Equal({"EU", "Mail", "Sales region"}, {.varValue, .varGroup, .varDescription})
            Assert.True(.varReadOnly)
        End With

        With Workflow("Orders")
            Assert.Equal({"/in;/in2;", "\.pdf$", "\.tmp$", "/rej"}, {.ScanDirectory, .InputFilter, .RejectFilter, .RejectedDirectory})
            Assert.Equal(enumEnabled.eStandby, .Enabled)
            Assert.Equal(enumArchiveBitOption.ArchiveBitOff, .ArchiveBitOption)
            Assert.Equal(enumRejectedOption.Move, .RejectedOption)
            Assert.Equal(enumFileOrder.NewestFirst, .FileSortOrder)
            Assert.Equal(15L, .StableTimer)
            Assert.Equal(3, .StopOnError)
            ' The comment stands in element 1, as SaveDiagram puts it, so a second save keeps it.
            Assert.Equal("checks" & vbCrLf & "orders", .Comments(1).CommentText)
        End With
        With Workflow("Feed")
            Assert.Equal(enumTrigger.eExternal, .Trigger)
            Assert.Equal("RSSfeed]|[http://127.0.0.1/feed.xml]|[NewArticlesQuery]|[999", .TriggerProperties)
            Assert.Equal({"*FIXED*", "000100000100", "1111100", "000000001111111111000000"}, {.Interval, .Fixed, .RunDays, .RunTime})
        End With
    End Sub

    ''' <summary>Gives the control the focus, as the user's click does, once the window system has
    ''' activated the shown window (which moves the focus to the window's own first control).</summary>
    Friend Shared Sub TakeFocus(ByVal control As Control)
        Dim until As Date = Now.AddSeconds(10)
        Do
            control.Focus()
            Application.DoEvents()
        Loop Until control.Focused OrElse Now > until
    End Sub

    ''' <summary>Types a row into the grid's new row as the user does, cell by cell; in a combo box cell the
    ''' item of that text is picked from the drop-down. The last cell is left in edit unless ended.</summary>
    Private Shared Sub TypeRow(ByVal grid As DataGridView, ByVal ended As Boolean, ParamArray ByVal values As String())
        TakeFocus(grid)
        Dim row As Integer = grid.NewRowIndex
        For i As Integer = 0 To values.Length - 1
            grid.CurrentCell = grid.Rows(row).Cells(i)
            grid.BeginEdit(True)
            Dim combo As ComboBox = TryCast(grid.EditingControl, ComboBox)
            If combo IsNot Nothing Then combo.SelectedIndex = combo.FindStringExact(values(i)) Else grid.EditingControl.Text = values(i)
            If ended Then grid.EndEdit()
        Next
    End Sub

    Private Shared Function Rows(ByVal grid As DataGridView, ByVal columns As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", Enumerable.Range(0, columns).Select(Function(c) r.Cells(c).Value))).ToArray()
    End Function

    <Fact>
    Public Sub VariablesTypedIntoTheGrids_AreSaved_AndReloadShowsWhatWasSaved()
        ' The program's window, as it starts, so the grids take the focus as the user works in them. Its
        ' Load reads the program's own folder, so the test's files are loaded again.
        WithDialogs(AddressOf Program.Forms.frmMain.Show)
        Try
            gInfo.StartupDir = lFolder
            gInifile = lIni
            LoadConfig({"[CONFIGURATION]", "VARIABLEGROUP=Fax]~[faxes"}, {"[CONFIGURATION]"})
            With Program.Forms.frmMain
                .navMain.SelectedPage = .navPrefs
                .navPrefsMain.SelectedPage = .navPrefsLists
                .navPrefsListsSub.SelectedPage = .navListGroups
                TypeRow(.gridVariableGroups, True, "Mail", "mail settings")
                TypeRow(.gridVariableGroups, True, "Print", "printers")
                .navMain.SelectedPage = .navDaemonVariables
                TypeRow(.gridVariables, True, "Customer", "ACME", "Mail")
                TypeRow(.gridVariables, True, "Printer", "lp0", "Print")

                WithDialogs(AddressOf .mnuFileSave.PerformClick)
                Assert.Empty(lMessages)
                Assert.Equal({"VariableGroup=Fax]~[faxes", "VariableGroup=Mail]~[mail settings", "VariableGroup=Print]~[printers"}, File.ReadAllLines(lShared).Where(Function(l) l.StartsWith("VariableGroup=")))
                Assert.Equal({"UserDefinedVariable=Customer]~[ACME]~[Mail]~[0]~[", "UserDefinedVariable=Printer]~[lp0]~[Print]~[0]~["}, File.ReadAllLines(lIni).Where(Function(l) l.StartsWith("UserDefinedVariable=")))

                ' A variable typed after the save, its cell still in edit, is gone after File > Reload.
                TypeRow(.gridVariables, False, "Unsaved")
                WithDialogs(AddressOf .mnuFileReload.PerformClick)
                Application.DoEvents()
                Assert.Empty(lMessages)
                Assert.Equal({"Default", "Fax", "Mail", "Print"}, Rows(.gridVariableGroups, 1))
                Assert.Equal({"Customer|ACME|Mail", "Printer|lp0|Print"}, Rows(.gridVariables, 3))
            End With
        Finally
            Program.Forms.frmMain.Hide()
            ' as before the window was shown: Reload leaves the workflow list unselected
            gBootup = True
        End Try
    End Sub

    <Fact>
    Public Sub CopyAndAssignToAnotherInstance_WriteItsIniAndKeepTheOriginalsName()
        ' A browsed ini (instance "0"); instance 1's file already holds an "Orders".
        gInifile = Path.Combine(lFolder, "Config", "other.ini")
        File.WriteAllLines(gInifile, {"[CONFIGURATION]", "[Orders]", "DESCRIPTION=orders", "TRIGGER=FILE", "SCANDIRECTORY=/in", "ENABLED=1",
                                      "[Invoices]", "DESCRIPTION=invoices", "TRIGGER=FILE", "ENABLED=1"})
        LoadConfig({"[CONFIGURATION]"}, {"[CONFIGURATION]", "[Orders]", "DESCRIPTION=old orders", "ENABLED=1"})
        dInstance = "0"
        gSelectedWorkflow = Workflow("Orders")

        ' The name taken in instance 1 is refused and asked again.
        WithDialogs(Sub() myContextMenuCopyTo_Click(New ToolStripMenuItem("Daemon#01"), EventArgs.Empty), Answer("Orders"), Answer("Orders 2"))
        Assert.Equal({"Attention"}, lMessages)
        Assert.Equal("Orders", gSelectedWorkflow.Name)

        LoadWorkflows("Invoices")
        gSelectedWorkflow = Workflow("Invoices")
        WithDialogs(Sub() myContextMenuMoveTo_Click(New ToolStripMenuItem("Daemon#01"), EventArgs.Empty), Answer("Invoices 2"))
        Assert.Equal({"Orders"}, gWorkflows.Cast(Of clsWorkflow)().Select(Function(w) w.Name))

        ConfigurationLoad(lShared, True)
        ConfigurationLoad(lIni, False)
        Assert.Equal({"Orders", "Orders 2", "Invoices 2"}, gWorkflows.Cast(Of clsWorkflow)().Select(Function(w) w.Name))
        Assert.Equal("/in", Workflow("Orders 2").ScanDirectory)
    End Sub

    <Fact>
    Public Sub ExternalTrigger_PageOpensTheTriggersSetup_AndOkKeepsItsSettings()
        ' Trigger 023 as the manager lists it in Triggers\ (CreateObject finds its class beside the program).
        Directory.CreateDirectory(Path.Combine(lFolder, "Triggers"))
        File.Copy(Path.Combine(Path.GetDirectoryName(GetType(WorkflowTests).Assembly.Location), "triggerRSSfeed.dll"), Path.Combine(lFolder, "Triggers", "triggerRSSfeed.dll"))
        LoadConfig({"[CONFIGURATION]"}, {"[CONFIGURATION]", "[Feed]", "DESCRIPTION=reads the feed", "TRIGGER=EXTERNAL",
                                        "TRIGGERPROPERTIES=RSSfeed]|[http://127.0.0.1/feed.xml]|[ArticlesQuery]|[999", "ENABLED=1"})
        gSelectedWorkflow = Workflow("Feed")
        Dim pages As String() = Nothing
        Dim selected As String = Nothing

        WithDialogs(Sub() Program.Forms.frmProperties.ShowDialog(),
                    Sub(f)
                        With CType(f, frmProperties)
                            pages = .navMain.Pages.Select(Function(p) p.Text).ToArray()
                            selected = .navMain.SelectedPage.Text
                            ' the user opens the trigger tab, whose external panel holds the setup button
                            .navForm.SelectedPage = .navFormTrigger
                            .cmdSetupTrigger.PerformClick()
                            .cmdOk.PerformClick()
                        End With
                    End Sub,
                    Sub(f)
                        ' the trigger's own setup dialog
                        f.Controls.Find("txtFeedAddress", True)(0).Text = "http://127.0.0.1/other.xml"
                        CType(f.Controls.Find("cmdOk", True)(0), Button).PerformClick()
                    End Sub)

        Assert.Empty(lMessages)
        Assert.Equal({"Scheduled", "Hotfolder", "RSSfeed"}, pages)
        Assert.Equal("RSSfeed", selected)
        Assert.Equal(enumTrigger.eExternal, gSelectedWorkflow.Trigger)
        Assert.Equal("RSSfeed]|[http://127.0.0.1/other.xml]|[ArticlesQuery]|[999", gSelectedWorkflow.TriggerProperties)
    End Sub

    <Fact>
    Public Sub Wizard_HotfolderStepStopsAtAStableTimeThatIsNoNumber()
        LoadConfig({"[CONFIGURATION]"}, {"[CONFIGURATION]"})
        Dim wizard As frmWizard = Program.Forms.frmWizard
        wizard.Show()
        Try
            With wizard
                .optHotfolderYes.Checked = True
                .txtHotfolder.Text = "/in"
                .txtStabletime.Text = "20s"
                GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.cmdContinue3, {EventArgs.Empty})

                ' The step stays open with its mark, so Finish never reads the text as a number.
                Assert.Equal("Stabletime not configured!", .ErrorProvider1.GetError(.txtStabletime))
                Assert.NotSame(.navActions, .navMain.SelectedPage)
            End With
        Finally
            wizard.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RenamingAVariable_RenamesItInCommandDataOfSeveralLines()
        LoadConfig({"[CONFIGURATION]"}, {"[CONFIGURATION]", "[Orders]", "DESCRIPTION=orders", "TRIGGER=TIME", "COMMAND=PDFAddWatermarkText]~[1]~[]~[a.pdf", "ENABLED=1"})
        ' The watermark dialog keeps the text's line breaks as line feeds.
        Workflow("Orders").Commands(1).Data = "a.pdf]|[For <Customer> only" & vbLf & "draft"
        ' A rename that never ends is stopped after 20 s by taking the name out of the data, again and
        ' again, as the loop may write its own text back over it.
        Using stopper As New Threading.Timer(Sub(state) Workflow("Orders").Commands(1).Data = "never ended", Nothing, 20000, 100)
            UpdateVariables("Customer", "Client", UserDefType.optLocal)
        End Using

        Assert.Equal("a.pdf]|[For <Client> only" & vbLf & "draft", Workflow("Orders").Commands(1).Data)
    End Sub

    <Fact>
    Public Sub ReadOnlyMode_SavesNothing()
        LoadConfig({"[CONFIGURATION]"}, {"[CONFIGURATION]", "[Orders]", "DESCRIPTION=orders", "ENABLED=1"})
        Dim before As String = File.ReadAllText(lIni)
        roMode = True
        gDocument.Changed()

        WithDialogs(Sub() ConfigurationSave(True))

        Assert.Equal({"Save Configuration"}, lMessages)
        Assert.Equal(before, File.ReadAllText(lIni))
    End Sub

End Class
