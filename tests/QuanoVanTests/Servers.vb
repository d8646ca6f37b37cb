' The servers the transfers reach, started on 127.0.0.1 with free ports: vsftpd for FTP and explicit
' FTPS (a certificate made with openssl) and a private OpenSSH sshd for SFTP (its own host key, and an
' authorized key that the test makes). Both log in the local user quanovan, whom .ci/run creates.
Public Class Servers
    Implements IDisposable

    Public Const User As String = "quanovan"
    Public Const Password As String = "Quano-14"

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "quanovan" & Guid.NewGuid().ToString("N"))
    Public ReadOnly FtpPort As Integer = FreePort()
    Public ReadOnly SshPort As Integer = FreePort()
    ' The private key sshd accepts for User.
    Public ReadOnly KeyFile As String = Path.Combine(Folder, "id_ed25519")
    ' The certificate vsftpd shows (PEM, CN localhost).
    Public ReadOnly CertFile As String = Path.Combine(Folder, "ftp.pem")
    Private ReadOnly lServers As New List(Of Process)

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Exec("openssl", "req -x509 -newkey rsa:2048 -nodes -days 2 -subj /CN=localhost -keyout " & F("ftp.key") & " -out " & CertFile)
        Exec("ssh-keygen", "-q -t ed25519 -N """" -f " & F("host_ed25519"))
        Exec("ssh-keygen", "-q -t ed25519 -N """" -f " & KeyFile)
        File.Copy(KeyFile & ".pub", F("authorized_keys"))

        File.WriteAllText(F("vsftpd.conf"), String.Join(vbLf, "listen=YES", "listen_ipv6=NO", "listen_address=127.0.0.1", "listen_port=" & FtpPort,
            "background=NO", "anonymous_enable=NO", "local_enable=YES", "write_enable=YES", "pam_service_name=vsftpd", "seccomp_sandbox=NO",
            "ssl_enable=YES", "rsa_cert_file=" & CertFile, "rsa_private_key_file=" & F("ftp.key"),
            "force_local_logins_ssl=NO", "force_local_data_ssl=NO", "require_ssl_reuse=NO") & vbLf)
        Start("/usr/sbin/vsftpd", F("vsftpd.conf"), FtpPort)

        Directory.CreateDirectory("/run/sshd")
        File.WriteAllText(F("sshd_config"), String.Join(vbLf, "Port " & SshPort, "ListenAddress 127.0.0.1", "HostKey " & F("host_ed25519"),
            "PidFile " & F("sshd.pid"), "UsePAM yes", "PasswordAuthentication yes", "KbdInteractiveAuthentication no",
            "AuthorizedKeysFile " & F("authorized_keys"), "StrictModes no", "Subsystem sftp internal-sftp") & vbLf)
        Start("/usr/sbin/sshd", "-D -e -f " & F("sshd_config"), SshPort)
    End Sub

    ''' <summary>A new folder that User may write to.</summary>
    Public Function NewFolder(ByVal name As String) As String
        Dim d As String = F(name)
        Directory.CreateDirectory(d)
        Exec("chmod", "777 " & d)
        Return d
    End Function

    Private Function F(ByVal name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    Private Shared Sub Exec(ByVal program As String, ByVal arguments As String)
        Using p As Process = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException(program & " " & arguments & " failed")
        End Using
    End Sub

    Private Sub Start(ByVal program As String, ByVal arguments As String, ByVal port As Integer)
        lServers.Add(Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False}))
        WaitForPort(port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In lServers
            p.Kill()
        Next
        Directory.Delete(Folder, True)
    End Sub
End Class
