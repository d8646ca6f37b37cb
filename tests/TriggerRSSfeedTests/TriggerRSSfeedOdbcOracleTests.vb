' The trigger's ODBC driver (the DatabaseODBC that its modDatabaseObjects creates for an ODBC preset;
' 021 compiles the same file), reached in the trigger's assembly: its Open names the ODBC driver
' itself, here SQLite3 (libsqliteodbc) on a temporary file and MariaDB Unicode on the local server's
' database "workflows" that .ci/run sets up (user and password "workflows"); and its Access driver
' (DatabaseACCESS), which opens that database through the data source WorkflowMariaDB.
Imports System.Data
Imports System.Data.Odbc

Public Class TriggerRSSfeedOdbcOracleTests

    Private Shared Function NewOdbcDriver(ByVal driver As String, ByVal database As String, ByVal user As String) As Object
        Dim trigger As Object = CreateObject("triggerRSSfeed.comClass")
        Dim db As Object = Activator.CreateInstance(trigger.GetType().Assembly.GetType("triggerRSSfeed.DatabaseODBC"))
        db.DataSource = driver
        db.Database = database
        db.Username = user
        db.Password = user
        Assert.True(db.Open(), db.ErrorMessage)
        Return db
    End Function

    <Fact>
    Public Sub Odbc_select_fills_the_dataset()
        Dim file As String = Path.Combine(Path.GetTempPath(), "rssodbc" & Guid.NewGuid().ToString("N") & ".db")
        Using c As New OdbcConnection("Driver={SQLite3};Database=" & file)
            c.Open()
            For Each sql As String In {"create table jobs (id integer)", "insert into jobs values (1), (2), (3)"}
                Using cmd As New OdbcCommand(sql, c)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Dim db As Object = NewOdbcDriver("SQLite3", file, "")
        Try
            Assert.True(db.Query("SELECT id FROM jobs"), db.ErrorMessage)
            Assert.False(db.isNonQuery)
            Assert.Equal(3, db.ReadDataset().Tables(0).Rows.Count)
        Finally
            db.Connection.Close()
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub Odbc_stored_procedure_binds_its_input_parameters()
        Dim table As String = "rssodbc_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As Object = NewOdbcDriver("MariaDB Unicode", "workflows", "workflows")
        Dim con As OdbcConnection = db.Connection
        Try
            For Each sql As String In {"CREATE TABLE " & table & " (id INT, name VARCHAR(20))",
                                       "CREATE PROCEDURE " & table & "_add (IN a INT, IN b VARCHAR(20)) INSERT INTO " & table & " VALUES (a, b)"}
                Using cmd As New OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next

            ' the type and direction names the manager's RunStoredProcedure dialog stores
            Assert.True(db.RunStoredProcedure("{call " & table & "_add(?, ?)}", {"a", "b"}, {"Int", "VarChar"}, {"4", "20"}, {"7", "seven"}, {"Input", "Input"}, {"", ""}), db.ErrorMessage)

            Using cmd As New OdbcCommand("SELECT id, name FROM " & table, con), r As OdbcDataReader = cmd.ExecuteReader()
                Assert.True(r.Read())
                Assert.Equal({"7", "seven"}, {r("id").ToString, r("name").ToString})
            End Using
        Finally
            For Each sql As String In {"DROP PROCEDURE IF EXISTS " & table & "_add", "DROP TABLE IF EXISTS " & table}
                Using cmd As New OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            con.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Access_driver_stored_procedure_binds_Date_and_Numeric_inputs()
        Dim table As String = "rssmdb_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As Object = Activator.CreateInstance(CreateObject("triggerRSSfeed.comClass").GetType().Assembly.GetType("triggerRSSfeed.DatabaseACCESS"))
        ' the driver opens a data source by name; this one names its login too
        db.Database = "WorkflowMariaDB;Uid=workflows;Pwd=workflows"
        Assert.True(db.Open(), db.ErrorMessage)
        Dim con As OdbcConnection = db.Connection
        Try
            For Each sql As String In {"CREATE TABLE " & table & " (d DATE, n NUMERIC(6,2))",
                                       "CREATE PROCEDURE " & table & "_add (IN a DATE, IN b NUMERIC(6,2)) INSERT INTO " & table & " VALUES (a, b)"}
                Using cmd As New OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            ' two more type names of the manager's RunStoredProcedure dialog
            Assert.True(db.RunStoredProcedure("{call " & table & "_add(?, ?)}", {"a", "b"}, {"Date", "Numeric"}, {"10", "6"}, {"2024-01-02", "7.5"}, {"Input", "Input"}, {"", ""}), db.ErrorMessage)
            Using cmd As New OdbcCommand("SELECT CONCAT(d, ' ', n) FROM " & table, con)
                Assert.Equal("2024-01-02 7.50", cmd.ExecuteScalar().ToString)
            End Using
        Finally
            For Each sql As String In {"DROP PROCEDURE IF EXISTS " & table & "_add", "DROP TABLE IF EXISTS " & table}
                Using cmd As New OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            con.Close()
        End Try
    End Sub

End Class
