Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheMailCommands()
        Assert.Equal("SMTPmail/Mail,Outlook Receive Mail/Mail,Outlook Send Mail/Mail", ListCommands("ixvolorcaldaRel.comClass"))
    End Sub

End Class
