' Calls triggerFTP.comClass the way the hosts do (CreateObject, late-bound members), against an
' anonymous vsftpd that the fixture starts on 127.0.0.1 (vsftpd must be installed: .ci/run does it).
Imports System.Windows.Forms

Public Class FtpServer
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ftptrigger" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Port As Integer
    Private ReadOnly lServer As Process

    Public Sub New()
        Dim root As String = Path.Combine(Folder, "root")
        Directory.CreateDirectory(Path.Combine(root, "sub"))
        Port = FreePort()
        Dim conf As String = Path.Combine(Folder, "vsftpd.conf")
        File.WriteAllText(conf, String.Join(vbLf, "listen=YES", "listen_ipv6=NO", "listen_address=127.0.0.1", "listen_port=" & Port,
            "background=NO", "anonymous_enable=YES", "no_anon_password=YES", "anon_root=" & root, "local_enable=NO",
            "write_enable=NO", "seccomp_sandbox=NO") & vbLf)
        lServer = Process.Start(New ProcessStartInfo("/usr/sbin/vsftpd", conf) With {.UseShellExecute = False})
        WaitForPort(Port)
    End Sub

    ''' <summary>Puts an empty file at path (relative to the served root).</summary>
    Public Sub Put(ByVal name As String)
        File.WriteAllText(Path.Combine(Folder, "root", name), "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lServer.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Class TriggerFTPTests
    Implements IClassFixture(Of FtpServer)

    Private ReadOnly lServer As FtpServer

    Public Sub New(ByVal server As FtpServer)
        lServer = server
    End Sub

    ' As the daemon's Trigger_EXTERNAL prepares the trigger before Execute.
    Private Shared Function NewTrigger() As Object
        Dim trigger As Object = CreateObject("triggerFTP.comClass")
        trigger.SetupInit()
        trigger.Instance = "1"
        trigger.EnableLogging = False
        trigger.CollectErrors = True
        trigger.WorkflowName = "ftp"
        trigger.WorkflowID = "7"
        Return trigger
    End Function

    ' The stored setup data as the dialog writes it (28 slots), PWIDENT stripped as the daemon does.
    Private Function Properties(ByVal port As Integer, ByVal pattern As String, ByVal subdirs As String) As String()
        Return Split(Replace(StoredData(port, pattern, subdirs), "_$PW$_", ""), "]|[")
    End Function

    Private Shared Function StoredData(ByVal port As Integer, ByVal pattern As String, ByVal subdirs As String) As String
        Return "FTP]|[127.0.0.1]|[anonymous]|[x_$PW$_]|[" & port & "]|[/]|[" & pattern & "]|[" & subdirs & "]|[10]|[True]|[False]|[]|[None]|[False]|[False]|[False]|[]|[]|[No proxy server]|[]|[80]|[]|[_$PW$_]|[FTP]|[Password authentication]|[]|[]|[1111"
    End Function

    <Theory>
    <InlineData("^report.*\.csv$", "NO", True)>
    <InlineData("^invoice.*\.csv$", "NO", False)>
    <InlineData("^deep.*\.txt$", "NO", False)>
    <InlineData("^deep.*\.txt$", "YES", True)>
    Public Sub Execute_fires_when_a_file_matching_the_pattern_is_on_the_server(ByVal pattern As String, ByVal subdirs As String, ByVal expected As Boolean)
        lServer.Put("report1.csv")
        lServer.Put(Path.Combine("sub", "deep1.txt"))
        Dim trigger As Object = NewTrigger()
        Assert.Equal(expected, CBool(trigger.Execute(Properties(lServer.Port, pattern, subdirs))))
        Assert.Equal(0, CInt(trigger.ErrorCounter))
    End Sub

    <Fact>
    Public Sub SFTP_with_key_authentication_logs_in_with_the_key_file_and_finds_a_file_in_a_subfolder()
        ' The trigger's SFTP reaches port 22 alone: a private sshd there, its own host key, the key file's public half
        ' authorized for the local user quanovan (.ci/run makes the user and stops the machine's sshd).
        Dim f As String = Path.Combine(lServer.Folder, "ssh")
        Directory.CreateDirectory(f)
        For Each k As String In {"host", "id"}
            Process.Start(New ProcessStartInfo("ssh-keygen", "-q -t ed25519 -N """" -f " & Path.Combine(f, k)) With {.UseShellExecute = False}).WaitForExit()
        Next
        ' the matching file lies in a subfolder alone, so only the subdirectory scan finds it
        Directory.CreateDirectory(Path.Combine(f, "deep"))
        File.WriteAllText(Path.Combine(f, "deep", "report1.csv"), "")
        File.WriteAllText(Path.Combine(f, "sshd_config"), String.Join(vbLf, "Port 22", "ListenAddress 127.0.0.1", "HostKey " & Path.Combine(f, "host"),
            "PidFile " & Path.Combine(f, "sshd.pid"), "PasswordAuthentication no", "AuthorizedKeysFile " & Path.Combine(f, "id.pub"), "StrictModes no",
            "Subsystem sftp internal-sftp") & vbLf)
        Directory.CreateDirectory("/run/sshd")
        Dim sshd As Process = Process.Start(New ProcessStartInfo("/usr/sbin/sshd", "-D -e -f " & Path.Combine(f, "sshd_config")) With {.UseShellExecute = False})
        Try
            WaitForPort(22)
            Dim data() As String = Properties(22, "^report.*\.csv$", "YES")
            data(5) = f
            data(23) = "SFTP"
            data(24) = "Key authentication"
            data(25) = Path.Combine(f, "id")
            data(2) = "quanovan"
            Assert.True(NewTrigger().Execute(data))
        Finally
            sshd.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Unreachable_server_gives_False_and_an_error_record_the_daemon_can_split()
        Dim trigger As Object = NewTrigger()
        Assert.False(trigger.Execute(Properties(FreePort(), ".*", "NO")))
        Dim records() As String = Split(CStr(trigger.ErrorList), "}|{").Where(Function(r) r <> "").ToArray()
        Assert.NotEmpty(records)
        Dim fields() As String = Split(records(0), "]|[")
        Assert.Equal(6, fields.Length)
        Assert.Equal("FTP", fields(0))
    End Sub

    <Fact>
    Public Sub Hosts_find_it_unregistered_without_a_licence_under_its_name_with_images_and_a_native_info()
        ' As the manager's and the daemon's LoadTriggers; this machine holds no licence, so the daemon skips it.
        Dim trigger As Object = CreateObject("triggerFTP.comClass")
        Assert.False(trigger.Registered)
        trigger.SetupInit()
        Assert.Equal("FTP", trigger.Name)
        Assert.NotNull(trigger.TriggerImageSmall)
        Assert.NotNull(trigger.TriggerImageLarge)
        Assert.Contains(":native", CStr(trigger.Info))
    End Sub

    <Fact>
    Public Sub ACR_list_from_the_daemon_is_read_as_pattern_and_description_records()
        Dim trigger As Object = NewTrigger()
        trigger.ACR = True
        trigger.EnableLogging = True
        Dim logs As String = Path.Combine(lServer.Folder, "logs")
        trigger.LogDirectory = logs
        ' As the daemon builds it: trigger]~[description]|[ per entry.
        trigger.SetACRlist("connect]~[restart the link]|[")
        trigger.Execute(Properties(1, ".*", "NO"))
        Dim logged As String = String.Concat(Directory.GetFiles(logs, "*.log", SearchOption.AllDirectories).Select(Function(f) File.ReadAllText(f)))
        Assert.Contains("ACR trigger matched: connect (restart the link)", logged)
    End Sub

    <Fact>
    Public Sub Setup_dialog_shows_the_stored_settings_and_hands_them_back_on_Ok()
        Dim stored As String = StoredData(2121, "^report.*\.csv$", "YES")
        Dim trigger As Object = CreateObject("triggerFTP.comClass")
        Dim ticks As Integer = 0
        Dim timer As New Timer With {.Interval = 200}
        ' As the manager's SetupTrigger: SetupInit, Popup, Properties(stored data), SetupCanceled, SetupData.
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Dim ok As Control = dialog.Controls.Find("cmdOk", True).FirstOrDefault()
                                       If ticks = 1 AndAlso ok IsNot Nothing Then CType(ok, IButtonControl).PerformClick() Else dialog.Close()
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
