Public Class LoadTests

    <Fact>
    Public Sub HostsCreateAndListTheSecureFtpCommands()
        Assert.Equal("SecureFTPdownload/FTP,SecureFTPupload/FTP,FTPSrename/FTP,FTPSupload/SFTP,FTPSdownload/SFTP,FTPSSdownload/SFTP",
                     ListCommands("ixvolorquanoVan.comClass"))
    End Sub

End Class
