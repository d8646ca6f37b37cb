' Calls triggerQuery.comClass the way the hosts do (CreateObject, late-bound members), against an SQLite
' database reached through an ODBC data source (unixODBC with the SQLite3 driver, libsqliteodbc: .ci/run
' installs it) that the fixture defines in its own odbc.ini (ODBCINI).
Imports System.Data.Odbc
Imports System.Windows.Forms

Public Class QueryDatabase
    Implements IDisposable

    Public ReadOnly File As String = Path.Combine(Path.GetTempPath(), "querytrigger" & Guid.NewGuid().ToString("N") & ".db")
    Public Const DSN As String = "TriggerQueryTest"

    Public Sub New()
        IO.File.WriteAllText(File & ".ini", "[" & DSN & "]" & vbLf & "Driver=SQLite3" & vbLf & "Database=" & File & vbLf)
        Environment.SetEnvironmentVariable("ODBCINI", File & ".ini")
        Using c As New OdbcConnection("Driver={SQLite3};Database=" & File)
            c.Open()
            For Each sql As String In {"create table jobs (id integer, state text)",
                                       "insert into jobs values (1, 'ready'), (2, 'done'), (3, 'ready')"}
                Using cmd As New OdbcCommand(sql, c)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(File)
        IO.File.Delete(File & ".ini")
    End Sub
End Class

Public Class TriggerQueryTests
    Implements IClassFixture(Of QueryDatabase)

    Private ReadOnly lDatabase As QueryDatabase

    Public Sub New(ByVal database As QueryDatabase)
        lDatabase = database
    End Sub

    ' As the daemon's Trigger_EXTERNAL prepares the trigger before Execute.
    Private Shared Function NewTrigger() As Object
        Dim trigger As Object = CreateObject("triggerQuery.comClass")
        trigger.SetupInit()
        trigger.Instance = "1"
        trigger.EnableLogging = False
        trigger.CollectErrors = True
        trigger.WorkflowName = "query"
        trigger.WorkflowID = "7"
        Return trigger
    End Function

    ' The 40 slots the setup dialog saves for the ODBC page; the query's line breaks are stored as Chr(165).
    Private Function StoredData(ByVal query As String, ByVal mode As String, ByVal comparison As String, ByVal count As String, ByVal column As String, ByVal value As String, ByVal anyRow As String) As String
        Dim slots(39) As String
        For i As Integer = 0 To 39
            slots(i) = ""
        Next
        slots(0) = "Query" : slots(1) = "ODBC" : slots(2) = QueryDatabase.DSN : slots(4) = "_$PW$_"
        slots(9) = "_$PW$_" : slots(10) = "FALSE" : slots(11) = "FALSE" : slots(14) = "_$PW$_" : slots(15) = "FALSE"
        slots(17) = query : slots(18) = mode : slots(19) = comparison : slots(20) = count : slots(21) = column
        slots(22) = value : slots(23) = anyRow : slots(24) = "30" : slots(25) = "300" : slots(27) = "FALSE"
        slots(36) = "FALSE" : slots(38) = "" : slots(39) = "WRITE"
        Return String.Join("]|[", slots)
    End Function

    ' As the daemon hands it over: PWIDENT stripped, split on "]|[".
    Private Shared Function Properties(ByVal stored As String) As String()
        Return Split(Replace(stored, "_$PW$_", ""), "]|[")
    End Function

    <Theory>
    <InlineData("EQUAL", "2", True)>
    <InlineData("EQUAL", "3", False)>
    <InlineData("GREATERTHAN", "2", True)>
    <InlineData("GREATERTHAN", "3", False)>
    <InlineData("LESSTHAN", "2", True)>
    <InlineData("LESSTHAN", "1", False)>
    Public Sub Execute_fires_when_the_record_count_meets_the_comparison(ByVal comparison As String, ByVal count As String, ByVal expected As Boolean)
        Dim trigger As Object = NewTrigger()
        Assert.Equal(expected, CBool(trigger.Execute(Properties(StoredData("select * from jobs where state = 'ready'", "TRUE", comparison, count, "", "", "FALSE")))))
    End Sub

    <Theory>
    <InlineData("done", "TRUE", True)>
    <InlineData("done", "FALSE", False)>
    <InlineData("ready", "FALSE", True)>
    <InlineData("gone", "TRUE", False)>
    Public Sub Execute_fires_when_a_column_holds_the_value_in_any_or_the_first_record(ByVal value As String, ByVal anyRow As String, ByVal expected As Boolean)
        Dim trigger As Object = NewTrigger()
        Assert.Equal(expected, CBool(trigger.Execute(Properties(StoredData("select state from jobs order by id", "FALSE", "", "", "state", value, anyRow)))))
    End Sub

    <Fact>
    Public Sub Each_stored_line_is_a_query_and_the_last_one_decides()
        Dim query As String = "select * from jobs where state = 'gone'" & Chr(165) & "select * from jobs"
        Assert.True(NewTrigger().Execute(Properties(StoredData(query, "TRUE", "EQUAL", "3", "", "", "FALSE"))))
    End Sub

    <Fact>
    Public Sub Failing_query_gives_False_and_an_error_record_the_daemon_can_split()
        Dim trigger As Object = NewTrigger()
        Assert.False(trigger.Execute(Properties(StoredData("select * from nosuchtable", "TRUE", "EQUAL", "0", "", "", "FALSE"))))
        ' (the test host's folder lacks the editor's language file, which adds an error record of its own)
        Dim records() As String = Split(CStr(trigger.ErrorList), "}|{").Where(Function(r) r <> "").ToArray()
        Dim fields() As String = Split(records.Single(Function(r) r.Contains("nosuchtable")), "]|[")
        Assert.Equal(6, fields.Length)
        Assert.Equal("Query", fields(0))
    End Sub

    <Fact>
    Public Sub Hosts_find_it_unregistered_without_a_licence_under_its_name_with_images_and_a_native_info()
        ' As the manager's and the daemon's LoadTriggers; this machine holds no licence, so the daemon skips it.
        Dim trigger As Object = CreateObject("triggerQuery.comClass")
        Assert.False(trigger.Registered)
        trigger.SetupInit()
        Assert.Equal("Query", trigger.Name)
        Assert.NotNull(trigger.TriggerImageSmall)
        Assert.NotNull(trigger.TriggerImageLarge)
        Assert.Contains(":native", CStr(trigger.Info))
    End Sub

    <Fact>
    Public Sub Setup_dialog_shows_the_stored_settings_and_hands_them_back_on_Ok()
        Dim stored As String = StoredData("select state from jobs" & Chr(165) & "select id from jobs", "FALSE", "EQUAL", "1", "state", "done", "TRUE")
        Dim trigger As Object = CreateObject("triggerQuery.comClass")
        Dim ticks As Integer = 0
        Dim timer As New Timer With {.Interval = 200}
        ' As the manager's SetupTrigger: SetupInit, Popup, Properties(stored data), SetupCanceled, SetupData.
        AddHandler timer.Tick, Sub()
                                   ticks += 1
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Dim ok As Control = dialog.Controls.Find("cmdOk", True).FirstOrDefault()
                                       If ticks = 1 AndAlso ok IsNot Nothing Then CType(ok, IButtonControl).PerformClick() Else dialog.Close()
                                   Next
                               End Sub
        trigger.SetupInit()
        trigger.Popup = New ContextMenuStrip
        timer.Start()
        trigger.Properties(stored)
        timer.Stop()
        Assert.False(trigger.SetupCanceled)
        Assert.Equal(stored, trigger.SetupData)
    End Sub

End Class
