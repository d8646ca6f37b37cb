Public Class LoadTests

    <Fact>
    Public Sub Hosts_CreateAndListTheDatabaseCommands()
        Assert.Equal("Database/BulkImport,Database/ExportTable,Database/XMLexport,Database/CompactDatabase,Database/ScriptObject", LoadAndList("ixvolorvalroTo.comClass"))
    End Sub

End Class
