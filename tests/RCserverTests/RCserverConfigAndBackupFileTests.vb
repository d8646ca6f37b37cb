''' <summary>
''' More calls of a logged-on client on the server that ServerFixture starts: a daemon's configuration
''' saved without the right to, and a backup description that holds one line only.
''' </summary>
Partial Public Class RCserverTests

    <Fact>
    Public Sub A_daemons_configuration_is_not_saved_for_an_account_without_the_save_right()
        ' the fixture's admin account (rights 1001000000) manages backups but does not save configurations
        Assert.False(server.SaveConfiguration(ServerFixture.Session, "1", "[CONFIGURATION]" & vbLf & "Revision=9" & vbLf))
    End Sub

    <Fact>
    Public Sub A_backup_description_of_one_line_leaves_the_description_file_as_it_was()
        Dim description As String = Path.Combine(f.Work, "Description.txt")
        File.WriteAllText(description, "revision 5" & vbCrLf & "nightly" & vbCrLf)
        Assert.False(server.BackupChangeDescription(ServerFixture.Session, description, "revision 6"))
        Assert.Equal("revision 5" & vbCrLf & "nightly" & vbCrLf, File.ReadAllText(description))
    End Sub

End Class
