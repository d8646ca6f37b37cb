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

    <Fact>
    Public Sub Restart_StopsTheRunningDaemonServiceAndStartsItAgain()
        ' the daemon's configuration: no workflow
        Directory.CreateDirectory(Path.Combine(exeDir, "Config"))
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7shared.ini"), "[CONFIGURATION]" & vbCrLf)
        File.WriteAllText(Path.Combine(exeDir, "Config", "fstp7d1.ini"), "[CONFIGURATION]" & vbCrLf)
        Using sc As New ServiceController With {.ServiceName = "fstp7d1"}
            Try
                sc.Start()
                Dim first As String = DaemonPid()
                Thread.Sleep(2000)

                Assert.Equal(0, RunUtilities("-restart fstp7d1"))

                Assert.Equal(ServiceControllerStatus.Running, sc.Status)
                Assert.NotEqual(first, DaemonPid())
            Finally
                If sc.Status = ServiceControllerStatus.Running Then sc.Stop()
            End Try
        End Using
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
        Dim ini As String = Path.Combine(exeDir, "bin", "fstp7d1.ini")
        Dim plain As String = "[SECTION]" & vbCrLf & "Description=Main" & vbCrLf
        Dim key As String = CStr(GetType(Utilities.modMain).GetMethod("GetMachineID", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        Directory.CreateDirectory(Path.GetDirectoryName(ini))
        File.WriteAllText(ini, Utilities.modEncryption.EncryptString128Bit(plain, key))

        ' the trial edition removes no service that is not installed (fstp7dTRIAL)
        Assert.Equal(0, RunUtilities("UNINSTALL"))

        Assert.Equal(plain, File.ReadAllText(ini))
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
