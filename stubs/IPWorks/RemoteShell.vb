' Stand-in for the remote-shell components of nsoftware IPWorks (nsoftware.IPWorks.Rexec, Rshell and Rcp),
' with only the members the parts call. Each speaks its BSD protocol over a direct TCP connection: rexec
' (port 512), rsh (port 514, from a reserved local port) and rcp (its copy protocol over rsh), or the port that
' RemoteHost names ("host:port"). Standard error comes back on a second connection that the server opens.
' Connections through a firewall or proxy are not made: a FirewallType other than fwNone is refused.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Tasks

Namespace nsoftware.IPWorks

    Public Enum FirewallTypes
        fwNone = 0
        fwTunnel = 1
        fwSOCKS4 = 2
        fwSOCKS5 = 3
    End Enum

    Public Class Firewall
        Public Property AutoDetect() As Boolean
        Public Property FirewallType() As FirewallTypes = FirewallTypes.fwNone
        Public Property Host() As String = ""
        Public Property Port() As Integer
        Public Property User() As String = ""
        Public Property Password() As String = ""
    End Class

    Public Enum RcpProtocols
        rpNone = 0
        rpHTTP = 1
    End Enum

    ''' <summary>The connection and the exchange the three protocols share.</summary>
    Friend Module RemoteShellProtocol

        Friend Const RexecPort As Integer = 512
        Friend Const RshPort As Integer = 514

        ''' <summary>Connects to host:port. With reserved set (rsh), the local port is taken from 1023 down
        ''' to 512, as rshd requires; otherwise localPort (0: any).</summary>
        Friend Function Open(ByVal host As String, ByVal port As Integer, ByVal localPort As Integer, ByVal reserved As Boolean,
                             ByVal timeout As Integer, ByVal fw As Firewall) As TcpClient
            If fw IsNot Nothing AndAlso fw.FirewallType <> FirewallTypes.fwNone Then
                Throw New NotSupportedException("Connections through a firewall (" & fw.FirewallType.ToString & ") are not made here.")
            End If
            Dim address As IPAddress = Dns.GetHostAddresses(HostOf(host)).First(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
            Dim ports As IEnumerable(Of Integer) = If(reserved AndAlso localPort = 0, Enumerable.Range(512, 512).Reverse, {localPort})
            Dim lastError As Exception = Nothing
            For Each p As Integer In ports
                Dim client As TcpClient = Nothing
                Try
                    client = New TcpClient(New IPEndPoint(IPAddress.Any, p))
                    If timeout > 0 Then
                        client.ReceiveTimeout = timeout * 1000
                        client.SendTimeout = timeout * 1000
                    End If
                    client.Connect(address, PortOf(host, port))
                    Return client
                Catch ex As SocketException
                    If client IsNot Nothing Then client.Close()
                    lastError = ex
                End Try
            Next
            Throw lastError
        End Function

        Friend Sub SendZ(ByVal stream As Stream, ByVal text As String)
            Dim bytes() As Byte = Encoding.UTF8.GetBytes(text & ChrW(0))
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        ''' <summary>Reads the server's answer byte: 0 goes on, anything else throws with the message after it.</summary>
        Friend Sub ReadStatus(ByVal stream As Stream)
            Dim b As Integer = stream.ReadByte
            If b = 0 Then Return
            If b < 0 Then Throw New IOException("The server closed the connection.")
            Throw New IOException("The server refused: " & ReadLine(stream))
        End Sub

        Friend Function ReadLine(ByVal stream As Stream) As String
            Dim bytes As New List(Of Byte)
            Do
                Dim b As Integer = stream.ReadByte
                If b < 0 OrElse b = 10 Then Exit Do
                bytes.Add(CByte(b))
            Loop
            Return Encoding.UTF8.GetString(bytes.ToArray).TrimEnd(ChrW(13))
        End Function

        ''' <summary>Hands the output on line by line (text, True) until the server closes; a last piece
        ''' without a line end comes as (text, False).</summary>
        Friend Sub ReadOutput(ByVal stream As Stream, ByVal output As Action(Of String, Boolean))
            Dim line As New List(Of Byte)
            Dim buffer(4095) As Byte
            Do
                Dim n As Integer = stream.Read(buffer, 0, buffer.Length)
                If n <= 0 Then Exit Do
                For i As Integer = 0 To n - 1
                    If buffer(i) = 10 Then
                        output(Encoding.UTF8.GetString(line.ToArray).TrimEnd(ChrW(13)), True)
                        line.Clear()
                    Else
                        line.Add(buffer(i))
                    End If
                Next
            Loop
            If line.Count > 0 Then output(Encoding.UTF8.GetString(line.ToArray), False)
        End Sub

        ''' <summary>Listens for the connection on which the server sends standard error; its port goes first.
        ''' With reserved set (rsh) the port is one of 512-1023, as rshd requires.</summary>
        Friend Function ErrorChannel(ByVal reserved As Boolean) As TcpListener
            Dim lastError As Exception = Nothing
            For Each p As Integer In If(reserved, Enumerable.Range(512, 512).Reverse, {0})
                Dim listener As New TcpListener(IPAddress.Any, p)
                Try
                    listener.Start()
                    Return listener
                Catch ex As SocketException
                    lastError = ex
                End Try
            Next
            Throw lastError
        End Function

        ''' <summary>Hands on the output of a started command (as ReadOutput), then its standard error, read
        ''' meanwhile from the connection the server opened to errors (waiting at most timeout seconds).</summary>
        Friend Sub ReadOutputAndErrors(ByVal stream As Stream, ByVal errors As TcpListener, ByVal timeout As Integer,
                                       ByVal output As Action(Of String, Boolean), ByVal errorOutput As Action(Of String, Boolean))
            Dim lines As Task(Of List(Of Tuple(Of String, Boolean))) =
                Task.Run(Function()
                             Dim read As New List(Of Tuple(Of String, Boolean))
                             Using c As TcpClient = errors.AcceptTcpClient
                                 ReadOutput(c.GetStream, Sub(t, eol) read.Add(Tuple.Create(t, eol)))
                             End Using
                             Return read
                         End Function)
            ReadOutput(stream, output)
            If lines.Wait(If(timeout > 0, timeout * 1000, -1)) Then
                For Each line As Tuple(Of String, Boolean) In lines.Result
                    errorOutput(line.Item1, line.Item2)
                Next
            End If
        End Sub

        ''' <summary>Starts command over rsh as remoteUser and returns the open connection; with errors set,
        ''' standard error goes to that listener's port.</summary>
        Friend Function StartRsh(ByVal host As String, ByVal localPort As Integer, ByVal timeout As Integer, ByVal fw As Firewall,
                                 ByVal remoteUser As String, ByVal command As String, Optional ByVal errors As TcpListener = Nothing) As TcpClient
            Dim client As TcpClient = Open(host, RshPort, localPort, True, timeout, fw)
            Dim stream As NetworkStream = client.GetStream
            SendZ(stream, If(errors Is Nothing, "", CType(errors.LocalEndpoint, IPEndPoint).Port.ToString))
            SendZ(stream, Environment.UserName)
            SendZ(stream, If(remoteUser = "", Environment.UserName, remoteUser))
            SendZ(stream, command)
            ReadStatus(stream)
            Return client
        End Function

    End Module

    Public Class RexecStdoutEventArgs
        Inherits EventArgs
        Public Sub New(ByVal text As String, ByVal eol As Boolean)
            Me.Text = text
            Me.EOL = eol
        End Sub
        Public ReadOnly Property Text() As String
        Public ReadOnly Property EOL() As Boolean
    End Class

    Public Class RexecStderrEventArgs
        Inherits RexecStdoutEventArgs
        Public Sub New(ByVal text As String, ByVal eol As Boolean)
            MyBase.New(text, eol)
        End Sub
    End Class

    Public Class RexecDisconnectedEventArgs
        Inherits EventArgs
    End Class

    Public Class Rexec

        Private ReadOnly lSettings As New Settings

        Public Event OnStdout As EventHandler(Of RexecStdoutEventArgs)
        Public Event OnStderr As EventHandler(Of RexecStderrEventArgs)
        Public Event OnDisconnected As EventHandler(Of RexecDisconnectedEventArgs)

        Public ReadOnly Property Firewall() As New Firewall
        Public Property LocalPort() As Integer
        Public Property RemoteHost() As String = ""
        Public Property RemoteUser() As String = ""
        Public Property RemotePassword() As String = ""
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        ''' <summary>Runs command; its output comes through OnStdout, then its standard error through
        ''' OnStderr, and OnDisconnected follows when the server closes.</summary>
        Public Sub Execute(ByVal command As String)
            Dim errors As TcpListener = RemoteShellProtocol.ErrorChannel(False)
            Try
                Using client As TcpClient = RemoteShellProtocol.Open(RemoteHost, RemoteShellProtocol.RexecPort, LocalPort, False, Timeout, Firewall)
                    Dim stream As NetworkStream = client.GetStream
                    RemoteShellProtocol.SendZ(stream, CType(errors.LocalEndpoint, IPEndPoint).Port.ToString)
                    RemoteShellProtocol.SendZ(stream, RemoteUser)
                    RemoteShellProtocol.SendZ(stream, RemotePassword)
                    RemoteShellProtocol.SendZ(stream, command)
                    RemoteShellProtocol.ReadStatus(stream)
                    RemoteShellProtocol.ReadOutputAndErrors(stream, errors, Timeout,
                        Sub(t, eol) RaiseEvent OnStdout(Me, New RexecStdoutEventArgs(t, eol)),
                        Sub(t, eol) RaiseEvent OnStderr(Me, New RexecStderrEventArgs(t, eol)))
                End Using
            Finally
                errors.Stop()
            End Try
            RaiseEvent OnDisconnected(Me, New RexecDisconnectedEventArgs)
        End Sub

    End Class

    Public Class RshellStdoutEventArgs
        Inherits EventArgs
        Public Sub New(ByVal text As String, ByVal eol As Boolean)
            Me.Text = text
            Me.EOL = eol
        End Sub
        Public ReadOnly Property Text() As String
        Public ReadOnly Property EOL() As Boolean
    End Class

    Public Class RshellStderrEventArgs
        Inherits RshellStdoutEventArgs
        Public Sub New(ByVal text As String, ByVal eol As Boolean)
            MyBase.New(text, eol)
        End Sub
    End Class

    Public Class RshellDisconnectedEventArgs
        Inherits EventArgs
    End Class

    Public Class Rshell

        Private ReadOnly lSettings As New Settings

        Public Event OnStdout As EventHandler(Of RshellStdoutEventArgs)
        Public Event OnStderr As EventHandler(Of RshellStderrEventArgs)
        Public Event OnDisconnected As EventHandler(Of RshellDisconnectedEventArgs)

        Public ReadOnly Property Firewall() As New Firewall
        ''' <summary>0: a free reserved port (512-1023), as rshd requires.</summary>
        Public Property LocalPort() As Integer
        Public Property RemoteHost() As String = ""
        Public Property RemoteUser() As String = ""
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        ''' <summary>Runs command; its output comes through OnStdout, then its standard error through
        ''' OnStderr, and OnDisconnected follows when the server closes.</summary>
        Public Sub Execute(ByVal command As String)
            Dim errors As TcpListener = RemoteShellProtocol.ErrorChannel(True)
            Try
                Using client As TcpClient = RemoteShellProtocol.StartRsh(RemoteHost, LocalPort, Timeout, Firewall, RemoteUser, command, errors)
                    RemoteShellProtocol.ReadOutputAndErrors(client.GetStream, errors, Timeout,
                        Sub(t, eol) RaiseEvent OnStdout(Me, New RshellStdoutEventArgs(t, eol)),
                        Sub(t, eol) RaiseEvent OnStderr(Me, New RshellStderrEventArgs(t, eol)))
                End Using
            Finally
                errors.Stop()
            End Try
            RaiseEvent OnDisconnected(Me, New RshellDisconnectedEventArgs)
        End Sub

    End Class

    Public Class Rcp

        Private ReadOnly lSettings As New Settings

        Public ReadOnly Property Firewall() As New Firewall
        ''' <summary>0: a free reserved port (512-1023), as rshd requires.</summary>
        Public Property LocalPort() As Integer
        Public Property RemoteHost() As String = ""
        Public Property LocalFile() As String = ""
        Public Property RemoteFile() As String = ""
        Public Property Protocol() As RcpProtocols = RcpProtocols.rpNone
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60
        ''' <summary>The remote account; rsh asks no password, so Password is kept and not sent.</summary>
        Public Property User() As String = ""
        Public Property Password() As String = ""

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        Private Function Start(ByVal mode As String) As TcpClient
            If Protocol <> RcpProtocols.rpNone Then Throw New NotSupportedException("Only the rsh-based rcp protocol is spoken here.")
            Return RemoteShellProtocol.StartRsh(RemoteHost, LocalPort, Timeout, Firewall, User, "rcp " & mode & " " & RemoteFile)
        End Function

        ''' <summary>Copies RemoteFile to LocalFile.</summary>
        Public Sub GetFile()
            Using client As TcpClient = Start("-f")
                Dim stream As NetworkStream = client.GetStream
                stream.WriteByte(0)
                Dim header As String
                Do
                    Dim kind As Integer = stream.ReadByte
                    If kind = 1 OrElse kind = 2 Then Throw New IOException("rcp: " & RemoteShellProtocol.ReadLine(stream))
                    If kind < 0 Then Throw New IOException("The server closed the connection.")
                    header = ChrW(kind) & RemoteShellProtocol.ReadLine(stream)
                    ' Time stamps ("T...") are acknowledged and passed over.
                    If header.StartsWith("C") Then Exit Do
                    stream.WriteByte(0)
                Loop
                ' C<mode> <size> <name>
                Dim size As Long = CLng(header.Split(" "c)(1))
                stream.WriteByte(0)
                Using output As FileStream = File.Create(LocalFile)
                    Dim buffer(8191) As Byte
                    Dim left As Long = size
                    While left > 0
                        Dim n As Integer = stream.Read(buffer, 0, CInt(Math.Min(buffer.Length, left)))
                        If n <= 0 Then Throw New IOException("The connection ended before the file did.")
                        output.Write(buffer, 0, n)
                        left -= n
                    End While
                End Using
                RemoteShellProtocol.ReadStatus(stream)
                stream.WriteByte(0)
            End Using
        End Sub

        ''' <summary>Copies LocalFile to RemoteFile.</summary>
        Public Sub PutFile()
            Dim bytes() As Byte = File.ReadAllBytes(LocalFile)
            Using client As TcpClient = Start("-t")
                Dim stream As NetworkStream = client.GetStream
                RemoteShellProtocol.ReadStatus(stream)
                Dim header() As Byte = Encoding.UTF8.GetBytes("C0644 " & bytes.Length & " " & Path.GetFileName(LocalFile) & vbLf)
                stream.Write(header, 0, header.Length)
                RemoteShellProtocol.ReadStatus(stream)
                stream.Write(bytes, 0, bytes.Length)
                stream.WriteByte(0)
                RemoteShellProtocol.ReadStatus(stream)
            End Using
        End Sub

    End Class

End Namespace
