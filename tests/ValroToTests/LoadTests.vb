Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheDatabaseCommands()
        Assert.Equal("Database/BulkImport,Database/ExportTable,Database/XMLexport,Database/CompactDatabase,Database/ScriptObject", LoadAndList("ixvolorvalroTo.comClass"))
    End Sub

    ' The manager looks each command's four icons up by the command's name.
    <Fact>
    Public Sub Manager_FindsTheIconsOfEachCommandByItsName()
        Assert.Equal("BulkImport,ExportTable,XMLexport,CompactDatabase,ScriptObject", ListCommands("ixvolorvalroTo.comClass"))
    End Sub

End Class
