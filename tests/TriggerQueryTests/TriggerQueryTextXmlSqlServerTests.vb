' Calls triggerQuery.comClass the way the daemon does (CreateObject, SetupInit, Execute on the stored slots) on
' its text-file and XML sources, over files the test writes in a folder of its own.
Imports System.Threading.Tasks

' The trigger keeps its run in module state, so these run apart from the other test classes.
<CollectionDefinition("TriggerQueryTextXml", DisableParallelization:=True)>
Public Class TriggerQueryTextXmlCollection
End Class

<Collection("TriggerQueryTextXml")>
Public Class TriggerQueryTextXmlSqlServerTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "querytextxml" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(lFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(lFolder, True)
    End Sub

    ' The setup dialog's 40 slots for a text or XML source (as the daemon hands them over: PWIDENT stripped).
    Private Shared Function Properties(ByVal source As String, ByVal query As String, ByVal mode As String, ByVal count As String, ByVal column As String, ByVal value As String, ParamArray slots() As String) As String()
        Dim data(39) As String
        For i As Integer = 0 To 39
            data(i) = ""
        Next
        data(0) = "Query" : data(1) = source : data(10) = "FALSE" : data(11) = "FALSE" : data(15) = "FALSE"
        data(17) = query : data(18) = mode : data(19) = "EQUAL" : data(20) = count : data(21) = column : data(22) = value
        data(23) = "FALSE" : data(24) = "30" : data(25) = "300" : data(27) = "FALSE" : data(36) = "FALSE" : data(39) = "WRITE"
        For i As Integer = 0 To slots.Length - 1 Step 2
            data(CInt(slots(i))) = slots(i + 1)
        Next
        Return data
    End Function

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

    <Fact>
    Public Sub Execute_reads_a_tab_delimited_text_table_named_after_from_and_leaves_its_file_unchanged()
        ' Schema.dat of the schema folder: the jobs entry follows the log entry with no blank line between.
        File.WriteAllText(Path.Combine(lFolder, "Schema.dat"), String.Join(vbLf,
            "[Table=log]", "FORMAT=TABDELIMITED", "COL1=line TEXT",
            "[Table=jobs]", "FORMAT=TABDELIMITED", "FILE_ENCODING=UTF8", "COL1=id INTEGER", "COL2=state TEXT", ""))
        Dim table As String = Path.Combine(lFolder, "jobs.txt")
        File.WriteAllText(table, "1" & vbTab & "ready" & vbLf & "2" & vbTab & "done" & vbLf)
        Dim written As New DateTime(2020, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        File.SetLastWriteTimeUtc(table, written)

        Assert.True(NewTrigger().Execute(Properties("Text", "select * from jobs", "FALSE", "", "state", "ready", "28", "jobs", "29", lFolder)))
        Assert.Equal(written, File.GetLastWriteTimeUtc(table))
    End Sub

    <Fact>
    Public Sub Execute_queries_an_XML_file_through_its_namespace_comment_past_a_commented_line()
        File.WriteAllText(Path.Combine(lFolder, "jobs.xml"), String.Join(vbLf,
            "<?xml version=""1.0""?>",
            "<!--nmspace:urn:jobs-->",
            "<aa:jobs xmlns:aa=""urn:jobs"">",
            "  <aa:job aa:state=""ready""/><!-- checked > 0 -->",
            "  <aa:job aa:state=""done""/>",
            "  <aa:job aa:state=""ready""/>",
            "</aa:jobs>", ""))
        Dim trigger As Object = NewTrigger()
        Dim run As Task(Of Boolean) = Task.Run(Function() CBool(trigger.Execute(Properties("XML", "//aa:job[@aa:state='ready']", "TRUE", "2", "", "", "30", Path.Combine(lFolder, "jobs.xml"), "36", "TRUE"))))
        Assert.True(run.Wait(TimeSpan.FromSeconds(30)), "Execute did not return")
        Assert.True(run.Result)
    End Sub

End Class
