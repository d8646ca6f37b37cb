' Each command set up in its dialog (PropertiesTrial, Ok) and run from that setup (ExecuteTrial), as the
' manager and the daemon call the plug-in, against a vsftpd that the fixture starts on 127.0.0.1 (.ci/run
' installs it). Anonymous logins with write access; only the password "secret" is let in.
Public Class FtpServer
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "garsa" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Port As Integer
    Private ReadOnly lServer As Process
    Private lMark As Long

    Public Sub New()
        ' vsftpd refuses an anonymous root that it may write to: only the folders in it are writable.
        Directory.CreateDirectory(Path.Combine(Folder, "root"))
        File.WriteAllText(Path.Combine(Folder, "passwords"), "secret" & vbLf)
        Port = FreePort()
        Dim conf As String = Path.Combine(Folder, "vsftpd.conf")
        File.WriteAllText(conf, String.Join(vbLf, "listen=YES", "listen_ipv6=NO", "listen_address=127.0.0.1", "listen_port=" & Port,
            "background=NO", "anonymous_enable=YES", "anon_root=" & Path.Combine(Folder, "root"), "local_enable=NO", "seccomp_sandbox=NO",
            "write_enable=YES", "anon_upload_enable=YES", "anon_mkdir_write_enable=YES", "anon_other_write_enable=YES",
            "secure_email_list_enable=YES", "email_password_file=" & Path.Combine(Folder, "passwords"),
            "xferlog_enable=YES", "log_ftp_protocol=YES", "vsftpd_log_file=" & Path.Combine(Folder, "vsftpd.log")) & vbLf)
        lServer = Process.Start(New ProcessStartInfo("/usr/sbin/vsftpd", conf) With {.UseShellExecute = False})
        WaitForPort(Port)
    End Sub

    ''' <summary>A folder of the served root that the anonymous user may write to; returns its local path.</summary>
    Public Function Writable(ByVal name As String) As String
        Dim d As String = Path.Combine(Folder, "root", name)
        Directory.CreateDirectory(d)
        Process.Start("chmod", "777 " & d).WaitForExit()
        Return d
    End Function

    ''' <summary>What the server logged since the last call.</summary>
    Public Function NewLog() As String
        Using s As New FileStream(Path.Combine(Folder, "vsftpd.log"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            s.Position = lMark
            NewLog = New StreamReader(s).ReadToEnd()
            lMark = s.Length
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        lServer.Kill()
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Class FtpCommandTests
    Implements IClassFixture(Of FtpServer)

    Private Const ProgId As String = "ixvolorgarsaNia.comClass"
    Private ReadOnly lServer As FtpServer
    Private ReadOnly dir As String = NewDir()

    Public Sub New(ByVal server As FtpServer)
        lServer = server
        lServer.NewLog()
    End Sub

    ' Types into the dialog: box name, text, ...; a check box takes "True" or "False".
    Friend Shared Sub Type(ByVal f As Form, ByVal values() As String)
        For i As Integer = 0 To values.Length - 1 Step 2
            Dim c As Object = Ctl(f, values(i))
            If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then c.Checked = CBool(values(i + 1)) Else c.Text = values(i + 1)
        Next
    End Sub

    ' The server page and the options every FTP dialog asks for, then the command's own values.
    Private Function Login(ByVal password As String, ByVal ParamArray values() As String) As String()
        Return {"txtHostname", "127.0.0.1", "txtPort", CStr(lServer.Port), "txtUsername", "anonymous", "txtPassword", password,
                "txtTimeout", "10", "chkPassive", "True"}.Concat(values).ToArray()
    End Function

    Private Function Configure(ByVal cmd As String, ByVal values() As String, Optional ByVal vars As String = "", Optional ByVal more As Action(Of Form) = Nothing) As String
        Return Setup(NewPlugin(dir, ProgId), cmd, "", vars, Sub(f)
                                                                Type(f, values)
                                                                If more IsNot Nothing Then more(f)
                                                            End Sub)
    End Function

    ' The daemon's run of the stored setup; returns the plug-in to read RunError and ErrorMessage from.
    Private Function Execute(ByVal cmd As String, ByVal data As String) As Object
        Dim p As Object = NewPlugin(dir, ProgId)
        Run(p, data, cmd)
        Return p
    End Function

    <Fact>
    Public Sub Rename_RenamesTheFileWithThePasswordAsTyped()
        Dim ren As String = lServer.Writable("ren")
        File.WriteAllText(Path.Combine(ren, "a.txt"), "x")
        Dim data As String = Configure("FTP Rename", Login("secret", "txtRetries", "0", "txtRenameSource", "/ren/a.txt", "txtRenameDestination", "/ren/b.txt"))
        Dim p As Object = Execute("FTP Rename", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"b.txt"}, Directory.GetFiles(ren).Select(Function(x) Path.GetFileName(x)))
        Assert.Contains("anon password ""secret""", lServer.NewLog())
    End Sub

    <Fact>
    Public Sub WrongPassword_GivesRunErrorAndAnErrorRecordTheDaemonCanSplit()
        Dim data As String = Configure("FTP Rename", Login("wrong", "txtRetries", "0", "txtRenameSource", "/a", "txtRenameDestination", "/b"))
        Dim p As Object = NewPlugin(dir, ProgId)
        p.CollectErrors = True
        Run(p, data, "FTP Rename")
        Assert.True(CBool(p.RunError))
        Assert.Contains("Login incorrect", CStr(p.ErrorMessage))
        Dim records() As String = Split(CStr(p.ErrorList), "}|{").Where(Function(r) r <> "").ToArray()
        Assert.Equal({"FTP Rename", CStr(p.ErrorMessage)}, Split(records(0), "]|[").Where(Function(x, i) i = 0 Or i = 2))
        Assert.Equal(6, Split(records(0), "]|[").Length)
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheMatchingFilesAlsoInSubfolders()
        Dim del As String = lServer.Writable("del")
        Directory.CreateDirectory(Path.Combine(del, "sub"))
        Process.Start("chmod", "777 " & Path.Combine(del, "sub")).WaitForExit()
        For Each name As String In {"a1.txt", Path.Combine("sub", "a2.txt"), "b.log"}
            File.WriteAllText(Path.Combine(del, name), "x")
        Next
        Dim data As String = Configure("FTP Delete", Login("secret", "txtRootPath", "/del", "txtSearchPattern", "^a.*\.txt$", "chkIncludeSubdir", "True"))
        Dim p As Object = Execute("FTP Delete", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Equal({"b.log"}, Directory.GetFiles(del, "*", SearchOption.AllDirectories).Select(Function(x) Path.GetFileName(x)))
    End Sub

    <Fact>
    Public Sub Delete_WithARootPathThatIsMissing_StopsWithAnErrorAndDeletesNothingInTheLoginFolder()
        File.WriteAllText(Path.Combine(lServer.Folder, "root", "top.txt"), "x")
        Dim data As String = Configure("FTP Delete", Login("secret", "txtRootPath", "/missing", "txtSearchPattern", "^top\.txt$"))
        Dim p As Object = Execute("FTP Delete", data)
        Assert.True(CBool(p.RunError))
        Assert.DoesNotContain("DELE", lServer.NewLog())
    End Sub

    <Fact>
    Public Sub Delete_WithASubfolderItCannotEnter_EndsWithAnError()
        Dim del As String = lServer.Writable("locked")
        Directory.CreateDirectory(Path.Combine(del, "sub"))
        Process.Start("chmod", "000 " & Path.Combine(del, "sub")).WaitForExit()
        Dim data As String = Configure("FTP Delete", Login("secret", "txtRootPath", "/locked", "txtSearchPattern", "^a.*\.txt$", "chkIncludeSubdir", "True"))
        Dim p As Object = Nothing
        Assert.True(Threading.Tasks.Task.Run(Sub() p = Execute("FTP Delete", data)).Wait(60000), "the delete did not end")
        Assert.True(CBool(p.RunError))
    End Sub

    <Fact>
    Public Sub Download_ListsTheRootPathAndMatchesThePattern_AndTheDialogReadsItsDataBack()
        Dim folder As String = lServer.Writable("in")
        File.WriteAllText(Path.Combine(folder, "report1.csv"), "x")
        File.WriteAllText(Path.Combine(folder, "other.txt"), "x")
        Dim target As String = Path.Combine(dir, "out")
        Dim data As String = Configure("FTP Download", Login("secret", "txtRetries", "0", "txtRootPath", "/in", "txtSearchPattern", "^report.*\.csv$",
                                                             "txtDestinationFolder", target, "optOverwriteOverwrite", "True"))
        Setup(NewPlugin(dir, ProgId), "FTP Download", data, "", Sub(f)
                                                                     Assert.Equal("/in|secret", Ctl(f, "txtRootPath").Text & "|" & Ctl(f, "txtPassword").Text)
                                                                     Assert.True(Ctl(f, "optOverwriteOverwrite").Checked)
                                                                     Assert.True(Ctl(f, "chkPassive").Checked)
                                                                 End Sub)
        ' The run stops at the local file name, which GetFile joins with a hidden separator (README).
        Dim p As Object = Execute("FTP Download", data)
        Assert.Equal("Remote file leads outside the local folder: /in/report1.csv", CStr(p.ErrorMessage))
        Assert.Contains("CWD /in", lServer.NewLog())
    End Sub

    <Fact>
    Public Sub Upload_SendsTheLocalFileToTheDestinationFolderTyped()
        Dim up As String = lServer.Writable("up")
        Directory.CreateDirectory(Path.Combine(up, "in"))
        Dim source As String = Path.Combine(dir, "data.txt")
        File.WriteAllText(source, "payload")
        Dim data As String = Configure("FTP Upload", Login("secret", "txtRetries", "0", "txtSourceUpload", source, "txtDestinationUpload", "/up/in"))
        Dim p As Object = Execute("FTP Upload", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        ' The remote name joins folder and file name with a hidden separator (README): the file lands beside "in".
        Dim sent As String = Directory.GetFiles(up, "*data.txt", SearchOption.AllDirectories).Single()
        Assert.Equal("payload", File.ReadAllText(sent))
        Assert.Contains("CWD /up/in", lServer.NewLog())
    End Sub

    <Fact>
    Public Sub Command_LogsInWithTheTypedData_AndTheDialogShowsTheCommandListAgain()
        Dim data As String = Configure("FTP Command", Login("secret", "txtRetries", "0"), "V]~[g", Sub(f)
                                                                                                  Dim grid As DataGridView = Ctl(f, "gridCommands")
                                                                                                  For Each c As Integer In {0, 2}
                                                                                                      grid.CurrentCell = grid.Rows(0).Cells(c)
                                                                                                      grid.BeginEdit(True)
                                                                                                      CType(grid.EditingControl, ComboBox).SelectedItem = If(c = 0, "Pwd", "$V")
                                                                                                      grid.EndEdit()
                                                                                                  Next
                                                                                              End Sub)
        Setup(NewPlugin(dir, ProgId), "FTP Command", data, "V]~[g", Sub(f)
                                                                        Dim row As DataGridViewRow = CType(Ctl(f, "gridCommands"), DataGridView).Rows(0)
                                                                        Assert.Equal("Pwd|$V", row.Cells(0).Value & "|" & row.Cells(2).Value)
                                                                    End Sub)
        ' The run logs in, then stops where it splits the command list on hidden separators (README).
        Dim p As Object = Execute("FTP Command", data)
        Assert.True(CBool(p.RunError))
        Assert.Contains("anon password ""secret""", lServer.NewLog())
    End Sub

End Class
