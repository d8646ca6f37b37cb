' The manager's small dialogs as their callers use them: the separator dialog (WorkflowNew), the import
' dialog (File > Import), the database presets (frmManageDatabases with frmDatabaseProperties) and the
' search of the ini files (frmSearch) and the OnCondition dialog. Dialogs are answered by a timer. Needs a
' display (xvfb-run).
Imports System.Windows.Forms
Imports JalraTec
Imports Program = JalraTec.My.MyProject

Public Class ManagerDialogFormsTests
    Implements IDisposable

    Private ReadOnly lFolder As String = Path.Combine(Path.GetTempPath(), "dialogs" & Guid.NewGuid().ToString("N"))
    ' Captions of the message boxes the manager showed (closed with their first button).
    Private ReadOnly lMessages As New List(Of String)

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(lFolder, "Config"))
        gInfo = New ProductInfo With {.StartupDir = lFolder}
        gInifile = Path.Combine(lFolder, "Config", gInfo.ConfigIni & "1.ini")
        Program.Forms.frmMain.tsMainLabel.Text = gInifile
        gSelectedWorkflow = Nothing
        gDocument.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gSelectedWorkflow = Nothing
        Directory.Delete(lFolder, True)
    End Sub

    ''' <summary>Runs the manager's call and answers each modal dialog it opens with the next answer;
    ''' message boxes are noted and closed with their first button.</summary>
    Private Sub WithDialogs(ByVal action As Action, ParamArray ByVal answers As Action(Of Form)())
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim busy As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   busy.RemoveWhere(Function(f) Not f.Visible)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Visible OrElse busy.Contains(f) Then Continue For
                                       If f.GetType().Name.Contains("MessageBox") Then
                                           busy.Add(f)
                                           lMessages.Add(f.Text)
                                           f.Controls.OfType(Of Button)().First().PerformClick()
                                           Exit For
                                       ElseIf f.Modal AndAlso pending.Count > 0 Then
                                           busy.Add(f)
                                           Dim a As Action(Of Form) = pending.Dequeue()
                                           f.BeginInvoke(New MethodInvoker(Sub() a(f)))
                                           Exit For
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    <Fact>
    Public Sub SeparatorDialog_ClosedFromTheTitleBar_AddsNoSeparator()
        File.WriteAllLines(Path.Combine(lFolder, "Config", gInfo.SharedIni), {"[CONFIGURATION]"})
        File.WriteAllLines(gInifile, {"[CONFIGURATION]", "MAJOR=1", "MINOR=0", "REVISION=1"})
        WithDialogs(AddressOf Reload)
        Assert.Equal(0, gWorkflows.Count)

        WithDialogs(Sub() WorkflowNew(True), Sub(f)
                                                 CType(f, frmSeparatorProperties).txtData.Text = "Part A"
                                                 CType(f, frmSeparatorProperties).cmdOk.PerformClick()
                                             End Sub)
        ' The dialog again, closed with its title bar's close button: nothing is added.
        WithDialogs(Sub() WorkflowNew(True), Sub(f) f.Close())

        Assert.Equal({"Part A"}, gWorkflows.Cast(Of clsWorkflow)().Select(Function(w) w.Name))
        Assert.Empty(lMessages)
    End Sub

    <Fact>
    Public Sub ImportDialog_V6AllFilesFromTheDefaultDirectory_CanBeStarted()
        Dim frm As frmImport = Program.Forms.frmImport
        frm.Show()
        Try
            frm.cmbType.Text = "FST-Pro v6"
            frm.optAll.Checked = True
            Assert.True(frm.panelQuestion2.Visible)
            Assert.True(frm.optDefaultDir.Checked)
            Assert.True(frm.cmdImport.Enabled)

            ' Lite and back: the directory question is there again.
            frm.cmbType.Text = "FST-Pro Lite v1"
            frm.cmbType.Text = "FST-Pro v6"
            Assert.True(frm.panelQuestion2.Visible)
        Finally
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ManageDatabases_CancelUndoesTheEditedProperties()
        Dim lPreset As New clsDBpreset With {.dbName = "ORDERS", .dbDescription = "old", .dbDriver = DatabaseDriver.dbOdbc,
                                             .dbDSN = "WorkflowMariaDB", .dbTrustedConnection = True}
        gDatabasePresets = New Collection
        gDatabasePresets.Add(lPreset, lPreset.dbName)

        Dim frm As frmManageDatabases = Program.Forms.frmManageDatabases
        frm.Show()
        Try
            frm.listDatabases.SelectedItem = frm.listDatabases.Items(0)
            WithDialogs(Sub() frm.cmProperties.PerformClick(), Sub(f)
                                                                   CType(f, frmDatabaseProperties).txtDescription.Text = "new"
                                                                   CType(f, frmDatabaseProperties).cmdOk.PerformClick()
                                                               End Sub)
            frm.cmdCancel.PerformClick()
        Finally
            frm.Close()
        End Try

        Assert.Equal("old", CType(gDatabasePresets("ORDERS"), clsDBpreset).dbDescription)
        Assert.Empty(lMessages)

        ' Ok without an edit keeps every setting of the preset.
        frm = Program.Forms.frmManageDatabases
        frm.Show()
        frm.cmdOk.PerformClick()
        Assert.True(CType(gDatabasePresets("ORDERS"), clsDBpreset).dbTrustedConnection)
    End Sub

    <Fact>
    Public Sub OnCondition_ReopenedRegExpTest_KeepsItsUncheckedCaseFlag()
        garrData = {"abc,a.c,i", "RegExpTest", "", "0"}
        Using frm As New frmCommandOnCondition
            frm.Show()
            frm.cmdOk.PerformClick()
        End Using
        Assert.Equal("abc,a.c,i]|[RegExpTest]|[]|[0", gData)
    End Sub

    <Fact>
    Public Sub Search_WithAnUnclosedGroup_SaysSoAndCanSearchAgain()
        File.WriteAllLines(gInifile, {"[CONFIGURATION]", "FileScanTitle=Daily"})
        Dim frm As frmSearch = Program.Forms.frmSearch
        frm.Show()
        Try
            frm.chkSearchAll.Checked = False
            frm.txtSearch.Text = "Dai(ly"
            WithDialogs(Sub() frm.cmdFind.PerformClick())
            Assert.Single(lMessages)
            Assert.Equal("&Find", frm.cmdFind.Text)

            frm.txtSearch.Text = "Dai(ly)"
            frm.cmdFind.PerformClick()
            Assert.Equal(1, frm.listResult.Items.Count)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
