' Utilities.exe run with each switch as its callers run it (the daemon's RestartDaemon and ACR, the
' installer), in the test folder, where the daemon program fstp7d1.exe stands beside it; then the
' rules these switches rest on. Needs a display (xvfb-run).
Imports System.ServiceProcess
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class UtilitiesTests

    Private Shared ReadOnly exeDir As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Runs Utilities.exe with these arguments and returns its exit code.</summary>
    Private Shared Function RunUtilities(ByVal args As String) As Integer
        Using p As Process = Process.Start(New ProcessStartInfo("mono", "Utilities.exe " & args) With {.WorkingDirectory = exeDir, .UseShellExecute = False})
            Assert.True(p.WaitForExit(90000), "Utilities.exe " & args & " did not end")
            Return p.ExitCode
        End Using
    End Function

    Private Shared Function DaemonPid() As String
        Return File.ReadAllText(Path.Combine(exeDir, "fstp7d1.pid")).Trim()
    End Function

    ''' <summary>The id of the daemon's process once it is another than first (or first after 60 s).</summary>
    Private Shared Function NewDaemonPid(ByVal first As String) As String
        For i As Integer = 1 To 300
            Try
                Dim pid As String = DaemonPid()
                If pid <> "" AndAlso pid <> first Then Return pid
            Catch ex As IOException
            End Try
            Thread.Sleep(200)
        Next
        Return first
    End Function

    Private Shared Sub WriteDaemonConfig(ByVal logDir As String, ByVal instance As String)
        Directory.CreateDirectory(Path.Combine(exeDir, "Config"))
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7shared.ini"), "[CONFIGURATION]" & vbCrLf & "LogDirectory=" & logDir & vbCrLf)
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7d1.ini"), "[CONFIGURATION]" & vbCrLf & instance)
    End Sub

    Private Shared Function MachineID() As String
        Return CStr(GetType(Utilities.modMain).GetMethod("GetMachineID", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
    End Function

    ''' <summary>Runs xdotool (package xdotool) on the tests' display and returns what it prints.</summary>
    Private Shared Function XDo(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>Waits for the window of this title, gives it the keyboard and types the text, then Enter.</summary>
    Private Shared Sub TypeInto(ByVal title As String, ByVal text As String)
        Dim window As String = ""
        For i As Integer = 1 To 300
            window = XDo("search --name ^" & title & "$").Split({vbLf}, StringSplitOptions.None)(0)
            If window <> "" Then Exit For
            Thread.Sleep(200)
        Next
        XDo("windowfocus --sync " & window)
        If text <> "" Then XDo("type " & text)
        XDo("key Return")
    End Sub

    ' -restart is frmMain's switch (the daemon's RestartDaemon and ACR), RESTART modMain's (scheduled tasks)
    <Theory>
    <InlineData("-restart")>
    <InlineData("RESTART")>
    Public Sub Restart_StopsTheRunningDaemonServiceAndStartsItAgain(ByVal switch As String)
        ' the daemon's configuration: no workflow
        WriteDaemonConfig("", "")
        Using sc As New ServiceController With {.ServiceName = "fstp7d1"}
            Try
                sc.Start()
                Dim first As String = DaemonPid()
                Thread.Sleep(2000)

                Assert.Equal(0, RunUtilities(switch & " fstp7d1"))

                Assert.Equal(ServiceControllerStatus.Running, sc.Status)
                Assert.NotEqual(first, DaemonPid())
            Finally
                If sc.Status = ServiceControllerStatus.Running Then sc.Stop()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PluginCrashRecovery_RestartsTheDaemonServiceThroughUtilities()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "acr" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(exeDir, "Plugins"))
        File.Copy(Path.Combine(exeDir, "ixvolorobnoRio.dll"), Path.Combine(exeDir, "Plugins", "ixvolorobnoRio.dll"), True)
        ' the plug-in's CopyFile fails on a missing file; crash recovery is set on that error
        WriteDaemonConfig(dir, "EnableLogging=1" & vbCrLf & "ACR=1" & vbCrLf & "ACRtrigger=acrsource]~[no input" & vbCrLf & vbCrLf &
            "[Copy]" & vbCrLf & "Description=Copy" & vbCrLf & "Trigger=TIME" & vbCrLf & "Interval=600" & vbCrLf & "RunDays=1111111" & vbCrLf &
            "RunTime=" & New String("1"c, 24) & vbCrLf & "AutoLog=1" & vbCrLf & "Command=CopyFile]~[1]~[]~[" & dir & "/acrsource.txt]~[" & dir & "/out/]~[1]~[1" & vbCrLf &
            "Connections=0#1" & vbCrLf & "Enabled=1" & vbCrLf)
        File.Delete(Path.Combine(exeDir, "fstp7d1.pid"))
        ' the daemon in the foreground, as the README starts it
        Using sc As New ServiceController With {.ServiceName = "fstp7d1"}, daemon As Process = Process.Start(New ProcessStartInfo("mono", "fstp7d1.exe") With {.WorkingDirectory = exeDir, .UseShellExecute = False})
            Try
                Dim second As String = NewDaemonPid("")
                ' the restarted daemon's copy succeeds, so it recovers no further
                File.WriteAllText(Path.Combine(dir, "acrsource.txt"), "x")

                ' the restart stopped the foreground daemon: one instance runs, the restarted one
                Assert.True(daemon.WaitForExit(10000), "the foreground daemon still runs")
                Assert.NotEqual("", second)
                Assert.Equal(ServiceControllerStatus.Running, sc.Status)
                Dim log As String = File.ReadAllText(Path.Combine(dir, "Daemon01", "All.log"))
                Assert.Contains("Automatic Crash Recovery triggered by : acrsource [no input]", log)
                ' the plug-in's recovery, not the daemon's own
                Assert.DoesNotContain("Restarting daemon", log)
            Finally
                If Not daemon.HasExited Then daemon.Kill()
                If sc.Status = ServiceControllerStatus.Running Then sc.Stop()
                Directory.Delete(dir, True)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Configure_StoresThePasswordEnteredOnTheChangePasswordScreen()
        Dim password As String = "pw" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Using p As Process = Process.Start(New ProcessStartInfo("mono", "Utilities.exe CONFIGURE") With {.WorkingDirectory = exeDir, .UseShellExecute = False})
            TypeInto("Password", password)
            TypeInto("Status", "")
            Assert.True(p.WaitForExit(90000), "Utilities.exe CONFIGURE did not end")
            Assert.Equal(0, p.ExitCode)
        End Using

        Dim stored As String = CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\BranoNix\FST-Pro Lite", "Password", ""))
        Assert.Equal(password, Utilities.modEncryption.DecryptString128Bit(stored, "ENCRYPTION_KEY_PLACEHOLDER" & MachineID()))
    End Sub

    <Fact>
    Public Sub Install_CreatesConfigLoggingAndBackupBesideTheProgram()
        For Each d In {"Logging", "Backup"}
            If Directory.Exists(Path.Combine(exeDir, d)) Then Directory.Delete(Path.Combine(exeDir, d), True)
        Next
        Assert.Equal(0, RunUtilities("-install"))
        Assert.True({"Config", "Logging", "Backup"}.All(Function(d) Directory.Exists(Path.Combine(exeDir, d))))
    End Sub

    <Fact>
    Public Sub Uninstall_DecryptsTheDaemonConfigurationWithTheMachineKey()
        ' the ini files in Config\, where the manager writes them and the daemon reads them
        Dim inis() As String = {Path.Combine(exeDir, "Config", "fstp7d1.ini"), Path.Combine(exeDir, "Config", "fstp7shared.ini")}
        Dim plain As String = "[SECTION]" & vbCrLf & "Description=Main" & vbCrLf
        Directory.CreateDirectory(Path.Combine(exeDir, "Config"))
        For Each ini As String In inis
            File.WriteAllText(ini, Utilities.modEncryption.EncryptString128Bit(plain, MachineID()))
        Next

        ' the trial edition removes no service that is not installed (fstp7dTRIAL)
        Assert.Equal(0, RunUtilities("UNINSTALL"))

        Assert.All(inis, Sub(ini) Assert.Equal(plain, File.ReadAllText(ini)))
    End Sub

    <Fact>
    Public Sub Uninstall_LeavesAPlainConfigurationAsItIs()
        ' the manager writes its ini files plain, starting with a comment line
        Dim ini As String = Path.Combine(exeDir, "Config", "fstp7d1.ini")
        Dim plain As String = ";" & vbCrLf & "[CONFIGURATION]" & vbCrLf & "EnableLogging=1" & vbCrLf
        Directory.CreateDirectory(Path.Combine(exeDir, "Config"))
        File.WriteAllText(ini, plain)

        Assert.Equal(0, RunUtilities("UNINSTALL"))
        Assert.Equal(plain, File.ReadAllText(ini))
    End Sub

    <Fact>
    Public Sub DecryptString128Bit_GivesEmptyTextForTextThatIsNotBase64()
        Assert.Equal("", Utilities.modEncryption.DecryptString128Bit("[CONFIGURATION]", "key"))
    End Sub

    <Fact>
    Public Sub GetRdpStatus_Returns110WhenASwitchIsMissing()
        Assert.Equal(110, RunUtilities("GETRDPSTATUS -server=127.0.0.1 -username=u -serverType=rdp"))
    End Sub

    <Fact>
    Public Sub Main_Returns1WithoutASwitch()
        Assert.Equal(1, RunUtilities(""))
    End Sub

End Class
