' Database presets and daemon services through the manager's own dialogs and calls: a preset's
' connection test (frmDatabaseProperties, frmDatabaseTest) and the query tool (frmCommandQueryDatabase)
' against MariaDB and PostgreSQL through ODBC (the DSNs .ci/run writes to /etc/odbc.ini), and start,
' stop and status of daemon instance 1 (fstp7d1.exe beside the manager) through the toolbar's service
' button and frmManageServices. Needs the two servers and a display (xvfb-run).
Imports System.ServiceProcess
Imports System.Windows.Forms
Imports JalraTec
Imports Program = JalraTec.My.MyProject

Public Class DatabaseServiceTests

    Public Sub New()
        gInfo = New ProductInfo
    End Sub

    Private Shared Function Preset(ByVal dsn As String, Optional ByVal password As String = "workflows") As clsDBpreset
        Return New clsDBpreset With {.dbName = dsn.ToUpper, .dbDriver = DatabaseDriver.dbOdbc, .dbDSN = dsn,
                                     .dbUID = "workflows", .dbPWD = password, .dbDB = "workflows"}
    End Function

    ''' <summary>Runs act while a timer closes the connection test once it is done and any message
    ''' box; returns the message boxes' captions.</summary>
    Private Shared Function Closing(ByVal act As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each f As Form In Application.OpenForms
                                            If (TypeOf f Is frmDatabaseTest AndAlso CType(f, frmDatabaseTest).cmdClose.Enabled) OrElse f.GetType().Name.Contains("MessageBox") Then
                                                If Not TypeOf f Is frmDatabaseTest Then captions.Add(f.Text)
                                                f.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            closer.Start()
            act()
        End Using
        Return captions
    End Function

    ''' <summary>As the properties dialog's Test button does: the test form's four step labels.</summary>
    Private Shared Function ConnectionTest(ByVal lPreset As clsDBpreset) As String()
        Program.Forms.frmDatabaseProperties.Dispose()
        Program.Forms.frmDatabaseProperties.lDatabase = lPreset
        Program.Forms.frmDatabaseProperties.Show()
        Try
            ' The DSN list comes from the ODBC driver manager.
            Assert.Contains(lPreset.dbDSN, Program.Forms.frmDatabaseProperties.cmbDSN.Items.Cast(Of String)())
            Closing(Sub() Program.Forms.frmDatabaseProperties.cmdTest.PerformClick())
            Return {Program.Forms.frmDatabaseTest.lbl1.Text, Program.Forms.frmDatabaseTest.lbl2.Text, Program.Forms.frmDatabaseTest.lbl3.Text, Program.Forms.frmDatabaseTest.lbl4.Text}
        Finally
            Program.Forms.frmDatabaseProperties.Close()
        End Try
    End Function

    <Theory>
    <InlineData("WorkflowMariaDB")>
    <InlineData("WorkflowPostgreSQL")>
    Public Sub ConnectionTest_PassesEveryStep(ByVal dsn As String)
        Assert.Equal({"Connecting database: passed!", "CREATE TABLE test: passed!", "INSERT test: passed!", "DROP TABLE test: passed!"},
                     ConnectionTest(Preset(dsn)))
    End Sub

    <Fact>
    Public Sub ConnectionTest_ReportsARefusedLogin()
        Assert.Equal("Connecting database: failed!", ConnectionTest(Preset("WorkflowMariaDB", "wrong"))(0))
        Assert.Contains("Access denied", Program.Forms.frmDatabaseTest.ToolTip1.GetToolTip(Program.Forms.frmDatabaseTest.picw1))
    End Sub

    <Fact>
    Public Sub PresetProperties_OkAndTestStopAtATimeoutThatIsNoNumber()
        Dim lPreset As clsDBpreset = Preset("WorkflowMariaDB")
        Program.Forms.frmDatabaseProperties.Dispose()
        Program.Forms.frmDatabaseProperties.lDatabase = lPreset
        Program.Forms.frmDatabaseProperties.Show()
        Try
            With Program.Forms.frmDatabaseProperties
                .txtConnectionTimeout.Text = ""
                .txtQueryTimeout.Text = "5 min"
                Assert.Equal({"Invalid input"}, Closing(Sub() .cmdOk.PerformClick()))
                Assert.Equal({"Invalid input"}, Closing(Sub() .cmdTest.PerformClick()))
                ' The dialog stays open and keeps the preset it was given.
                Assert.Equal(DialogResult.None, .DialogResult)
                Assert.Same(lPreset, .lDatabase)
            End With
        Finally
            Program.Forms.frmDatabaseProperties.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("WorkflowMariaDB")>
    <InlineData("WorkflowPostgreSQL")>
    Public Sub QueryTool_RunsAnInsertAndASelect(ByVal dsn As String)
        Dim lPreset As clsDBpreset = Preset(dsn)
        gDatabasePresets = New Collection From {{lPreset, lPreset.dbName}}
        ' The table the statements work on, made through the preset's own connection.
        Dim db As New clsDatabase
        Assert.True(PresetOpenDatabase(lPreset, db), gDatabaseError)
        db.dbCON.Query("DROP TABLE QTEST")
        Assert.True(db.dbCON.Query("CREATE TABLE QTEST (id int, name varchar(20))"), db.dbCON.ErrorMessage)
        garrData = Nothing
        Program.Forms.frmCommandQueryDatabase.Dispose()
        Program.Forms.frmCommandQueryDatabase.Show()
        Try
            With Program.Forms.frmCommandQueryDatabase
                .cmbHandle.Text = lPreset.dbName
                ' The table list, read from the data source's catalog.
                Assert.Empty(Closing(Sub() .cmdGetDatabaseInfo.PerformClick()))
                Assert.Contains("qtest", .listTables.Items.Cast(Of String)().Select(Function(t) t.ToLower()))
                .txtInteractive.Text = "INSERT INTO QTEST (id, name) VALUES (7, 'seven');"
                Assert.Empty(Closing(Sub() .cmdRunQuery.PerformClick()))
                Assert.Equal("Records affected by query: 1", .tsPreviewInfo.Text)
                .txtInteractive.Text = "SELECT name FROM QTEST"
                Assert.Empty(Closing(Sub() .cmdRunQuery.PerformClick()))
                Assert.Equal("Result contains 1 records", .tsPreviewInfo.Text)
                Assert.Equal("seven", CStr(.gridPreview.Rows(0).Cells(0).Value))
            End With
        Finally
            Program.Forms.frmCommandQueryDatabase.Close()
            db.dbCON.Query("DROP TABLE QTEST")
            db.dbCON.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ServiceButton_StartsAndStopsDaemonInstance1()
        dInstance = "1"
        RefreshServiceStatus()
        Assert.True(Program.Forms.frmMain.tsMainService.Enabled)
        Assert.Equal("Start Service", Program.Forms.frmMain.tsMainService.ToolTipText)
        Try
            Program.Forms.frmMain.tsMainService.PerformClick()
            Assert.Equal("Stop Service", Program.Forms.frmMain.tsMainService.ToolTipText)
            Assert.Equal("St&op Service", Program.Forms.frmMain.mnuOptionsService.Text)
            Program.Forms.frmManageServices.Show()
            Assert.Equal("Running:fstp7d1", Program.Forms.frmManageServices.listServices.Items.Cast(Of LidorSystems.IntegralUI.Lists.ListBoxItem)().Single().TagString)
            Program.Forms.frmManageServices.Close()

            Program.Forms.frmMain.tsMainService.PerformClick()
            Assert.Equal("Start Service", Program.Forms.frmMain.tsMainService.ToolTipText)
        Finally
            ' Never leave the daemon running.
            Using sc As New ServiceController With {.ServiceName = "fstp7d1"}
                If sc.Status = ServiceControllerStatus.Running Then sc.Stop()
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub ServiceStatus_DisablesTheServiceItemsForAnInstanceNotInstalled()
        dInstance = "9"
        RefreshServiceStatus()
        Assert.False(Program.Forms.frmMain.tsMainService.Enabled)
        Assert.False(Program.Forms.frmMain.mnuOptionsService.Enabled)
    End Sub

End Class
