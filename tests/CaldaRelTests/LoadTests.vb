Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheMailCommands()
        Assert.Equal("Mail/SMTPmail,Mail/Outlook Receive Mail,Mail/Outlook Send Mail", LoadAndList("ixvolorcaldaRel.comClass"))
    End Sub

End Class
