Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheActiveDirectoryCommands()
        Assert.Equal("Active Directory/ADcreateGroup,Active Directory/ADdeleteGroup,Active Directory/ADdeleteUser,Active Directory/ADcreateUser,Active Directory/ADmodifyUser", LoadAndList("ixvolorrenroNo.comClass"))
    End Sub

End Class
