Imports System.Data
Imports System.IO
Imports Xunit
Imports lantetra

''' <summary>
''' The daemon's FTPlist job (RunFTPlist) against a vsftpd it starts on 127.0.0.1 (.ci/run installs it):
''' anonymous logins, only the password "secret" is let in.
''' </summary>
Public Class DaemonFtpListTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "daemonftp" & Guid.NewGuid.ToString("N"))
    Private ReadOnly port As Integer = FreePort()
    Private ReadOnly server As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "root", "out"))
        File.WriteAllText(Path.Combine(dir, "passwords"), "secret" & vbLf)
        File.WriteAllText(Path.Combine(dir, "vsftpd.conf"), String.Join(vbLf, "listen=YES", "listen_ipv6=NO", "listen_address=127.0.0.1",
            "listen_port=" & port, "background=NO", "anonymous_enable=YES", "anon_root=" & Path.Combine(dir, "root"), "local_enable=NO",
            "seccomp_sandbox=NO", "secure_email_list_enable=YES", "email_password_file=" & Path.Combine(dir, "passwords")) & vbLf)
        server = Process.Start(New ProcessStartInfo("/usr/sbin/vsftpd", Path.Combine(dir, "vsftpd.conf")) With {.UseShellExecute = False})
        WaitForPort(port)
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
        gDatabase = New Collection
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        Directory.Delete(dir, True)
    End Sub

    ' The job's data: handle, host, port, user, password, root path, subfolders, pattern, timeout, passive, control address, proxy.
    Private Function List(rootPath As String) As String()
        RunFTPlist({"FTPlist", "FTP", "127.0.0.1", CStr(port), "anonymous", "secret", rootPath, "0", ".", "10", "True", "0", "None", "", "", "", ""})
        Return CType(gDatabase("FTP"), clsDatabase).rsTable1.Rows.Cast(Of DataRow).Select(Function(r) r("FullPath").ToString).ToArray()
    End Function

    <Fact>
    Public Sub ARootPathThatIsMissingListsNothingOfTheLoginFolder()
        File.WriteAllText(Path.Combine(dir, "root", "top.txt"), "x")
        Assert.Empty(List("/missing"))
    End Sub

    <Fact>
    Public Sub AListRunsAgainWithTheFilesOfItsFolder()
        File.WriteAllText(Path.Combine(dir, "root", "out", "a.txt"), "x")
        Assert.Equal({"/out/a.txt"}, List("/out"))
        Assert.Equal({"/out/a.txt"}, List("/out"))
    End Sub

End Class
