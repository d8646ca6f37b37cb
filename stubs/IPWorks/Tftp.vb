' Stand-in for the Tftp component of nsoftware IPWorks (nsoftware.IPWorks.Tftp), with only the members the
' parts call: octet-mode read and write requests (RFC 1350) to port 69 of TFTPServer, or the port it names.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Namespace nsoftware.IPWorks

    Public Class TftpEndTransferEventArgs
        Inherits EventArgs
    End Class

    Public Class Tftp

        Private Const ServerPort As Integer = 69
        Private Const BlockSize As Integer = 512
        Private lInterrupted As Boolean

        Public Event OnEndTransfer As EventHandler(Of TftpEndTransferEventArgs)

        Public Property TFTPServer() As String = ""
        Public Property LocalFile() As String = ""
        Public Property RemoteFile() As String = ""
        ''' <summary>Seconds the whole transfer may wait for the server.</summary>
        Public Property Timeout() As Integer = 60
        ''' <summary>Seconds before a packet is sent again.</summary>
        Public Property RetransmitTimeout() As Integer = 5

        ''' <summary>Stops a transfer in progress (between two packets).</summary>
        Public Sub Interrupt()
            lInterrupted = True
        End Sub

        Private Shared Function Request(ByVal opcode As Short, ByVal file As String) As Byte()
            Dim name() As Byte = Encoding.ASCII.GetBytes(file & ChrW(0) & "octet" & ChrW(0))
            Dim packet(name.Length + 1) As Byte
            packet(1) = CByte(opcode)
            name.CopyTo(packet, 2)
            Return packet
        End Function

        Private Shared Function Ack(ByVal block As Integer) As Byte()
            Return New Byte() {0, 4, CByte((block >> 8) And 255), CByte(block And 255)}
        End Function

        ''' <summary>Sends packet (to the server's transfer port once known) until a packet for block arrives.</summary>
        Private Function Exchange(ByVal udp As UdpClient, ByRef remote As IPEndPoint, ByVal packet() As Byte, ByVal opcode As Integer, ByVal block As Integer) As Byte()
            Dim deadline As Date = Now.AddSeconds(Math.Max(Timeout, 1))
            udp.Client.ReceiveTimeout = Math.Max(RetransmitTimeout, 1) * 1000
            Do
                If lInterrupted Then Throw New OperationCanceledException("Transfer interrupted.")
                udp.Send(packet, packet.Length, remote)
                Try
                    Do
                        Dim from As New IPEndPoint(IPAddress.Any, 0)
                        Dim reply() As Byte = udp.Receive(from)
                        If reply.Length < 4 OrElse Not from.Address.Equals(remote.Address) Then Continue Do
                        If reply(1) = 5 Then Throw New IOException("TFTP error " & reply(3) & ": " & Encoding.ASCII.GetString(reply, 4, reply.Length - 4).TrimEnd(ChrW(0)))
                        If reply(1) = opcode AndAlso ((reply(2) << 8) Or reply(3)) = (block And 65535) Then
                            remote = from
                            Return reply
                        End If
                    Loop
                Catch ex As SocketException When ex.SocketErrorCode = SocketError.TimedOut
                End Try
            Loop While Now < deadline
            Throw New TimeoutException("No answer from the TFTP server.")
        End Function

        Private Function Server() As IPEndPoint
            Dim address As IPAddress = Dns.GetHostAddresses(HostOf(TFTPServer)).First(Function(a) a.AddressFamily = AddressFamily.InterNetwork)
            Return New IPEndPoint(address, PortOf(TFTPServer, ServerPort))
        End Function

        ''' <summary>Copies RemoteFile from the server to LocalFile.</summary>
        Public Sub GetFile()
            lInterrupted = False
            Dim remote As IPEndPoint = Server()
            Using udp As New UdpClient(0), output As FileStream = File.Create(LocalFile)
                Dim packet() As Byte = Request(1, RemoteFile)
                Dim block As Integer = 1
                Do
                    Dim data() As Byte = Exchange(udp, remote, packet, 3, block)
                    output.Write(data, 4, data.Length - 4)
                    packet = Ack(block)
                    If data.Length - 4 < BlockSize Then
                        udp.Send(packet, packet.Length, remote)
                        Exit Do
                    End If
                    block += 1
                Loop
            End Using
            RaiseEvent OnEndTransfer(Me, New TftpEndTransferEventArgs)
        End Sub

        ''' <summary>Copies LocalFile to RemoteFile on the server.</summary>
        Public Sub PutFile()
            lInterrupted = False
            Dim content() As Byte = File.ReadAllBytes(LocalFile)
            Dim remote As IPEndPoint = Server()
            Using udp As New UdpClient(0)
                Exchange(udp, remote, Request(2, RemoteFile), 4, 0)
                Dim block As Integer = 1
                Do
                    Dim offset As Integer = (block - 1) * BlockSize
                    Dim size As Integer = Math.Min(BlockSize, content.Length - offset)
                    Dim packet(size + 3) As Byte
                    packet(1) = 3
                    packet(2) = CByte((block >> 8) And 255)
                    packet(3) = CByte(block And 255)
                    Array.Copy(content, offset, packet, 4, size)
                    Exchange(udp, remote, packet, 4, block)
                    If size < BlockSize Then Exit Do
                    block += 1
                Loop
            End Using
            RaiseEvent OnEndTransfer(Me, New TftpEndTransferEventArgs)
        End Sub

    End Class

End Namespace
