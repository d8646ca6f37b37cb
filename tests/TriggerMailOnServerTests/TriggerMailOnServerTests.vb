' Calls triggerMailOnServer.comClass the way the hosts do (CreateObject, late-bound members), against a
' dovecot (POP3 on 127.0.0.1:110, IMAP on :143) that the fixture starts with its own configuration and a
' maildir it fills (dovecot-imapd and dovecot-pop3d must be installed: .ci/run does it); and its Access
' driver (DatabaseACCESS) on the data source WorkflowMariaDB that .ci/run sets up.
Imports System.Windows.Forms

Public Class MailServer
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mailtrigger" & Guid.NewGuid().ToString("N"))
    Private ReadOnly lServer As Process

    Public Sub New()
        Dim inbox As String = Path.Combine(Folder, "mail", "trig")
        For Each d As String In {"new", "cur", "tmp"}
            Directory.CreateDirectory(Path.Combine(inbox, d))
        Next
        Directory.CreateDirectory(Path.Combine(Folder, "run"))
        Directory.CreateDirectory(Path.Combine(Folder, "state"))
        File.WriteAllText(Path.Combine(Folder, "users"), "trig:{PLAIN}secret" & vbLf)
        File.WriteAllText(Path.Combine(inbox, "new", "1.msg"), "From: Alice <alice@example.org>" & vbCrLf & "Subject: Invoice 42" & vbCrLf & vbCrLf & "a" & vbCrLf)
        File.WriteAllText(Path.Combine(inbox, "new", "2.msg"), "From: Bob <bob@example.org>" & vbCrLf & "Subject: Hello" & vbCrLf & vbCrLf & "b" & vbCrLf)
        Process.Start("chown", "-R nobody:nogroup " & Path.Combine(Folder, "mail")).WaitForExit()
        Dim conf As String = Path.Combine(Folder, "dovecot.conf")
        File.WriteAllText(conf, String.Join(vbLf, "protocols = imap pop3", "listen = 127.0.0.1", "base_dir = " & Folder & "/run",
            "state_dir = " & Folder & "/state", "log_path = " & Folder & "/dovecot.log", "ssl = no", "disable_plaintext_auth = no",
            "mail_location = maildir:" & Folder & "/mail/%u", "first_valid_uid = 1",
            "passdb {", "driver = passwd-file", "args = scheme=PLAIN " & Folder & "/users", "}",
            "userdb {", "driver = static", "args = uid=nobody gid=nogroup home=" & Folder & "/mail/%u", "}") & vbLf)
        lServer = Process.Start(New ProcessStartInfo("/usr/sbin/dovecot", "-F -c " & conf) With {.UseShellExecute = False})
        WaitForPort(110)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lServer.Kill()
        lServer.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Class TriggerMailOnServerTests
    Implements IClassFixture(Of MailServer)

    ' The setup dialog stores the protocol under the name the trigger compares it with.
    Private Shared ReadOnly POP As String = modLanguage.GetLang(21464)

    Public Sub New(ByVal server As MailServer)
    End Sub

    ' As the daemon's Trigger_EXTERNAL prepares the trigger before Execute.
    Private Shared Function NewTrigger() As Object
        Dim trigger As Object = CreateObject("triggerMailOnServer.comClass")
        trigger.SetupInit()
        trigger.Instance = "1"
        trigger.EnableLogging = False
        trigger.CollectErrors = True
        trigger.WorkflowName = "mail"
        trigger.WorkflowID = "7"
        Return trigger
    End Function

    Private Shared Function StoredData(ByVal password As String, ByVal from As String, ByVal subject As String, ByVal count As String) As String
        Return "MailOnServer]|[" & POP & "]|[127.0.0.1]|[trig]|[" & password & "_$PW$_]|[]|[" & from & "]|[" & subject & "]|[" & modLanguage.GetLang(21594) & "]|[" & count
    End Function

    ' As the daemon hands it over: PWIDENT stripped, split on "]|[".
    Private Shared Function Properties(ByVal stored As String) As String()
        Return Split(Replace(stored, "_$PW$_", ""), "]|[")
    End Function

    <Theory>
    <InlineData("", "^Invoice", "1", True)>
    <InlineData("", "^Invoice", "2", False)>
    <InlineData("bob", "", "1", True)>
    <InlineData("carol", "", "1", False)>
    <InlineData("example", "", "2", True)>
    <InlineData("alice", "Invoice", "2", False)>
    Public Sub Execute_fires_when_enough_messages_match_sender_or_subject(ByVal from As String, ByVal subject As String, ByVal count As String, ByVal expected As Boolean)
        Dim trigger As Object = NewTrigger()
        Assert.Equal(expected, CBool(trigger.Execute(Properties(StoredData("secret", from, subject, count)))))
        Assert.Equal(0, CInt(trigger.ErrorCounter))
    End Sub

    <Fact>
    Public Sub Refused_login_gives_False_and_an_error_record_the_daemon_can_split()
        Dim trigger As Object = NewTrigger()
        Assert.False(trigger.Execute(Properties(StoredData("wrong", "", "^Invoice", "1"))))
        Dim records() As String = Split(CStr(trigger.ErrorList), "}|{").Where(Function(r) r <> "").ToArray()
        Assert.Single(records)
        Dim fields() As String = Split(records(0), "]|[")
        Assert.Equal(6, fields.Length)
        Assert.Equal("MailOnServer", fields(0))
    End Sub

    <Fact>
    Public Sub Hosts_find_it_unregistered_without_a_licence_under_its_name_with_images_and_a_native_info()
        ' As the manager's and the daemon's LoadTriggers; this machine holds no licence, so the daemon skips it.
        Dim trigger As Object = CreateObject("triggerMailOnServer.comClass")
        Assert.False(trigger.Registered)
        trigger.SetupInit()
        Assert.Equal("MailOnServer", trigger.Name)
        Assert.NotNull(trigger.TriggerImageSmall)
        Assert.NotNull(trigger.TriggerImageLarge)
        Assert.Contains(":native", CStr(trigger.Info))
    End Sub

    <Fact>
    Public Sub Setup_dialog_shows_the_stored_settings_and_hands_them_back_on_Ok()
        Dim stored As String = StoredData("secret", "alice", "^Invoice", "2")
        Dim trigger As Object = CreateObject("triggerMailOnServer.comClass")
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

    <Fact>
    Public Sub Access_driver_stored_procedure_binds_Double_and_Numeric_inputs()
        Dim table As String = "mailmdb_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As Object = Activator.CreateInstance(CreateObject("triggerMailOnServer.comClass").GetType().Assembly.GetType("triggerMailOnServer.DatabaseACCESS"))
        ' the driver opens a data source by name; this one names its login too
        db.Database = "WorkflowMariaDB;Uid=workflows;Pwd=workflows"
        Assert.True(db.Open(), db.ErrorMessage)
        Dim con As Data.Odbc.OdbcConnection = db.Connection
        Try
            For Each sql As String In {"CREATE TABLE " & table & " (x DOUBLE, n NUMERIC(6,2))",
                                       "CREATE PROCEDURE " & table & "_add (IN a DOUBLE, IN b NUMERIC(6,2)) INSERT INTO " & table & " VALUES (a, b)"}
                Using cmd As New Data.Odbc.OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' two type names of the manager's RunStoredProcedure dialog
            Assert.True(db.RunStoredProcedure("{call " & table & "_add(?, ?)}", {"a", "b"}, {"Double", "Numeric"}, {"8", "6"}, {"2.5", "7.5"}, {"Input", "Input"}, {"", ""}), db.ErrorMessage)
            Using cmd As New Data.Odbc.OdbcCommand("SELECT CONCAT(x, ' ', n) FROM " & table, con)
                Assert.Equal("2.5 7.50", cmd.ExecuteScalar().ToString)
            End Using
        Finally
            For Each sql As String In {"DROP PROCEDURE IF EXISTS " & table & "_add", "DROP TABLE IF EXISTS " & table}
                Using cmd As New Data.Odbc.OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            con.Close()
        End Try
    End Sub

End Class
