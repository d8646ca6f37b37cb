' The manager's tools as its main window runs them: backups (DoAutoBackup, frmManageBackups), validation on
' save (ConfigurationSave -> ValidateWorkflows -> frmValidate), the log viewer (tsLogSystem, LogInit/LogUpdate,
' the watcher's tail, FindString), the hotfolder queue counts and the web-update check. Dialogs are answered
' by a timer. Needs a display (xvfb-run).
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports JalraTec
Imports Program = JalraTec.My.MyProject

Public Class ToolsTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "tools" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lIni As String
    ' Captions of the message boxes the manager showed (answered with lAnswer).
    Private ReadOnly lMessages As New List(Of String)
    Private lAnswer As String = "OK"

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(lFolder, "Config"))
        gInfo = New ProductInfo With {.StartupDir = lFolder}
        lIni = Path.Combine(lFolder, "Config", gInfo.ConfigIni & "1.ini")
        gInifile = lIni
        gSelectedWorkflow = Nothing
        Program.Forms.frmMain.tsMainLabel.Text = lIni
        gDocument.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gSelectedWorkflow = Nothing
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>Writes the shared and the instance ini and loads them as Reload does.</summary>
    Private Sub LoadConfig(ByVal sharedLines As String(), ByVal workflowLines As String())
        File.WriteAllLines(Path.Combine(lFolder, "Config", gInfo.SharedIni), {"[CONFIGURATION]"}.Concat(sharedLines))
        File.WriteAllLines(lIni, {"[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1"}.Concat(workflowLines))
        ConfigurationLoad(Path.Combine(lFolder, "Config", gInfo.SharedIni), True)
        ConfigurationLoad(lIni, False)
        LoadWorkflows("")
    End Sub

    ''' <summary>Runs the manager's call; a dialog it opens goes to answer, message boxes are noted and
    ''' answered with lAnswer.</summary>
    Private Sub WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Visible AndAlso f.Modal Then
                                           t.Stop()
                                           If f.GetType().Name.Contains("MessageBox") Then
                                               lMessages.Add(f.Text)
                                               Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = lAnswer)
                                               If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                           ElseIf answer IsNot Nothing Then
                                               answer(f)
                                           Else
                                               f.Close()
                                           End If
                                           t.Start()
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    Private Function BackupFolder(ByVal slot As String) As String
        Return Path.Combine(lFolder, "Backups", slot)
    End Function

    <Fact>
    Public Sub AutoBackup_RotatesTheSlotsAndPutsProtectedBackupsApart()
        File.WriteAllText(lIni, "first")
        File.WriteAllText(Path.Combine(lFolder, "Config", gInfo.SharedIni), "shared")
        Program.Forms.frmMain.txtBackupDirectory.Text = Path.Combine(lFolder, "Backups")
        Program.Forms.frmMain.cmbAutoBackup.Text = "5"

        WithDialogs(Sub() DoAutoBackup(False))
        File.WriteAllText(lIni, "second")
        WithDialogs(Sub() DoAutoBackup(False, "nightly"))
        WithDialogs(Sub() DoAutoBackup(True, "keep"))

        Assert.Empty(lMessages)
        ' The newest regular backup is slot 01, the one before moved on to 02; 03-05 stay empty.
        Assert.Equal("second", File.ReadAllText(Path.Combine(BackupFolder("01"), gInfo.ConfigIni & "1.ini")))
        Assert.Equal("nightly", File.ReadAllLines(Path.Combine(BackupFolder("01"), "info"))(0))
        Assert.Equal("first", File.ReadAllText(Path.Combine(BackupFolder("02"), gInfo.ConfigIni & "1.ini")))
        Assert.Equal("shared", File.ReadAllText(Path.Combine(BackupFolder("02"), gInfo.SharedIni)))
        Assert.Empty(Directory.GetFiles(BackupFolder("03")))
        ' A protected backup takes the first free P folder and leaves the slots alone.
        Assert.Equal("second", File.ReadAllText(Path.Combine(BackupFolder("P01"), gInfo.ConfigIni & "1.ini")))
        Assert.Equal("keep", File.ReadAllLines(Path.Combine(BackupFolder("P01"), "info"))(0))
    End Sub

    <Fact>
    Public Sub ManageBackups_RestoresTheChosenBackupAndReloads()
        LoadConfig({}, {"[Old]", "DESCRIPTION=old", "TRIGGER=TIME", "ENABLED=1"})
        Program.Forms.frmMain.txtBackupDirectory.Text = Path.Combine(lFolder, "Backups")
        Program.Forms.frmMain.cmbAutoBackup.Text = "5"
        WithDialogs(Sub() DoAutoBackup(False, "before"))
        File.WriteAllLines(lIni, {"[CONFIGURATION]", "[New]", "DESCRIPTION=new", "TRIGGER=TIME", "ENABLED=1"})
        gDocument.Reset()

        Dim form As frmManageBackups = Program.Forms.frmManageBackups
        form.Show()
        Try
            ' The list shows the backup by its info file; a click on it chooses it.
            Assert.Equal(1, form.listBackups.Items.Count)
            Assert.Contains("before", form.listBackups.Items(0).PlainText)
            form.listBackups.SelectedItem = form.listBackups.Items(0)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.listBackups, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
            lAnswer = "Yes"
            WithDialogs(Sub() form.mnuRestore.PerformClick())
        Finally
            If Not form.IsDisposed Then form.Close()
        End Try

        Assert.Equal({"Attention"}, lMessages)
        Assert.Contains("[Old]", File.ReadAllText(lIni))
        Assert.Equal("Old", CType(gWorkflows(1), clsWorkflow).Name)
    End Sub

    <Fact>
    Public Sub ManageBackups_F2AfterTheArrowKeysRenamesTheSelectedBackup()
        For Each slot As String In {"01", "02"}
            Directory.CreateDirectory(BackupFolder(slot))
            File.WriteAllLines(Path.Combine(BackupFolder(slot), "info"), {"backup " & slot, "stamp " & slot})
        Next
        Program.Forms.frmMain.txtBackupDirectory.Text = Path.Combine(lFolder, "Backups")
        Dim form As frmManageBackups = Program.Forms.frmManageBackups
        form.Show()
        Try
            ' The user clicks the first backup, moves down to the second with the arrow keys and presses F2.
            form.listBackups.SelectedItem = form.listBackups.Items(0)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.listBackups, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            form.listBackups.SelectedItem = form.listBackups.Items(1)
            WithDialogs(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.listBackups, {New KeyEventArgs(Keys.F2)}),
                        Sub(f)
                            CType(f, frmInput).txtData.Text = "renamed"
                            CType(f, frmInput).cmdOk.PerformClick()
                        End Sub)
        Finally
            form.Close()
        End Try

        Assert.Equal({"backup 01", "stamp 01"}, File.ReadAllLines(Path.Combine(BackupFolder("01"), "info")))
        Assert.Equal({"renamed", "stamp 02"}, File.ReadAllLines(Path.Combine(BackupFolder("02"), "info")))
    End Sub

    <Fact>
    Public Sub ManageBackups_ProtectAgainAfterTheListIsRefreshedLeavesTheBackupsAlone()
        Directory.CreateDirectory(BackupFolder("01"))
        File.WriteAllLines(Path.Combine(BackupFolder("01"), "info"), {"backup 01", "stamp 01"})
        Program.Forms.frmMain.txtBackupDirectory.Text = Path.Combine(lFolder, "Backups")
        Dim form As frmManageBackups = Program.Forms.frmManageBackups
        form.Show()
        Try
            ' The user right-clicks the backup and protects it; the refreshed list selects nothing, and a
            ' right-click beside the rows opens the menu again with Protect still on.
            form.listBackups.SelectedItem = form.listBackups.Items(0)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.listBackups, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
            form.mnuProtect.PerformClick()
            Assert.Null(form.listBackups.SelectedItem)
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.listBackups, {New MouseEventArgs(MouseButtons.Right, 1, 5, 400, 0)})
            form.mnuProtect.PerformClick()
        Finally
            form.Close()
        End Try

        Assert.Equal({"P02"}, Directory.GetDirectories(Path.Combine(lFolder, "Backups")).Select(Function(d) Path.GetFileName(d)))
    End Sub

    <Fact>
    Public Sub Save_StopsAtAWorkflowThatForksToAMissingOne()
        LoadConfig({"VALIDATION=1"}, {"[Fork bad]", "DESCRIPTION=forks", "TRIGGER=TIME", "COMMAND=ForkWorkflow]~[1]~[]~[Missing one", "DIAGRAM=1#40#60:", "CONNECTIONS=0#1:", "ENABLED=1"})
        Dim before As String = File.ReadAllText(lIni)

        WithDialogs(Sub() ConfigurationSave(True), Sub(f) CType(f, frmValidate).cmdFix.PerformClick())

        With Program.Forms.frmValidate
            Assert.Equal("Fork bad", .lblWorkflow.Text)
            Assert.Equal("ForkWorkflow", .lblCommand.Text)
            Assert.Equal("Invalid ForkWorkflow: Missing one", .lblProblem.Text)
        End With
        Assert.Empty(lMessages)
        Assert.Equal(before, File.ReadAllText(lIni))
        ' Fix opens the workflow at the failing command.
        Assert.Equal("Fork bad", gSelectedWorkflow.Name)
    End Sub

    <Fact>
    Public Sub Save_NamesAnUndefinedHotfolderVariable_AndIgnoreSavesAnyway()
        ' <ScanDir> is in the list of system variables (as Initialize fills it), <RE_1> has a system
        ' variable's prefix, <Nowhere> is defined nowhere.
        GlobalVarList = {"<ScanDir>"}
        LoadConfig({"VALIDATION=1"}, {"[Hot]", "DESCRIPTION=hot", "TRIGGER=FILE", "SCANDIRECTORY=<scandir>/<RE_1>/<Nowhere>", "ENABLED=1"})

        WithDialogs(Sub() ConfigurationSave(True), Sub(f) CType(f, frmValidate).cmdOk.PerformClick())

        Assert.Equal("Hotfolder", Program.Forms.frmValidate.lblCommand.Text)
        Assert.Equal("Undefined Variable: <Nowhere>", Program.Forms.frmValidate.lblProblem.Text)
        Assert.Empty(lMessages)
        Assert.Contains("ScanDirectory=<scandir>/<RE_1>/<Nowhere>", File.ReadAllLines(lIni))
    End Sub

    <Fact>
    Public Sub LogViewer_ShowsAndTailsTheDaysSystemLogOfTheInstance()
        Dim logDir As String = Path.Combine(lFolder, "Logs", "Daemon03", Now.ToString("yyyy"), Now.ToString("MM"), Now.ToString("dd"))
        Dim logFile As String = Path.Combine(logDir, "System.log")
        Directory.CreateDirectory(logDir)
        File.WriteAllText(logFile, "started" & vbLf & "ERROR disk full" & vbLf)
        gConfiguration.LogDirectory = Path.Combine(lFolder, "Logs")
        dInstance = "3"
        gReadLogsize = 50 * 1024
        JalraTec.My.Settings.AutoTail = True
        Dim handle As IntPtr = Program.Forms.frmMain.Handle
        With Program.Forms.frmMain
            Try
                .tsLogSystem.PerformClick()
                Assert.Equal("started" & vbLf & "ERROR disk full" & vbLf, .rtLogViewer.Text)

                FindString("ERROR", False)
                Assert.Equal(8, .rtLogViewer.SelectionStart)
                Assert.Equal(5, .rtLogViewer.SelectionLength)

                ' The watcher and the timer show what the daemon appends.
                File.AppendAllText(logFile, "stopped" & vbLf)
                Dim until As Date = Now.AddSeconds(10)
                While Not .rtLogViewer.Text.Contains("stopped") AndAlso Now < until
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                End While
                Assert.EndsWith("stopped" & vbLf, .rtLogViewer.Text)

                ' Only the last gReadLogsize bytes are read, without the line cut in two.
                gReadLogsize = 12
                LogUpdate()
                Assert.Equal("stopped" & vbLf, .rtLogViewer.Text)
            Finally
                .fWatchLogfile.EnableRaisingEvents = False
                .tmrLog.Enabled = False
            End Try
        End With
    End Sub

    <Fact>
    Public Sub QueueInfo_CountsTheFilesWaitingInEachHotfolder()
        Dim scan As String = Path.Combine(lFolder, "scan")
        Directory.CreateDirectory(Path.Combine(scan, "sub"))
        File.WriteAllText(Path.Combine(scan, "a.txt"), "")
        File.WriteAllText(Path.Combine(scan, "sub", "b.txt"), "")
        LoadConfig({}, {"[Files]", "DESCRIPTION=files", "TRIGGER=FILE", "SCANDIRECTORY=" & scan, "ENABLED=1",
                        "[Tree]", "DESCRIPTION=tree", "TRIGGER=FILE", "SCANDIRECTORY=" & scan, "INCLUDESUBDIR=1", "ENABLED=1"})

        UpdateQueueInfo(True)

        Dim items = Program.Forms.frmMain.lbWorkflows.Items
        Assert.Contains("Queue=1", items(0).PlainText)
        Assert.Contains("Queue=2", items(1).PlainText)
        ' A folder still holding a variable cannot be counted.
        Assert.Contains("Queue=???", CreateItemContent(New clsWorkflow With {.Trigger = enumTrigger.eHotfolder, .Enabled = enumEnabled.eEnabled, .ScanDirectory = "<Inbox>"}, True))
    End Sub

    <Fact>
    Public Sub WebUpdateCheck_AsksTheLocalProxyAndOffersANewerVersion()
        ' As the app.config's defaultProxy does for the program: outside hosts go to a proxy on this machine.
        Dim proxy As New TcpListener(IPAddress.Loopback, 0)
        proxy.Start()
        Dim requested As String = ""
        Dim serve As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                Using client As TcpClient = proxy.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                    requested = New StreamReader(stream).ReadLine()
                    Dim body As Byte() = Text.Encoding.ASCII.GetBytes("version:99.0.0|url:http://127.0.0.1/setup.exe")
                    Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(body, 0, body.Length)
                End Using
            End Sub)
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(proxy.LocalEndpoint, IPEndPoint).Port, True)
        Try
            WithDialogs(Sub() CheckWebUpdate(True))
            serve.Wait(5000)
        Finally
            WebRequest.DefaultWebProxy = saved
            proxy.Stop()
        End Try

        Assert.Equal("GET " & gInfo.WebUpdateCheck & " HTTP/1.1", requested)
        ' The check file is read: its version and address are taken. (The test host's own version,
        ' Application.ProductVersion here, is not a plain x.y.z, so no dialog follows.)
        Assert.Equal("99.0.0", gInfo.WebUpdateVersion)
        Assert.Equal("http://127.0.0.1/setup.exe", gInfo.WebUpdateUrl)
    End Sub

End Class
