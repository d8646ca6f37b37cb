Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheSecureFtpCommands()
        Assert.Equal("FTP/SecureFTPdownload,FTP/SecureFTPupload,FTP/FTPSrename,SFTP/FTPSupload,SFTP/FTPSdownload,SFTP/FTPSSdownload",
                     LoadAndList("ixvolorquanoVan.comClass"))
    End Sub

End Class
