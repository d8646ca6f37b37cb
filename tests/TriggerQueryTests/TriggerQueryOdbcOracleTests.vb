' The trigger's ODBC driver (020's DatabaseODBC, which the query trigger compiles and creates for its
' ODBC page), reached in the trigger's assembly, on the DSN WorkflowMariaDB of /etc/odbc.ini that
' .ci/run sets up (database, user and password "workflows").
Imports System.Data.Odbc

Public Class TriggerQueryOdbcOracleTests

    <Fact>
    Public Sub Odbc_stored_procedure_binds_its_input_parameters()
        Dim table As String = "qryodbc_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim trigger As Object = CreateObject("triggerQuery.comClass")
        Dim db As Object = Activator.CreateInstance(trigger.GetType().Assembly.GetType("triggerQuery.DatabaseODBC"))
        db.DataSource = "WorkflowMariaDB"
        db.Username = "workflows"
        db.Password = "workflows"
        db.Database = "workflows"
        Assert.True(db.Open(), db.ErrorMessage)
        Dim con As OdbcConnection = db.Connection
        Try
            For Each sql As String In {"CREATE TABLE " & table & " (id INT, name VARCHAR(20))",
                                       "CREATE PROCEDURE " & table & "_add (IN a INT, IN b VARCHAR(20)) INSERT INTO " & table & " VALUES (a, b)"}
                Using cmd As New OdbcCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next

            ' type and direction names of the manager's RunStoredProcedure dialog
            Assert.True(db.RunStoredProcedure("{call " & table & "_add(?, ?)}", {"a", "b"}, {"Numeric", "VarChar"}, {"4", "20"}, {"7", "seven"}, {"Input", "Input"}, {"", ""}), db.ErrorMessage)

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

End Class
