' Shared by the tests that start servers of their own on 127.0.0.1: a free port for the server, and the wait
' until it answers.
Imports System.Net
Imports System.Net.Sockets

Public Module ServerPorts

    ' A port of 127.0.0.1 that is free now (TCP, or UDP).
    Public Function FreePort(Optional ByVal udp As Boolean = False) As Integer
        Using s As New Socket(AddressFamily.InterNetwork, If(udp, SocketType.Dgram, SocketType.Stream), If(udp, ProtocolType.Udp, ProtocolType.Tcp))
            s.Bind(New IPEndPoint(IPAddress.Loopback, 0))
            Return CType(s.LocalEndPoint, IPEndPoint).Port
        End Using
    End Function

    ' Waits until a server answers on a TCP port of 127.0.0.1, five seconds at most.
    Public Sub WaitForPort(ByVal port As Integer)
        For i As Integer = 1 To 50
            Try
                Using c As New TcpClient("127.0.0.1", port)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

End Module
