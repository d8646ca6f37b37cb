Imports System.Diagnostics
Imports System.Net.Sockets
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports RCserver

''' <summary>
''' Starts the remote-control server (fstp7drc.exe, beside the tests) as its README does, with an
''' accounts file in the form it reads (each line encrypted under its machine ID, each password under
''' the manager's key), and connects to it over .NET Remoting on 127.0.0.1, as a client does. The
''' server's ODBC data source is an SQLite file (unixODBC's SQLite3 driver) in its own odbc.ini.
''' </summary>
Public Class ServerFixture
    Implements IDisposable

    Public Const Session As String = "tests"
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "rcserver" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Server As IRCinterface.IRCinterface
    Private ReadOnly lProcess As Process

    Public Sub New()
        Directory.CreateDirectory(Work)
        File.WriteAllText(Path.Combine(Work, "odbc.ini"), "[RCtracking]" & vbLf & "Driver=SQLite3" & vbLf & "Database=" & Path.Combine(Work, "tracking.db") & vbLf)
        Environment.SetEnvironmentVariable("ODBCINI", Path.Combine(Work, "odbc.ini"))
        ' the shared ini beside the server: its tracking database preset (name;driver;mdb;dsn;uid;pwd;db;timeouts;description;server;flags)
        File.WriteAllText(Path.Combine(Dir, "fstp7shared.ini"), "[CONFIGURATION]" & vbCrLf & "[DBPresets]" & vbCrLf & "DB_LIST=RC Tracking;OdbcDriver;;RCtracking;;;;30;30;tracking;;False;False;False" & vbCrLf)
        File.WriteAllText(Path.Combine(Dir, "fstp7d1.ini"), "[CONFIGURATION]" & vbCrLf)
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
    Public Sub Daemon_service_starts_and_stops_and_its_status_follows()
        ' the daemon's program stands beside the server; a running one is reported once it has a program path
        Assert.True(server.RegistrySave(ServerFixture.Session, "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\BranoNix\FST-Pro Lite\1", "AppPath", f.Dir))
        Assert.Equal(1, server.numDaemons(ServerFixture.Session))
        Assert.Equal("2", server.ServiceStatus(ServerFixture.Session))
        Assert.True(server.StartService(ServerFixture.Session, 1))
        Try
            Assert.Equal("3", server.ServiceStatus(ServerFixture.Session))
            Assert.True(server.RestartService(ServerFixture.Session, 1))
            Assert.Equal("3", server.ServiceStatus(ServerFixture.Session))
        Finally
            Assert.True(server.StopService(ServerFixture.Session, 1))
        End Try
        Assert.Equal("2", server.ServiceStatus(ServerFixture.Session))
    End Sub

    <Fact>
    Public Sub Configuration_is_kept_encrypted_under_the_machine_ID_and_sent_back()
        Dim data As String = "[CONFIGURATION]" & vbCrLf & "LogDirectory=/tmp"
        Assert.True(server.SaveConfiguration(ServerFixture.Session, "Q09ORklH", data))
        Assert.Equal(data, DecryptString128Bit(server.DownloadConfiguration(ServerFixture.Session, "Q09ORklH"), server.eKey(ServerFixture.Session)))
        ' empty data keeps the file
        Assert.False(server.SaveConfiguration(ServerFixture.Session, "Q09ORklH", ""))
    End Sub

    <Fact>
    Public Sub Backups_roll_over_generations_and_keep_protected_ones()
        Dim backups As String = Path.Combine(f.Work, "backups")
        Assert.True(server.AutoBackup(ServerFixture.Session, backups, 3, True, "keep"))
        Assert.True(server.AutoBackup(ServerFixture.Session, backups, 3, False, "first"))
        Assert.True(server.AutoBackup(ServerFixture.Session, backups, 3, False, "second"))
        Dim lines() As String = server.GetBackupInfo(ServerFixture.Session, backups).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"DATAkeep", "#01", "00second", "01", "00first", "02"}, lines.SelectMany(Function(l) {l.Split(vbTab)(0), l.Split(vbTab)(2)}).ToArray())
        Assert.True(File.Exists(Path.Combine(backups, "02", "fstp7d1.ini")))
        Assert.True(File.Exists(Path.Combine(backups, "#01", "fstp7shared.ini")))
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
    Public Sub Text_database_schemas_are_listed_read_and_saved()
        File.WriteAllText(Path.Combine(f.Work, "Schema.ini"), "[orders.csv]" & vbCrLf & "ColNameHeader=True" & vbCrLf & "Format=Delimited(;)" & vbCrLf & "CharSet=ANSI" & vbCrLf &
                          "Col1=id Integer Width 10" & vbCrLf & "Col2=name Text" & vbCrLf & vbCrLf & "[QUERY1]" & vbCrLf)
        Assert.Equal("orders.csv;QUERY1;", server.GetSchemaEntries(ServerFixture.Session, f.Work))
        Assert.Equal("orderscsv;QUERY1;" & vbCrLf & "orderscsv" & vbCrLf & "Format=Delimited" & vbCrLf & "CharSet=ANSI" & vbCrLf & "Separator=';'" & vbCrLf &
                     "id Integer Width 10" & vbCrLf & "name Text Width 1" & vbCrLf & vbCrLf & "QUERY1" & vbCrLf & "Format=" & vbCrLf & "CharSet=" & vbCrLf & "Separator=''" & vbCrLf & vbCrLf,
                     server.LoadSchema(ServerFixture.Session, Path.Combine(f.Work, "Schema.ini")))

        Dim saved As String = Path.Combine(f.Work, "schema.inf")
        Assert.True(server.SaveSchema(ServerFixture.Session, saved, "orders" & Chr(5) & "CSV" & Chr(5) & "ANSI" & Chr(5) & ";" & Chr(3) & "id" & Chr(9) & "Integer" & Chr(9) & "10" & Chr(7) & Chr(1)))
        Assert.Equal("ENTRY: orders:" & vbLf & "FORMAT: CSV" & vbLf & "ENCODING: ANSI" & vbLf & "COLUMN1: id" & vbCrLf & "TYPE: Integer" & vbCrLf & "LEN: 10" & vbLf & vbLf, File.ReadAllText(saved))
        ' a size that is no number saves nothing
        Assert.False(server.SaveSchema(ServerFixture.Session, saved, "x" & Chr(5) & "CSV" & Chr(5) & "ANSI" & Chr(5) & ";" & Chr(3) & "id" & Chr(9) & "Integer" & Chr(9) & "ten"))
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
        Assert.Contains("RCtracking" & vbCrLf, server.GetDSNlist(ServerFixture.Session))
        Dim report As String = server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[RCtracking]|[]|[]|[", False)
        Assert.StartsWith(vbCrLf & "Connection Time: ", report)
        ' Mono's ODBC classes hold no schema metadata, so the schema step reports its error
        Assert.Contains(vbCrLf & "Schema Err:", report)
        Assert.DoesNotContain("Schema", server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[RCtracking]|[]|[]|[", True))
        Assert.StartsWith(vbCrLf & "Connect Err:", server.TestDatabase(ServerFixture.Session, "OdbcDriver]|[NoSuchSource]|[]|[]|[", False))
        ' an unknown kind of database is not tried
        Assert.Equal("", server.TestDatabase(ServerFixture.Session, "Paradox]|[x", False))
    End Sub

    <Fact>
    Public Sub Tracking_database_is_tested_and_its_tables_recreated()
        Assert.Equal("OK", server.TestTrackingDatabase(ServerFixture.Session))
        Using c As New Data.Odbc.OdbcConnection("DSN=RCtracking")
            c.Open()
            Call New Data.Odbc.OdbcCommand("CREATE TABLE groupdef (id integer)", c).ExecuteNonQuery()
            Assert.Equal("OK", server.RecreateTrackingTables(ServerFixture.Session))
            Assert.Equal(0L, CLng(New Data.Odbc.OdbcCommand("SELECT count(*) FROM sqlite_master WHERE name = 'groupdef'", c).ExecuteScalar()))
        End Using
    End Sub

End Class
