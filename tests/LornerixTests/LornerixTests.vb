' The syslog receiver (lornerix.exe) run as its service would run it: a syslog packet sent to
' 127.0.0.1 ends up in the message queue. The queue is Mono's System.Messaging, which keeps its
' queues in a RabbitMQ broker on this machine (.ci/run starts it); the program also needs a display
' (xvfb-run) and port 514.
Imports System.Messaging
Imports System.Net.Sockets
Imports System.Threading
Imports lornerix

Public Class LornerixTests

    Private Const QueuePath As String = ".\private$\FST-Pro Lite_InboundEvents"

    <Fact>
    Public Sub SyslogPacket_IsQueuedAsSyslogEntryLabelledWithTheHost()
        Dim exeDir As String = AppDomain.CurrentDomain.BaseDirectory
        Dim log As String = Path.Combine(exeDir, "lornerix.log")
        File.Delete(log)

        Using receiver As Process = Process.Start(New ProcessStartInfo("mono", "lornerix.exe") With {.WorkingDirectory = exeDir, .UseShellExecute = False})
            Try
                Dim started As Date = Now
                Do Until (File.Exists(log) AndAlso File.ReadAllText(log).Contains("Listening on port: 514")) OrElse receiver.HasExited OrElse (Now - started).TotalSeconds > 30
                    Thread.Sleep(200)
                Loop
                ' a receiver that ended before listening tells why in its log
                Assert.False(receiver.HasExited, "lornerix.exe ended: " & If(File.Exists(log), File.ReadAllText(log), "(no log)"))

                ' Mono's queues do not report that they exist, so the program cannot drop one left from an
                ' earlier run (OpenMessageQueue): empty it here (the broker makes it on the first message)
                Try
                    Using old As New MessageQueue(QueuePath)
                        old.Purge()
                    End Using
                Catch ex As Exception
                End Try
                Using queue As New MessageQueue(QueuePath)
                    Using udp As New UdpClient
                        Dim packet() As Byte = Text.Encoding.ASCII.GetBytes("<34>Oct 11 22:14:15 mymachine su: 'su root' failed")
                        udp.Send(packet, packet.Length, "127.0.0.1", 514)
                    End Using
                    queue.Formatter = New XmlMessageFormatter(New Type() {GetType(SyslogEntry)})
                    Dim m As Message = queue.Receive(TimeSpan.FromSeconds(10))
                    Dim entry As SyslogEntry = CType(m.Body, SyslogEntry)
                    Assert.Equal("mymachine", m.Label)
                    Assert.Equal({"127.0.0.1", "mymachine", "su: 'su root' failed", "4", "2", "Oct 11 22:14:15"},
                                 {entry.source, entry.hostname, entry.message, entry.facilitycode, entry.severitycode, entry.timestamp})
                End Using
            Finally
                If Not receiver.HasExited Then receiver.Kill()
            End Try
        End Using
    End Sub

End Class
