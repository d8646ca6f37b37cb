' The manager's own reading of a daemon's ini file (modCommonAll.ConfigurationLoad, which the
' daemon shares): the workflow, its commands and its diagram come back.
Imports JalraTec

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ConfigurationTests

    <Fact>
    Public Sub ConfigurationLoad_ReadsWorkflowCommandsAndDiagram()
        Dim ini As String = Path.Combine(Path.GetTempPath(), "cfg" & Guid.NewGuid().ToString("N") & ".ini")
        File.WriteAllLines(ini, {
            "[CONFIGURATION]", "MAJOR=1", "MINOR=2", "REVISION=3",
            "[Copy invoices]",
            "DESCRIPTION=copies the invoices",
            "TRIGGER=FILE", "SCANDIRECTORY=/tmp/in", "INTERVAL=10",
            "COMMAND=CopyFile]~[1]~[first)~(line]~[<FILENAME>]~[/tmp/out]~[1",
            "COMMAND=Sleep]~[2]~[]~[5]~[1000",
            "DIAGRAM=1#40#60#:2#40#120#:",
            "CONNECTIONS=0#1T:1#2T:",
            "ENABLED=1"})
        Try
            ' As Reload does: the shared file (none here) resets the collections, then the instance file.
            ConfigurationLoad(ini & ".shared", True)
            ConfigurationLoad(ini, False)

            Assert.Equal("2", gConfiguration.MinorVersion)
            Assert.Equal(1, gWorkflows.Count)
            Dim wf As clsWorkflow = gWorkflows(1)
            Assert.Equal("Copy invoices", wf.Name)
            Assert.Equal(enumTrigger.eHotfolder, wf.Trigger)
            Assert.Equal("/tmp/in", wf.ScanDirectory)
            Assert.Equal(enumEnabled.eEnabled, wf.Enabled)
            Assert.Equal(2, wf.CommandsCounter)
            Assert.Equal("CopyFile", wf.Commands(1).Command)
            Assert.Equal(1, wf.Commands(1).iTag)
            Assert.Equal("first" & vbCrLf & "line", wf.Commands(1).Tooltip)
            Assert.Equal("<FILENAME>]|[/tmp/out]|[1", wf.Commands(1).Data)
            Assert.Equal("5]|[1000", wf.Commands(2).Data)
            Assert.Equal("1#40#60#:2#40#120#:", wf.WorkflowDiagram)
            Assert.Equal("0#1T:1#2T:", wf.WorkflowConnections)
        Finally
            File.Delete(ini)
        End Try
    End Sub

End Class
