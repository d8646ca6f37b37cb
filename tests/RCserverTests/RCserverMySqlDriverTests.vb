Imports RCserver

''' <summary>
''' The remote-control server's MySQL driver as its tracking calls use it (Query, then ReadDataset),
''' on MariaDB on 127.0.0.1 (database, user and password "workflows", as .ci/run sets it up).
''' </summary>
Public Class RCserverMySqlDriverTests

    <Fact>
    Public Sub A_select_is_read_into_the_dataset()
        Dim table As String = "rcmysql_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As New DatabaseMYSQL With {.Server = "127.0.0.1", .Username = "workflows", .Password = "workflows", .Database = "workflows", .ConnectionTimeout = 30, .QueryTimeout = 30}
        Assert.True(db.Open(), db.ErrorMessage)
        Try
            Assert.True(db.Query("CREATE TABLE " & table & " (groupName varchar(50))"), db.ErrorMessage)
            Assert.True(db.Query("INSERT INTO " & table & " VALUES ('Orders'), ('Returns')"), db.ErrorMessage)

            Assert.True(db.Query("SELECT groupName FROM " & table & " ORDER BY groupName"), db.ErrorMessage)
            Assert.False(db.isNonQuery)
            Assert.Equal({"Orders", "Returns"}, db.ReadDataset().Tables(0).Rows.Cast(Of Data.DataRow).Select(Function(r) r(0).ToString()).ToArray())
        Finally
            db.Query("DROP TABLE " & table)
            db.Connection.Close()
        End Try
    End Sub

End Class
