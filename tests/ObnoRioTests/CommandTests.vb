' One test per command through the comClass as the hosts call it, then the rules the commands rest on.
Public Class CommandTests

    Private ReadOnly dir As String = NewDir()

    Private Function Touch(ByVal name As String, Optional ByVal text As String = "x") As String
        Dim f As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        File.WriteAllText(f, text)
        Return f
    End Function

    Private Sub UseEventLog()
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(dir, "eventlog"))
    End Sub

    <Fact>
    Public Sub Manager_ListsTheCommandsWithTheirIcons()
        Assert.Equal("CopyFile,DeleteFile,LogMessage,Sleep,Reboot,OpenURL,ClearEventLog,BackupEventLog", ListCommands("ixvolorobnoRio.comClass"))
    End Sub

    <Fact>
    Public Sub CopyFile_DialogKeepsDataAndRunCopiesMaskIntoNewFolder()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Touch("in/a.txt") : Touch("in/b.txt") : Touch("in/c.log")
        Dim shown As String = ""
        Dim data As String = Setup(p, "CopyFile", dir & "/in/*.txt]|[" & dir & "/out/new]|[0]|[0", Sub(f)
                                                                                                   shown = Ctl(f, "txtSourcefile").Text & "|" & Ctl(f, "txtDestination").Text
                                                                                                   CType(Ctl(f, "chkAutoCreate"), CheckBox).Checked = True
                                                                                               End Sub)
        Assert.Equal(dir & "/in/*.txt|" & dir & "/out/new", shown)
        Assert.Equal(dir & "/in/*.txt]|[" & dir & "/out/new]|[0]|[1", data)
        Run(p, "CopyFile", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"a.txt", "b.txt"}, Directory.GetFiles(dir & "/out/new").Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        Assert.True(File.Exists(dir & "/in/a.txt"))
    End Sub

    <Fact>
    Public Sub CopyFile_OneFileGoesToTheNamedTarget_ExistingOnlyWithOverwrite()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Touch("a.txt", "new") : Touch("b.txt", "old")
        Run(p, "CopyFile", dir & "/a.txt]|[" & dir & "/b.txt]|[0]|[0")
        Assert.Equal("old", File.ReadAllText(dir & "/b.txt"))
        Assert.False(CBool(p.RunError))
        Run(p, "CopyFile", dir & "/a.txt]|[" & dir & "/b.txt]|[1]|[0")
        Assert.Equal("new", File.ReadAllText(dir & "/b.txt"))
        Run(p, "CopyFile", dir & "/a.txt]|[" & dir & "/sub/]|[1]|[0")
        Assert.True(CBool(p.RunError))
        Assert.False(File.Exists(dir & "/sub/a.txt"))
    End Sub

    <Fact>
    Public Sub CopyFile_MissingSourceIsAnErrorInTheDaemonsErrorListFormat()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Run(p, "CopyFile", dir & "/none.txt]|[" & dir & "/out/]|[1]|[1")
        Assert.True(CBool(p.RunError))
        Assert.Equal(1, CInt(p.ErrorCounter))
        Dim rows() As String = Split(CStr(p.ErrorList), "}|{")
        Assert.Equal(2, rows.Length)
        Assert.Equal("", rows(1))
        Dim col() As String = Split(rows(0), "]|[")
        Assert.Equal(6, col.Length)
        Assert.Equal("CopyFile", col(0))
        Assert.Equal("1", col(1))
        Assert.Contains("none.txt", col(2))
        Assert.Equal("wf", col(5))
        Assert.False(Directory.Exists(dir & "/out"))
    End Sub

    <Fact>
    Public Sub DeleteFile_DialogKeepsDataAndRunDeletesTheMask()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Touch("a.tmp") : Touch("b.tmp") : Touch("c.txt")
        Dim shown As Boolean
        Dim data As String = Setup(p, "DeleteFile", dir & "/*.tmp]|[1]|[0", Sub(f)
                                                                            shown = CType(Ctl(f, "chkEmpty"), CheckBox).Checked
                                                                            CType(Ctl(f, "chkEmpty"), CheckBox).Checked = False
                                                                        End Sub)
        Assert.True(shown)
        Assert.Equal(dir & "/*.tmp]|[0]|[0", data)
        Run(p, "DeleteFile", data)
        Assert.Equal({dir & "/c.txt"}, Directory.GetFiles(dir, "*.t*"))
    End Sub

    <Fact>
    Public Sub DeleteFile_OnlyIfEmptyKeepsFilesWithContent_RecycleRemovesThem()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Touch("a.tmp", "") : Touch("b.tmp", "data")
        Run(p, "DeleteFile", dir & "/*.tmp]|[1]|[1")
        Assert.False(File.Exists(dir & "/a.tmp"))
        Assert.True(File.Exists(dir & "/b.tmp"))
        Run(p, "DeleteFile", dir & "/*.tmp]|[1]|[0")
        Assert.True(File.Exists(dir & "/b.tmp"))
        Assert.False(CBool(p.RunError))
    End Sub

    <Fact>
    Public Sub LogMessage_DialogKeepsDataAndRunWritesFileAndEventLog()
        UseEventLog()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim saved As String = "hello]|[1]|[" & dir & "/msg.txt]|[0]|[1]|[Warning]|[TestSource"
        Dim data As String = Setup(p, "LogMessage", saved, Sub(f) Assert.Equal("Warning", Ctl(f, "cmbType").Text))
        Assert.Equal(saved, data)
        Run(p, "LogMessage", data)
        Run(p, "LogMessage", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal("hello" & vbCrLf & "hello" & vbCrLf, File.ReadAllText(dir & "/msg.txt"))
        Dim entries = New EventLog("Application", ".").Entries.Cast(Of EventLogEntry).Where(Function(x) x.Source = "TestSource").ToList()
        Assert.Equal(2, entries.Count)
        Assert.Equal(EventLogEntryType.Warning, entries(0).EntryType)
        Run(p, "LogMessage", "again]|[1]|[" & dir & "/msg.txt]|[1]|[0]|[Normal]|[")
        Assert.Equal("again" & vbCrLf, File.ReadAllText(dir & "/msg.txt"))
    End Sub

    <Fact>
    Public Sub Sleep_DialogStoresUnitAndRunSleeps()
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim data As String = Setup(p, "Sleep", "2]|[60000", Sub(f)
                                                             Assert.Equal("Minutes", Ctl(f, "cmbUnit").Text)
                                                             CType(Ctl(f, "cmbUnit"), ComboBox).SelectedIndex = 0
                                                             Ctl(f, "txtSleep").Text = "300"
                                                         End Sub)
        Assert.Equal("300]|[1", data)
        Dim w As Stopwatch = Stopwatch.StartNew()
        Run(p, "Sleep", data)
        Assert.InRange(w.ElapsedMilliseconds, 290, 5000)
    End Sub

    <Fact>
    Public Sub Reboot_DialogStoresActionAndRunStartsShutdown()
        Dim calls As String = StandIn(dir, "shutdown.exe")
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim data As String = Setup(p, "Reboot", "Logoff", Sub(f)
                                                              Assert.Equal("Logoff", Ctl(f, "cmbAction").Text)
                                                              Ctl(f, "cmbAction").Text = "Forced Reboot"
                                                          End Sub)
        Assert.Equal("Forced Reboot", data)
        ' shutdown.exe starts without a wait, so each call is awaited before the next run
        Run(p, "Reboot", data)
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(calls) AndAlso File.ReadAllLines(calls).Length = 1, 10000))
        Run(p, "Reboot", "Logoff")
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.ReadAllLines(calls).Length = 2, 10000))
        Assert.Equal({"/r /t 0 /f", "/l"}, File.ReadAllLines(calls))
    End Sub

    <Fact>
    Public Sub OpenURL_DialogKeepsUrlAndRunHandsItToTheBrowser()
        Dim calls As String = StandIn(dir, "explorer.exe")
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim data As String = Setup(p, "OpenURL", "http://localhost/a?b=1&c=2", Sub(f) Assert.Equal("http://localhost/a?b=1&c=2", Ctl(f, "txtURL").Text))
        Run(p, "OpenURL", data)
        Threading.Thread.Sleep(500)
        Assert.Equal({"http://localhost/a?b=1&c=2"}, File.ReadAllLines(calls))
    End Sub

    <Fact>
    Public Sub ClearEventLog_DialogKeepsDataAndRunEmptiesTheLog()
        UseEventLog()
        EventLog.WriteEntry("TestSource", "to clear")
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim data As String = Setup(p, "ClearEventLog", "REMOTE]|[HOST]|[System", Sub(f)
                                                                                   Assert.Equal("HOST", Ctl(f, "txtRemoteMachine").Text)
                                                                                   CType(Ctl(f, "optLocalMachine"), RadioButton).Checked = True
                                                                                   Ctl(f, "cmbLogName").Text = "Application"
                                                                               End Sub)
        Assert.Equal("LOCAL]|[HOST]|[Application", data)
        Run(p, "ClearEventLog", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal(0, New EventLog("Application", ".").Entries.Count)
    End Sub

    <Fact>
    Public Sub BackupEventLog_DialogKeepsDataAndRunWritesTheEntries()
        UseEventLog()
        EventLog.WriteEntry("TestSource", "to keep", EventLogEntryType.Error)
        Dim p As Object = NewPlugin("ixvolorobnoRio.comClass", dir)
        Dim saved As String = "LOCAL]|[]|[Application]|[" & dir & "/app.txt"
        Dim data As String = Setup(p, "BackupEventLog", saved, Sub(f) Assert.Equal(dir & "/app.txt", Ctl(f, "txtOutputfile").Text))
        Assert.Equal(saved, data)
        Run(p, "BackupEventLog", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Dim line() As String = File.ReadAllLines(dir & "/app.txt").Single().Split(ControlChars.Tab)
        Assert.Equal({"Error", "TestSource", "to keep"}, {line(1), line(2), line(4)})
    End Sub

End Class
