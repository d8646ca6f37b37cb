Imports System.Data
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Xunit
Imports lantetra

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The daemon's jobs run through its own code: the ini files are written as the manager saves
''' them and run by the daemon's exe (Initialize, Reload with ConfigurationLoad, RunMainEventLoop);
''' then the rules these jobs rest on, called in the daemon's assembly.
''' </summary>
Public Class DaemonTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "daemontest" & Guid.NewGuid.ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    Private Shared Function CallDaemon(name As String, ParamArray args() As Object) As Object
        Return GetType(modCommonDaemons).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, args)
    End Function

    ''' <summary>One workflow block with the keys in the manager's order; props override them.</summary>
    Private Shared Function Block(name As String, trigger As String, props As String, conns As String, enabled As Integer, ParamArray cmds() As String) As String
        Dim keys As New List(Of String) From {"Description=" & name, "Trigger=" & trigger, "TriggerProperties=", "Interval=20", "Fixed=111111111111",
            "RunDays=1111111", "RunTime=" & New String("1"c, 24), "ScriptInfo=", "ScanDirectory=", "IncludeSubdir=0", "DirectoryTrigger=0",
            "UseArchiveBit=0", "ArchiveBitOption=0", "IncludeHidden=0", "FileOrder=OLDEST", "InputFilter=.", "RejectFilter=", "SkipRejected=1",
            "RemoveRejected=0", "MoveRejected=0", "MoveRejectedDirectory=", "StableTimer=20", "StopOnError=0", "AutoLog=1", "ProcessLocked=0",
            "SingleFileHandling=0"}
        For Each p In props.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            keys(keys.FindIndex(Function(k) k.StartsWith(p.Substring(0, p.IndexOf("="c) + 1)))) = p
        Next
        For Each c In cmds
            keys.Add("Command=" & c)
        Next
        keys.AddRange({"Diagram=", "Connections=" & conns, "CommentConnections=", "Enabled=" & enabled.ToString})
        Return "[" & name & "]" & vbCrLf & String.Join(vbCrLf, keys) & vbCrLf & vbCrLf
    End Function

    ''' <summary>
    ''' Writes the ini files beside the daemon's exe (with this assembly as plug-in library, a DLL
    ''' that is none, and trigger 023 in Triggers\), starts the daemon as its README does and stops
    ''' it once its All.log holds doneText, or after 30 s.
    ''' </summary>
    Private Function RunDaemon(workflows As String, doneText As String, Optional config As String = "") As String
        Dim exeDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim allLog As String = Path.Combine(dir, "log", "Daemon01", "All.log")
        For Each d In {"Config", "Plugins", "Triggers"}
            Directory.CreateDirectory(Path.Combine(exeDir, d))
        Next
        File.WriteAllText(Path.Combine(exeDir, "Plugins", "AJunk.dll"), "no plug-in")
        File.Copy(Path.Combine(exeDir, "DaemonTests.dll"), Path.Combine(exeDir, "Plugins", "DaemonTests.dll"), True)
        File.Copy(Path.Combine(exeDir, "triggerRSSfeed.dll"), Path.Combine(exeDir, "Triggers", "triggerRSSfeed.dll"), True)
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7shared.ini"), "[CONFIGURATION]" & vbCrLf & "LogDirectory=" & dir & "/log" & vbCrLf)
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7d1.ini"), "[CONFIGURATION]" & vbCrLf & "EnableLogging=1" & vbCrLf & "VerboseLogging=1" & vbCrLf &
            "UserDefinedVariable=line]~[]~[Default]~[0]~[" & vbCrLf & "UserDefinedVariable=seen]~[]~[Default]~[0]~[" & vbCrLf & config & vbCrLf & workflows)

        Dim daemon As Process = Process.Start(New ProcessStartInfo("mono", "fstp7d1.exe") With {.WorkingDirectory = exeDir, .UseShellExecute = False})
        Dim started As Date = Now
        Do Until (File.Exists(allLog) AndAlso File.ReadAllText(allLog).Contains(doneText)) OrElse (Now - started).TotalSeconds > 30
            Thread.Sleep(200)
        Loop
        If Not daemon.HasExited Then daemon.Kill()
        daemon.WaitForExit()
        Return File.ReadAllText(allLog)
    End Function

    <Fact>
    Public Sub ScheduledWorkflowRunsInternalAndPluginCommands()
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "in.txt"), "alpha" & vbCrLf & vbCrLf & "beta" & vbCrLf)
        Dim export As String = Path.Combine(dir, "errors.txt")
        Dim log As String = RunDaemon(
            Block("Main", "TIME", "", "0#1:1#2:2#3:3#4:4#5", 1,
                  "CollectErrors]~[1]~[]~[START]~[]~[0]~[;",
                  "IfThenElse]~[2]~[]~[" & dir & "/in.txt]~[FileExists]~[]~[CONTINUE]~[]~[0]~[]~[]~[0]~[ABORT]~[]~[0]~[]~[]~[0]~[1",
                  "ForEach]~[3]~[]~[WORKFLOW]~[Child]~[1]~[]~[]~[file]~[" & dir & "/in.txt]~[1]~[]~[]~[]~[]~[<line>",
                  "CollectErrors]~[4]~[]~[EXPORT]~[" & export & "]~[1]~[;",
                  "IfThenElse]~[5]~[]~[<seen>]~[EqualsString]~[BETA]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1") &
            Block("Child", "TIME", "", "0#1", 2, "SetVariable]~[1]~[]~[<SF_UPPERCASE¦<line>>") &
            Block("Extra", "TIME", "", "0#1", 1, "IfThenElse]~[1]~[]~[x]~[EqualsString]~[x]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"),
            "[End.Workflow.Main]")

        ' the edition keeps two workflows; the plug-in after a DLL that is none still loads
        Assert.Contains(">>> 2 workflows loaded", log)
        Assert.DoesNotContain("ERROR in LoadPlugins", log)
        Assert.Contains("IfThenElse result is True (" & dir & "/in.txt {FileExists} )", log)
        Assert.Contains("  -> ForEachValue : beta", log)
        ' ExecuteTrial got the interpreted data; its user variable and error list came back
        Assert.Contains("IfThenElse result is True (BETA {EqualsString} BETA)", log)
        Assert.Equal({"7;ts;Child;SetVariable;failed on ALPHA;x.log", "7;ts;Child;SetVariable;failed on BETA;x.log"},
                     File.ReadAllLines(export).Where(Function(l) l.StartsWith("7;")).ToArray())
    End Sub

    <Fact>
    Public Sub HotfolderWorkflowFiresOnDroppedFile()
        Dim hot As String = Path.Combine(dir, "hot")
        Directory.CreateDirectory(hot)
        File.WriteAllText(Path.Combine(hot, "a.txt"), "x")
        File.WriteAllText(Path.Combine(hot, "b.dat"), "x")
        ' the manager writes all three rejected-file keys; RemoveRejected=1 is the one chosen
        Dim log As String = RunDaemon(
            Block("Drop", "FILE", "Interval=1" & vbLf & "ScanDirectory=" & hot & vbLf & "InputFilter=\.txt$" & vbLf & "RejectFilter=." & vbLf &
                  "SkipRejected=0" & vbLf & "RemoveRejected=1" & vbLf & "StableTimer=0", "0#1", 1,
                  "IfThenElse]~[1]~[]~[<FILENAME>]~[EqualsString]~[b.txt]~[CONTINUE]~[]~[0]~[]~[]~[0]~[WORKFLOW]~[Child]~[1]~[]~[]~[0]~[1") &
            Block("Child", "TIME", "", "0#1", 2, "IfThenElse]~[1]~[]~[<FILENAME>]~[EqualsString]~[a.txt]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"),
            "IfThenElse result is True")

        Assert.Contains("Found file: [" & hot & "/a.txt] (1 Bytes)", log)
        ' the Else branch forks the child, which runs on the parent's file
        Assert.Contains("IfThenElse result is False (a.txt {EqualsString} b.txt)", log)
        Assert.Contains("IfThenElse result is True (a.txt {EqualsString} a.txt)", log)
        Assert.False(File.Exists(Path.Combine(hot, "b.dat")))
    End Sub

    <Theory>
    <InlineData("OLDEST")>
    <InlineData("SMALLEST")>
    Public Sub HotfolderFilesComeInTheChosenOrder(order As String)
        Dim hot As String = Path.Combine(dir, "hot")
        Directory.CreateDirectory(hot)
        ' a is the older and the smaller file (Mono takes the creation time from the write time)
        File.WriteAllText(Path.Combine(hot, "a.txt"), New String("x"c, 20))
        File.WriteAllText(Path.Combine(hot, "b.txt"), New String("x"c, 100))
        File.SetLastWriteTime(Path.Combine(hot, "a.txt"), New Date(2020, 1, 1))
        File.SetLastWriteTime(Path.Combine(hot, "b.txt"), New Date(2021, 1, 1))
        Dim log As String = RunDaemon(
            Block("Drop", "FILE", "Interval=1" & vbLf & "ScanDirectory=" & hot & vbLf & "FileOrder=" & order & vbLf & "StableTimer=0", "0#1", 1,
                  "IfThenElse]~[1]~[]~[<FILENAME>]~[EqualsString]~[b.txt]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"),
            "(b.txt {EqualsString} b.txt)")

        Assert.InRange(log.IndexOf("(a.txt {EqualsString} b.txt)"), 0, log.IndexOf("(b.txt {EqualsString} b.txt)"))
    End Sub

    <Fact>
    Public Sub ExternalWorkflowIsSkippedWhileItsTriggerIsUnregistered()
        ' no licence on this machine: trigger 023 reports Registered = False (its jobs: tests/Trigger*Tests)
        Dim log As String = RunDaemon(
            Block("Ext", "EXTERNAL", "Interval=1" & vbLf & "TriggerProperties=RSSfeed]|[http://127.0.0.1/feed.xml]|[ArticlesQuery]|[", "0#1", 1,
                  "IfThenElse]~[1]~[]~[<WORKFLOWNAME>]~[EqualsString]~[Ext]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"),
            "Unknown or unregistered trigger: [Trigger.External.RSSfeed]")

        Assert.DoesNotContain("found trigger", log)
        Assert.Contains(">>> 0 triggers initialized", log)
        Assert.Contains("Unknown or unregistered trigger: [Trigger.External.RSSfeed]", log)
        Assert.DoesNotContain("IfThenElse result", log)
    End Sub

    <Fact>
    Public Sub AcrRestartsOnceOnAMatchingLogLine()
        Dim log As String = RunDaemon(
            Block("Main", "TIME", "", "0#1", 1, "ForEach]~[1]~[]~[WORKFLOW]~[Main]~[1]~[]~[]~[file]~[" & dir & "/missing.txt]~[1]~[]~[]~[]~[]~[<line>"),
            "Restarting daemon", "ACR=1" & vbCrLf & "ACRtrigger=Could not find]~[no input" & vbCrLf)

        Assert.Contains(">>> *** Automatic Crash Recovery triggered by : Could not find [no input] ***", log)
        Assert.Single(log.Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.Contains("Automatic Crash Recovery triggered by: Could not find")))
    End Sub

    <Fact>
    Public Sub LoadConfigRestartsTheLoopWithTheOtherFile()
        Dim other As String = Path.Combine(dir, "other.ini")
        Directory.CreateDirectory(dir)
        File.WriteAllText(other, "[CONFIGURATION]" & vbCrLf & "EnableLogging=1" & vbCrLf & vbCrLf &
            Block("Second", "TIME", "", "0#1", 1, "IfThenElse]~[1]~[]~[<WORKFLOWNAME>]~[EqualsString]~[Second]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"))
        Dim log As String = RunDaemon(Block("First", "TIME", "", "0#1", 1, "LoadConfig]~[1]~[]~[" & other), "(Second {EqualsString} Second)")

        Assert.Contains(">>> Loading configuration.....", log)
        Assert.Contains("IfThenElse result is True (Second {EqualsString} Second)", log)
    End Sub

    <Fact>
    Public Sub EventTimersFollowTheInterval()
        gWorkflows = New Collection
        For Each interval In {"00:00", "2099-01-01 10:00", "2000-01-01 10:00", "30"}
            gWorkflows.Add(New clsWorkflow With {.IntervalOrg = interval, .Enabled = enumEnabled.eEnabled})
        Next
        CallDaemon("InitializeEventTimers")

        ' a time of day already past runs tomorrow, a date-time gets the 2 s grace, a past one never runs
        Assert.Equal(Date.Today.AddDays(1).AddSeconds(2), gWorkflows(1).EventTimer)
        Assert.Equal(enumTriggerType.eTime, gWorkflows(1).TriggerType)
        Assert.Equal(New Date(2099, 1, 1, 10, 0, 2), gWorkflows(2).EventTimer)
        Assert.True(gWorkflows(2).Runnable)
        Assert.False(gWorkflows(3).Runnable)
        Assert.Equal(enumTriggerType.eNormal, gWorkflows(4).TriggerType)

        ' run days start on Monday, run hours at 0
        gActiveWorkflow = gWorkflows(4)
        Dim today As Integer = (CInt(Date.Now.DayOfWeek) + 6) Mod 7
        gActiveWorkflow.RunDays = New String("1"c, today) & "0" & New String("1"c, 6 - today)
        Assert.False(CBool(CallDaemon("IsValidRunDay")))
        gActiveWorkflow.RunDays = "1111111"
        gActiveWorkflow.RunTime = New String("1"c, Date.Now.Hour) & "0" & New String("1"c, 23 - Date.Now.Hour)
        Assert.False(CBool(CallDaemon("IsValidRunDay")))
    End Sub

    <Fact>
    Public Sub ConnectionsGiveTheNextStep()
        gActiveWorkflow = New clsWorkflow With {.WorkflowConnections = "0#1:1#2T:1#3F:3#4"}
        Assert.Equal(1S, CallDaemon("GetNextCommand", 0, False))
        Assert.Equal(2S, CallDaemon("GetNextCommand", 1, True))
        Assert.Equal(3S, CallDaemon("GetNextCommand", 1, False))
        Assert.Equal(-1S, CallDaemon("GetNextCommand", 4, False))
    End Sub

    <Fact>
    Public Sub CommandInterpreterExpandsVariablesAndFunctions()
        gVariables = New Collection
        gVariables.Add(New clsVariable With {.varName = "v", .varValue = "ab"}, "v")
        gActiveWorkflow = New clsWorkflow With {.Name = "WF"}

        Assert.Equal("AB_WF", CommandInterpreter("<SF_UPPERCASE¦<v>>_<WORKFLOWNAME>"))
        Assert.Equal(Format(Date.Now, "yyyyMMdd") & ".txt", CommandInterpreter("<YYYYMMDD>.txt"))
        ' no operator precedence: (2+3)*4
        Assert.Equal("20", CommandInterpreter("<MF_CALCULATE¦2+3*4>"))
        Assert.Equal("a+b+c", CommandInterpreter("<RE_REPLACE¦a-b-c¦-¦+¦I>"))
        Assert.Equal("??SF_LEFT¦abc??", CommandInterpreter("<SF_LEFT¦abc>"))
        ' an unknown name stops the expansion, also of the names left of it
        Assert.Equal("<YYYY>_<nothing>", CommandInterpreter("<YYYY>_<nothing>"))
    End Sub

    <Fact>
    Public Sub CommandInterpreterTakesValuesAndOptionsAsWritten()
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
        gVariables = New Collection
        gVariables.Add(New clsVariable With {.varName = "price", .varValue = "cost: 5$$"}, "price")
        gActiveWorkflow = New clsWorkflow With {.Name = "WF"}

        Assert.Equal("cost: 5$$", CommandInterpreter("<price>"))
        Assert.Equal(Format(Date.Now, "yyyy") & vbCrLf & "x", CommandInterpreter("<YYYY><CRLF>x"))
        ' each RE_ call has its own case option
        Assert.Equal("False_True", CommandInterpreter("<RE_TEST¦ABC¦abc¦>_<RE_TEST¦ABC¦abc¦I>"))
        ' left to right, also through a zero, past 32 bits and for a single number
        Assert.Equal("1", CommandInterpreter("<MF_CALCULATE¦2-2*3+1>"))
        Assert.Equal("5000000001", CommandInterpreter("<MF_CALCULATE¦50000*100000+1>"))
        Assert.Equal("7", CommandInterpreter("<MF_CALCULATE¦7>"))
    End Sub

    <Fact>
    Public Sub SetWorkflowOnAnUnknownNameChangesNoOtherWorkflow()
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
        gWorkflows = New Collection
        gWorkflows.Add(New clsWorkflow With {.Name = "A", .Enabled = enumEnabled.eEnabled})
        gWorkflows.Add(New clsWorkflow With {.Name = "B", .Enabled = enumEnabled.eEnabled})
        gActiveWorkflow = gWorkflows(1)
        Dim data() As String = {"SetWorkflow", "OTHER", "Missing", "1", "0"}
        ReDim Preserve data(MAXDATA)

        CallDaemon("DoSetWorkflow", data, data)
        Assert.Equal(enumEnabled.eEnabled, gWorkflows(2).Enabled)
        Assert.Equal(1, gWorkflows(1).ErrorCounter)
    End Sub

    <Fact>
    Public Sub CumulTotalsEachGroupOfTheSourceRows()
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
        Dim source As New DataTable
        source.Columns.Add("Grp", GetType(String))
        source.Columns.Add("Amount", GetType(Integer))
        source.Columns.Add("Total", GetType(Integer))
        source.Rows.Add("A", 5, 0)
        source.Rows.Add("A", 3, 0)
        source.Rows.Add("B", 4, 0)
        gDatabase = New Collection
        gDatabase.Add(New clsDatabase With {.strHandle = "IN", .dbDriver = DatabaseDriver.dbRecordset, .rsTable1 = source, .intNumrec = 3}, "IN")

        rsFunction({"rsFunction", "IN", "OUT", "Cumul", "Amount", "Grp", "Total"})
        Assert.Equal({5, 8, 4}, CType(gDatabase("OUT"), clsDatabase).rsTable1.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Total"))).ToArray())
    End Sub

    <Fact>
    Public Sub EvenAndOddTakeTheSign()
        Assert.True(CBool(CallDaemon("ExecuteOperator", "IsOdd", "-3", "", "", "")))
        Assert.False(CBool(CallDaemon("ExecuteOperator", "IsEven", "-3", "", "", "")))
        Assert.True(CBool(CallDaemon("ExecuteOperator", "IsEven", "-4", "", "", "")))
        Assert.False(CBool(CallDaemon("ExecuteOperator", "IsEven", "2.5", "", "", "")))
    End Sub

    ''' <summary>
    ''' The service fstp7d2 as the service stand-in runs it (the program fstp7d2.exe beside the daemon's): this
    ''' edition builds one daemon, so the second instance is a program that runs until it is stopped (or for
    ''' the given milliseconds).
    ''' </summary>
    Private Shared Sub WriteRunningProgram(file As String, Optional milliseconds As Integer = -1)
        Dim name As New AssemblyName(Path.GetFileNameWithoutExtension(file))
        Dim asm As Emit.AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(name, Emit.AssemblyBuilderAccess.Save, Path.GetDirectoryName(file))
        Dim main As Emit.MethodBuilder = asm.DefineDynamicModule(name.Name, Path.GetFileName(file)).DefineType("Program").DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static)
        Dim il As Emit.ILGenerator = main.GetILGenerator()
        il.Emit(Emit.OpCodes.Ldc_I4, milliseconds)
        il.Emit(Emit.OpCodes.Call, GetType(Thread).GetMethod("Sleep", {GetType(Integer)}))
        il.Emit(Emit.OpCodes.Ret)
        CType(main.DeclaringType, Emit.TypeBuilder).CreateType()
        asm.SetEntryPoint(main)
        asm.Save(Path.GetFileName(file))
    End Sub

    <Theory>
    <InlineData("this", "Stopping daemon.....", ">>> Daemon stopped")>
    <InlineData("other]~[2", "Stopping daemon#2.....", "[End.Workflow.Main]")>
    Public Sub StopDaemonEndsThroughTheShutdownWorkflows(target As String, stopping As String, doneText As String)
        Dim other As New ServiceProcess.ServiceController With {.ServiceName = "fstp7d2"}
        If target <> "this" Then
            WriteRunningProgram(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fstp7d2.exe"))
            other.Start()
        End If
        Try
            Dim log As String = RunDaemon(
                Block("Main", "TIME", "", "0#1:1#2", 1,
                      "IfThenElse]~[1]~[]~[fstp7d2]~[ServiceRunning]~[]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1",
                      "StopDaemon]~[2]~[]~[" & target) &
                Block("Bye", "TIME", "Interval=*ON-SHUTDOWN*", "0#1:1#2", 1,
                      "IfThenElse]~[1]~[]~[<WORKFLOWNAME>]~[EqualsString]~[Bye]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1",
                      "IfThenElse]~[2]~[]~[<WORKFLOWNAME>2]~[EqualsString]~[Bye2]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"),
                doneText)

            Assert.Contains("IfThenElse result is " & (target <> "this").ToString & " (fstp7d2 {ServiceRunning} )", log)
            Assert.Contains(stopping, log)
            Assert.DoesNotContain("ERROR", log)
            If target = "this" Then
                ' each shutdown workflow runs in full
                Assert.Contains("IfThenElse result is True (Bye {EqualsString} Bye)", log)
                Assert.Contains("IfThenElse result is True (Bye2 {EqualsString} Bye2)", log)
                Assert.Contains(">>> Daemon stopped", log)
            Else
                ' only daemon 2 stops; this one ends its workflow and runs on
                Assert.Equal(ServiceProcess.ServiceControllerStatus.Stopped, other.Status)
                Assert.DoesNotContain("ABORT", log)
                Assert.DoesNotContain(">>> Daemon stopped", log)
            End If
        Finally
            If target <> "this" AndAlso other.Status = ServiceProcess.ServiceControllerStatus.Running Then other.Stop()
        End Try
    End Sub

    <Theory>
    <InlineData("this", "Restarting daemon.....", ">>> Daemon stopped")>
    <InlineData("other]~[2", "Restarting daemon#2.....", "[End.Workflow.Main]")>
    Public Sub RestartDaemonStopsOnlyThisDaemon(target As String, restarting As String, doneText As String)
        ' Utilities.exe as a program that ends at once (its restart: tests/UtilitiesTests)
        Dim utilities As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Utilities.exe")
        WriteRunningProgram(utilities, 0)
        Try
            Dim log As String = RunDaemon(Block("Main", "TIME", "", "0#1", 1, "RestartDaemon]~[1]~[]~[" & target), doneText)

            Assert.Contains(restarting, log)
            Assert.DoesNotContain("ERROR", log)
            ' another daemon's restart leaves this one running
            Assert.Equal(target = "this", log.Contains("ABORT"))
            Assert.Equal(target = "this", log.Contains(">>> Daemon stopped"))
        Finally
            File.Delete(utilities)
        End Try
    End Sub

    <Fact>
    Public Sub MaximumRuntimeEndsThroughTheShutdownWorkflows()
        Dim exeDir As String = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Path.Combine(exeDir, "Config"))
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7shared.ini"), "[CONFIGURATION]" & vbCrLf & "LogDirectory=" & dir & "/log" & vbCrLf)
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7d1.ini"), "[CONFIGURATION]" & vbCrLf & "EnableLogging=1" & vbCrLf & vbCrLf &
            Block("Bye", "TIME", "Interval=*ON-SHUTDOWN*", "0#1", 1, "IfThenElse]~[1]~[]~[<WORKFLOWNAME>]~[EqualsString]~[Bye]~[CONTINUE]~[]~[0]~[]~[]~[0]~[CONTINUE]~[]~[0]~[]~[]~[0]~[1"))
        ' the daemon's clock (the wall clock it reads) moves 62 minutes on once it has started (package faketime)
        Dim info As New ProcessStartInfo("faketime", "-m --exclude-monotonic -f +62m mono fstp7d1.exe") With {.WorkingDirectory = exeDir, .UseShellExecute = False}
        info.EnvironmentVariables("FAKETIME_START_AFTER_SECONDS") = "8"

        Using daemon As Process = Process.Start(info)
            Assert.True(daemon.WaitForExit(90000), "the daemon did not stop")
        End Using

        Dim log As String = File.ReadAllText(Path.Combine(dir, "log", "Daemon01", "All.log"))
        Assert.Contains(">>> Maxmimum runtime exceeded, daemon shutting down.....", log)
        Assert.Contains("IfThenElse result is True (Bye {EqualsString} Bye)", log)
        Assert.Contains(">>> Daemon stopped", log)
        Assert.DoesNotContain("ERROR", log)
    End Sub

End Class

''' <summary>
''' A plug-in library as the daemon loads it from Plugins\ (CreateObject "DaemonTests.comClass"): one
''' command, SetVariable, that sets %seen% and reports one error in the daemon's error-list format.
''' </summary>
Public Class comClass
    Public Instance, LogDirectory, LastLogString, WorkflowName, WorkflowID, ErrorMessage, ErrorList As String
    Public AutoLog, EnableLogging, ACR, LogAll, CollectErrors, RunError As Boolean
    Public LastLogTime, ErrorCounter As Integer
    Public UserVarName(), UserVarData() As String
    Public ReadOnly ModCount As Short = 1

    Public ReadOnly Property ModName(index As Integer) As String
        Get
            Return "SetVariable"
        End Get
    End Property

    Public Sub SetACRlist(list As String)
    End Sub

    Public Sub ExecuteTrial(command As String, data() As String, dataOrg() As String)
        UserVarName = {"%seen%", ""}
        UserVarData = {data(1), ""}
        RunError = True
        ErrorCounter = 1
        ErrorList = command & "]|[7]|[failed on " & data(1) & "]|[x.log]|[ts]|[" & WorkflowName & "}|{"
    End Sub
End Class
