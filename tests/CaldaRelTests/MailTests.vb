' The mail commands through the comClass as the hosts call it: each dialog is filled, Ok, reopened on its SetupData
' (Ok again must give the same data, so every field came back), then run. SMTPmail sends to an SMTP sink (aiosmtpd,
' .ci/run installs it) that the test starts on 127.0.0.1; the Outlook commands use the Outlook stand-in, whose mail
' store is a temporary folder (OUTLOOK_STORE).
Imports MimeKit

Public Class MailTests

    Private Const ProgId As String = "ixvolorcaldaRel.comClass"

    Private Shared Function SetupAndReopen(ByVal cmd As String, ByVal edit As Action(Of Form)) As String
        Dim p As Object = CreateObject(ProgId)
        Dim data As String = Setup(p, cmd, "", edit)
        Assert.Equal(data, Setup(p, cmd, data, Sub(f)
                                                 End Sub))
        Return data
    End Function

    ' Sets each named control's text, or checks it when the value is "check".
    Private Shared Sub Fill(ByVal f As Form, ParamArray pairs() As String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            If pairs(i + 1) = "check" Then CType(Ctl(f, pairs(i)), CheckBox).Checked = True Else Ctl(f, pairs(i)).Text = pairs(i + 1)
        Next
    End Sub

    Private Shared Function NewStore(ByVal dir As String) As String
        Dim store As String = Path.Combine(dir, "store")
        Environment.SetEnvironmentVariable("OUTLOOK_STORE", store)
        Return store
    End Function

    <Fact>
    Public Sub SmtpMailSendsToRecipientsCcAndBccWithTwoAttachments()
        Dim dir As String = NewDir()
        Dim port As Integer = FreePort()
        Dim sink As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & port & " -c aiosmtpd.handlers.Mailbox " & Path.Combine(dir, "box")) With {.UseShellExecute = False})
        Try
            Dim files As String() = {Path.Combine(dir, "a.txt"), Path.Combine(dir, "b.csv")}
            File.WriteAllText(files(0), "first")
            File.WriteAllText(files(1), "second")
            Dim data As String = SetupAndReopen("SMTPmail", Sub(f) Fill(f, "txtSMTPserver", "127.0.0.1", "txtPort", CStr(port), "txtTimeout", "10",
                "txtUsername", "me", "txtPassword", "secret", "txtSenderName", "Me", "txtSenderAddress", "me@example.org", "txtRecipientAddress", "ann@example.org;bob@example.org",
                "txtCCaddress", "cc@example.org", "txtBCCaddress", "bcc@example.org", "txtSubject", "Report", "txtMessage", "Hello",
                "txtAttachments", String.Join(";", files)))
            WaitForPort(port)
            ' The step runs twice (two mails); Bcc is only in the envelope, which the sink writes as X-RcptTo.
            Dim p As Object = NewPlugin(ProgId, dir)
            For i As Integer = 1 To 2
                Run(p, "SMTPmail", data)
                Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
            Next
            Dim mails As String() = Directory.GetFiles(Path.Combine(dir, "box", "new"))
            Assert.Equal(2, mails.Length)
            For Each m As MimeMessage In mails.Select(Function(x) MimeMessage.Load(x))
                Assert.Equal("ann@example.org, bob@example.org|cc@example.org|Report|Hello|a.txt,b.csv", String.Join("|", m.To, m.Cc, m.Subject, m.TextBody.Trim(),
                    String.Join(",", m.Attachments.Select(Function(a) CType(a, MimePart).FileName))))
                Assert.EndsWith(", bcc@example.org", m.Headers("X-RcptTo"))
            Next
        Finally
            sink.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub SmtpMailWhoseToIsEmptyAtRunTimeSendsToTheCcRecipient()
        Dim dir As String = NewDir()
        Dim port As Integer = FreePort()
        Dim sink As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m aiosmtpd -n -l 127.0.0.1:" & port & " -c aiosmtpd.handlers.Mailbox " & Path.Combine(dir, "box")) With {.UseShellExecute = False})
        Try
            WaitForPort(port)
            ' The To slot held a variable that was empty when the daemon filled it in.
            Dim p As Object = NewPlugin(ProgId, dir)
            Run(p, "SMTPmail", "127.0.0.1]|[Me]|[me@example.org]|[]|[]|[]|[cc@example.org]|[]|[Report]|[Hello]|[]|[" & port & "]|[10]|[me]|[secret")
            Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
            Assert.Equal("cc@example.org", MimeMessage.Load(Directory.GetFiles(Path.Combine(dir, "box", "new")).Single()).Cc.ToString())
        Finally
            sink.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub SmtpMailWithAMissingAttachmentIsARunErrorWithErrorRecordsTheDaemonCanSplit()
        Dim p As Object = NewPlugin(ProgId, NewDir())
        Run(p, "SMTPmail", "127.0.0.1]|[Me]|[me@example.org]|[]|[ann@example.org]|[]|[]|[]|[Report]|[Hello]|[/nonexistent/report.pdf]|[25]|[10")
        Assert.True(CBool(p.RunError))
        Assert.Contains("report.pdf", CStr(p.ErrorMessage))
        Dim rows As String() = Split(CStr(p.ErrorList), "}|{", -1, CompareMethod.Text).Where(Function(r) r <> "").ToArray
        Assert.NotEmpty(rows)
        ' Six fields each, as the daemon reads them: Command, ErrorID, ErrorMessage, Logfile, Timestamp, WorkflowName.
        For Each r As String In rows
            Dim fields As String() = Split(r, "]|[", -1, CompareMethod.Text)
            Assert.Equal(6, fields.Length)
            Assert.Equal("SMTPmail|wf", fields(0) & "|" & fields(5))
        Next
    End Sub

    <Fact>
    Public Sub OutlookSendMailHandsTheMailToOutlook()
        Dim dir As String = NewDir()
        Dim store As String = NewStore(dir)
        Dim attachment As String = Path.Combine(dir, "report.txt")
        File.WriteAllText(attachment, "numbers")
        Dim data As String = SetupAndReopen("Outlook Send Mail", Sub(f) Fill(f, "txtSlot0", "ann@example.org;bob@example.org", "txtSlot5", "cc@example.org",
            "txtSlot6", "bcc@example.org", "txtSlot1", "Report", "txtSlot2", "Hello", "txtSlot3", attachment))
        Dim p As Object = NewPlugin(ProgId, dir)
        Run(p, "Outlook Send Mail", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Dim mail As MimeMessage = MimeMessage.Load(Directory.GetFiles(Path.Combine(store, "Outbox")).Single())
        Assert.Equal("ann@example.org, bob@example.org|cc@example.org|bcc@example.org|Report|Hello", String.Join("|", mail.To, mail.Cc, mail.Bcc, mail.Subject, mail.TextBody))
        Assert.Equal("report.txt", CType(mail.Attachments.Single(), MimePart).FileName)
    End Sub

    <Fact>
    Public Sub OutlookSendMailWithAProfileThatDoesNotExistReportsThatProfile()
        Dim dir As String = NewDir()
        NewStore(dir)
        Dim p As Object = NewPlugin(ProgId, dir)
        Run(p, "Outlook Send Mail", "ann@example.org]|[Report]|[Hello]|[]|[]|[]|[]|[]|[False]|[]|[]|[]|[]|[]|[NoSuchProfile")
        Assert.True(CBool(p.RunError))
        Assert.Contains("NoSuchProfile", CStr(p.ErrorMessage))
    End Sub

    <Fact>
    Public Sub OutlookReceiveMailSavesTheInboxMailsAndTheirAttachments()
        Dim dir As String = NewDir()
        Dim store As String = NewStore(dir)
        Directory.CreateDirectory(Path.Combine(store, "Inbox"))
        For i As Integer = 1 To 2
            Dim b As New BodyBuilder With {.TextBody = "Body " & i}
            If i = 2 Then b.Attachments.Add("data.csv", System.Text.Encoding.ASCII.GetBytes("1;2"))
            Dim m As New MimeMessage With {.Subject = "Mail " & i, .Body = b.ToMessageBody()}
            m.From.Add(New MailboxAddress("Ann", "ann@example.org"))
            m.WriteTo(Path.Combine(store, "Inbox", i & ".eml"))
        Next
        Dim target As String = Path.Combine(dir, "out")
        Dim data As String = SetupAndReopen("Outlook Receive Mail", Sub(f) Fill(f, "txtDirectory", target, "chkSave2File", "check",
            "txtMessageBodyFilename", "Mail", "chkSaveAttachments", "check", "chkAutoDelete", "check"))
        Dim p As Object = NewPlugin(ProgId, dir)
        Run(p, "Outlook Receive Mail", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Assert.Contains("e-mail=<ann@example.org>", File.ReadAllText(Path.Combine(target, "Mail1.txt")))
        Assert.Contains("Mail 2", File.ReadAllText(Path.Combine(target, "Mail2.txt")))
        Assert.Equal("1;2", File.ReadAllText(Path.Combine(target, "data.csv")))
        Assert.Empty(Directory.GetFiles(Path.Combine(store, "Inbox")))
    End Sub

    <Fact>
    Public Sub OutlookReceiveMailWithAProfileThatDoesNotExistReportsThatProfile()
        Dim dir As String = NewDir()
        NewStore(dir)
        Dim p As Object = NewPlugin(ProgId, dir)
        Run(p, "Outlook Receive Mail", Path.Combine(dir, "out") & "]|[0]|[0]|[0]|[Mail]|[0]|[1]|[]|[]|[]|[0]|[0]|[]|[0]|[NoSuchProfile")
        Assert.True(CBool(p.RunError))
        Assert.Contains("NoSuchProfile", CStr(p.ErrorMessage))
    End Sub

    <Fact>
    Public Sub OutlookReceiveMailSavesOnlyTheMailsWhoseSubjectMatches()
        Dim dir As String = NewDir()
        Dim store As String = NewStore(dir)
        Directory.CreateDirectory(Path.Combine(store, "Inbox"))
        For Each subject As String In {"Report 1", "Memo", "Report 2"}
            Dim m As New MimeMessage With {.Subject = subject, .Body = New TextPart("plain") With {.Text = "Body"}}
            m.From.Add(New MailboxAddress("Ann", "ann@example.org"))
            m.WriteTo(Path.Combine(store, "Inbox", subject & ".eml"))
        Next
        Dim target As String = Path.Combine(dir, "out")
        Dim data As String = SetupAndReopen("Outlook Receive Mail", Sub(f) Fill(f, "txtDirectory", target, "chkSave2File", "check",
            "txtMessageBodyFilename", "Mail", "txtFilterSubject", "^Report"))
        Dim p As Object = NewPlugin(ProgId, dir)
        Run(p, "Outlook Receive Mail", data)
        Assert.False(CBool(p.RunError), CStr(p.ErrorMessage))
        Dim saved As String() = Directory.GetFiles(target).Select(Function(x) File.ReadAllText(x)).ToArray
        Assert.Equal(2, saved.Length)
        Assert.All(saved, Sub(t) Assert.Contains("Report", t))
    End Sub

End Class
