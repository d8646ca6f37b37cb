Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheSecureFtpCommands()
        Assert.Equal("FTP/SecureFTPdownload,FTP/SecureFTPupload,FTP/FTPSrename,SFTP/FTPSupload,SFTP/FTPSdownload,SFTP/FTPSSdownload",
                     LoadAndList("ixvolorquanoVan.comClass"))
        ' The manager takes a command only with its icons, looked up by its name.
        Assert.Equal("SecureFTPdownload,SecureFTPupload,FTPSrename,FTPSupload,FTPSdownload,FTPSSdownload", ListCommands("ixvolorquanoVan.comClass"))
    End Sub

End Class
