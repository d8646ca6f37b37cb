Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheFtpCommands()
        Assert.Equal("FTP/FTP Download,FTP/FTP Upload,FTP/FTP Rename,FTP/FTP Delete,FTP/FTP Command", LoadAndList("ixvolorgarsaNia.comClass"))
    End Sub

End Class
