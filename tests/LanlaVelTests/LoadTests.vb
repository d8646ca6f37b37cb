Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheNetworkClientCommands()
        Assert.Equal("NetworkClients/RCP,NetworkClients/REXEC,NetworkClients/RSH,NetworkClients/IMAPreceiveMail," &
                     "NetworkClients/TFTPdownload,NetworkClients/TFTPupload,NetworkClients/POPreceiveMail,NetworkClients/GetURL",
                     LoadAndList("ixvolorlanlaVel.comClass"))
    End Sub

End Class
