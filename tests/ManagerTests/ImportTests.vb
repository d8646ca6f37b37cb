' Imports v6 configurations the way frmImport does: ImportV6 for the daemon file, ImportV6shared
' for the shared file, then CleanupVariables. LogImport writes to frmImport and the import clears
' frmMain, so these tests need a display (xvfb-run).
Imports System.Windows.Forms
Imports JalraTec

Public Class ImportTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "importv6" & Guid.NewGuid().ToString("N"))
    ' Captions of the message boxes the import showed (and the tests closed).
    Private ReadOnly lMessages As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(lFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>As frmImport's "all files" loop does for one daemon: False when ImportV6 fails.</summary>
    Private Function Import(ByVal daemonIni As String, ByVal sharedIni As String) As Boolean
        Dim daemonFile As String = Path.Combine(lFolder, "fst6d1.ini")
        Dim sharedFile As String = Path.Combine(lFolder, "fstp6shared.ini")
        File.WriteAllText(daemonFile, daemonIni)
        If sharedIni IsNot Nothing Then File.WriteAllText(sharedFile, sharedIni)

        ' The import reports bad records in message boxes; note and close them.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms
                                            If f.GetType().Name.Contains("MessageBox") Then
                                                lMessages.Add(f.Text)
                                                f.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            closer.Start()
            If Not modImport.ImportV6(daemonFile) Then Return False
            If sharedIni IsNot Nothing Then modImport.ImportV6shared(sharedFile)
            modImport.CleanupVariables()
        End Using
        Return True
    End Function

    Private Shared Function Names(ByVal variables As Collection) As String
        Return String.Join(",", variables.Cast(Of clsVariable)().Select(Function(v) v.varName))
    End Function

    <Fact>
    Public Sub ImportV6_ReadsDaemonAndSharedFilesIntoTheModel()
        Assert.True(Import(
            "[CONFIGURATION]" & vbCrLf &
            "FileScanTitle=Old daemon" & vbCrLf &
            "UserDefinedVariable=Customer]~[ACME]~[0]~[Customer name" & vbCrLf & vbCrLf &
            "[Orders]" & vbCrLf &
            "Description=Move orders" & vbCrLf &
            "Trigger=FILE" & vbCrLf &
            "Interval=30" & vbCrLf &
            "MoveRejected=1" & vbCrLf &
            "Command=CopyFile]~[1]~[copy)~(it]~[<ScanPathFileName>]~[c:\out\<Customer>]~[1]~[0" & vbCrLf &
            "Command=Sleep]~[2]~[]~[5]~[<LV3>" & vbCrLf &
            "Comment=320]~[640]~[480]~[160]~[Imported}|{note]~[2" & vbCrLf &
            "Diagram=1#320#160:2#640#160:" & vbCrLf &
            "Connections=0#1:1#2:" & vbCrLf &
            "Enabled=1" & vbCrLf,
            "[CONFIGURATION]" & vbCrLf &
            "UserDefinedVariable=Customer]~[X]~[0]~[clash" & vbCrLf &
            "UserDefinedVariable=Region]~[EU]~[-1]~[Sales region" & vbCrLf & vbCrLf &
            "[Cleanup]" & vbCrLf &
            "Description=Shared cleanup" & vbCrLf &
            "Command=StopDaemon]~[1]~[" & vbCrLf &
            "Diagram=1#32#32:" & vbCrLf &
            "Enabled=0" & vbCrLf))

        Assert.Equal("Old daemon", gConfiguration.Title)
        Assert.Equal(2, gWorkflows.Count)

        Dim orders As clsWorkflow = gWorkflows(1)
        Assert.Equal("Orders", orders.Name)
        Assert.False(orders.isShared)
        Assert.Equal(enumTrigger.eHotfolder, orders.Trigger)
        Assert.Equal("30", orders.Interval)
        Assert.Equal(enumRejectedOption.Move, orders.RejectedOption)
        Assert.Equal(2, CInt(orders.CommandsCounter))
        ' Save2Ini writes Command, iTag, Tooltip and Data, the Data fields joined by "]|["
        Assert.Equal("CopyFile", orders.Commands(1).Command)
        Assert.Equal(1, orders.Commands(1).iTag)
        Assert.Equal("copy" & vbCrLf & "it", orders.Commands(1).Tooltip)
        Assert.Equal("<ScanPathFileName>]|[c:\out\<Customer>]|[1]|[0", orders.Commands(1).Data)
        Assert.Equal("5]|[<LV3>", orders.Commands(2).Data)
        ' the diagram in the manager's scale, its indices the commands' tags
        Assert.Equal("1#100#50#:2#200#50#:", orders.WorkflowDiagram)
        Assert.Equal("0#1:1#2:", orders.WorkflowConnections)
        ' comments from index 1, as Save2Ini writes them
        Assert.Equal(2, orders.Comments.Length)
        With orders.Comments(1)
            Assert.Equal(New Single() {100, 200, 150, 50}, New Single() { .lLeft, .lTop, .lWidth, .lHeight})
            Assert.Equal("Imported" & ControlChars.NewLine & "note", .CommentText)
            Assert.Equal(3S, .lColor)
        End With

        Dim cleanup As clsWorkflow = gWorkflows(2)
        Assert.True(cleanup.isShared)
        Assert.Equal(enumEnabled.eDisabled, cleanup.Enabled)
        Assert.Equal("StopDaemon", cleanup.Commands(1).Command)
        Assert.Equal("n/a", cleanup.Commands(1).Data)

        ' unused LVn/GVn are gone; a shared name that is also local stays local only
        Assert.Equal("Customer,LV3", Names(gVariables))
        Assert.Equal("Region", Names(gVariablesShared))
        Assert.Equal("Shared User Defined Variables", gVariablesShared("Region").varGroup)
        Assert.True(gVariablesShared("Region").varReadOnly)
        Assert.Empty(lMessages)
    End Sub

    <Fact>
    Public Sub ImportV6_KeepsUnknownAndShortCommandsWithoutData()
        ' ReorderCommandData knows no "Frobnicate", and a MoveFile record needs five parameters.
        Assert.True(Import(
            "[CONFIGURATION]" & vbCrLf & vbCrLf &
            "[Odd]" & vbCrLf &
            "Command=Frobnicate]~[1]~[tip]~[x]~[y" & vbCrLf &
            "Command=MoveFile]~[2]~[]~[a" & vbCrLf &
            "Diagram=1#32#32:2#64#32:" & vbCrLf &
            "Enabled=1" & vbCrLf, Nothing))

        Dim odd As clsWorkflow = gWorkflows(1)
        Assert.Equal(2, CInt(odd.CommandsCounter))
        Assert.Equal({"Frobnicate", "1", "tip", ""}, {odd.Commands(1).Command, odd.Commands(1).iTag.ToString, odd.Commands(1).Tooltip, odd.Commands(1).Data})
        Assert.Equal({"MoveFile", "2", ""}, {odd.Commands(2).Command, odd.Commands(2).iTag.ToString, odd.Commands(2).Data})
        ' the short record is reported, and the import goes on
        Assert.Equal({"Error"}, lMessages)
    End Sub

    <Fact>
    Public Sub ImportV6_RefusesFileWithoutConfigurationBlock()
        Assert.False(Import("[Orders]" & vbCrLf & "Enabled=1" & vbCrLf, Nothing))
        Assert.Equal({"Attention"}, lMessages)
    End Sub
End Class
