' Each command as the hosts run it: the manager's setup (SetVariables with the workflow's variables, the dialog
' filled and closed with Ok, SetupData), then the daemon's ExecuteTrial on that data, against Servers.
Public Class CommandTests
    Implements IClassFixture(Of Servers)

    Private Const Id As String = "ixvolorlanlaVel.comClass"
    Private Const Vars As String = "out]~[wf]|[err]~[wf"
    Private ReadOnly S As Servers

    Public Sub New(ByVal servers As Servers)
        S = servers
    End Sub

    ' Sets the dialog's fields: pairs of a control name and its text (True/False for a check or option box, an
    ' entry for a list).
    Private Shared Sub Fill(ByVal f As Form, ByVal ParamArray values() As String)
        For i As Integer = 0 To values.Length - 1 Step 2
            Dim c As Object = Ctl(f, values(i))
            If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then
                c.Checked = CBool(values(i + 1))
            ElseIf TypeOf c Is ComboBox Then
                c.SelectedIndex = c.FindStringExact(values(i + 1))
            Else
                c.Text = values(i + 1)
            End If
        Next
    End Sub

    ' The variables the daemon reads back after a run.
    Private Shared Function Variables(ByVal p As Object) As Dictionary(Of String, String)
        Dim names() As String = p.UserVarName
        Dim values() As String = p.UserVarData
        Return Enumerable.Range(0, names.Length).Where(Function(i) names(i) <> "").ToDictionary(Function(i) names(i), Function(i) values(i))
    End Function

    <Fact>
    Public Sub TFTPdownload_and_TFTPupload_copy_a_file_each_way()
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim content As String = New String("x"c, 1300)
        File.WriteAllText(Path.Combine(S.Folder, "tftp", "down.txt"), content)
        Dim local As String = Path.Combine(NewDir(), "down.txt")
        Run(p, "TFTPdownload", Setup(p, "TFTPdownload", "", Sub(f) Fill(f, "txtTFTPserver", S.Tftp, "txtTimeout", "10", "txtRemoteFile", "down.txt", "txtLocalFile", local), Vars))
        Assert.False(p.RunError, p.ErrorMessage)
        Assert.Equal(content, File.ReadAllText(local))
        Run(p, "TFTPupload", Setup(p, "TFTPupload", "", Sub(f) Fill(f, "txtTFTPserver", S.Tftp, "txtTimeout", "10", "txtLocalFile", local, "txtRemoteFile", "up.txt"), Vars))
        Assert.False(p.RunError, p.ErrorMessage)
        Assert.Equal(content, File.ReadAllText(Path.Combine(S.Folder, "tftp", "up.txt")))
    End Sub

    <Fact>
    Public Sub RCP_gets_and_puts_a_file()
        Dim p As Object = NewPlugin(Id, NewDir())
        File.WriteAllText(Path.Combine(S.Folder, "remote.txt"), "remote text")
        Dim local As String = Path.Combine(NewDir(), "local.txt")
        For Each direction As String In {"optGet", "optPut"}
            Run(p, "RCP", Setup(p, "RCP", "", Sub(f) Fill(f, "txtHostname", S.Rsh, "txtTimeout", "10", "txtUsername", "lanlavel", "txtLocalFile", local,
                                                   "txtRemoteFile", Path.Combine(S.Folder, If(direction = "optGet", "remote.txt", "put.txt")), direction, "True"), Vars))
            Assert.False(p.RunError, p.ErrorMessage)
        Next
        Assert.Equal("remote text", File.ReadAllText(local))
        Assert.Equal("remote text", File.ReadAllText(Path.Combine(S.Folder, "put.txt")))
    End Sub

    <Theory>
    <InlineData("REXEC")>
    <InlineData("RSH")>
    Public Sub REXEC_and_RSH_put_the_output_into_the_chosen_variables_on_every_run(ByVal cmd As String)
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim data As String = Setup(p, cmd, "", Sub(f)
                                                   Fill(f, "txtHostname", If(cmd = "RSH", S.Rsh, S.Rexec), "txtTimeout", "10", "txtUsername", "lanlavel",
                                                        "txtCommand", "echo one; echo two >&2", "chkSaveStdOut", "True", "cmbStdOut", "%out%", "chkSaveStdErr", "True", "cmbStdErr", "%err%")
                                                   If cmd = "REXEC" Then Fill(f, "txtPassword", "secret")
                                               End Sub, Vars)
        Assert.Equal(data, Setup(p, cmd, data, Sub(f) Exit Sub, Vars))
        For i As Integer = 1 To 2
            Run(p, cmd, data)
            Assert.Equal("one" & vbCrLf, Variables(p)("%out%"))
            Assert.Equal("two" & vbCrLf, Variables(p)("%err%"))
        Next
    End Sub

    <Fact>
    Public Sub RSH_dialog_shows_each_label_over_its_own_box()
        Setup(NewPlugin(Id, NewDir()), "RSH", "", Sub(f)
                                                      For Each name As String In {"Hostname", "Username"}
                                                          Dim box As Control = Ctl(f, "txt" & name)
                                                          Assert.Equal(name, box.Parent.Controls.OfType(Of Label).Where(Function(l) l.Bottom <= box.Top AndAlso l.Left < box.Right AndAlso l.Right > box.Left).OrderBy(Function(l) box.Top - l.Bottom).First.Text)
                                                      Next
                                                      Fill(f, "txtHostname", S.Rsh, "txtTimeout", "10")
                                                  End Sub, Vars)
    End Sub

    <Fact>
    Public Sub GetURL_saves_a_page_to_a_file_or_a_variable_and_a_missing_page_is_an_error()
        File.WriteAllText(Path.Combine(S.Folder, "www", "a.html"), "page a")
        File.WriteAllText(Path.Combine(S.Folder, "www", "b.html"), "page b")
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim target As String = Path.Combine(NewDir(), "a.html")
        Run(p, "GetURL", Setup(p, "GetURL", "", Sub(f) Fill(f, "txtURL", "http://" & S.Http & "/a.html", "chkSave2File", "True", "txtFilename", target, "txtTimeout", "10"), Vars))
        Assert.Equal("page a", File.ReadAllText(target))
        Dim data As String = Setup(p, "GetURL", "", Sub(f) Fill(f, "txtURL", "http://" & S.Http & "/b.html", "chkSave2Variable", "True", "cmbVariable", "{out}", "txtTimeout", "10"), Vars)
        Run(p, "GetURL", data)
        Assert.Equal("page b", Variables(p)("{out}"))
        Run(p, "GetURL", data.Replace("b.html", "missing.html"))
        Assert.True(p.RunError)
        Assert.Contains("404", CStr(p.ErrorMessage))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub IMAPreceiveMail_saves_the_mails_and_attachments_then_marks_them_seen_or_deletes_them(ByVal delete As Boolean)
        Dim user As String = If(delete, "imapdelete", "imapseen")
        Dim box As String = S.Deliver(user)
        Dim dir As String = NewDir()
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim data As String = Setup(p, "IMAPreceiveMail", "", Sub(f) Fill(f, "txtIMAPserver", S.Imap, "txtUsername", user, "txtPassword", "secret", "txtMailbox", "INBOX",
            "txtMessageBodyFilename", "mail", "txtDirectory", dir, "chkSave2File", "True", "chkFetchUnreadOnly", "True", "chkCreateSubdir", "True",
            "chkSaveAttachments", "True", "chkAutoDelete", delete.ToString, "txtTimeout", "10", "txtFilterSubject", "^Report"), Vars)
        Assert.Equal(data, Setup(p, "IMAPreceiveMail", data, Sub(f) Exit Sub, Vars))
        Run(p, "IMAPreceiveMail", data)
        Assert.False(p.RunError, p.ErrorMessage)
        For n As Integer = 1 To 2
            Assert.Contains("body " & n, File.ReadAllText(Path.Combine(dir, n.ToString, "mail" & n & ".txt")))
            Assert.Equal("attachment " & n, File.ReadAllText(Path.Combine(dir, n.ToString, "a" & n & ".txt")).Trim)
        Next
        Dim mails As String() = Directory.GetFiles(Path.Combine(box, "new")).Concat(Directory.GetFiles(Path.Combine(box, "cur"))).ToArray
        If delete Then Assert.Empty(mails) Else Assert.All(mails, Sub(m) Assert.EndsWith(",S", m))
        ' A second run in the same process finds no unread mail left.
        Run(p, "IMAPreceiveMail", data)
        Assert.False(p.RunError, p.ErrorMessage)
        Assert.False(Directory.Exists(Path.Combine(dir, "3")))
    End Sub

    Private Function PopSetup(ByVal p As Object, ByVal password As String, ByVal dir As String) As String
        Return Setup(p, "POPreceiveMail", "", Sub(f) Fill(f, "txtPOPserver", S.Pop, "txtTimeout", "10", "txtUsername", "pop", "txtPassword", password,
            "txtMessageFilename", "mail", "txtDirectory", dir, "chkSave2File", "True", "chkCreateSubdir", "False", "chkSaveAttachments", "False",
            "chkAutoDelete", "False", "chkIncludeHeader", "False", "txtFilterSubject", "^Report"), Vars)
    End Function

    <Fact>
    Public Sub POPreceiveMail_logs_in_with_the_typed_password_and_fetches_both_mails()
        S.Deliver("pop")
        Dim dir As String = Path.Combine(NewDir(), "in")
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim data As String = PopSetup(p, "secret", dir)
        Assert.Equal(data, Setup(p, "POPreceiveMail", data, Sub(f) Exit Sub, Vars))
        Run(p, "POPreceiveMail", data)
        Assert.False(p.RunError, p.ErrorMessage)
        ' The file's path is made with hidden texts (README): it lands beside the folder, its name starting with the folder's.
        Dim text As String = File.ReadAllText(Directory.GetFiles(Path.GetDirectoryName(dir), "in*").Single)
        Assert.Contains("body 1", text)
        Assert.Contains("body 2", text)
    End Sub

    ' Established connections from this machine to port, counted at the client's end.
    Private Shared Function Sessions(ByVal server As String) As Integer
        Dim mark As String = ":" & CInt(server.Split(":"c)(1)).ToString("X4") & " 01 "
        Return {"/proc/net/tcp", "/proc/net/tcp6"}.Sum(Function(t) File.ReadAllLines(t).Count(Function(l) l.Contains(mark)))
    End Function

    <Theory>
    <InlineData("POPreceiveMail")>
    <InlineData("IMAPreceiveMail")>
    Public Sub A_mail_run_that_fails_after_connecting_closes_its_session(ByVal cmd As String)
        Dim p As Object = NewPlugin(Id, NewDir())
        Dim server As String = If(cmd = "IMAPreceiveMail", S.Imap, S.Pop)
        Dim data As String = If(cmd = "IMAPreceiveMail",
            Setup(p, cmd, "", Sub(f) Fill(f, "txtIMAPserver", server, "txtUsername", "imapwrong", "txtPassword", "wrong", "txtMailbox", "INBOX",
                "txtMessageBodyFilename", "mail", "txtDirectory", NewDir(), "txtTimeout", "10", "txtFilterSubject", "^Report"), Vars),
            PopSetup(p, "wrong", NewDir()))
        Dim before As Integer = Sessions(server)
        Run(p, cmd, data)
        Assert.True(p.RunError)
        Assert.Equal(before, Sessions(server))
    End Sub

    <Fact>
    Public Sub A_wrong_password_gives_RunError_with_a_message_and_an_error_record_the_daemon_can_split()
        Dim p As Object = NewPlugin(Id, NewDir())
        Run(p, "POPreceiveMail", PopSetup(p, "wrong", NewDir()))
        Assert.True(p.RunError)
        Assert.NotEmpty(CStr(p.ErrorMessage))
        Assert.Equal(6, Split(Split(CStr(p.ErrorList), "}|{")(0), "]|[").Length)
    End Sub

    <Fact>
    Public Sub An_error_record_names_the_workflow_log_that_holds_the_error()
        Dim p As Object = NewPlugin(Id, NewDir())
        Run(p, "POPreceiveMail", PopSetup(p, "wrong", NewDir()))
        Dim record() As String = Split(Split(CStr(p.ErrorList), "}|{")(0), "]|[")
        Assert.Contains(record(2), File.ReadAllText(record(3)))
    End Sub

End Class
