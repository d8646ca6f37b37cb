' The SOCKS listener (fstp7dwd.exe) run as its service would run it, with its address and port in
' the registry (HKLM\SOFTWARE\BranoNix\FST-Pro Lite, Path and Port), and a client on this machine.
' Needs a display (xvfb-run).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Fstp7dwdTests
    Implements IDisposable

    Private ReadOnly proxyPort As Integer = FreePort()
    Private ReadOnly proxy As Process

    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub New()
        Dim exeDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim log As String = Path.Combine(exeDir, "fstp7dwd.log")
        File.Delete(log)
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\BranoNix\FST-Pro Lite")
            key.SetValue("Path", "127.0.0.1")
            key.SetValue("Port", proxyPort.ToString)
        End Using
        proxy = Process.Start(New ProcessStartInfo("mono", "fstp7dwd.exe") With {.WorkingDirectory = exeDir, .UseShellExecute = False})
        Dim started As Date = Now
        Do Until (File.Exists(log) AndAlso File.ReadAllText(log).Contains("SOCKS proxy listening for connections at 127.0.0.1 on port " & proxyPort)) OrElse (Now - started).TotalSeconds > 30
            Thread.Sleep(200)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        proxy.Kill()
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\BranoNix\FST-Pro Lite", True)
            key.DeleteValue("Path")
            key.DeleteValue("Port")
        End Using
    End Sub

    ''' <summary>A SOCKS 5 CONNECT to 127.0.0.1:port through the proxy: the reply code and what the target sent.</summary>
    Private Function Connect(ByVal port As Integer) As String
        Using client As New TcpClient("127.0.0.1", proxyPort), s As NetworkStream = client.GetStream()
            s.Write({5, 1, 0}, 0, 3)
            Dim buffer(63) As Byte
            s.Read(buffer, 0, 2)
            Assert.Equal("5 0", buffer(0) & " " & buffer(1))
            s.Write({5, 1, 0, 1, 127, 0, 0, 1, CByte(port \ 256), CByte(port Mod 256)}, 0, 10)
            Dim n As Integer = 0
            Do
                Dim r As Integer = s.Read(buffer, n, buffer.Length - n)
                If r = 0 Then Exit Do
                n += r
            Loop
            Return buffer(1) & ":" & Text.Encoding.ASCII.GetString(buffer, 10, Math.Max(n - 10, 0))
        End Using
    End Function

    <Fact>
    Public Sub Client_IsRelayedToTheTargetItAsksFor()
        Dim target As New TcpListener(IPAddress.Loopback, 0)
        target.Start()
        Dim serve As New Thread(Sub()
                                    Using c As TcpClient = target.AcceptTcpClient()
                                        c.GetStream().Write(Text.Encoding.ASCII.GetBytes("hello"), 0, 5)
                                    End Using
                                End Sub)
        serve.Start()
        Assert.Equal("0:hello", Connect(CType(target.LocalEndpoint, IPEndPoint).Port))
        target.Stop()
    End Sub

    <Fact>
    Public Sub RefusedTarget_IsReportedAndTheNextClientIsServed()
        Dim closed As Integer = FreePort()
        Assert.Equal("5:", Connect(closed))
        Assert.Equal("5:", Connect(closed))
    End Sub

End Class

' The listener's ODBC connection, made as its status pass makes it; its driver is not installed here.
Public Class Fstp7dwdDatabaseTests

    <Fact>
    Public Sub PasswordWithSemicolon_ReachesTheDriver()
        Dim db As New fstp7dwd.DatabaseODBC With {.DataSource = "127.0.0.1", .Username = "workflows", .Password = "pa;ss"}
        Assert.False(db.Open())
        Assert.Contains("Microsoft ODBC for Oracle", db.ErrorMessage)
    End Sub

End Class
