Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheNetworkClientCommands()
        Assert.Equal("RCP/NetworkClients,REXEC/NetworkClients,RSH/NetworkClients,IMAPreceiveMail/NetworkClients," &
                     "TFTPdownload/NetworkClients,TFTPupload/NetworkClients,POPreceiveMail/NetworkClients,GetURL/NetworkClients",
                     ListCommands("ixvolorlanlaVel.comClass"))
    End Sub

End Class
