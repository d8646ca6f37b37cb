' Calls triggerQuery.comClass as the daemon does, on its MySQL page, against MariaDB on 127.0.0.1 (database,
' user and password "workflows", as .ci/run sets it up); the table is made through the MariaDB ODBC driver.
Imports System.Data.Odbc

' The trigger keeps the queries of a run in module state, so two runs must not overlap.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class TriggerQueryAccessMySqlTests

    Private Shared Sub Run(ByVal sql As String)
        Using c As New OdbcConnection("Driver={MariaDB Unicode};Server=127.0.0.1;Database=workflows;Uid=workflows;Pwd=workflows")
            c.Open()
            Using cmd As New OdbcCommand(sql, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub A_MySQL_select_whose_keyword_ends_its_line_fires_on_the_record_count()
        Dim table As String = "tq_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Run("CREATE TABLE " & table & " (id INT)")
        Try
            Run("INSERT INTO " & table & " VALUES (1), (2)")
            Dim slots(39) As String
            For i As Integer = 0 To 39
                slots(i) = ""
            Next
            slots(0) = "Query" : slots(1) = "MySQL" : slots(18) = "TRUE" : slots(19) = "EQUAL" : slots(20) = "2"
            slots(24) = "30" : slots(25) = "300" : slots(31) = "127.0.0.1" : slots(32) = "workflows" : slots(33) = "workflows" : slots(34) = "workflows"
            ' a line ending in "\" runs on into the next, so SELECT is followed by a line break
            slots(17) = "SELECT\" & Chr(165) & "id FROM " & table
            Dim trigger As Object = CreateObject("triggerQuery.comClass")
            trigger.SetupInit()
            trigger.Instance = "1"
            trigger.EnableLogging = False
            trigger.CollectErrors = True
            Assert.True(trigger.Execute(slots))
        Finally
            Run("DROP TABLE " & table)
        End Try
    End Sub

End Class
