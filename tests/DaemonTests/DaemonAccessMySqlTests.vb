Imports Xunit
Imports lantetra

''' <summary>
''' The daemon's MySQL driver as its database handles use it, on MariaDB on 127.0.0.1 (database,
''' user and password "workflows", as .ci/run sets it up).
''' </summary>
Public Class DaemonAccessMySqlTests

    Public Sub New()
        gConfiguration = New clsConfiguration With {.EnableLogging = False}
    End Sub

    Private Shared Function OpenMariaDB() As DatabaseMYSQL
        Dim db As New DatabaseMYSQL With {.Server = "127.0.0.1", .Username = "workflows", .Password = "workflows", .Database = "workflows"}
        Assert.True(db.Open(), db.ErrorMessage)
        Return db
    End Function

    <Fact>
    Public Sub An_insert_from_a_select_runs_as_a_non_query_and_counts_its_rows()
        Dim table As String = "daemon_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim db As DatabaseMYSQL = OpenMariaDB()
        Try
            Assert.True(db.Query("CREATE TABLE " & table & " (id INT)"), db.ErrorMessage)
            Assert.True(db.Query("INSERT INTO " & table & " VALUES (1), (2), (3)"), db.ErrorMessage)

            Assert.True(db.Query("INSERT INTO " & table & " SELECT id + 10 FROM " & table), db.ErrorMessage)
            Assert.True(db.isNonQuery)
            Assert.Equal(3, db.AffectedRecords)
        Finally
            db.Query("DROP TABLE " & table)
            db.Connection.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A_commit_on_a_dropped_connection_reaches_the_caller()
        Dim table As String = "daemon_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim db As DatabaseMYSQL = OpenMariaDB()
        Try
            Assert.True(db.Query("CREATE TABLE " & table & " (id INT)"), db.ErrorMessage)
            db.BeginTransaction()
            Assert.True(db.Query("INSERT INTO " & table & " VALUES (1)"), db.ErrorMessage)
            db.Connection.Close()

            Assert.ThrowsAny(Of Exception)(Sub() db.CommitTransaction())
        Finally
            Assert.True(db.Open(), db.ErrorMessage)
            db.Query("DROP TABLE " & table)
            db.Connection.Close()
        End Try
    End Sub

End Class
