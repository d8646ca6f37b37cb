Imports System.Diagnostics
Imports System.Net.Sockets
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports RCserver

''' <summary>
''' Starts the remote-control server (fstp7drc.exe, beside the tests) as its README does, with an
''' accounts file in the form it reads (each line encrypted under its machine ID, each password under
''' the manager's key), and connects to it over .NET Remoting on 127.0.0.1, as a client does. Its
''' Config\ holds the ini files as the manager writes them (LF line ends under Mono), with the
''' database presets on MariaDB through the DSN WorkflowMariaDB that .ci/run writes to /etc/odbc.ini.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Public Const Session As String = "tests"
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "rcserver" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Config As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Config")
    Public Const Odbc As String = "DSN=WorkflowMariaDB;Uid=workflows;Pwd=workflows;Database=workflows"
    Public ReadOnly Server As IRCinterface.IRCinterface
    Private ReadOnly lProcess As Process

    Public Sub New()
        Directory.CreateDirectory(Work)
        Directory.CreateDirectory(Config)
        ' the pairing tables and two presets (name, driver, mdb, dsn, uid, pwd, db, timeouts, description, server, flags)
        File.WriteAllText(Path.Combine(Config, "fstp7shared.ini"), String.Join(vbLf, ";", "[CONFIGURATION]", "LogDirectory=", "Pairing=1", "PairedDaemons=1",
            "PairedHashingTable=rchashing", "PairedPartnerTable=rcpartner", "PairedFailOption=optionStop", "PairedRestartDelay=60", "[DATABASES]",
            "Database=RC Tracking}|{ODBC}|{}|{WorkflowMariaDB}|{workflows}|{workflows}|{workflows}|{30}|{30}|{tracking}|{}|{0}|{0}|{0",
            "Database=ClientDatabase}|{ODBC}|{}|{WorkflowMariaDB}|{workflows}|{workflows}|{workflows}|{30}|{30}|{pairing}|{}|{0}|{0}|{0", ""))
        File.WriteAllText(Path.Combine(Config, "fstp7d1.ini"), "[CONFIGURATION]" & vbLf & "Revision=1" & vbLf)
        ' one line per account: User, enabled, name, password (under the manager's key), description, programs, rights
        File.WriteAllText(Path.Combine(Dir, "accounts.incite"), String.Join(vbCrLf,
            EncryptString128Bit("User" & vbTab & "True" & vbTab & "admin" & vbTab & EncryptString128Bit("secret", modLicense.LicenseMachineId) & vbTab & "Administrator" & vbTab & "1,RCServer" & vbTab & "1001000000", GetMachineID()),
            EncryptString128Bit("User" & vbTab & "True" & vbTab & "viewer" & vbTab & EncryptString128Bit("secret", modLicense.LicenseMachineId) & vbTab & "Daemons only" & vbTab & "1" & vbTab & "0000000000", GetMachineID())))
        Dim info As New ProcessStartInfo("mono", "fstp7drc.exe") With {.WorkingDirectory = Dir, .UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        lProcess = Process.Start(info)
        If ChannelServices.GetChannel("tcp") Is Nothing Then ChannelServices.RegisterChannel(New TcpClientChannel(), False)
        Server = CType(Activator.GetObject(GetType(IRCinterface.IRCinterface), "tcp://127.0.0.1:" & New ProductInfo().RemoteControlPort & "/RCserver"), IRCinterface.IRCinterface)
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", CInt(New ProductInfo().RemoteControlPort))
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(200)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not lProcess.HasExited Then lProcess.Kill()
        Directory.Delete(Work, True)
    End Sub
End Class

Public Class RCserverTests
    Implements IClassFixture(Of ServerFixture)

    Private ReadOnly f As ServerFixture
    Private ReadOnly server As IRCinterface.IRCinterface

    Public Sub New(ByVal fixture As ServerFixture)
        f = fixture
        server = fixture.Server
        Assert.True(server.RequestLogon(ServerFixture.Session, "admin", "secret"))
    End Sub

    <Fact>
    Public Sub Logon_gives_the_account_its_rights_and_logoff_ends_the_session()
        Assert.True(server.ClientVerified(ServerFixture.Session))
        Dim rights As String = server.Account(ServerFixture.Session)
        Assert.StartsWith("1,RCServer", rights)
        Assert.Contains("Administrator", rights)
        Assert.Contains(", Enabled", rights)
        Assert.Equal(GetMachineID(), server.eKey(ServerFixture.Session))

        server.RequestLogoff(ServerFixture.Session)
        Assert.False(server.ClientVerified(ServerFixture.Session))
        ' a session that is not logged on gets nothing
        Assert.Equal("", server.eKey(ServerFixture.Session))
        Assert.Equal("", server.Account(ServerFixture.Session))
    End Sub

    <Theory>
    <InlineData("admin", "wrong")>
    <InlineData("viewer", "secret")>
    <InlineData("nobody", "secret")>
    <InlineData("admin", "")>
    Public Sub Logon_refuses_a_wrong_password_an_account_not_for_this_server_and_an_unknown_user(ByVal user As String, ByVal password As String)
        Assert.False(server.RequestLogon("other", user, password))
        Assert.False(server.ClientVerified("other"))
    End Sub

    <Fact>
    Public Sub Daemon_service_starts_and_stops()
        ' the daemon's program (fstp7d1.exe) stands beside the server, as a service the stand-in runs with its pid file there
        Dim pid As String = Path.Combine(f.Dir, "fstp7d1.pid")
        Assert.Equal(1, server.numDaemons(ServerFixture.Session))
        Assert.Equal("2", server.ServiceStatus(ServerFixture.Session))
        Assert.True(server.StartService(ServerFixture.Session, 1))
        Try
            Assert.True(server.RestartService(ServerFixture.Session, 1))
            Assert.False(Process.GetProcessById(CInt(File.ReadAllText(pid).Trim())).HasExited)
        Finally
            Assert.True(server.StopService(ServerFixture.Session, 1))
        End Try
    End Sub

    <Fact>
    Public Sub Backups_roll_the_managers_ini_files_over_three_generations_and_one_is_restored_into_Config()
        Dim backups As String = Path.Combine(f.Work, "backups")
        Dim ini As String = Path.Combine(f.Config, "fstp7d1.ini")
        For Each revision As String In {"2", "3", "4", "5"}
            File.WriteAllText(ini, "[CONFIGURATION]" & vbLf & "Revision=" & revision & vbLf)
            Assert.True(server.AutoBackup(ServerFixture.Session, backups, 3, False, "revision " & revision))
        Next
        File.WriteAllText(ini, "[CONFIGURATION]" & vbLf & "Revision=6" & vbLf)
        Assert.True(server.AutoBackup(ServerFixture.Session, backups, 3, True, "keep"))
        ' the newest three regular generations in 01 to 03 (revision 2 rolled out), the protected one, made last, in #01
        Dim lines() As String = server.GetBackupInfo(ServerFixture.Session, backups).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"DATAkeep", "#01", "00revision 5", "01", "00revision 4", "02", "00revision 3", "03"}, lines.SelectMany(Function(l) {l.Split(vbTab)(0), l.Split(vbTab)(2)}).ToArray())
        Assert.Contains("Revision=6", File.ReadAllText(Path.Combine(backups, "#01", "fstp7d1.ini")))
        Assert.Equal(File.ReadAllText(Path.Combine(f.Config, "fstp7shared.ini")), File.ReadAllText(Path.Combine(backups, "03", "fstp7shared.ini")))

        Assert.True(server.BackupRestore(ServerFixture.Session, Path.Combine(backups, "03")))
        Assert.Equal("[CONFIGURATION]" & vbLf & "Revision=3" & vbLf, File.ReadAllText(ini))
        Assert.True(server.BackupDelete(ServerFixture.Session, Path.Combine(backups, "#01")))
        Assert.DoesNotContain("keep", server.GetBackupInfo(ServerFixture.Session, backups))
    End Sub

    <Fact>
    Public Sub Log_tail_is_sent_once_until_the_file_changes()
        Dim log As String = Path.Combine(f.Work, "All.log")
        File.WriteAllText(log, "first line" & vbLf & "second line" & vbLf)
        Assert.Equal("second line" & vbLf, server.GetLog(ServerFixture.Session, log, 15, False))
        Assert.Equal("0", server.GetLog(ServerFixture.Session, log, 15, False))
        Assert.Equal("first line" & vbLf & "second line" & vbLf, server.GetLog(ServerFixture.Session, log, 100, True))
        Assert.Equal("", server.GetLog(ServerFixture.Session, log & ".missing", 100, True))
    End Sub

    <Fact>
    Public Sub A_schema_saved_by_SaveSchema_is_listed_and_read_back_by_LoadSchema()
        Dim schema As String = Path.Combine(f.Work, "Schema.ini")
        ' entries by Chr(1), header from columns by Chr(3), header fields by Chr(5), columns by Chr(7), column fields by Chr(9)
        Assert.True(server.SaveSchema(ServerFixture.Session, schema, "orders" & Chr(5) & "Delimited" & Chr(5) & "ANSI" & Chr(5) & ";" & Chr(3) & "id" & Chr(9) & "Integer" & Chr(9) & "10" & Chr(7) &
                                      "name" & Chr(9) & "Text" & Chr(9) & "40" & Chr(1) & "codes" & Chr(5) & "FixedLength" & Chr(5) & "OEM" & Chr(5) & "" & Chr(3) & "code" & Chr(9) & "Char" & Chr(9) & "5"))
        Assert.Equal("orders;codes;", server.GetSchemaEntries(ServerFixture.Session, f.Work))
        Assert.Equal("orders;codes;" & vbCrLf & "orders" & vbCrLf & "Format=Delimited" & vbCrLf & "CharSet=ANSI" & vbCrLf & "Separator=';'" & vbCrLf & "id Integer Width 10" & vbCrLf & "name Text Width 40" & vbCrLf & vbCrLf &
                     "codes" & vbCrLf & "Format=FixedLength" & vbCrLf & "CharSet=OEM" & vbCrLf & "Separator=''" & vbCrLf & "code Char Width 5" & vbCrLf & vbCrLf,
                     server.LoadSchema(ServerFixture.Session, schema))
        ' a size that is no number saves nothing
        Assert.False(server.SaveSchema(ServerFixture.Session, schema, "x" & Chr(5) & "CSV" & Chr(5) & "ANSI" & Chr(5) & ";" & Chr(3) & "id" & Chr(9) & "Integer" & Chr(9) & "ten"))
        Assert.StartsWith("orders;codes;", server.LoadSchema(ServerFixture.Session, schema))
    End Sub

    <Fact>
    Public Sub Registry_values_statistics_and_admin_password_are_read_and_written()
        Assert.True(server.RegistrySave(ServerFixture.Session, "HKEY_LOCAL_MACHINE\SOFTWARE\BranoNix\FST-Pro Lite\1", "Statistics", "runs=3"))
        Assert.Equal("runs=3", server.GetStatistics(ServerFixture.Session, 1))
        Assert.Equal("runs=3", server.RegistryLoad(ServerFixture.Session, "SOFTWARE\BranoNix\FST-Pro Lite\1", "Statistics"))
        Assert.Equal("", server.GetStatistics(ServerFixture.Session, 9))

        Assert.True(server.SetAdminPassword(ServerFixture.Session, "letmein"))
        Assert.Equal("letmein", DecryptString128Bit(server.GetAdminPassword(ServerFixture.Session), "nK3vF-Xmm!@mJ6Bj" & server.eKey(ServerFixture.Session)))
    End Sub

    <Fact>
    Public Sub IP_list_holds_this_machines_IPv4_addresses()
        Dim list As Collection = server.GetIPlist(ServerFixture.Session)
        Assert.NotEmpty(list.Cast(Of String)())
        Assert.All(list.Cast(Of String)(), Sub(ip) Assert.Equal(Net.Sockets.AddressFamily.InterNetwork, Net.IPAddress.Parse(ip).AddressFamily))
    End Sub

    <Fact>
    Public Sub Data_sources_are_listed_and_a_connection_is_tested()
        Assert.Contains("WorkflowMariaDB" & vbCrLf, server.GetDSNlist(ServerFixture.Session))
        Dim report As String = server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[WorkflowMariaDB]|[workflows]|[workflows]|[workflows", False)
        Assert.StartsWith(vbCrLf & "Connection Time: ", report)
        ' Mono's ODBC classes hold no schema metadata, so the schema step reports its error
        Assert.Contains(vbCrLf & "Schema Err:", report)
        Assert.DoesNotContain("Schema", server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[WorkflowMariaDB]|[workflows]|[workflows]|[workflows", True))
        Assert.StartsWith(vbCrLf & "Connect Err:", server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[NoSuchSource]|[]|[]|[", False))
        ' an unknown kind of database is not tried
        Assert.Equal("", server.TestDatabase(ServerFixture.Session, "Paradox]|[x", False))
    End Sub

    ''' <summary>Runs one statement on the MariaDB database, its values as parameters; the first value of the result.</summary>
    Private Shared Function Sql(ByVal statement As String, ParamArray values() As Object) As Object
        Using c As New Data.Odbc.OdbcConnection(ServerFixture.Odbc), command As New Data.Odbc.OdbcCommand(statement, c)
            c.Open()
            For Each value As Object In values
                command.Parameters.AddWithValue("?", value)
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub Presets_saved_by_the_manager_are_found_by_TestTrackingDatabase_and_PairingSaveTest()
        Assert.Equal("OK", server.TestTrackingDatabase(ServerFixture.Session))
        ' the preset ClientDatabase and the pairing tables named in Config\fstp7shared.ini
        Const Report As String = "Validating Main Database -------------------------------------------" & vbCrLf & vbTab
        Sql("DROP TABLE IF EXISTS rchashing, rcpartner")
        Assert.Equal(Report & "Creating Data Table(rchashing)", server.PairingSaveTest(ServerFixture.Session))
        Sql("CREATE TABLE rchashing (strHash char(50), strServer char(50), strInstance char(2))")
        Sql("CREATE TABLE rcpartner (strServer char(50), strInstance char(2))")
        Try
            Assert.Equal(Report & "Table Found" & vbTab & "Table Found", server.PairingSaveTest(ServerFixture.Session))
        Finally
            Sql("DROP TABLE rchashing, rcpartner")
        End Try
    End Sub

    <Fact>
    Public Sub Tracking_groups_flows_and_steps_are_added_edited_and_removed_in_the_tracking_database()
        ' the tables as the calls' SQL names them; no statement of the program creates them
        Dim tables() As String = {"groupdef (groupName varchar(50), description varchar(100), timestamp datetime)", "aircraftdef (groupName varchar(50))", "oldaircraftdef (groupName varchar(50))",
                                  "RCCONF_TRACKFLOWS (GROUPNAME varchar(50), FLOWNAME varchar(50), FLOWDESCRIPTION varchar(100), STEPS int, ENABLED int, DELETEJOBS int, LASTDELETED datetime)",
                                  "stepstatus (`group` varchar(50), flow varchar(50), stepnumber int, datetime varchar(30), ws varchar(50))", "tracking (`group` varchar(50), flow varchar(50), stepNumber int)"}
        For Each table As String In tables
            Sql("DROP TABLE IF EXISTS " & table.Split(" "c)(0))
            Sql("CREATE TABLE " & table)
        Next
        Try
            ' the calls put group, flow and step values into their SQL as they come, so a client sends SQL literals; TrackingFlowAdd quotes its own
            Assert.Equal("OK", server.TrackingGroupAdd(ServerFixture.Session, "'Orders'", "'Orders placed'"))
            Assert.Equal("OK", server.TrackingGroupEdit(ServerFixture.Session, "'Orders'", "'Sales'", "'Sales orders'"))
            Assert.Equal("Sales orders", Sql("SELECT description FROM groupdef WHERE groupName = ?", "Sales"))
            Assert.Equal("OK", server.TrackingFlowAdd(ServerFixture.Session, "Sales", "Invoice", "Invoice run", 3, True, False))
            Assert.Equal("Tracking flow modified", server.TrackingFlowEdit(ServerFixture.Session, "'Sales'", "'Invoice'", "'Invoices'", "'Monthly'", 4, False, True))
            Assert.Equal(4, CInt(Sql("SELECT STEPS FROM RCCONF_TRACKFLOWS WHERE GROUPNAME = ? AND FLOWNAME = ? AND ENABLED = 0", "Sales", "Invoices")))
            Assert.Equal("OK", server.TrackingSaveSteps(ServerFixture.Session, "'Sales'", "'Invoices'", "1" & vbTab & "'2024-01-02 10:00'" & vbCrLf))
            Assert.Equal("OK", server.TrackingSaveSteps(ServerFixture.Session, "'Sales'", "'Invoices'", "1" & vbTab & "'2024-01-03 11:00'" & vbCrLf))
            Assert.Equal("1 2024-01-03 11:00", Sql("SELECT CONCAT(COUNT(*), ' ', MAX(datetime)) FROM stepstatus WHERE `group` = ? AND flow = ? AND stepnumber = 1", "Sales", "Invoices"))
            Sql("INSERT INTO tracking VALUES (?, ?, 1)", "Sales", "Invoices")
            Assert.Equal("", server.TrackingStepRemove(ServerFixture.Session, "'Sales'", "'Invoices'", 1))
            Assert.Equal("Tracking flow removed", server.TrackingFlowRemove(ServerFixture.Session, "'Sales'", "'Invoices'"))
            Assert.Equal("", server.TrackingGroupRemove(ServerFixture.Session, "'Sales'"))
            Assert.Equal(0L, CLng(Sql("SELECT (SELECT COUNT(*) FROM groupdef) + (SELECT COUNT(*) FROM RCCONF_TRACKFLOWS) + (SELECT COUNT(*) FROM tracking)")))
            ' RecreateTrackingTables drops the group tables and, with no create statements, leaves them dropped
            Assert.Equal("OK", server.RecreateTrackingTables(ServerFixture.Session))
            Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = ?", "groupdef")))
        Finally
            For Each table As String In tables
                Sql("DROP TABLE IF EXISTS " & table.Split(" "c)(0))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub Tracking_group_edit_and_remove_give_back_the_error_of_a_statement_that_fails()
        ' oldaircraftdef is missing, so the last statement of each call fails after the others have run
        Dim tables() As String = {"groupdef (groupName varchar(50), description varchar(100), timestamp datetime)", "aircraftdef (groupName varchar(50))"}
        Sql("DROP TABLE IF EXISTS oldaircraftdef")
        For Each table As String In tables
            Sql("DROP TABLE IF EXISTS " & table.Split(" "c)(0))
            Sql("CREATE TABLE " & table)
        Next
        Try
            Assert.Contains("oldaircraftdef", server.TrackingGroupEdit(ServerFixture.Session, "'Orders'", "'Sales'", "'Sales orders'"))
            Assert.Contains("oldaircraftdef", server.TrackingGroupRemove(ServerFixture.Session, "'Sales'"))
        Finally
            For Each table As String In tables
                Sql("DROP TABLE IF EXISTS " & table.Split(" "c)(0))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub EncryptData_returns_data_that_myEncryption_decrypts_back()
        Dim encrypted As String = server.EncryptData(ServerFixture.Session, "payroll]|[secret")
        Assert.NotEqual("payroll]|[secret", encrypted)
        Assert.Equal("payroll]|[secret", New myCrypto.myEncryption().DecryptData(encrypted))
        Assert.Equal("", server.EncryptData("other", "payroll"))
    End Sub

End Class
