' The servers the commands reach, each started on 127.0.0.1 with a free port (.ci/run installs them):
' in.tftpd (tftpd-hpa) serving tftp/, python's http.server serving www/, dovecot (IMAP and POP3: any user,
' password "secret", a maildir each), and in.rexecd/in.rshd (rsh-server) behind socat, which hands each
' connection on as inetd does. Those two log in the account "lanlavel" (password "secret", trusting root
' from this machine in .rhosts), which is made here when it is missing.
Public Class Servers
    Implements IDisposable

    Public ReadOnly Folder As String = NewDir()
    Public ReadOnly Tftp, Http, Imap, Pop, Rexec, Rsh As String
    Private ReadOnly lServers As New List(Of Process)

    Public Sub New()
        For Each d As String In {"tftp", "www", "mail", "run", "state"}
            Directory.CreateDirectory(Path.Combine(Folder, d))
        Next
        ShellCommand("id lanlavel || useradd -m -s /bin/sh lanlavel; echo lanlavel:secret | chpasswd; " &
              "printf 'localhost root\n127.0.0.1 root\n' > ~lanlavel/.rhosts; chown lanlavel ~lanlavel/.rhosts; " &
              "chmod 600 ~lanlavel/.rhosts; chmod -R 777 " & Folder)
        Tftp = Start("/usr/sbin/in.tftpd", "-L -c -u nobody -s " & Folder & "/tftp -a 127.0.0.1:{0}", True)
        Http = Start("python3", "-m http.server {0} --bind 127.0.0.1 --directory " & Folder & "/www")
        Rexec = Start("socat", "TCP-LISTEN:{0},bind=127.0.0.1,reuseaddr,fork EXEC:/usr/sbin/in.rexecd,nofork,stderr")
        Rsh = Start("socat", "TCP-LISTEN:{0},bind=127.0.0.1,reuseaddr,fork EXEC:/usr/sbin/in.rshd,nofork,stderr")
        Imap = "127.0.0.1:" & FreePort(False)
        Pop = "127.0.0.1:" & FreePort(False)
        Dim conf As String = Path.Combine(Folder, "dovecot.conf")
        File.WriteAllText(conf, String.Join(vbLf, "protocols = imap pop3", "listen = 127.0.0.1", "base_dir = " & Folder & "/run",
            "state_dir = " & Folder & "/state", "log_path = " & Folder & "/dovecot.log", "ssl = no", "disable_plaintext_auth = no",
            "mail_location = maildir:" & Folder & "/mail/%u", "first_valid_uid = 1",
            "passdb {", "driver = static", "args = password=secret", "}",
            "userdb {", "driver = static", "args = uid=nobody gid=nogroup home=" & Folder & "/mail/%u", "}",
            "service imap-login {", "inet_listener imap {", "port = " & Imap.Split(":"c)(1), "}", "inet_listener imaps {", "port = 0", "}", "}",
            "service pop3-login {", "inet_listener pop3 {", "port = " & Pop.Split(":"c)(1), "}", "inet_listener pop3s {", "port = 0", "}", "}") & vbLf)
        Start("/usr/sbin/dovecot", "-F -c " & conf)
        For Each server As String In {Http, Rexec, Rsh, Imap, Pop}
            WaitForPort(CInt(server.Split(":"c)(1)))
        Next
    End Sub

    Private Shared Sub ShellCommand(ByVal command As String)
        Process.Start(New ProcessStartInfo("sh", "-c """ & command & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ' Starts program with {0} in its arguments set to a free port; returns "127.0.0.1:port".
    Private Function Start(ByVal program As String, ByVal args As String, Optional ByVal udp As Boolean = False) As String
        Dim port As Integer = FreePort(udp)
        lServers.Add(Process.Start(New ProcessStartInfo(program, String.Format(args, port)) With {.UseShellExecute = False}))
        Return "127.0.0.1:" & port
    End Function

    ' Two mails, each with a text and an attached file, in user's maildir; returns that maildir.
    Public Function Deliver(ByVal user As String) As String
        Dim box As String = Path.Combine(Folder, "mail", user)
        Directory.CreateDirectory(Path.Combine(box, "new"))
        For n As Integer = 1 To 2
            File.WriteAllText(Path.Combine(box, "new", n & ".msg"), String.Join(vbCrLf, "From: Alice <alice@example.org>",
                "To: Bob <bob@example.org>", "Subject: Report " & n, "MIME-Version: 1.0", "Content-Type: multipart/mixed; boundary=b", "",
                "--b", "Content-Type: text/plain", "", "body " & n, "--b", "Content-Type: text/plain",
                "Content-Disposition: attachment; filename=a" & n & ".txt", "", "attachment " & n, "--b--", ""))
        Next
        ShellCommand("chown -R nobody:nogroup " & box)
        Return box
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each server As Process In lServers
            server.Kill()
            server.WaitForExit()
        Next
        Directory.Delete(Folder, True)
    End Sub

End Class
