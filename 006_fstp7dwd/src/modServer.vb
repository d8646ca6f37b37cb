Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Serves one client of the SOCKS proxy (StartServer makes one per accepted socket, runs
''' HandleConnection on its own thread and accepts the next client once Status is False). SOCKS
''' version 5 (RFC 1928) without authentication, CONNECT to an IPv4 or IPv6 address or a host
''' name; the data is then relayed both ways until either side closes.
''' </summary>
Friend Class modServer

    Private ReadOnly client As Socket
    ''' <summary>True from the start, so StartServer does not end the connection before it runs.</summary>
    Friend Status As Boolean = True

    Friend Sub New(ByVal aSocket As Socket)
        client = aSocket
    End Sub

    Friend Sub HandleConnection()
        Dim remote As Socket = Nothing
        Try
            ' Greeting: version 5, the methods the client offers; 0 (no authentication) is the one taken.
            Dim head() As Byte = ReadBytes(2)
            If head(0) <> 5 Then Return
            If Array.IndexOf(ReadBytes(head(1)), CByte(0)) < 0 Then
                client.Send(New Byte() {5, 255})
                Return
            End If
            client.Send(New Byte() {5, 0})

            ' Request: version, command, reserved, address type, address, port.
            Dim request() As Byte = ReadBytes(4)
            Dim host As String
            Select Case request(3)
                Case 1
                    host = New IPAddress(ReadBytes(4)).ToString
                Case 4
                    host = New IPAddress(ReadBytes(16)).ToString
                Case 3
                    host = System.Text.Encoding.ASCII.GetString(ReadBytes(ReadBytes(1)(0)))
                Case Else
                    Reply(8)
                    Return
            End Select
            Dim portBytes() As Byte = ReadBytes(2)
            If request(1) <> 1 Then
                Reply(7)
                Return
            End If

            Try
                Dim target As New TcpClient
                target.Connect(host, portBytes(0) * 256 + portBytes(1))
                remote = target.Client
            Catch ex As SocketException
                Reply(If(ex.SocketErrorCode = SocketError.ConnectionRefused, 5, 4))
                Return
            End Try
            Reply(0)

            Dim upstream As New Thread(Sub() Relay(client, remote))
            upstream.IsBackground = True
            upstream.Start()
            Relay(remote, client)
            upstream.Join()
        Catch ex As Exception
            Log("SOCKS client: " & ex.Message)
        Finally
            If remote IsNot Nothing Then remote.Close()
            client.Close()
            Status = False
        End Try
    End Sub

    ''' <summary>Exactly count bytes from the client; a client that closes first ends the connection.</summary>
    Private Function ReadBytes(ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim done As Integer = 0
        While done < count
            Dim n As Integer = client.Receive(buffer, done, count - done, SocketFlags.None)
            If n = 0 Then Throw New SocketException(CInt(SocketError.ConnectionReset))
            done += n
        End While
        Return buffer
    End Function

    ''' <summary>The reply to a request: code 0 is success, with an IPv4 address 0.0.0.0:0 as bound address.</summary>
    Private Sub Reply(ByVal code As Byte)
        client.Send(New Byte() {5, code, 0, 1, 0, 0, 0, 0, 0, 0})
    End Sub

    ''' <summary>Copies from one socket to the other until the source closes, then closes the sending side of the other.</summary>
    Private Shared Sub Relay(ByVal source As Socket, ByVal target As Socket)
        Dim buffer(8191) As Byte
        Try
            Do
                Dim n As Integer = source.Receive(buffer)
                If n = 0 Then Exit Do
                target.Send(buffer, n, SocketFlags.None)
            Loop
            target.Shutdown(SocketShutdown.Send)
        Catch ex As Exception
            ' The other side closed or reset: the connection is over.
        End Try
    End Sub

End Class
