' Calls triggerRSSfeed.comClass the way the hosts do (CreateObject, late-bound members), against
' feeds that python3 -m http.server serves from a temporary folder on 127.0.0.1.
Imports System.Windows.Forms

' Two classes that create the trigger at the same time fail in CreateObject now and then.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FeedServer
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "rssfeed" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Url As String
    Private ReadOnly lServer As Process

    Public Sub New()
        Directory.CreateDirectory(Folder)
        lServer = Process.Start(New ProcessStartInfo("python3", "-u -m http.server 0 --bind 127.0.0.1") With {
            .WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardOutput = True})
        ' "Serving HTTP on 127.0.0.1 port 40123 (http://127.0.0.1:40123/) ..."
        Url = "http://127.0.0.1:" & lServer.StandardOutput.ReadLine().Split(" "c)(5) & "/"
    End Sub

    ''' <summary>Writes an RSS 2.0 feed with one item per guid.</summary>
    Public Sub Serve(ByVal name As String, ByVal ParamArray guids() As String)
        File.WriteAllText(Path.Combine(Folder, name), "<?xml version=""1.0""?><rss version=""2.0""><channel><title>t</title><link>http://127.0.0.1/</link><description>d</description>" &
            String.Concat(guids.Select(Function(g) "<item><title>" & g & "</title><guid>" & g & "</guid></item>")) & "</channel></rss>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lServer.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Class TriggerRSSfeedTests
    Implements IClassFixture(Of FeedServer)

    Private ReadOnly lServer As FeedServer

    Public Sub New(ByVal server As FeedServer)
        lServer = server
    End Sub

    ' As the daemon's Trigger_EXTERNAL prepares the trigger before Execute.
    Friend Shared Function NewTrigger() As Object
        Dim trigger As Object = CreateObject("triggerRSSfeed.comClass")
        trigger.SetupInit()
        trigger.Instance = "1"
        trigger.EnableLogging = False
        trigger.CollectErrors = True
        trigger.WorkflowName = "rss"
        trigger.WorkflowID = "7"
        Return trigger
    End Function

    Private Function Properties(ByVal feed As String, ByVal mode As String, ByVal num As String) As String()
        Return Split("RSSfeed]|[" & lServer.Url & feed & "]|[" & mode & "]|[" & num, "]|[")
    End Function

    <Theory>
    <InlineData("ArticlesQuery", "", 2, True)>
    <InlineData("ArticlesQuery", "", 0, False)>
    <InlineData("NoArticlesQuery", "", 0, True)>
    <InlineData("NoArticlesQuery", "", 2, False)>
    <InlineData("ArticlesNumQuery", "2", 2, True)>
    <InlineData("ArticlesNumQuery", "3", 2, False)>
    Public Sub Execute_fires_when_the_feed_is_in_the_state_the_mode_asks_for(ByVal mode As String, ByVal num As String, ByVal posts As Integer, ByVal expected As Boolean)
        Dim feed As String = mode & num & "_" & posts & ".xml"
        lServer.Serve(feed, Enumerable.Range(1, posts).Select(Function(i) "post" & i).ToArray())
        Assert.Equal(expected, CBool(NewTrigger().Execute(Properties(feed, mode, num))))
    End Sub

    <Fact>
    Public Sub Feed_changed_fires_on_the_first_look_and_then_only_when_the_guids_change_also_for_a_user_other_than_root()
        ' Each poll is a process of its own (Runner) run as nobody, whose temp folder is TMPDIR; the
        ' history file there keeps the hash from one poll to the next. The runner and the trigger
        ' are copied where nobody can read them.
        Dim temp As String = Path.Combine(lServer.Folder, "tmp")
        Dim runnerDir As String = Directory.CreateDirectory(Path.Combine(lServer.Folder, "runner")).FullName
        Directory.CreateDirectory(temp)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            File.Copy(f, Path.Combine(runnerDir, Path.GetFileName(f)))
        Next
        Process.Start("chown", "nobody " & temp).WaitForExit()
        Dim poll As Func(Of Boolean) =
            Function()
                Dim start As New ProcessStartInfo("runuser", "-u nobody -- mono " & Path.Combine(runnerDir, "TriggerRSSfeedTests.exe") & " ""RSSfeed]|[" &
                                                  lServer.Url & "changing.xml]|[NewArticlesQuery]|[""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                start.EnvironmentVariables("TMPDIR") = temp
                Using runner As Process = Process.Start(start)
                    Return CBool(runner.StandardOutput.ReadToEnd())
                End Using
            End Function
        lServer.Serve("changing.xml", "a", "b")
        Assert.True(poll())
        Assert.False(poll())
        lServer.Serve("changing.xml", "a", "c")
        Assert.True(poll())
        Assert.True(File.Exists(Path.Combine(temp, "Workflow1_7.tmp")))
    End Sub

    <Fact>
    Public Sub Unreachable_feed_gives_False_and_an_error_record_the_daemon_can_split()
        Dim trigger As Object = NewTrigger()
        Assert.False(trigger.Execute(Properties("missing.xml", "ArticlesQuery", "")))
        Assert.Equal(1, CInt(trigger.ErrorCounter))
        Dim records() As String = Split(CStr(trigger.ErrorList), "}|{").Where(Function(r) r <> "").ToArray()
        Assert.Single(records)
        Dim fields() As String = Split(records(0), "]|[")
        Assert.Equal(6, fields.Length)
        Assert.Equal("RSSfeed", fields(0))
    End Sub

    <Fact>
    Public Sub Setup_dialog_shows_the_stored_settings_and_hands_them_back_on_Ok()
        Dim stored As String = "RSSfeed]|[http://127.0.0.1/feed.xml]|[ArticlesNumQuery]|[5"
        Dim trigger As Object = CreateObject("triggerRSSfeed.comClass")
        Dim ticks As Integer = 0
        Dim timer As New Timer With {.Interval = 200}
        ' As the manager's SetupTrigger: SetupInit, Popup, Properties(stored data), SetupCanceled, SetupData.
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Dim ok As Button = dialog.Controls.Find("cmdOk", True).OfType(Of Button).FirstOrDefault()
                                       If ticks = 1 AndAlso ok IsNot Nothing Then ok.PerformClick() Else dialog.Close()
                                   Next
                               End Sub
        trigger.SetupInit()
        trigger.Popup = New ContextMenuStrip
        timer.Start()
        trigger.Properties(stored)
        timer.Stop()
        Assert.False(trigger.SetupCanceled)
        Assert.Equal(stored, trigger.SetupData)
    End Sub

End Class

''' <summary>One poll as the daemon makes it, in a process of its own: TriggerRSSfeedTests.exe "RSSfeed]|[url]|[mode]|[n" prints Execute's result.</summary>
Module Runner
    Sub Main(ByVal args() As String)
        Console.Write(TriggerRSSfeedTests.NewTrigger().Execute(Split(args(0), "]|[")))
    End Sub
End Module
